''' <summary>
''' Builds in memory the reference tables a tax calculation reads: income brackets with a rate and
''' the tax already due below each bracket, banded amounts for four groups (pensionato, dipendente,
''' coniuge, figli), and reduction codes with per-period percentages. The constructor first defines
''' every column schema, then fills each table from parallel literal arrays, then registers the
''' tables by name in the shared DsArchiviIrpef set and points Ds_ARC_Irpef at that set. Every
''' detail row carries the DataInizio of its period, and a companion date table lists each period
''' start once. The reduction rows go straight into tables that DsArchiviIrpef must already hold,
''' and only while TipoRiduzione is still empty.
''' </summary>
Public Class ClsTabelleIRPEF
    ''' <summary>
    ''' Starts as an empty DataSet of its own; the constructor's last step replaces it with a
    ''' reference to DsArchiviIrpef, so after construction it exposes the shared set.
    ''' </summary>
    Public Ds_ARC_Irpef As New DataSet

    ''' <summary>
    ''' One row per bracket: the period start, the bracket's lower and upper income bound, the rate
    ''' as a percentage, and the tax already due on all lower brackets of the same period.
    ''' </summary>
    Public TabAliquoteIrpef As New DataTable("TabAliquoteIrpef")
    ''' <summary>
    ''' Lists each distinct DataInizio used in TabAliquoteIrpef exactly once, thirteen rows after
    ''' loading.
    ''' </summary>
    Public TabDateIrpef As New DataTable("TabDateIrpef")
    ''' <summary>
    ''' Each TabDate table pairs with the detail table of the same suffix: the date table holds one
    ''' DataInizio per period, while the detail table repeats that DataInizio on every band row of
    ''' the period and adds DataFine.
    ''' </summary>
    Friend TabDateDetrazioniLavoroPensionato As New DataTable("TabDateDetrazioniLavoroPensionato")
    Friend TabDateDetrazioniLavoroDipendente As New DataTable("TabDateDetrazioniLavoroDipendente")
    Friend TabDetrazioniLavoroPensionato As New DataTable("TabDetrazioniLavoroPensionato")
    Friend TabDetrazioniLavoroDipendente As New DataTable("TabDetrazioniLavoroDipendente")
    Friend TabDateDetrazioniConiuge As New DataTable("TabDateDetrazioniConiuge")
    Friend TabDetrazioniConiuge As New DataTable("TabDetrazioniConiuge")
    Friend TabDateDetrazioniFigli As New DataTable("TabDateDetrazioniFigli")
    Friend TabDetrazioniFigli As New DataTable("TabDetrazioniFigli")
    Friend TabDateDetrazioniAltriFam As New DataTable("TabDateDetrazioniAltriFam")
    Friend TabDetrazioniAltriFam As New DataTable("TabDetrazioniAltriFam")

    ''' <summary>
    ''' Order matters: CreaTabella must run first, because every loader sets values by column name
    ''' and DataRow.Item throws ArgumentException for an unknown column. The tables are filled
    ''' before they are attached to the shared set.
    ''' </summary>
    Sub New()
        CreaTabella()
        CaricaDatiTabellaIrpef()
        CaricaDetrazioniPensionato()
        CaricaDetrazioniDipendente()
        CaricaDetrazioniConiuge()
        ' Unlike the other loaders, this one writes into tables looked up by name in
        ' DsArchiviIrpef (TipoRiduzione, DateRiduzioni, Riduzioni), so those tables must already
        ' exist there with the columns it sets.
        CaricatabellaRiduzione()
        CaricaDetrazioniAltriFam()
        CaricaDetrazioniFigli()
        ' Each table is added only if the set has no table of that name yet. A DataTable can
        ' belong to only one DataSet at a time, so on a later construction the names already
        ' match, this instance's freshly loaded tables stay detached, and the set keeps the tables
        ' of the instance that registered first.
        If Not DsArchiviIrpef.Tables.Contains("TabAliquoteIrpef") Then DsArchiviIrpef.Tables.Add(TabAliquoteIrpef)
        If Not DsArchiviIrpef.Tables.Contains("TabDateIrpef") Then DsArchiviIrpef.Tables.Add(TabDateIrpef)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniLavoroPensionato") Then DsArchiviIrpef.Tables.Add(TabDetrazioniLavoroPensionato)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniLavoroPensionato") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniLavoroPensionato)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniLavoroDipendente") Then DsArchiviIrpef.Tables.Add(TabDetrazioniLavoroDipendente)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniLavoroDipendente") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniLavoroDipendente)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniConiuge") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniConiuge)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniConiuge") Then DsArchiviIrpef.Tables.Add(TabDetrazioniConiuge)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniFigli") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniFigli)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniFigli") Then DsArchiviIrpef.Tables.Add(TabDetrazioniFigli)
        If Not DsArchiviIrpef.Tables.Contains("TabDateDetrazioniAltriFam") Then DsArchiviIrpef.Tables.Add(TabDateDetrazioniAltriFam)
        If Not DsArchiviIrpef.Tables.Contains("TabDetrazioniAltriFam") Then DsArchiviIrpef.Tables.Add(TabDetrazioniAltriFam)
        ' From here on Ds_ARC_Irpef and DsArchiviIrpef refer to the same DataSet object, so a
        ' change made through either is seen through both.
        Ds_ARC_Irpef = DsArchiviIrpef
    End Sub

    ''' <summary>
    ''' Defines columns only; no rows are created here. Date tables get the single DataInizio
    ''' column, and the five banded detail tables share one six-column layout, which lets every
    ''' loader below fill its rows with the same loop shape.
    ''' </summary>
    Private Sub CreaTabella()
        With TabDateIrpef
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        End With

        With TabAliquoteIrpef
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
            .Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
            ' Stored as Single while the amounts are Decimal, so any calculation combining it with
            ' ImportoIniziale or ImpostaMassima needs a conversion.
            .Columns.Add("Percentuale", Type.GetType("System.Single"))
            .Columns.Add("ImpostaMassima", Type.GetType("System.Decimal"))
        End With
        With TabDateDetrazioniLavoroDipendente
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        End With

        With TabDetrazioniLavoroDipendente
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
            ' DataFine closes the period of each band row; the loaders give the latest period a
            ' far-future date so it stays open.
            .Columns.Add("DataFine", Type.GetType("System.DateTime"))
            .Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
            .Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))
        End With

        With TabDateDetrazioniLavoroPensionato
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        End With

        With TabDetrazioniLavoroPensionato
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
            .Columns.Add("DataFine", Type.GetType("System.DateTime"))
            .Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
            .Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))
        End With

        With TabDateDetrazioniConiuge
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        End With

        With TabDetrazioniConiuge
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
            .Columns.Add("DataFine", Type.GetType("System.DateTime"))
            .Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
            .Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))
        End With
        With TabDateDetrazioniFigli
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        End With

        With TabDetrazioniFigli
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
            .Columns.Add("DataFine", Type.GetType("System.DateTime"))
            .Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
            .Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))
        End With
        With TabDateDetrazioniAltriFam
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
        End With

        With TabDetrazioniAltriFam
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
            .Columns.Add("DataFine", Type.GetType("System.DateTime"))
            .Columns.Add("ImportoIniziale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoFinale", Type.GetType("System.Decimal"))
            .Columns.Add("ImportoDetrazione", Type.GetType("System.Decimal"))
            .Columns.Add("DetrazioneMinima", Type.GetType("System.Decimal"))
        End With

    End Sub
    Private Sub CreaRelazione()
        'definizione di una relazione
        Dim TipoRiduzioni As DataColumn = Ds_ARC_Irpef.Tables("TipoRiduzioni").Columns("CodiceRiduzione")
        Dim TabRiduzioni As DataColumn = Ds_ARC_Irpef.Tables("TabRiduzioni").Columns("CodiceRiduzione")
        Dim myRelation As DataRelation
        myRelation = New DataRelation("CodiceRiduzione", TipoRiduzioni, TabRiduzioni)
        Ds_ARC_Irpef.Relations.Add(myRelation)
        'Definizioni delle ColonneCalcolo
        Ds_ARC_Irpef.Tables("TabRiduzioni").Columns("C_NomeRiduzione").Expression = _
            "Parent(Codiceriduzione).NomeRiduzione"
    End Sub

    Private Sub CaricaDatiTabellaIrpef()
        ' Thirteen period starts; each must equal the dates used for that period in
        ' DataIrpefArray, since the two tables are linked only by equal DataInizio values.
        Dim DataIrpef() As DateTime = {#1/1/1994#, #4/1/1996#, #1/1/1997#, #1/1/1998#, #1/1/2000#, #1/1/2001#, _
                                      #1/1/2002#, #1/1/2003#, #1/1/2005#, #1/1/2007#, #1/1/2022#, #1/1/2024#, _
                                      #1/1/2026#}

        Dim DataIrpefArray() As DateTime = {DataIrpef(0), DataIrpef(0), DataIrpef(0), DataIrpef(0), DataIrpef(0), DataIrpef(0), _
                                             #4/1/1996#, #4/1/1996#, #4/1/1996#, #4/1/1996#, #4/1/1996#, #4/1/1996#, _
                                             #1/1/1997#, #1/1/1997#, #1/1/1997#, #1/1/1997#, #1/1/1997#, #1/1/1997#, _
                                             #1/1/1998#, #1/1/1998#, #1/1/1998#, #1/1/1998#, #1/1/1998#, _
                                             #1/1/2000#, #1/1/2000#, #1/1/2000#, #1/1/2000#, #1/1/2000#, _
                                             #1/1/2001#, #1/1/2001#, #1/1/2001#, #1/1/2001#, #1/1/2001#, _
                                             #1/1/2002#, #1/1/2002#, #1/1/2002#, #1/1/2002#, #1/1/2002#, _
                                             #1/1/2003#, #1/1/2003#, #1/1/2003#, #1/1/2003#, #1/1/2003#, _
                                             #1/1/2005#, #1/1/2005#, #1/1/2005#, #1/1/2005#, _
                                             #1/1/2007#, #1/1/2007#, #1/1/2007#, #1/1/2007#, #1/1/2007#, _
                                             #1/1/2022#, #1/1/2022#, #1/1/2022#, #1/1/2022#, _
                                             #1/1/2024#, #1/1/2024#, #1/1/2024#, _
                                             #1/1/2026#, #1/1/2026#, #1/1/2026#}
        Dim ImportoInizio() As Decimal = {0, 7200001, 14400001, 30000001, 60000001, 150000001, _
                                            0, 7200001, 14400001, 30000001, 60000001, 150000001, _
                                            0, 7200001, 14400001, 30000001, 60000001, 150000001, _
                                          0, 15000001, 30000001, 60000001, 135000001, _
                                         0, 20000001, 30000001, 60000001, 135000001, _
                                         0, 20000001, 30000001, 60000001, 135000001, _
                                         0, 10329.151, 15493.701, 30987.421, 69721.691, _
                                         0, 15000.01, 29000.01, 32600.01, 70000.01, _
                                         0, 26000.01, 33500.01, 100000.01, _
                                         0, 15000.01, 28000.01, 55000.01, 75000.01, _
                                         0, 15000.01, 28000.01, 50000.01, _
                                         0, 28000.01, 50000.01, _
                                         0, 28000.01, 50000.01}
        ' The top bracket of every period ends at the same 1000000000 value. From 2002 on, a
        ' bracket ends one cent below where the next one starts, for example 15000 followed by
        ' 15000.01.
        Dim Importofine() As Decimal = {7200000, 14400000, 30000000, 60000000, 150000000, 1000000000, _
                                           7200001, 14400001, 30000001, 60000001, 150000001, 1000000000, _
                                           7200001, 14400001, 30000001, 60000001, 150000001, 1000000000, _
                                           15000001, 30000001, 60000001, 135000001, 1000000000, _
                                           20000001, 30000001, 60000001, 135000001, 1000000000, _
                                           20000001, 30000001, 60000001, 135000001, 1000000000, _
                                          10329.15, 15493.7, 30987.42, 69721.69, 1000000000, _
                                          15000, 29000, 32600, 70000, 1000000000, _
                                           26000, 33500, 100000, 1000000000, _
                                          15000, 28000, 55000, 75000, 1000000000, _
                                           15000, 28000, 50000, 1000000000, _
                                           28000, 50000, 1000000000, _
                                           28000, 50000, 1000000000}
        ' Rates are percentages, not fractions: 15000 × 23 / 100 = 3450 is the second-bracket
        ' ImpostaMassima for 2007 and 2022. Group sizes follow the brackets: six per period
        ' through 1997, five from 1998 to 2003 and for 2007, four for 2005 and 2022, three for
        ' 2024 and 2026.
        Dim Aliquote() As Single = {10, 22, 27, 34, 41, 46, 10, 22, 27, 34, 41, 46, 10, 22, 27, 34, 41, 46, _
                                    18.5, 26.5, 33.5, 39.5, 45.5, 18.5, 25.5, 33.5, 39.5, 45.5, _
                                    18, 24, 32, 39, 45, 18, 24, 32, 39, 45, _
                                    23, 29, 31, 39, 45, 23, 33, 39, 43, _
                                    23, 27, 38, 41, 43, 23, 25, 35, 43, _
                                    23, 35, 43, 23, 33, 43}
        ' In the 2026 rows ImpostaMassima equals the tax already due on all lower brackets of the
        ' same period: 28000 × 23% = 6440 at the second bracket, and 6440 + 22000 × 33% = 13700 at
        ' the third. Adding the bracket rate on the excess over its start then gives, for 60000,
        ' 13700 + 9999.99 × 43% = 18000 to the cent.
        Dim ImpostaMax() As Decimal = {0, 720000, 2304000, 6516000, 16716000, 53616000, 0, 720000, 2304000, 6516000, 16716000, 53616000, _
                                      0, 720000, 2304000, 6516000, 16716000, 53616000, 0, 2775000, 6750000, 16800000, 46425000, _
                                      0, 3700000, 6250000, 16300000, 45925000, 0, 3600000, 6000000, 15600000, 44850000, 0, _
                                      1859, 3099, 8057, 23163, 0, 3450, 7510, 8626, 23212, 0, 5980, 8455, 34390, _
                                      0, 3450, 6960, 17220, 25420, _
                                      0, 3450, 6700, 14400, 0, 6440, 14140, _
                                      0, 6440, 13700}
        ' One TabDateIrpef row per period start, in the same ascending order as the bracket
        ' groups.
        For Each item As DateTime In DataIrpef
            Dim Riga As DataRow = TabDateIrpef.NewRow()
            With Riga
                .Item("DataInizio") = item
                TabDateIrpef.Rows.Add(Riga)
            End With
        Next
        ' Worked check for 2024: the second bracket starts at 28000.01 with ImpostaMassima 6440 =
        ' 28000 × 23%, the third at 50000.01 with 14140 = 6440 + 22000 × 35%. For 1994, 7200000 ×
        ' 10% = 720000 and 720000 + 7200000 × 22% = 2304000. Changing a rate or a bound therefore
        ' means recomputing ImpostaMassima for every later bracket of that period.
        For I As Integer = 0 To ImportoInizio.Count - 1
            Dim Riga As DataRow = TabAliquoteIrpef.NewRow()
            With Riga
                .Item("DataInizio") = DataIrpefArray(I)
                .Item("ImportoIniziale") = ImportoInizio(I)
                .Item("ImportoFinale") = Importofine(I)
                .Item("Percentuale") = Aliquote(I)
                .Item("ImpostaMassima") = ImpostaMax(I)
                TabAliquoteIrpef.Rows.Add(Riga)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Loads three periods (2007–2009, 2010–2021, 2022 onward) with two, four and five bands,
    ''' eleven rows in all. Inside a period a band's ImportoFinale equals the next band's
    ''' ImportoIniziale (3100, 8500, 28000, 50000 in 2022), so which band owns an exact boundary
    ''' value depends on how the reading code compares.
    ''' </summary>
    Private Sub CaricaDetrazioniPensionato()

        Dim DataDal() As DateTime = {#1/1/2007#, #1/1/2010#, #1/1/2022#}
        ' The latest period ends at 1/1/3000 to stay open; the periods leave no gap, each ending
        ' the day before the next one starts.
        Dim DataAl() As DateTime = {#12/31/2009#, #12/31/2021#, #1/1/3000#}
        ' Two rows for DataDal(0), four for DataDal(1), five for DataDal(2); these counts must
        ' match the band groups in the amount arrays below, and DataFineArray must repeat the same
        ' pattern.
        Dim DataInizioArray() As DateTime = {DataDal(0), DataDal(0), _
                                             DataDal(1), DataDal(1), DataDal(1), DataDal(1), _
                                             DataDal(2), DataDal(2), DataDal(2), DataDal(2), DataDal(2)}
        Dim DataFineArray() As DateTime = {DataAl(0), DataAl(0), _
                                             DataAl(1), DataAl(1), DataAl(1), DataAl(1), _
                                             DataAl(2), DataAl(2), DataAl(2), DataAl(2), DataAl(2)}

        Dim ImportoInizio() As Decimal = {0, 7500, _
                                          0, 7500, 15000, 55000, _
                                         0, 3100, 8500, 28000, 50000}
        Dim Importofine() As Decimal = {7500, 55000, _
                                       7500, 15000, 55000, 1000000, _
                                        3100, 8500, 28000, 50000, 1000000}
        ' Read by index alongside the bounds, so all four amount arrays must hold exactly eleven
        ' entries in the same period and band order.
        Dim detrazione() As Decimal = {1725.0, 1725, 9, 470, 0, 0, _
                                       0.0, 1955, 1255, 700, 0}
        Dim detrazioneMin() As Decimal = {0, 0, 1725, 1255, 1255, 0, _
                                          713, 713, 700, 700, 0}
        ' Three date rows, one per DataDal entry.
        For Each item As DateTime In DataDal
            Dim Riga As DataRow = TabDateDetrazioniLavoroPensionato.NewRow()
            With Riga
                .Item("DataInizio") = item
                TabDateDetrazioniLavoroPensionato.Rows.Add(Riga)
            End With
        Next
        For I As Integer = 0 To ImportoInizio.Count - 1
            Dim Riga As DataRow = TabDetrazioniLavoroPensionato.NewRow()
            With Riga
                .Item("DataInizio") = DataInizioArray(I)
                .Item("DataFine") = DataFineArray(I)
                .Item("ImportoIniziale") = ImportoInizio(I)
                .Item("ImportoFinale") = Importofine(I)
                .Item("ImportoDetrazione") = detrazione(I)
                .Item("DetrazioneMinima") = detrazioneMin(I)
                TabDetrazioniLavoroPensionato.Rows.Add(Riga)
            End With
        Next
    End Sub
    ''' <summary>
    ''' Two periods with the same structure as the pensioner loader: 2007–2021 in five bands and
    ''' 2022 onward in four, nine rows in all. Adjacent bands share their boundary value (3000,
    ''' 8000, 15000, 55000, then 15000, 28000, 50000), and the top band of each period ends at
    ''' 10000000.
    ''' </summary>
    Private Sub CaricaDetrazioniDipendente()

        Dim DataDal() As DateTime = {#1/1/2007#, #1/1/2022#}
        Dim DataAl() As DateTime = {#12/31/2021#, #1/1/3000#}
        Dim DataInizioArray() As DateTime = {DataDal(0), DataDal(0), DataDal(0), DataDal(0), DataDal(0), _
                                             DataDal(1), DataDal(1), DataDal(1), DataDal(1)}
        Dim DataFineArray() As DateTime = {DataAl(0), DataAl(0), DataAl(0), DataAl(0), DataAl(0), _
                                           DataAl(1), DataAl(1), DataAl(1), DataAl(1)}

        Dim ImportoInizio() As Decimal = {0, 3000, 8000, 15000, 55000, _
                                         0, 15000, 28000, 50000}
        Dim Importofine() As Decimal = {3000, 8000, 15000, 55000, 10000000, _
                                       15000, 28000, 50000, 10000000}
        Dim detrazione() As Decimal = {0.0, 1840.0, 502, 1338, 0, _
                               1880, 1190, 1910, 0}
        Dim detrazioneMin() As Decimal = {690, 690, 1338, 1338, 0, _
                                         690, 1910, 1910, 0}
        For Each item As DateTime In DataDal
            Dim Riga As DataRow = TabDateDetrazioniLavoroDipendente.NewRow()
            With Riga
                .Item("DataInizio") = item
                TabDateDetrazioniLavoroDipendente.Rows.Add(Riga)
            End With
        Next
        For I As Integer = 0 To ImportoInizio.Count - 1
            Dim Riga As DataRow = TabDetrazioniLavoroDipendente.NewRow()
            With Riga
                .Item("DataInizio") = DataInizioArray(I)
                .Item("DataFine") = DataFineArray(I)
                .Item("ImportoIniziale") = ImportoInizio(I)
                .Item("ImportoFinale") = Importofine(I)
                .Item("ImportoDetrazione") = detrazione(I)
                .Item("DetrazioneMinima") = detrazioneMin(I)
                TabDetrazioniLavoroDipendente.Rows.Add(Riga)
            End With
        Next
    End Sub


    ''' <summary>
    ''' Loads 2004–2006 in four bands and 2007 onward in ten. Unlike the other banded loaders,
    ''' neighbouring bands do not share a value: the 2004 bands step by one cent (15493.71 then
    ''' 15493.72) and the 2007 bands by one unit (15000 then 15001).
    ''' </summary>
    Private Sub CaricaDetrazioniConiuge()
        Dim DataDal() As DateTime = {#1/1/2004#, #1/1/2007#}
        ' This table's open period ends at 12/31/3000, not the 1/1/3000 used by the pensioner and
        ' employee loaders.
        Dim DataAl() As DateTime = {#12/31/2006#, #12/31/3000#}
        Dim DataInizioArray() As DateTime = {DataDal(0), DataDal(0), DataDal(0), DataDal(0), _
                                            DataDal(1), DataDal(1), DataDal(1), DataDal(1), DataDal(1), DataDal(1), DataDal(1), DataDal(1), DataDal(1), DataDal(1)}
        Dim DataFineArray() As DateTime = {DataAl(0), DataAl(0), DataAl(0), DataAl(0), _
                                            DataAl(1), DataAl(1), DataAl(1), DataAl(1), DataAl(1), DataAl(1), DataAl(1), DataAl(1), DataAl(1), DataAl(1)}
        ' The first line holds the four 2004 starts plus the first 2007 start (0), so the line
        ' breaks do not follow the period split; when editing, count from the front: indexes 0–3
        ' belong to 2004 and 4–13 to 2007.
        Dim ImportoInizio() As Decimal = {0, 15493.72, 30987.42, 51645.7, 0, _
                                            15001, 29001, 29201, 34701, 35001, 35101, 35201, 40001, 80001}
        Dim Importofine() As Decimal = {15493.71, 30987.41, 51645.69, 10000000, _
                                      15000, 29000, 29200, 34700, 35000, 35100, 35200, 40000, 80000, 100000000}
        ' Same split: indexes 0–3 are the 2004 amounts and 4–13 the 2007 ones; in the 2007 period
        ' only index 4 (110) and index 12 (690) are non-zero.
        Dim detrazione() As Decimal = {546.18, 496.6, 459.42, 422.23, 110.0, _
                                       0, 0, 0, 0, 0, 0, 0, 690, 0}
        ' Index 12, the 40001–80000 band, stores -1, the only negative DetrazioneMinima loaded in
        ' this class; it is copied unchanged like every other value.
        Dim detrazioneMin() As Decimal = {0, 0, 0, 0, 800, _
                                          690, 700, 710, 720, 710, 700, 690, -1, 0}
        For Each item As DateTime In DataDal
            Dim Riga As DataRow = TabDateDetrazioniConiuge.NewRow()
            With Riga
                .Item("DataInizio") = item
                TabDateDetrazioniConiuge.Rows.Add(Riga)
            End With
        Next
        For I As Integer = 0 To ImportoInizio.Count - 1
            Dim Riga As DataRow = TabDetrazioniConiuge.NewRow()
            With Riga
                .Item("DataInizio") = DataInizioArray(I)
                .Item("DataFine") = DataFineArray(I)
                .Item("ImportoIniziale") = ImportoInizio(I)
                .Item("ImportoFinale") = Importofine(I)
                .Item("ImportoDetrazione") = detrazione(I)
                .Item("DetrazioneMinima") = detrazioneMin(I)
                TabDetrazioniConiuge.Rows.Add(Riga)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Fills the three reduction tables of DsArchiviIrpef: TipoRiduzione with code and name pairs,
    ''' DateRiduzioni with seven period starts, and Riduzioni with per-code percentages for each
    ''' period through CaricaRigaRiduzione. Each block has its own Try, so a failure in one period
    ''' is passed to MostraErrore_Tasse and the remaining periods still load.
    ''' </summary>
    Private Sub CaricatabellaRiduzione()
        ' If TipoRiduzione already has rows, the method returns before touching DateRiduzioni and
        ' Riduzioni too, so the three tables are filled together once per shared DataSet rather
        ' than once per instance.
        If DsArchiviIrpef.Tables("TipoRiduzione").Rows.Count > 0 Then Exit Sub
        Try
            ' CodRid and NomRid are parallel and the loop length comes from CodRid; a shorter
            ' NomRid throws partway, leaving the earlier rows added, and the Catch below reports
            ' it.
            Dim CodRid() As String = {"ASS", "ENA", "FCR", "GES", "INP", "OPR", "SIN", "TES"}
            Dim NomRid() As String = {"Assistenza sanitaria", "E.N.A.M.", "Fondo Credito", "Gescal", "INPDAP", "OP. di previdenza", "Sindacato", "Tesoro"}
            For I As Integer = 0 To CodRid.Count - 1
                Dim Riga As DataRow = DsArchiviIrpef.Tables("TipoRiduzione").NewRow
                With Riga
                    .Item("CodiceRiduzione") = CodRid(I)
                    .Item("NomeRiduzione") = NomRid(I)
                    DsArchiviIrpef.Tables("TipoRiduzione").Rows.Add(Riga)
                End With
            Next
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Tipo Riduzioni", "")
        End Try
        ' These seven dates are written to DateRiduzioni and also passed by index 0 to 6 as the
        ' period start of each block below, so a new period needs both a new date here and a block
        ' using the matching index.
        Dim DataRiduzioni() As DateTime = {#1/1/1994#, #1/1/1995#, #1/1/1997#, #1/1/1998#, #1/1/2000#, #1/1/2002#, #1/1/2007#}
        For Each item As DateTime In DataRiduzioni
            Dim Riga As DataRow = DsArchiviIrpef.Tables("DateRiduzioni").NewRow
            With Riga
                .Item("DataInizio") = item
                DsArchiviIrpef.Tables("DateRiduzioni").Rows.Add(Riga)
            End With
        Next
        Try
            Dim CodRid() As String = {"ASS", "ENA", "FCR", "GES", "OPR", "TES"}
            Dim PercStip() As Single = {1, 0.8, 0.5, 0.35, 2.5, 8.2}
            Dim PercSuStipendio() As Int16 = {100, 80, 80, 100, 80, 118}
            Dim PercCont() As Single = {1, 0, 0, 0.35, 2, 0}
            Dim PercSuCont() As Int16 = {100, 0, 0, 100, 60, 0}
            CaricaRigaRiduzione(DataRiduzioni(0), CodRid, PercStip, PercSuStipendio, PercCont, PercSuCont)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Riduzioni", "")
        End Try
        Try
            Dim CodRid() As String = {"ASS", "ENA", "FCR", "GES", "OPR", "TES"}
            Dim PercStip() As Single = {1, 0.8, 0.5, 0, 2.5, 8.2}
            Dim PercSuStipendio() As Int16 = {100, 80, 80, 0, 80, 118}
            Dim PercCont() As Single = {1, 0, 0, 0, 2, 8.2}
            Dim PercSuCont() As Int16 = {100, 0, 0, 0, 60, 118}
            CaricaRigaRiduzione(DataRiduzioni(1), CodRid, PercStip, PercSuStipendio, PercCont, PercSuCont)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Riduzioni", "")
        End Try
        Try
            Dim CodRid() As String = {"ASS", "ENA", "FCR", "GES", "OPR", "TES"}
            Dim PercStip() As Single = {1, 0.8, 0.5, 0, 2.5, 8.75}
            Dim PercSuStipendio() As Int16 = {100, 80, 80, 0, 80, 100}
            Dim PercCont() As Single = {1, 0, 0, 0, 2, 8.75}
            Dim PercSuCont() As Int16 = {100, 0, 0, 0, 60, 100}
            CaricaRigaRiduzione(DataRiduzioni(2), CodRid, PercStip, PercSuStipendio, PercCont, PercSuCont)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Riduzioni", "")
        End Try
        Try
            Dim CodRid() As String = {"ASS", "ENA", "FCR", "GES", "OPR", "TES"}
            Dim PercStip() As Single = {1, 0.8, 0.35, 0, 2.5, 8.75}
            Dim PercSuStipendio() As Int16 = {100, 80, 80, 0, 80, 100}
            Dim PercCont() As Single = {1, 0, 0, 0.35, 2, 8.75}
            Dim PercSuCont() As Int16 = {100, 0, 100, 0, 60, 100}
            CaricaRigaRiduzione(DataRiduzioni(3), CodRid, PercStip, PercSuStipendio, PercCont, PercSuCont)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Riduzioni", "")
        End Try
        Try
            ' From this period INP takes the sixth slot that TES held, with the same values TES
            ' had in 1998 (8.75 on 100 for both stipendio and contingenza); the other five codes
            ' are unchanged from 1998.
            Dim CodRid() As String = {"ASS", "ENA", "FCR", "GES", "OPR", "INP"}
            Dim PercStip() As Single = {1, 0.8, 0.35, 0, 2.5, 8.75}
            Dim PercSuStipendio() As Int16 = {100, 80, 80, 0, 80, 100}
            Dim PercCont() As Single = {1, 0, 0, 0.35, 2, 8.75}
            Dim PercSuCont() As Int16 = {100, 0, 100, 0, 60, 100}
            CaricaRigaRiduzione(DataRiduzioni(4), CodRid, PercStip, PercSuStipendio, PercCont, PercSuCont)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Riduzioni", "")
        End Try
        Try
            ' From 2002 the list shrinks to four codes in a new order (ENA, FCR, INP, OPR), so ASS
            ' and GES get no Riduzioni row for this period or the next.
            Dim CodRid() As String = {"ENA", "FCR", "INP", "OPR"}
            Dim PercStip() As Single = {0.8, 0.35, 8.75, 2.5}
            Dim PercSuStipendio() As Int16 = {100, 100, 100, 80}
            Dim PercCont() As Single = {0, 0.35, 8.75, 2}
            Dim PercSuCont() As Int16 = {0, 100, 100, 60}
            CaricaRigaRiduzione(DataRiduzioni(5), CodRid, PercStip, PercSuStipendio, PercCont, PercSuCont)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Riduzioni", "")
        End Try
        Try
            Dim CodRid() As String = {"ENA", "FCR", "INP", "OPR"}
            ' 2007 differs from 2002 only in INP (8.8 instead of 8.75 on both parts) and in OPR's
            ' contingenza values (2.5 on 80 instead of 2 on 60).
            Dim PercStip() As Single = {0.8, 0.35, 8.8, 2.5}
            Dim PercSuStipendio() As Int16 = {100, 100, 100, 80}
            Dim PercCont() As Single = {0, 0.35, 8.8, 2.5}
            Dim PercSuCont() As Int16 = {0, 100, 100, 80}
            CaricaRigaRiduzione(DataRiduzioni(6), CodRid, PercStip, PercSuStipendio, PercCont, PercSuCont)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "Carica Riduzioni", "")
        End Try
    End Sub

    ''' <summary>
    ''' Adds one Riduzioni row per code, all stamped with the same datain. The loop is bounded by
    ''' CodRid, so the other four arrays must be at least as long; a shorter one throws
    ''' IndexOutOfRangeException partway, the rows added so far remain, and the caller's Catch
    ''' reports it.
    ''' </summary>
    Private Sub CaricaRigaRiduzione(ByVal datain As DateTime, ByVal CodRid() As String, ByVal PercStip() As Single, _
                                    ByVal PercSuSti() As Int16, ByVal PercCont() As Single, ByVal PercSuCont() As Int16)
        For I As Integer = 0 To CodRid.Count - 1
            Dim Riga As DataRow = DsArchiviIrpef.Tables("Riduzioni").NewRow
            With Riga
                .Item("DataInizio") = datain
                .Item("CodiceRiduzione") = CodRid(I)
                .Item("PercStipendio") = PercStip(I)
                .Item("PercSuStipendio") = PercSuSti(I)
                .Item("PercContingenza") = PercCont(I)
                .Item("PercSuContingenza") = PercSuCont(I)
                DsArchiviIrpef.Tables("Riduzioni").Rows.Add(Riga)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Loads five consecutive periods from 1994 to 2001, one row each, with no income bands; each
    ''' period ends the day before the next one starts.
    ''' </summary>
    Private Sub CaricaDetrazioniFigli()
        Dim DataInizio() As Date = {#1/1/1994#, #1/1/1995#, #1/1/1997#, #1/1/1999#, #1/1/2000#}
        Dim DataFine() As Date = {#12/31/1994#, #12/31/1996#, #12/31/1998#, #12/31/1999#, #12/31/2001#}

        ' ImportoInizio(4) declares five elements (upper bound 4), all left at zero, so every row
        ' gets 0 for both bounds; its Count of five also sets the loop length, which matches the
        ' five dates and five amounts.
        Dim ImportoInizio(4) As Decimal
        Dim ImportoFine(4) As Decimal
        Dim detrazione() As Decimal = {91438, 94437, 96515, 336000, 173.55}
        For Each item As DateTime In DataInizio
            Dim Riga As DataRow = TabDateDetrazioniFigli.NewRow()
            With Riga
                .Item("DataInizio") = item
                TabDateDetrazioniFigli.Rows.Add(Riga)
            End With
        Next
        For I As Int32 = 0 To ImportoInizio.Count - 1
            Dim Riga As DataRow = TabDetrazioniFigli.NewRow()
            With Riga
                .Item("DataInizio") = DataInizio(I)
                .Item("DataFine") = DataFine(I)
                .Item("ImportoIniziale") = ImportoInizio(I)
                .Item("ImportoFinale") = ImportoFine(I)
                .Item("ImportoDetrazione") = detrazione(I)
                ' Every row gets zero here; the Integer literal is stored into the Decimal column.
                .Item("DetrazioneMinima") = 0
                TabDetrazioniFigli.Rows.Add(Riga)
            End With
        Next
    End Sub

    Private Sub CaricaDetrazioniAltriFam()
    End Sub

End Class
