Imports Pensioni_2026

Public Class AnagrafeTests

    ''' <summary>
    ''' Opens the form and fills it as a user would, with Italian dates: a man born on 15/03/1960,
    ''' hired on 01/09/1990, retiring in September 2026, not part-time.
    ''' </summary>
    Private Shared Function FormCompilato() As FrmAnagrafe
        Dim Frm As New FrmAnagrafe
        ' Show runs inside Messaggi.Raccogli, so messages raised while the form loads are gathered
        ' instead of stopping the test.
        Messaggi.Raccogli(Sub() Frm.Show())
        ' The fields are filled as text with Italian dates (dd/MM/yyyy), exactly as a user types
        ' them.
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
        ' The test starts the program state first, because the click below writes the global
        ' DatiAnagrafe that the assertions read.
        Programma.Avvia()
        Dim Frm As FrmAnagrafe = FormCompilato()
        Messaggi.Raccogli(Sub() Frm.CmdCalcola.PerformClick())

        ' The dates found by the calculation are read from the global object, and the form's
        ' labels must show the same values.
        Dim Possibilita = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita
        Assert.Equal("", Frm.EtiDatoErrore.Text)
        Assert.Equal(#3/15/1960#, Vb_AvvioPensione.DatiAnagrafe.DataNascita)
        Assert.Equal("01/09/2026", Frm.EtiDataPensione.Text)
        ' Born 15/03/1960 and retiring 01/09/2026 gives 66 full years at the pension date.
        Assert.Equal("66", Frm.EtiEtaAnniDataPensione.Text)
        ' Service from 01/09/1990 to the retirement in September 2026 counts 36 years.
        Assert.Equal("36", Frm.EtiDataCessazioneAnni.Text)
        ' An empty label (a date not found) does not parse.
        Assert.Equal(Possibilita.DataPensioneVecchiaia, Date.Parse(Frm.EtiDataPensioneVecchiaia.Text))
        ' The old-age requirement is 804 months (67 years) up to 2026 and 805 in 2027; someone
        ' born in March 1960 reaches it only in 2027.
        Assert.Equal(2027, Possibilita.DataPensioneVecchiaia.Year)
        Assert.Equal(Possibilita.DataPensioneAnticipata, Date.Parse(Frm.EtiDataPensioneAnticipata.Text))
        Frm.Close()
    End Sub

    <Fact>
    Public Sub AnInvalidBirthDateShowsItsErrorInsteadOfTheResults()
        Programma.Avvia()
        Dim Frm As FrmAnagrafe = FormCompilato()
        Messaggi.Raccogli(Sub() Frm.CmdCalcola.PerformClick())
        ' This proves the first click filled the results, so the empty labels checked after the
        ' bad date show they were cleared.
        Assert.NotEqual("", Frm.EtiDataPensioneVecchiaia.Text)

        ' 31 February passes the mask but is not a real date.
        Frm.MtxtDataNascita.Text = "31/02/1960"
        Messaggi.Raccogli(Sub() Frm.CmdCalcola.PerformClick())

        Assert.Equal("La data di nascita sembra errata", Frm.EtiDatoErrore.Text)
        Assert.Equal("", Frm.EtiDataPensioneVecchiaia.Text)
        Assert.Equal("", Frm.EtiEtaAnniDataPensione.Text)
        Frm.Close()
    End Sub

    <Fact>
    Public Sub MonthlySalariesEnteredWithNuovoReachThePensionInOrder()
        Programma.Avvia()
        Dim Frm As FrmAnagrafe = FormCompilato()
        Frm.DbcRegione.SelectedIndex = 0
        Frm.TabDatiAnagrafe.SelectedTab = Frm.TabStipendi
        ' The first row is the month of the economic hiring; its year and month are typed over.
        Frm.CmdNuovoStipendio.PerformClick()
        ' A new row starts from the month of the economic hiring, September 1990.
        Assert.Equal({"1990", "9"}, {Frm.GrdStipendi.Rows(0).Cells("Anno").Value.ToString, Frm.GrdStipendi.Rows(0).Cells("Mese").Value.ToString})
        Frm.GrdStipendi.Rows(0).Cells("Anno").Value = "1996"
        Frm.GrdStipendi.Rows(0).Cells("Mese").Value = "1"
        ' Then every month to August 2026, the month before the pension.
        Do While Frm.GrdStipendi.Rows.Count < 368
            ' From January 1996, 368 rows reach August 2026: 30 years × 12 months plus 8.
            Frm.CmdNuovoStipendio.PerformClick()
        Loop
        Assert.Equal("8", Frm.GrdStipendi.Rows(367).Cells("Mese").Value.ToString)
        ' A wrong row is removed and entered again as the last one.
        Frm.GrdStipendi.CurrentCell = Frm.GrdStipendi.Rows(5).Cells("Totale")
        ' Row 5 is June 1996, counting January as row 0.
        Frm.CmdEliminaStipendio.PerformClick()
        Frm.CmdNuovoStipendio.PerformClick()
        Frm.GrdStipendi.Rows(367).Cells("Anno").Value = "1996"
        Frm.GrdStipendi.Rows(367).Cells("Mese").Value = "6"
        For Each Riga As DataGridViewRow In Frm.GrdStipendi.Rows
            ' The salary is given in Italian format with thousands point and decimal comma, and is
            ' expected to become 2300.
            Riga.Cells("Stipendio").Value = "2.300,00"
            Riga.Cells("Totale").Value = "2500"
        Next
        Messaggi.Raccogli(Sub() Frm.CmdCalcola.PerformClick())

        Dim Tabella As DataTable = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili
        Assert.Equal(368, Tabella.Rows.Count)
        Assert.Equal({1996, 6, 2300}, {CInt(Tabella.Rows(5)("Anno")), CInt(Tabella.Rows(5)("Mese")), CInt(Tabella.Rows(5)("Stipendio"))})
        ' The default instance of FrmResoconti is used; CalcolaPensione must raise no message and
        ' fill each quota label and the net amount.
        Dim Resoconti As FrmResoconti = Pensioni_2026.My.MyProject.Forms.FrmResoconti
        Assert.Empty(Messaggi.Raccogli(Sub() Resoconti.CalcolaPensione()))
        For Each Etichetta In {Resoconti.EtiImpPensQuotaA, Resoconti.EtiImpPensQuotaB, Resoconti.EtiImpPensContributivo, Resoconti.EtiIrpefSuPens, Resoconti.EtiImpPensioneNetta}
            Assert.NotEqual("", Etichetta.Text)
        Next
        Frm.Close()
    End Sub
End Class
