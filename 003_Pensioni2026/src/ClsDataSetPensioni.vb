''' <summary>
''' The program's data sets. Each table that the code reads as DsX.Name is a field of its data set,
''' built with the columns that the code reads and writes. Schemas come from ClsCreaTabelle where
''' it has a builder for the table. Tables that only a grid shows start with no columns.
''' </summary>
Friend Class ClsDsCalcoli
    Inherits DataSet

    ''' <summary>
    ''' Each table is created and added by its field initializer, which VB runs after the base
    ''' DataSet constructor and before the body of Sub New, so New can already hand these tables to
    ''' builders; a second table of the same name in this set would make Tables.Add throw
    ''' DuplicateNameException.
    ''' </summary>
    Friend ReadOnly DatiUtiliPensione As DataTable = Tables.Add("DatiUtiliPensione")
    Friend ReadOnly DatoErrore As DataTable = Tables.Add("DatoErrore")
    Friend ReadOnly DatiOreGiorno As DataTable = Tables.Add("DatiOreGiorno")
    Friend ReadOnly ImportiStipendiMensili As DataTable = Tables.Add("ImportiStipendiMensili")
    Friend ReadOnly StipendioMese As DataTable = Tables.Add("StipendioMese")
    Friend ReadOnly DatiCalcolati As DataTable = Tables.Add("DatiCalcolati")

    ''' <summary>
    ''' One ClsCreaTabelle instance builds both schemas, working on the table objects these fields
    ''' already hold.
    ''' </summary>
    Sub New()
        Dim CreaTab As New ClsCreaTabelle
        CreaTab.Crea_TabellaPerDatiUtili(DatiUtiliPensione)
        CreaTab.CreaTabellaStipendiMensile(ImportiStipendiMensili)
        ' Both columns are strings, so each error row pairs the routine's name with its message
        ' text.
        With DatoErrore.Columns
            .Add("Routine", GetType(String))
            .Add("Errore", GetType(String))
        End With
        With DatiOreGiorno.Columns
            .Add("DataInizio", GetType(Date))
            .Add("DataFine", GetType(Date))
            .Add("Giorni", GetType(Integer))
            ' The hour columns are Int16, so assigning a value above 32767 fails the conversion.
            .Add("OreFatte", GetType(Int16))
            .Add("OreMansione", GetType(Int16))
        End With
    End Sub
End Class

''' <summary>
''' The monthly salaries. Rows must be added in Anno, Mese order: the calculation takes Rows(0) as
''' the first month. An amount left blank is 0.
''' </summary>
Friend Class ClsDsRiepilogoStipendi
    Inherits DataSet

    ''' <summary>
    ''' This is a separate table from ClsDsCalcoli.ImportiStipendiMensili despite the same name,
    ''' because each DataSet has its own Tables collection; its columns are defined inline rather
    ''' than by ClsCreaTabelle.
    ''' </summary>
    Friend ReadOnly ImportiStipendiMensili As DataTable = Tables.Add("ImportiStipendiMensili")

    Sub New()
        With ImportiStipendiMensili.Columns
            .Add("Anno", GetType(Int16))
            .Add("Mese", GetType(Int16))
            ' The twelve amount columns share one loop; Anno and Mese, added before it, get no
            ' default and so start as DBNull in a new row.
            For Each NomeImporto As String In {"Stipendio", "StipendioBase", "Aumento", "Vacanza", "AdPersonam", "Contingenza", "Totale",
                                               "CompensoAggiuntivo", "Maggiore", "TotaleEffettivo", "ContingenzaEffettiva", "MaggioreEffettivo"}
                ' Add returns the new DataColumn, so the default is set in the same statement; 0D
                ' is a Decimal literal, matching the column type that DefaultValue must convert
                ' to.
                .Add(NomeImporto, GetType(Decimal)).DefaultValue = 0D
            Next
        End With
    End Sub
End Class

