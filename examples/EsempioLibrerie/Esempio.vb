''' <summary>
''' Example of the two libraries: the tax on the severance pay (TFS) for the date and amounts given
''' on the command line, and one salary amount from a few rows of pay scale.
''' Use: EsempioLibrerie.exe DataCalcolo ImportoRiferimento ImportoBuonuscita ImponibileIrpef
''' </summary>
Module Esempio
    ''' <summary>
    ''' Every argument is parsed with the invariant culture, so the date must be written yyyy-MM-dd
    ''' and the amounts must use a point as the decimal mark, whatever the machine's locale.
    ''' </summary>
    Sub Main(Argomenti As String())
        Dim Cultura = Globalization.CultureInfo.InvariantCulture
        ' With fewer than four arguments the usage line is printed and the process exits with code
        ' 1 before anything is parsed.
        If Argomenti.Length < 4 Then
            Console.WriteLine("Uso: EsempioLibrerie.exe yyyy-MM-dd ImportoRiferimento ImportoBuonuscita ImponibileIrpef")
            Environment.Exit(1)
        End If
        ' Built before the tax object, in the same order as CaricaDatiAvvio builds ClsTabelleIRPEF
        ' before ClsCalcoloIrpef.
        Dim Tabelle As New CNPensIr_26.ClsTabelleIRPEF
        ' A malformed argument makes Date.Parse or Decimal.Parse throw, and nothing here catches
        ' it.
        Dim Tasse As New CNPensIr_26.ClsTasseBuonuscita With {
            .DataCalcolo = Date.Parse(Argomenti(0), Cultura),
            .ImportoRiferimento = Decimal.Parse(Argomenti(1), Cultura),
            .ImportoBuonuscita = Decimal.Parse(Argomenti(2), Cultura),
            .ImponibileIrpefBuonuscita = Decimal.Parse(Argomenti(3), Cultura)}
        ' Calcola reports failure through its Boolean result; MessaggioErrore then carries the
        ' reason printed before exit code 1.
        If Not Tasse.Calcola() Then
            Console.WriteLine("Calcolo non riuscito " & Tasse.MessaggioErrore)
            Environment.Exit(1)
        End If
        Console.WriteLine("Aliquota media: " & Tasse.PercMed.ToString(Cultura) & " %")
        Console.WriteLine("IRPEF sul TFS: " & Tasse.ImportoIrpefTFS.ToString("0.00", Cultura))
        Console.WriteLine("TFS netto: " & Tasse.ImportoTFSNetto.ToString("0.00", Cultura))

        ' ClsLegge_Importi reads its tables from Ds_Stipendi, so the example builds by hand only
        ' the two tables and the columns this call reads.
        Dim Importi As New CNPensSt_26.ClsLegge_Importi
        Dim Mansioni = Importi.Ds_Stipendi.Tables.Add("TabMansione")
        Mansioni.Columns.Add("CodiceMansione", GetType(Integer))
        Mansioni.Columns.Add("LivelloStipendio", GetType(Integer))
        Mansioni.PrimaryKey = {Mansioni.Columns("CodiceMansione")}
        ' Role 8 is mapped to salary level 9 in this example's own table, not the level the
        ' program's TabMansione gives it.
        Mansioni.Rows.Add(8, 9)
        Dim Stipendi = Importi.Ds_Stipendi.Tables.Add("Stipendi")
        Stipendi.Columns.Add("anno", GetType(Integer))
        Stipendi.Columns.Add("livello", GetType(Integer))
        Stipendi.Columns.Add("DataInizio", GetType(Date))
        Stipendi.Columns.Add("Importo", GetType(Decimal))
        ' Both rows share level 9 and the figure 35 passed as the first argument of ImpStipendi;
        ' they differ only by start date, and 1/6/2025 falls after both.
        Stipendi.Rows.Add(35, 9, #1/1/2022#, 38000D)
        Stipendi.Rows.Add(35, 9, #1/1/2024#, 40000D)
        Console.WriteLine("Stipendio annuo, secondaria, 35 anni, 2025: " & Importi.ImpStipendi(35, 8, #6/1/2025#).ToString("0.00", Cultura))
    End Sub
End Module
