Imports CNPensIr_26

Public Class CalcoloIrpefTests
    ''' <summary>
    ''' Created once for the class, as the program builds ClsTabelleIRPEF before any
    ''' ClsCalcoloIrpef.
    ''' </summary>
    Shared ReadOnly Tabelle As New ClsTabelleIRPEF

    Private Shared Function Calcolo(Anno As Integer, Reddito As Decimal, Tipo As String, Optional Coniuge As Integer = 0, Optional Figli As Integer = 0) As ClsCalcoloIrpef
        ' The 1 June date selects the year's tables; the number of children is set both under and
        ' over three years.
        Dim Irpef As New ClsCalcoloIrpef With {.DataCalcolo = DateSerial(Anno, 6, 1), .ImponibileLordo = Reddito,
            .CodiceTipoLavoro = Tipo, .DatoConiuge = Coniuge, .NumeroFigliMin3 = Figli, .NumeroFigliMag3 = Figli}
        ' Ricalcola fills every amount the tests read afterwards.
        Irpef.Ricalcola()
        Return Irpef
    End Function

    ' 2023 (2022 rows): 20,000 is 700 + 1255 x 8000 / 19500, 39,000 is 700 x 11000 / 22000, 5,000
    ' the flat 1955 above a gross of 1150, 1,200,000 above the last band.
    <Theory>
    <InlineData(2023, 20000, 4700, 1214.87, 3485.13)>
    <InlineData(2023, 39000, 10550, 350, 10200)>
    <InlineData(2023, 5000, 1150, 1955, 0)>
    <InlineData(2023, 1200000, 508900, 0, 508900)>
    Public Sub PensionerTaxLessItsDeduction(Anno As Integer, Reddito As Double, Lordo As Double, Detrazione As Double, Netto As Double)
        ' Net is gross less deduction, e.g. 4700 − 1214.87 = 3485.13; with 1150 gross and 1955
        ' deduction the net stays at 0, not negative.
        Dim Irpef = Calcolo(Anno, CDec(Reddito), "Pens")
        Assert.Equal(CDec(Lordo), Math.Round(Irpef.ImpIrpefLordo, 2))
        Assert.Equal(CDec(Detrazione), Math.Round(Irpef.DetLavDip_Pens, 2))
        Assert.Equal(CDec(Netto), Math.Round(Irpef.ImpIrpefNetto, 2))
    End Sub

    ' Employee bands: 2023 20,000 is 1910 + 1190 x 8000 / 13000, 12,000 the flat 1880; 2015
    ' 12,000 is 1338 + 502 x 3000 / 7000. Spouse: 800 - 110 x 12000 / 15000, the flat 690,
    ' 690 x 20000 / 39999, the 2004 band's 496.6. Children: 336,000 lire each in 1999.
    <Theory>
    <InlineData(2023, 20000, 1, 0, 2642.31, 690, 0, 1367.69)>
    <InlineData(2023, 12000, 1, 0, 1880, 712, 0, 168)>
    <InlineData(2023, 60000, 1, 0, 0, 345.01, 0, 18354.99)>
    <InlineData(2015, 12000, 0, 0, 1553.14, 0, 0, 1206.86)>
    <InlineData(2005, 20000, 1, 0, 0, 496.6, 0, 4103.4)>
    <InlineData(1999, 15000000, 0, 1, 0, 0, 672000, 2103000)>
    Public Sub EmployeeWithFamilyDeductions(Anno As Integer, Reddito As Double, Coniuge As Integer, Figli As Integer,
                                            Lavoro As Double, Moglie As Double, DetFigli As Double, Netto As Double)
        ' The children figure counts both age groups: 2 × 336,000 = 672,000 lire in 1999. DetFam
        ' is 0 in every case.
        Dim Irpef = Calcolo(Anno, CDec(Reddito), "Dip", Coniuge, Figli)
        Assert.Equal(CDec(Lavoro), Math.Round(Irpef.DetLavDip_Pens, 2))
        Assert.Equal(CDec(Moglie), Math.Round(Irpef.DetMoglie, 2))
        Assert.Equal(CDec(DetFigli), Irpef.DetFigli)
        Assert.Equal(0D, Irpef.DetFam)
        Assert.Equal(CDec(Netto), Math.Round(Irpef.ImpIrpefNetto, 2))
    End Sub

    <Fact>
    Public Sub RegionalSurchargeByPeriodAndRegion()
        Dim Irpef As New ClsCalcoloIrpef
        ' On 20,000 these are 1.23% in 2023 and 0.90% in 2005 for region 12.
        Assert.Equal(246D, Irpef.CalcoloIrpefRegionale("12", 20000, #6/1/2023#))
        Assert.Equal(180D, Irpef.CalcoloIrpefRegionale("12", 20000, #6/1/2005#))
        Assert.Equal("", Irpef.MessaggioErrore)
        ' An unknown region, or a year with no rate, returns 0 and names the region in
        ' MessaggioErrore.
        Assert.Equal(0D, Irpef.CalcoloIrpefRegionale("99", 20000, #6/1/2023#))
        Assert.Contains("regione 99", Irpef.MessaggioErrore)
        ' The message is cleared so the next Contains checks only the text of the following call.
        Irpef.MessaggioErrore = ""
        Assert.Equal(0D, Irpef.CalcoloIrpefRegionale("12", 20000, #6/1/1997#))
        Assert.Contains("regione 12", Irpef.MessaggioErrore)
    End Sub
End Class
