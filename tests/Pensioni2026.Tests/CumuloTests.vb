Imports System.Reflection
Imports Pensioni_2026

''' <summary>
''' FrmCumulo driven as the user does: Nuovo, the entry fields (left with Leave), then the buttons.
''' Each test keeps its archive in a folder of its own.
''' </summary>
Public Class CumuloTests

    Private Shared Function ApriCumulo() As FrmCumulo
        Dim F As New FrmCumulo
        ' Show raises the form's load, where a reopened form reads back the saved archive.
        F.Show()
        Return F
    End Function

    Private Shared Sub NuovaCartella()
        Programma.Avvia()
        ' Each test gets its own folder under the temp path, set after the start, so what one test
        ' saves never reaches another.
        Vb_AvvioPensione.CartellaArchivi = IO.Path.Combine(IO.Path.GetTempPath(), "Cumulo" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Vb_AvvioPensione.CartellaArchivi)
    End Sub

    Private Shared Sub Evento(Campo As Control, Nome As String, Argomenti As EventArgs)
        ' The protected On... method is called by reflection to raise the event as the UI would,
        ' since only buttons have PerformClick.
        GetType(Control).GetMethod(Nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Campo, {Argomenti})
    End Sub

    Private Shared Sub Scrivi(Campo As Control, Testo As String)
        Campo.Text = Testo
        ' The form takes an entry on Leave, so the text alone would not reach the row.
        Evento(Campo, "OnLeave", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A name typed in the type list as Mono's list takes the keys: a key press in its text box,
    ''' which drops the selected item, then the text that typing and completion leave there.
    ''' </summary>
    Private Shared Sub Digita(Lista As ComboBox, Testo As String)
        ' The private text box of Mono's ComboBox is looked up by its field name; on another
        ' runtime GetField finds nothing.
        Dim Casella As TextBox = GetType(ComboBox).GetField("textbox_ctrl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Lista)
        ' The key press comes first, dropping the selected item, and the full text is set after
        ' it, in the order typing produces.
        Evento(Casella, "OnKeyPress", New KeyPressEventArgs(Testo(0)))
        Casella.Text = Testo
        Evento(Lista, "OnLeave", EventArgs.Empty)
    End Sub

    ''' <summary>One yearly row typed in the entry fields.</summary>
    Private Shared Sub AggiungiAnno(F As FrmCumulo, Anno As Integer, Settimane As Integer, Importo As Integer)
        ' Nuovo opens an empty row; the weeks of right and of measure get the same value.
        F.CmdNuovo.PerformClick()
        Scrivi(F.MtxtAnno, Anno.ToString)
        Scrivi(F.MtxtSettimaneDiritto, Settimane.ToString)
        Scrivi(F.MtxtSettimaneMisura, Settimane.ToString)
        Scrivi(F.TxtImportoEmolumenti, Importo.ToString)
    End Sub

    Private Shared Function Calcola(Anni As Integer()) As FrmCumulo
        NuovaCartella()
        Dim F = ApriCumulo()
        Dim Messaggi_ = Messaggi.Raccogli(Sub()
                                              For Each Anno In Anni
                                                  ' Each year has 52 weeks and earnings of 20,000 plus
                                                  ' 1000 for every year after 1990; 1995, for
                                                  ' instance, gets 25,000.
                                                  AggiungiAnno(F, Anno, 52, 20000 + (Anno - 1990) * 1000)
                                              Next
                                              F.CmdCalcola.PerformClick()
                                          End Sub)
        ' A normal calculation must raise no message at all.
        Assert.Empty(Messaggi_)
        Return F
    End Function

    <Fact>
    Public Sub CalcolaMostraLeTreQuoteEIlTotaleMensile()
        Dim F = Calcola({1990, 1991, 1994, 1995, 2000, 2001})
        ' Of the six years, 1990–1991 count for the period to 1992 and 1994–1995 for the one to
        ' 1995; 6 × 52 = 312 weeks.
        Assert.Equal("2", F.EtiAnniMisura92.Text)
        Assert.Equal("2", F.EtiAnniMisura95.Text)
        Assert.Equal("312", F.EtiSettimaneTotDiritto.Text)
        Assert.NotEqual("", F.EtiMOntanteContributivo.Text)
        Dim A = CDbl(F.EtiMensQuotaA.Text), B = CDbl(F.EtiMensQuotaB.Text), C = CDbl(F.EtiMensQuotaC.Text)
        Assert.True(A > 0 AndAlso B > 0)
        Assert.Equal(F.EtiImpMensileQuotaA.Text, F.EtiMensQuotaA.Text)
        Assert.Equal(F.EtiImpMensilePensione_QuotaB.Text, F.EtiMensQuotaB.Text)
        Assert.Equal(F.EtiImpMensilePensione_QuotaC.Text, F.EtiMensQuotaC.Text)
        ' Each monthly label is rounded, so the total may differ from the sum of the three by up
        ' to 0.02.
        Assert.InRange(Math.Abs(CDbl(F.EtiMensTot.Text) - (A + B + C)), 0, 0.02)
        F.Close()
    End Sub

    <Fact>
    Public Sub IlMontanteDegliAnniPrecedentiSiMoltiplicaPerLIndicePIL()
        Dim F = Calcola({1995, 1996, 1997})
        Dim Riga As DataRow = CType(F.GrdMontante.DataSource, DataTable).Select("Anno = 1996")(0)
        ' The 1996 index, 1.062054, carries the montante of 1995 into 1996.
        Assert.Equal(1.062054, CDbl(Riga("PIL")), 5)
        Assert.True(CDec(Riga("MontanteAnniprecedenti")) > 0)
        Assert.Equal(CDbl(Riga("MontanteAnniprecedenti")) * 1.062054, CDbl(Riga("MontanteContrRivalutato")), 0)
        F.Close()
    End Sub

    <Fact>
    Public Sub UnPeriodoSenzaRigheLasciaVuoteLeEtichetteDellaSuaQuota()
        ' With only 1994 and 1995 there is no year for Quota A or for the contributory part, so
        ' only Quota B makes the total.
        Dim F = Calcola({1994, 1995})
        For Each Etichetta In {F.EtiAnniMisura92, F.EtiPercRet_Quota_A, F.EtiImpMensileQuotaA, F.EtiMensQuotaA,
                               F.EtiMOntanteContributivo, F.EtiImpMensilePensione_QuotaC, F.EtiMensQuotaC}
            Assert.Equal("", Etichetta.Text)
        Next
        Assert.NotEqual("", F.EtiMensQuotaB.Text)
        Assert.Equal(F.EtiMensQuotaB.Text, F.EtiMensTot.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub UnAnnoDigitatoDaAllaRigaLaSuaAliquota()
        NuovaCartella()
        Dim F = ApriCumulo()
        Messaggi.Raccogli(Sub() AggiungiAnno(F, 1990, 52, 20000))
        ' 1990 is before the table's first year, so it takes the 1996 rate; the label and the grid
        ' column must both show it.
        Dim Aliquota As Single = Vb_DsArc.AliquotaContribuzione(1990, "LavDip_Statali", -1)
        Assert.True(Aliquota > 0)
        Assert.Equal(Aliquota, CSng(F.EtiAliquotaContribuzione.Text))
        Assert.Equal(Aliquota, CSng(F.GrdImporti.Rows(0).Cells(F.DataGridViewTextBoxColumn34.Index).Value))
        ' A single 1990 row counts one year of right and one of measure.
        Assert.Equal("1", F.EtiAnniDiritto.Text)
        Assert.Equal("1", F.EtiAnniMisura.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub SalvaERiapriRidaLeRigheEIlTipo_EliminaEAzzeraLeTolgono()
        NuovaCartella()
        Dim F = ApriCumulo()
        Dim Testi = Messaggi.Raccogli(Sub()
                                          For Each Anno In {1990, 1995, 2000}
                                              AggiungiAnno(F, Anno, 52, 20000)
                                              ' 1995 is entered as right only, which is why weeks
                                              ' of right are 3 × 52 = 156 and useful weeks 2 × 52
                                              ' = 104.
                                              Digita(F.DbcTipoContribuzione, If(Anno = 1995, "Solo diritto", "Effettiva"))
                                          Next
                                          Scrivi(F.TxtTipoValuta, "L")
                                          ' Saving comes before calculating, so the archive holds
                                          ' the rows and their types.
                                          F.CmdSalva.PerformClick()
                                          F.CmdCalcola.PerformClick()
                                      End Sub)
        Assert.Empty(Testi)
        Assert.Equal(3, F.GrdImporti.Rows.Count)
        Assert.Equal("156", F.EtiSettimaneTotDiritto.Text)
        Assert.Equal("104", F.EtiSettimaneTotUtili.Text)
        Dim Totale = F.EtiMensTot.Text
        F.Close()

        ' A new form reads back the saved archive: the three years, types 1, 0, 1, and the same
        ' monthly total.
        Dim G = ApriCumulo()
        Dim Righe = G.GrdImporti.Rows.Cast(Of DataGridViewRow)
        Assert.Equal({"1990", "1995", "2000"}, Righe.Select(Function(R) R.Cells(0).Value.ToString))
        Assert.Equal({"1", "0", "1"}, Righe.Select(Function(R) R.Cells(G.TipoContribuzione.Index).Value.ToString))
        Assert.Empty(Messaggi.Raccogli(Sub() G.CmdCalcola.PerformClick()))
        Assert.Equal(Totale, G.EtiMensTot.Text)
        ' Without an answer the deletion is not confirmed and all three rows stay; with
        ' DialogResult.OK one row goes.
        Messaggi.Raccogli(Sub() G.CmdElimina.PerformClick())
        Assert.Equal(3, G.GrdImporti.Rows.Count)
        Messaggi.Raccogli(Sub() G.CmdElimina.PerformClick(), DialogResult.OK)
        Assert.Equal(2, G.GrdImporti.Rows.Count)
        ' The entry fields show the row that the grid shows as current.
        Assert.Equal(G.GrdImporti.CurrentRow.Cells(0).Value.ToString, G.MtxtAnno.Text)
        ' Azzera, confirmed with Yes, empties both the grid and the entry fields.
        Messaggi.Raccogli(Sub() G.CmdAzzera.PerformClick(), DialogResult.Yes)
        Assert.Equal(0, G.GrdImporti.Rows.Count)
        Assert.Equal("", G.MtxtAnno.Text)
        G.Close()
    End Sub

    <Fact>
    Public Sub SenzaAnniDopoIl1992NonCeQuotaB_ConIl1996CeQuotaC()
        Dim F = Calcola({1990, 1991})
        ' Without years after 1992 the whole total is Quota A.
        Assert.Equal(F.EtiMensQuotaA.Text, F.EtiMensTot.Text)
        F.Close()
        F = Calcola({1990, 1996})
        ' A 1996 year yields a positive montante and a contributory quota.
        Assert.True(CDec(F.EtiMOntanteContributivo.Text) > 0)
        Assert.NotEqual("", F.EtiMensQuotaC.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub UnaQuotaNonCalcolataNonEntraNelTotale()
        NuovaCartella()
        Dim F = ApriCumulo()
        Dim Testi = Messaggi.Raccogli(Sub()
                                          AggiungiAnno(F, 1990, 52, 20000)
                                          ' The last year has no weeks of measure, so Quota A has no yearly salary.
                                          AggiungiAnno(F, 2000, 52, 30000)
                                          ' Zero weeks of measure in the last year leave Quota A
                                          ' with no yearly salary.
                                          Scrivi(F.MtxtSettimaneMisura, "0")
                                          F.CmdCalcola.PerformClick()
                                      End Sub)
        ' The failed quota raises its message and adds nothing, and the total reads 0.
        Assert.Contains(Testi, Function(Testo) Testo.Contains("Calcolo Quota A Cumulo"))
        Assert.Equal(0.0, CDbl(F.EtiMensTot.Text))
        F.Close()
    End Sub
End Class