''' <summary>
''' The results of the pension calculation, with the columns that ClsCalcolo_Pensione and
''' ClsMontanteContributivo write.
''' </summary>
Friend Class ClsDsPensione
    Inherits DataSet

    ''' <summary>
    ''' Rates here are Single and amounts are Decimal; in VB a Decimal combined with a Single yields
    ''' a Single, so a product meant for a Decimal column needs CDec on the rate, as Importo_Irpef
    ''' does with Percentuale.
    ''' </summary>
    Friend ReadOnly MontanteContributivo As DataTable = Tables.Add("MontanteContributivo")
    Friend ReadOnly MontanteContriButivoFigurativo95 As DataTable = Tables.Add("MontanteContriButivoFigurativo95")
    Friend ReadOnly ImportiStipendiMedi As DataTable = Tables.Add("ImportiStipendiMedi")
    Friend ReadOnly StipendioMedio As DataTable = Tables.Add("StipendioMedio")
    Friend ReadOnly Pensione As DataTable = Tables.Add("Pensione")

    Sub New()
        With MontanteContributivo.Columns
            .Add("Indice", GetType(Int16))
            .Add("Anno", GetType(Int16))
            .Add("Mesi", GetType(Int16))
            .Add("MontanteAnniprecedenti", GetType(Decimal))
            .Add("ImpRetrAnnoCorrente", GetType(Decimal))
            .Add("ImpPerc18", GetType(Decimal))
            .Add("ImpRetrAnnoCorrenteCon18", GetType(Decimal))
            .Add("PIL", GetType(Single))
            .Add("AliquotaContribuzione", GetType(Single))
            .Add("MontanteContrRivalutato", GetType(Decimal))
            .Add("MontanteContrAnnoCorrente", GetType(Decimal))
            .Add("MontanteCompRivalutato", GetType(Decimal))
        End With
        ' This table has the same shape as MontanteContributivo, but the period is counted in
        ' NumeroGiorni rather than Mesi, and there is no Indice column.
        With MontanteContriButivoFigurativo95.Columns
            .Add("Anno", GetType(Int16))
            .Add("ImpRetrAnnoCorrente", GetType(Decimal))
            .Add("NumeroGiorni", GetType(Integer))
            .Add("PIL", GetType(Single))
            .Add("AliquotaContribuzione", GetType(Single))
            .Add("MontanteAnniPrecedenti", GetType(Decimal))
            .Add("MontanteContrRivalutato", GetType(Decimal))
            .Add("MontanteContrAnnoCorrente", GetType(Decimal))
            .Add("MontanteCompRivalutato", GetType(Decimal))
        End With
        ' CodiceDipende and TipoCalcolo recur as String columns in StipendioMedio and Pensione, so
        ' rows of the three tables can be matched on them.
        With ImportiStipendiMedi.Columns
            .Add("CodiceDipende", GetType(String))
            .Add("TipoCalcolo", GetType(String))
            .Add("Anno", GetType(Int16))
            .Add("TipoCalcoloMedia", GetType(String))
            .Add("NumeroMesi", GetType(Int16))
            .Add("StipendioAnno", GetType(Decimal))
            .Add("Imp18", GetType(Decimal))
            .Add("StipendioCon18", GetType(Decimal))
            .Add("IIS", GetType(Decimal))
            .Add("TotaleAnnoCon18", GetType(Decimal))
            .Add("IndiceIstatAnno", GetType(Single))
            .Add("IndiceIstatIniziale", GetType(Single))
            .Add("CoefRivalutazione", GetType(Single))
            .Add("PuntoPerAnni", GetType(Single))
            .Add("StipendioRivalutato", GetType(Decimal))
            .Add("StipendioTecnico", GetType(Decimal))
        End With
        With StipendioMedio.Columns
            .Add("CodiceDipende", GetType(String))
            .Add("TipoCalcolo", GetType(String))
            .Add("MesiComplessivi", GetType(Integer))
            .Add("ImportoComplessivoTecnico", GetType(Decimal))
            .Add("Contingenza", GetType(Decimal))
            .Add("ImportoMedio", GetType(Decimal))
        End With
        ' Each row holds one calculation's dates, percentages and amounts side by side; none of
        ' these columns has a default, so each starts as DBNull, and converting it to Decimal
        ' before it is written throws InvalidCastException.
        With Pensione.Columns
            .Add("CodiceDipende", GetType(String))
            .Add("DataPensione", GetType(Date))
            .Add("DataCessazione", GetType(Date))
            .Add("AnniPensione", GetType(Int16))
            .Add("MesiPensione", GetType(Int16))
            .Add("DataInizioContributivo", GetType(Date))
            .Add("TipoPensione", GetType(String))
            .Add("OpzioneTuttoContributivo", GetType(Boolean))
            .Add("DataCalcolo", GetType(Date))
            .Add("TipoCalcolo", GetType(String))
            ' Five Single percentages come first, then nineteen Decimal amounts; the lower-case
            ' names such as detlavdip are the column names as created.
            For Each NomePercentuale As String In {"PercentualeQuotaA", "PercentualeQuotaB", "PercIIS", "PercentualeContributivo", "PercentualeOrfani"}
                .Add(NomePercentuale, GetType(Single))
            Next
            For Each NomeImporto As String In {"StipendioFinaleQuotaA", "ImpPensQuotaA", "StipendioMedioQuotaB", "ImpPensQuotaB",
                                               "ImpMontanteContributivo", "ImpMontanteContributivoInabilita", "ImpPensContributivo",
                                               "ImpPensioneTotaleLorda", "ImpBaseOrfani", "ImpAggiuntaOrfani", "ImponibileIrpef",
                                               "IrpefRegionale", "ImpPensioneTotaleRidotta", "detlavdip", "detconiuge", "detfigli",
                                               "DetAltriFam", "IrpefSuPens", "ImpPensioneNetta"}
                .Add(NomeImporto, GetType(Decimal))
            Next
        End With
    End Sub
End Class

''' <summary>
''' The career. DatiCarriera is sorted on DataCorrente; CarrieraRuolo is shown by a grid.
''' </summary>
Friend Class ClsDsCarriera
    Inherits DataSet

    ''' <summary>
    ''' DataCorrente is a Date column, so sorting on it follows the calendar, not the text of the
    ''' date.
    ''' </summary>
    Friend ReadOnly DatiCarriera As DataTable = Tables.Add("DatiCarriera")
    Friend ReadOnly CarrieraRuolo As DataTable = Tables.Add("CarrieraRuolo")

    Sub New()
        DatiCarriera.Columns.Add("DataCorrente", GetType(Date))
    End Sub
