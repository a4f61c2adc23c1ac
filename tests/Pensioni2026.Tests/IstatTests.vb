Imports Pensioni_2026

''' <summary>
''' The ISTAT data that the start-up loads, and the INPS index read from them.
''' </summary>
Public Class IstatTests
    Public Sub New()
        Programma.Avvia()
    End Sub

    <Fact>
    Public Sub TheLoadedIndexesAndInflationFitTheirNeighbours()
        Assert.Equal(125.3, CDbl(Vb_Istat.Indice_Istat(1965, 7)), 1)
        Assert.Equal(135.3, CDbl(Vb_Istat.Indice_Istat(2009, 7)), 1)
        Assert.Equal(5.4, CDbl(DsIstat.Tables("TabIndiciIstat").Rows.Find(1995)("Inflazione")), 1)
    End Sub

    <Fact>
    Public Sub InpsIndexOfAYearAndOfAYearAfterTheTable()
        Assert.Equal(127.9061, CDbl(Vb_Istat.Indice_INPS(2000)), 3)
        ' Later years take the last one, 2024.
        Assert.Equal(201.8042, CDbl(Vb_Istat.Indice_INPS(2030)), 3)
    End Sub
End Class
