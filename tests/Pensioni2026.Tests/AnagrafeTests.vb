Imports Pensioni_2026

Public Class AnagrafeTests

    ''' <summary>
    ''' Opens the form and fills it as a user would, with Italian dates: a man born on 15/03/1960,
    ''' hired on 01/09/1990, retiring in September 2026, not part-time.
    ''' </summary>
    Private Shared Function FormCompilato() As FrmAnagrafe
        Dim Frm As New FrmAnagrafe
        Messaggi.Raccogli(Sub() Frm.Show())
        Frm.DbcSesso.SelectedItem = "M"
        Frm.MtxtDataNascita.Text = "15/03/1960"
        Frm.MtxtDataImmissioneGiuridica.Text = "01/09/1990"
        Frm.MtxtDataImmissioneEconomica.Text = "01/09/1990"
        Frm.MtxtMesePensione.Text = "9"
        Frm.MtxtAnnoPensione.Text = "2026"
        Frm.CkDataCessazioneFornita.Checked = False
        Frm.CkPartTime.Checked = False
        Return Frm
    End Function

    <Fact>
    Public Sub RecomputeShowsTheAgeServiceAndDatesOfTheEnteredEmployee()
        Programma.Avvia()
        Dim Frm As FrmAnagrafe = FormCompilato()
        Messaggi.Raccogli(Sub() Frm.CmdCalcola.PerformClick())

        Dim Possibilita = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita
        Assert.Equal("", Frm.EtiDatoErrore.Text)
        Assert.Equal(#3/15/1960#, Vb_AvvioPensione.DatiAnagrafe.DataNascita)
        Assert.Equal("01/09/2026", Frm.EtiDataPensione.Text)
        Assert.Equal("66", Frm.EtiEtaAnniDataPensione.Text)
        Assert.Equal("36", Frm.EtiDataCessazioneAnni.Text)
        ' An empty label (a date not found) does not parse.
        Assert.Equal(Possibilita.DataPensioneVecchiaia, Date.Parse(Frm.EtiDataPensioneVecchiaia.Text))
        Assert.Equal(2027, Possibilita.DataPensioneVecchiaia.Year)
        Assert.Equal(Possibilita.DataPensioneAnticipata, Date.Parse(Frm.EtiDataPensioneAnticipata.Text))
        Frm.Close()
    End Sub

    <Fact>
    Public Sub AnInvalidBirthDateShowsItsErrorInsteadOfTheResults()
        Programma.Avvia()
        Dim Frm As FrmAnagrafe = FormCompilato()
        Messaggi.Raccogli(Sub() Frm.CmdCalcola.PerformClick())
        Assert.NotEqual("", Frm.EtiDataPensioneVecchiaia.Text)

        Frm.MtxtDataNascita.Text = "31/02/1960"
        Messaggi.Raccogli(Sub() Frm.CmdCalcola.PerformClick())

        Assert.Equal("La data di nascita sembra errata", Frm.EtiDatoErrore.Text)
        Assert.Equal("", Frm.EtiDataPensioneVecchiaia.Text)
        Assert.Equal("", Frm.EtiEtaAnniDataPensione.Text)
        Frm.Close()
    End Sub
End Class