End Class

''' <summary>
''' The employee's archive: the roles (TabMansione, keyed on the role code), the periods of role and
''' pre-role service, and the periods shown by FrmVaria.
''' </summary>
Friend Class ClsDsArcPensDip
    Inherits DataSet

    Friend ReadOnly TabMansione As DataTable = Tables.Add("TabMansione")
    Friend ReadOnly DatiPeriodiPensione As DataTable = Tables.Add("DatiPeriodiPensione")
    Friend ReadOnly ServiziRuolo As DataTable = Tables.Add("ServiziRuolo")
    Friend ReadOnly ServiziPreRuolo As DataTable = Tables.Add("ServiziPreRuolo")

    Sub New()
        ' Setting PrimaryKey makes CodiceMansione unique and non-null, so a second row with the
        ' same code throws ConstraintException, and Rows.Find(code) returns the row or Nothing.
        With TabMansione
            .Columns.Add("CodiceMansione", GetType(Integer))
            .Columns.Add("NomeMansione", GetType(String))
            .Columns.Add("OreMansione", GetType(Int16))
            .Columns.Add("LivelloStipendio", GetType(Int16))
            .PrimaryKey = {.Columns("CodiceMansione")}
        End With
        With ServiziRuolo.Columns
            .Add("CodiceLavoratore", GetType(String))
            .Add("CodiceMotivazione", GetType(Integer))
            .Add("DataInizio", GetType(Date))
            ' This column is Integer like TabMansione's key, so its value can be passed straight
            ' to TabMansione.Rows.Find.
            .Add("CodiceMansione", GetType(Integer))
            .Add("OreMansione", GetType(Int16))
            .Add("OrarioSvolto", GetType(Int16))
            .Add("AnnoClasseStipendio", GetType(Int16))
            .Add("PosizioneStipendio", GetType(Int16))
        End With
        With ServiziPreRuolo.Columns
            .Add("CodiceLavoratore", GetType(String))
            .Add("CodiceTipoPreruolo", GetType(String))
            .Add("DataInizio", GetType(Date))
            ' Pre-role periods carry both ends, while a ServiziRuolo row has only its DataInizio.
            .Add("DataFine", GetType(Date))
            .Add("OrarioSvolto", GetType(Int16))
            .Add("OreMansione", GetType(Int16))
        End With
    End Sub
