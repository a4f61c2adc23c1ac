Imports CNPensIr_26

Public Class IrpefTests
    Shared ReadOnly Tabelle As New ClsTabelleIRPEF

    ''' <summary>
    ''' Fixes the payment at 80000, its taxable part at 50000 and the debt at 1000, so only the date
    ''' and the reference amount change between cases. Calcola returns True even for a date with no
    ''' rates.
    ''' </summary>
    Private Shared Function Buonuscita(Data As Date, Riferimento As Decimal) As ClsTasseBuonuscita
        Dim Tasse As New ClsTasseBuonuscita With {.DataCalcolo = Data, .ImportoRiferimento = Riferimento,
            .ImportoBuonuscita = 80000, .ImponibileIrpefBuonuscita = 50000, .DebitoOpera = 1000}
        Assert.True(Tasse.Calcola())
        Return Tasse
    End Function

    ' 2026, 60,000 euro: 13700 + 10000 x 43% = 18000, 30%. 1995, 20,000,000 lire:
    ' 2304000 + 5599999 x 27% = 3815999.73, 19.08%.
    <Theory>
    <InlineData(2026, 60000, 43.0F, 30.0F, 15000, 64000)>
    <InlineData(1995, 20000000, 27.0F, 19.08F, 9540, 69460)>
    Public Sub TfsTaxFollowsTheBrackets(Anno As Integer, Riferimento As Double, PercMax As Single, PercMed As Single, Irpef As Double, Netto As Double)
        Dim Tasse = Buonuscita(DateSerial(Anno, 6, 1), CDec(Riferimento))
        Assert.Equal(PercMax, Tasse.PercMax)
        Assert.Equal(PercMed, Tasse.PercMed)
        ' The tax is the taxable part at the average rate: 50000 × 30% = 15000, and 50000 × 19.08%
        ' = 9540.
        Assert.Equal(CDec(Irpef), Tasse.ImportoIrpefTFS)
        ' Net is the payment less the tax and the debt: 80000 − 15000 − 1000 = 64000, and 80000 −
        ' 9540 − 1000 = 69460.
        Assert.Equal(CDec(Netto), Tasse.ImportoTFSNetto)
    End Sub

    <Fact>
    Public Sub TfsBeforeTheFirstPeriodHasNoTaxAndAMessage()
        Dim Tasse = Buonuscita(#6/1/1990#, 60000)
        Assert.Contains("Nessuna aliquota IRPEF", Tasse.MessaggioErrore)
        Assert.Equal(0D, Tasse.ImportoIrpefTFS)
        ' With no tax only the debt is taken off: 80000 − 1000.
        Assert.Equal(79000D, Tasse.ImportoTFSNetto)
    End Sub

    <Fact>
    Public Sub CalcolaPerMaxSuIrpefGivesTheMarginalRate()
        Dim Perc As Single
        ' The marginal rate, 33% for 40000 in 2026, comes back through Perc, while the function
        ' itself returns 0.
        Assert.Equal(0.0F, New ClsTasseBuonuscita().CalcolaPerMaxSuIrpef(40000, #6/1/2026#, Perc))
        Assert.Equal(33.0F, Perc)
    End Sub

    ' Each ImpostaMassima is the tax on all the lower brackets: these amounts fall in the brackets
    ' whose figures broke that chain.
    <Theory>
    <InlineData(2024, 60000, 18440)>
    <InlineData(2022, 60000, 18700)>
    <InlineData(2007, 40000, 11520)>
    <InlineData(2007, 60000, 19270)>
    <InlineData(2000, 25000000, 4975000)>
    <InlineData(1994, 20000000, 3816000)>
    <InlineData(1996, 20000000, 3816000)>
    <InlineData(1997, 20000000, 3816000)>
    Public Sub BracketsChainTheirTax(Anno As Integer, Importo As Double, Imposta As Double)
        Dim Perc As Single
        Dim Lordo = Importo_Irpef(DateSerial(Anno, 6, 1), CDec(Importo), DsArchiviIrpef.Tables("TabDateIrpef"), DsArchiviIrpef.Tables("TabAliquoteIrpef"), Perc, "", -1)
        ' The tax is rounded to whole units, so 3815999.73 for the lire years 1994 to 1997
        ' compares as 3816000.
        Assert.Equal(CDec(Imposta), Math.Round(Lordo, 0))
    End Sub
End Class
