Imports CNPensSt_26

Public Class StipendiTests
    ' Role 8 (Secon) is level 7; role 13 (DirigSco) level 0.
    Private Shared Function Importi() As ClsLegge_Importi
        Dim Legge As New ClsLegge_Importi
        Dim Mansione = Legge.Ds_Stipendi.Tables.Add("TabMansione")
        Mansione.Columns.Add("CodiceMansione", GetType(Integer))
        Mansione.Columns.Add("LivelloStipendio", GetType(Integer))
        ' Keyed on CodiceMansione, so each role code maps to one level.
        Mansione.PrimaryKey = {Mansione.Columns("CodiceMansione")}
        Mansione.Rows.Add(8, 7)
        Mansione.Rows.Add(13, 0)
        For Each Nome In {"Stipendi", "Contingenza", "VacaAumenti"}
            ' All three amount tables share these four columns, and VacaAumenti also gets an end
            ' date and a kind below.
            With Legge.Ds_Stipendi.Tables.Add(Nome).Columns
                .Add("anno", GetType(Integer))
                .Add("livello", GetType(Integer))
                .Add("DataInizio", GetType(Date))
                .Add("Importo", GetType(Decimal))
            End With
        Next
        With Legge.Ds_Stipendi.Tables("VacaAumenti").Columns
            .Add("DataFine", GetType(Date))
            .Add("TipoAumento", GetType(String))
        End With
        ' Level 7 has three class-0 starts and one class-1 start.
        With Legge.Ds_Stipendi.Tables("Stipendi").Rows
            .Add(0, 7, #1/1/2018#, 20000)
            .Add(0, 7, #1/1/2019#, 21000)
            .Add(0, 7, #1/1/2021#, 22000)
            .Add(1, 7, #1/1/2019#, 25000)
        End With
        ' Two contingenza starts for level 7; the later one, 1992, is the one in force in 1993.
        Legge.Ds_Stipendi.Tables("Contingenza").Rows.Add(0, 7, #1/1/1990#, 1000)
        Legge.Ds_Stipendi.Tables("Contingenza").Rows.Add(0, 7, #1/1/1992#, 1100)
        Legge.Ds_Stipendi.Tables("VacaAumenti").Rows.Add(0, 7, #1/1/2019#, 10, #1/1/2020#, "Va")
        ' A higher class's row with an older start: the latest start still wins.
        Legge.Ds_Stipendi.Tables("VacaAumenti").Rows.Add(1, 7, #1/1/2018#, 50, #1/1/2020#, "Au")
        Return Legge
    End Function

    <Fact>
    Public Sub ImpStipendiTakesTheLatestRowOfTheClass()
        ' Role 8 is level 7. Of the class-0 rows begun by 01/06/2020, the 2019 one is the latest,
        ' giving 21000. The 2021 row has not begun, and the class-1 row belongs to another class.
        Assert.Equal(21000D, Importi().ImpStipendi(0, 8, #6/1/2020#))
    End Sub

    <Fact>
    Public Sub ImpContingenzaIsTwelveMonthsAndNoneAtLevelZero()
        Dim Legge = Importi()
        ' The 1992 row is in force, 1100 a month, and 1100 × 12 = 13200.
        Assert.Equal(13200D, Legge.ImpContingenza(8, #6/1/1993#))
        Dim Stato As Integer
        ' Level 0 has no contingenza, so 0 is returned with Stato −1.
        Assert.Equal(0D, Legge.ImpContingenza(13, #6/1/1993#, Stato))
        Assert.Equal(-1, Stato)
    End Sub

    <Fact>
    Public Sub VacanzAumentoNamesItsKindOrReportsNone()
        Dim Legge = Importi()
        Dim Codice As String = "", Tipo As String = ""
        ' For class 1 at 01/06/2019, the "Va" row, begun 2019, wins over the "Au" row, begun 2018:
        ' 10 a month × 12 = 120.
        Assert.Equal(120D, Legge.VacanzAumento(#6/1/2019#, 1, 8, Codice, Tipo))
        Assert.Equal("Va", Codice)
        Assert.Equal("Vacanza Contr.", Tipo)
        ' Both rows end on 01/01/2020, so none covers 01/06/2020, and the result is 0 with a
        ' message.
        Assert.Equal(0D, Legge.VacanzAumento(#6/1/2020#, 0, 8, Codice, Tipo))
        Assert.Equal("Nessuna data trovata in compenso aggiuntivo", Legge.MessaggioErrore)
    End Sub

    <Fact>
    Public Sub ImpVacanzaContrattoTakesTheLatestStart()
        Dim Legge = Importi()
        ' A copy of VacaAumenti under the table name ImpVacanza_Contratto uses, with Recuperata
        ' False on each row. The same two rows must then give VacanzAumento's 120 and "Va".
        Dim Vacanza As DataTable = Legge.Ds_Stipendi.Tables("VacaAumenti").Copy()
        Vacanza.TableName = "Vacanza_Contratto"
        Vacanza.Columns.Add("Recuperata", GetType(Boolean))
        For Each Riga As DataRow In Vacanza.Rows
            Riga("Recuperata") = False
        Next
        Legge.Ds_Stipendi.Tables.Add(Vacanza)
        Dim Codice As String = ""
        Assert.Equal(120D, Legge.ImpVacanza_Contratto(#6/1/2019#, 1, 8, Codice))
        Assert.Equal("Va", Codice)
    End Sub

    <Fact>
    Public Sub ImportiFissiByRoleAndDate()
        Dim Legge = Importi()
        Assert.Equal(647.79D, Legge.ImportiFissi(12, #12/31/2002#))
        ' Role 8's amount stops at the end of 1995: 240000 on 31/12/1995 and 0 the next day.
        Assert.Equal(240000D, Legge.ImportiFissi(8, #12/31/1995#))
        Assert.Equal(0D, Legge.ImportiFissi(8, #1/1/1996#))
        ' Role 13, at level 0, gets nothing in 1994.
        Assert.Equal(0D, Legge.ImportiFissi(13, #6/1/1994#))
    End Sub

    <Fact>
    Public Sub UnknownRoleHasNoLevel()
        Dim Legge = Importi()
        Dim Livello As Integer
        ' Role 99 is not in TabMansione, so the result is −1 with a message in MessaggioErrore and
        ' no message box.
        Assert.Empty(Messaggi.Raccogli(Sub() Livello = Legge.LivelloStipendio(99)))
        Assert.Equal(-1, Livello)
        Assert.Equal("Errore nel codice della Mansione", Legge.MessaggioErrore)
    End Sub
End Class