End Class

''' <summary>
''' Requirements of the pensions by year, and the reasons of the career events. PercCont2019 is
''' added by Vb_Istat.CaricaTabellaContributiva at the start.
''' </summary>
Friend Class ClsDsArchivi
    Inherits DataSet

    Friend ReadOnly RequisitiPensioneVecchiaia As DataTable = Tables.Add("RequisitiPensioneVecchiaia")
    Friend ReadOnly RequisitiPensioneAnticipata As DataTable = Tables.Add("RequisitiPensioneAnticipata")
    Friend ReadOnly TabMotivazione As DataTable = Tables.Add("TabMotivazione")

    Sub New()
        ' Unlike TabMotivazione, this table has no primary key: several rows may share an Anno and
        ' Rows.Find cannot be used, so a lookup by year needs Select or a scan.
        With RequisitiPensioneVecchiaia.Columns
            .Add("Anno", GetType(Int16))
            .Add("MesiUomoTotale", GetType(Int16))
            .Add("MesiDonnaTotalePub", GetType(Int16))
        End With
        With RequisitiPensioneAnticipata.Columns
            .Add("Anno", GetType(Int16))
            .Add("MesiUomoTotale_A", GetType(Int16))
            .Add("MesiDonnaTotale_A", GetType(Int16))
        End With
        With TabMotivazione
            ' The key is Integer, the same type as ServiziRuolo.CodiceMotivazione.
            .Columns.Add("CodiceMotivazione", GetType(Integer))
            .Columns.Add("NomeMotivazione", GetType(String))
            .PrimaryKey = {.Columns("CodiceMotivazione")}
        End With
    End Sub
End Class

''' <summary>
''' Tables of the salary archive: school years, contribution rates, minimum pension and the
''' transformation coefficients (PercentualePensioneContributivo, filled by
''' Vb_Istat.CaricaTabellaContributiva).
''' </summary>
Friend Class ClsDsStipendi
    Inherits DataSet

    Friend ReadOnly AnniScolastici As DataTable = Tables.Add("AnniScolastici")
    Friend ReadOnly PercentualePensioneContributivo As DataTable = Tables.Add("PercentualePensioneContributivo")
    Friend ReadOnly AliquotaContributiva As DataTable = Tables.Add("AliquotaContributiva")
    Friend ReadOnly PensioneMinima As DataTable = Tables.Add("PensioneMinima")

    Sub New()
        With AnniScolastici.Columns
            .Add("DataInizio", GetType(Date))
            .Add("DataFine", GetType(Date))
            .Add("CodiceAnno", GetType(Integer))
            .Add("AnnoScolastico", GetType(String))
        End With
        With PercentualePensioneContributivo.Columns
            .Add("DataInizio", GetType(Date))
            .Add("ETA", GetType(Int16))
            ' The month columns are named "0" to "11". Item("3") reads month 3, but Item(3) reads
            ' by position, and with DataInizio and ETA first that is column "1".
            For Mese As Integer = 0 To 11
                .Add(Mese.ToString, GetType(Single))
            Next
        End With
        ' Keyed on Anno: there is one rate per year, found with Rows.Find(Anno), and a repeated
        ' year throws ConstraintException.
        With AliquotaContributiva
            .Columns.Add("Anno", GetType(Int16))
            .Columns.Add("LavDip_Statali", GetType(Single))
            .PrimaryKey = {.Columns("Anno")}
        End With
        ' PensioneMinima is the only table in this set whose columns come from ClsCreaTabelle.
        Dim CreaTab As New ClsCreaTabelle
        CreaTab.CreaTabellaPensioneMinima(PensioneMinima)
    End Sub
End Class

''' <summary>
''' The pension dates found by the calculation of the possibilities.
''' </summary>
Friend Class ClsDsResoconti
    Inherits DataSet

    ''' <summary>
    ''' ClsDsResoconti has no Sub New, so DatePensione is its only member and has no columns until
    ''' they are added to it.
    ''' </summary>
    Friend ReadOnly DatePensione As DataTable = Tables.Add("DatePensione")
End Class
