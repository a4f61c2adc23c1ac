Imports Pensioni_2026

Public Class MenuTests

    ''' <summary>
    ''' The salaries grid of the anagrafe leaves blank the amounts not typed: with only year, month
    ''' and total typed, Calcolo pensione computes without error boxes.
    ''' </summary>
    <Fact>
    Public Sub PensionIsComputedFromSalariesWithOnlyTheTotalTyped()
        Programma.Avvia()
        With Vb_AvvioPensione.DatiAnagrafe
            .CodiceDipende = "PROVA"
            .Sesso = "M"
            .DataNascitaP = #10/10/1958#.ToShortDateString
            .DataImmissioneEconomicaP = #10/10/1985#.ToShortDateString
            .DataImmissioneGiuridicaP = #10/10/1985#.ToShortDateString
            .FlagDataCessazioneFornita = False
            .AnnoPensione = "2026"
            .MesePensione = "9"
            .CodiceTipoPensione = "Ant"
            .OpzioneTuttoContributivo = False
            .OpzioneQuota103 = False
            .CkPartTimeP = False
        End With
        Dim Tabella As DataTable = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili
        Tabella.Clear()
        For Anno As Integer = 1993 To 2026
            For Mese As Integer = 1 To If(Anno = 2026, 8, 12)
                Dim Riga As DataRow = Tabella.NewRow
                Riga("Anno") = Anno
                Riga("Mese") = Mese
                Riga("Totale") = 2500D
                Tabella.Rows.Add(Riga)
            Next
        Next

        Dim Testi = Messaggi.Raccogli(Sub() Pensioni_2026.My.MyProject.Forms.FrmResoconti.CalcolaPensione())

        Assert.Empty(Testi)
        Assert.Equal(1, Vb_AvvioPensione.FlagCalcolaPensione)
    End Sub
End Class
