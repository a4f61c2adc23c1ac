''' <summary>
''' Defines the columns, types, captions, defaults, keys and computed expressions of the in-memory
''' DataTables that callers pass in or that live in shared modules, so that later code can fill and
''' read them by column name. Most Crea methods send each column through Inserisci_Colonna. It maps
''' a type name to a .NET type, replaces the "_U" caption with the column name, and applies length,
''' uniqueness and default only to columns that are not computed. Several methods first check
''' whether the table already has columns; if it does, they only clear its rows, so a repeat call
''' resets the data and keeps the schema. The other methods add columns without that check and
''' expect a table with no columns. Computed columns are always added after the columns their
''' expressions name, so the DataTable can bind them when they are added.
''' </summary>
Public Class ClsCreaTabelle
    Private DatoErrore As String = ""


#Region "Creazione "

    ''' <summary>
    ''' Builds a month table keyed by NumeroMese, where each row holds a month name, a day count
    ''' that defaults to 30 and a one-character TipoCalcolo that defaults to "M".
    ''' </summary>
    Friend Sub CreaTab_TipoMesi(_tabella As DataTable)
        ' Columns.Count is the test for a schema that is already built. Clear removes rows but
        ' keeps columns, constraints and the primary key, so a second call empties the table
        ' instead of re-adding columns whose names would clash.
        If _tabella.Columns.Count > 0 Then
            _tabella.Clear()
        Else
            Try
                With _tabella
                    ' The Unique flag here and the primary key set below both fall on NumeroMese,
                    ' so adding two rows with the same month number raises a ConstraintException.
                    Inserisci_Colonna(_tabella, "NumeroMese", "System.Int16", "Numero Mese", , , True)
                    Inserisci_Colonna(_tabella, "NomeMese", "System.String", "Nome mese")
                    Inserisci_Colonna(_tabella, "Giorni", "System.Int16", "_U", _Predefinito:=30)
                    ' Length 1 and default "M" are applied because no expression is passed;
                    ' assigning a longer string to this column is rejected because of MaxLength.
                    Inserisci_Colonna(_tabella, "TipoCalcolo", "System.String", "Tipo Calcolo", 1, "M")
                    ' Setting PrimaryKey also makes the column non-nullable and lets callers look
                    ' a month up with Rows.Find.
                    .PrimaryKey = {.Columns("NumeroMese")}
                End With

            Catch ex As Exception
                ' The error is shown and swallowed, so the caller gets back a table holding
                ' whichever columns were added before the failure.
                VBGenerali.MostraErrore(ex, " Crea Tabella IndiciIstat")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates a per-year table keyed by Anno with single-precision columns. New rows start with
    ''' IstatFinale 1, CoeffAnno 1 and RapportoIstat 0, while IstatAnno and CoefficienteB stay
    ''' DBNull until the caller fills them.
    ''' </summary>
    Friend Sub CreaTab_Coef_QuotaB(_tabella As DataTable)
        If _tabella.Columns.Count > 0 Then
            _tabella.Clear()
        Else
            Try
                With _tabella
                    Inserisci_Colonna(_tabella, "Anno", "System.Int16", "Anno", , , True)
                    ' The caption for IstatFinale is "Gennaio" rather than the column name,
                    ' because a literal caption is passed instead of "_U".
                    Inserisci_Colonna(_tabella, "IstatFinale", "System.Single", "Gennaio", , 1)
                    Inserisci_Colonna(_tabella, "IstatAnno", "System.Single", "_U")
                    Inserisci_Colonna(_tabella, "CoeffAnno", "System.Single", "_U", _Predefinito:=1)
                    Inserisci_Colonna(_tabella, "RapportoIstat", "System.Single", "_U", _Predefinito:=0)
                    Inserisci_Colonna(_tabella, "CoefficienteB", "System.Single", "_U")
                    .PrimaryKey = {.Columns("Anno")}
                End With

            Catch ex As Exception
                VBGenerali.MostraErrore(ex, " Crea Tabella IndiciIstat")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates a two-column lookup of contribution type codes and names, keyed by the Int16 code.
    ''' ByRef here and ByVal in other methods make no difference to callers, because the table is a
    ''' reference type and is never reassigned.
    ''' </summary>
    Friend Sub CreaTipoContribuzione(ByRef _Tabella As DataTable)
        If _Tabella.Columns.Count > 0 Then
            _Tabella.Clear()
        Else
            Try
                With _Tabella
                    Inserisci_Colonna(_Tabella, "CodiceTipoContribuzione", "System.Int16", "_U")
                    Inserisci_Colonna(_Tabella, "NomeTipoContribuzione", "System.String", "_U")
                    .PrimaryKey = {.Columns("CodiceTipoContribuzione")}
                End With

            Catch ex As Exception
                VBGenerali.MostraErrore(ex, " Crea Tabella IndiciIstat")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates a per-year table of monthly and yearly amounts stored as Decimal and keyed by Anno,
    ''' so Rows.Find with a year returns at most one row.
    ''' </summary>
    Friend Sub CreaTabellaPensioneMinima(ByRef _Tabella As DataTable)
        If _Tabella.Columns.Count > 0 Then
            _Tabella.Clear()
        Else
            Try
                With _Tabella
                    Inserisci_Colonna(_Tabella, "Anno", "System.Int16", "Anno", , , True)
                    Inserisci_Colonna(_Tabella, "ImportoMensile", "System.Decimal", "_U")
                    Inserisci_Colonna(_Tabella, "ImportoAnnuo", "System.Decimal", "_U")
                    .PrimaryKey = {.Columns("Anno")}
                End With

            Catch ex As Exception
                VBGenerali.MostraErrore(ex, " Crea Tabella IndiciIstat")
            End Try
        End If
    End Sub

    Friend Sub CreaTabellaIndiciIstat(ByRef _Tabella As DataTable)
        If _Tabella.Columns.Count > 0 Then
            _Tabella.Clear()
        Else
            Try
                With _Tabella
                    ' The Anno key allows each year once. The monthly and derived columns get no
                    ' defaults and hold DBNull until set, and nothing in this method computes
                    ' Media or the other derived values, so callers must write them.
                    Inserisci_Colonna(_Tabella, "Anno", "System.Int16", "Anno", , , True)
                    Inserisci_Colonna(_Tabella, "Gennaio", "System.Single", "Gennaio")
                    Inserisci_Colonna(_Tabella, "Febbraio", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Marzo", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Aprile", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Maggio", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Giugno", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Luglio", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Agosto", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Settembre", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Ottobre", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Novembre", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Dicembre", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Media", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "Inflazione", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "CoeffRaccordo", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "CoeffRaccordoRivalutato", "System.Single", "_U")
                    Inserisci_Colonna(_Tabella, "MediaRivalutata", "System.Single", "_U")
                    .PrimaryKey = {.Columns("Anno")}
                End With

            Catch ex As Exception
                VBGenerali.MostraErrore(ex, " Crea Tabella IndiciIstat")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds its columns without the row-clearing check, so it expects a table with no columns. On a
    ''' second call each Columns.Add meets an existing name, and the exception is caught inside
    ''' Inserisci_Colonna and reported once per column.
    ''' </summary>
    Friend Sub CreaTabellaRaccordi(ByRef _Tabella As DataTable)
        Dim TIT As String = "Tabella Raccordi"

        Try

            With _Tabella
                Inserisci_Colonna(_Tabella, "Annobase", "System.Int16", "_U", , , True)
                Inserisci_Colonna(_Tabella, "AnnoIniziale", "System.Int16", "_U", , , True)
                Inserisci_Colonna(_Tabella, "AnnoFinale", "System.Int16", "_U", , , True)
                Inserisci_Colonna(_Tabella, "CoefficienteRaccordo", "System.Single", "_U", , , True)
                Inserisci_Colonna(_Tabella, "CoeffRacc_Comp", "System.Single", "_U", , , True)

            End With

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, TIT, " Crea Tabella ")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a per-year PIL index keyed by Anno. Like the other methods without the check, it
    ''' reports duplicate-name errors if it runs twice on the same table.
    ''' </summary>
    Friend Sub CreaTabellaIndicePIL(ByRef _Tabella As DataTable)
        Dim TIT As String = "IndicePIL"

        Try

            With _Tabella
                Inserisci_Colonna(_Tabella, "Anno", "System.Int16", "_U", , , True)
                Inserisci_Colonna(_Tabella, "IndicePIL", "System.Single", "_U")
                .PrimaryKey = {.Columns("Anno")}
            End With

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, TIT, " Crea Tabella ")
        End Try

    End Sub

    ''' <summary>
    ''' Keyed by AnnoBase, so each base year carries exactly one IndiceINPS value.
    ''' </summary>
    Friend Sub CreaTabellaIndiceINPS(ByRef _Tabella As DataTable)
        Dim TIT As String = "Tabella Indici INPS"

        Try

            With _Tabella
                Inserisci_Colonna(_Tabella, "AnnoBase", "System.Int16", "_U", , , True)
                Inserisci_Colonna(_Tabella, "IndiceINPS", "System.Single", "_U")
                .PrimaryKey = {.Columns("AnnoBase")}
            End With

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, TIT, " Crea Tabella ")
        End Try

    End Sub

    ''' <summary>
    ''' Creates one row per forecast step with salary year, age in years and months, salary amount,
    ''' pension year and length, pension amount, AnniTFS_TFR and payout amount. There is no primary
    ''' key, so rows may repeat the same CodiceDipende and AnnoStipendio.
    ''' </summary>
    Friend Sub CreaTabellaPrevisioni(ByRef _Tabella As DataTable)

        If _Tabella.Columns.Count > 0 Then
            _Tabella.Clear()
        Else

            Const TIT As String = "Previsioni"
            Try
                With _Tabella
                    ' CodiceDipende is capped at 10 characters, and every other column here gets a
                    ' caption equal to its name.
                    Inserisci_Colonna(_Tabella, "CodiceDipende", "System.String", "CodiceDipende", 10)
                    Inserisci_Colonna(_Tabella, "AnnoStipendio", "System.Int16", "AnnoStipendio")
                    Inserisci_Colonna(_Tabella, "Eta", "System.Int16", "Eta")
                    Inserisci_Colonna(_Tabella, "Mesi", "System.Int16", "Mesi")
                    Inserisci_Colonna(_Tabella, "ImpStipendio", "System.Decimal", "ImpStipendio")
                    Inserisci_Colonna(_Tabella, "AnnoPensione", "System.Int16", "AnnoPensione")
                    Inserisci_Colonna(_Tabella, "AnniPensione", "System.Int16", "AnniPensione")
                    Inserisci_Colonna(_Tabella, "MesiPensione", "System.Int16", "MesiPensione")
                    Inserisci_Colonna(_Tabella, "ImpPensione", "System.Decimal", "ImpPensione")
                    Inserisci_Colonna(_Tabella, "AnniTFS_TFR", "System.Int16", "AnniTFS_TFR")
                    Inserisci_Colonna(_Tabella, "ImpBuonuscita", "System.Decimal", "ImpBuonuscita")

                End With

            Catch ex As Exception
                ' The title includes TIT, so the reported message names the Previsioni table.
                VBGenerali.MostraErrore(ex, " Crea Tabella " & TIT)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Adds columns directly with Columns.Add, so captions fall back to the column names and no
    ''' defaults, lengths or null rules are set. There is no Try, so a failure here reaches the
    ''' caller.
    ''' </summary>
    Friend Sub CreaTabellaTabDateIrpef(ByRef _Tabella As DataTable)
        If _Tabella.Columns.Count > 0 Then
            _Tabella.Clear()

        Else
            With _Tabella
                .Columns.Add("DataInizio", System.Type.GetType("System.DateTime"))
                .Columns.Add("ImportoIniziale", System.Type.GetType("System.Decimal"))
                .Columns.Add("ImportoFinale", System.Type.GetType("System.Decimal"))
                .Columns.Add("Percentuale", System.Type.GetType("System.Single"))
                .Columns.Add("ImpostaMassima", System.Type.GetType("System.Decimal"))
            End With
        End If

    End Sub
    ''' <summary>
    ''' Builds a yearly accumulation table in which three columns are computed by the DataTable.
    ''' They recalculate whenever their inputs change and cannot be written directly. Each
    ''' expression names only columns added above it.
    ''' </summary>
    Friend Sub CreaTabellaMontante_Cumulo(_tabella As DataTable)
        Try


            Me.Inserisci_Colonna(_tabella, "CodiceDipende", "System.String", "CodiceDipende")
            Me.Inserisci_Colonna(_tabella, "Indice", "System.Int16", "Indice")
            ' New rows default to Anno 1990 and to 0 in PIL and in the stored amount columns, so
            ' the expressions below start from zero rather than DBNull.
            Me.Inserisci_Colonna(_tabella, "Anno", "System.Int16", "Anno", , 1990)
            Me.Inserisci_Colonna(_tabella, "MontanteAnniprecedenti", "System.Decimal", "MontanteAnniprecedenti", , 0)
            Me.Inserisci_Colonna(_tabella, "PIL", "System.Single", "PIL", , 0)
            ' Revalues the prior total by the PIL index: 1000 with PIL 1.025 gives 1000 * 1.025
            ' = 1025. Because the column is computed, the 0 default passed here is
            ' ignored.
            Me.Inserisci_Colonna(_tabella, "MontanteContrRivalutato", "System.Decimal", "MontanteContrRivalutato", , 0, , "MontanteAnniprecedenti * PIL")
            Me.Inserisci_Colonna(_tabella, "ImpRetrAnnoCorrente", "System.Decimal", "ImpRetrAnnoCorrente", , 0)
            Me.Inserisci_Colonna(_tabella, "ImpPerc18", "System.Decimal", "ImpPerc18", , 0)
            ' In this table ImpPerc18 is a plain stored column, so the caller supplies it; with
            ' 1000 and 180 the sum is 1180.
            Me.Inserisci_Colonna(_tabella, "ImpRetrAnnoCorrenteCon18", "System.Decimal", "ImpRetrAnnoCorrenteCon18", , 0, , "ImpRetrAnnoCorrente +ImpPerc18")
            Me.Inserisci_Colonna(_tabella, "MontanteContrAnnoCorrente", "System.Decimal", "MontanteContrAnnoCorrente", , 0)
            ' Adds the current-year amount to the revalued prior amount, for example 389.4 + 1025
            ' = 1414.4.
            Me.Inserisci_Colonna(_tabella, "MontanteCompRivalutato", "System.Decimal", "MontanteCompRivalutato", , 0, , "MontanteContrAnnoCorrente+MontanteContrRivalutato")

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Tabella Cumulo")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the per-year earnings table, where a chain of computed columns turns the stored
    ''' amount into the yearly contribution: optional division, optional 18 percent addition, sum,
    ''' then rate. CodiceDipende (at most 7 characters), Anno and ImpRetrAnnoCorrente reject DBNull.
    ''' </summary>
    Friend Sub CreaTabellaEmolumenti_Cumulo(_tabella As DataTable)
        Try


            ' The last argument False sets AllowDBNull off, so adding a row without a dependent
            ' code fails with an exception.
            Me.Inserisci_Colonna(_tabella, "CodiceDipende", "System.String", "CodiceDipende", 7, , , , False)
            Me.Inserisci_Colonna(_tabella, "Indice", "System.Int16", "Indice")
            Me.Inserisci_Colonna(_tabella, "Anno", "System.Int16", "Anno", , , , , False)
            Me.Inserisci_Colonna(_tabella, "SettimaneDiritto", "System.Int16", "Settimane Diritto", , 0)
            Me.Inserisci_Colonna(_tabella, "SettimaneMisura", "System.Int16", "Settimane Misura", , 0)
            ' CodiceTipoContribuzione defaults to 1 and TipoValuta to "E". Only the value "L"
            ' triggers the division in the expression below.
            Me.Inserisci_Colonna(_tabella, "CodiceTipoContribuzione", "System.Int16", "_U", , 1)
            Me.Inserisci_Colonna(_tabella, "TipoValuta", "System.String", "TipoValuta", 1, "E")
            Me.Inserisci_Colonna(_tabella, "ImpRetrAnnoCorrente", "System.Decimal", "ImpRetrAnnoCorrente", , 0, , , False)
            ' With TipoValuta "L" and 1936270, the result is 1936270 / 1936.27 = 1000. Any other
            ' TipoValuta, including the default "E", passes the amount through unchanged.
            Me.Inserisci_Colonna(_tabella, "ImpRetrAnnoCorrente_Euro", "System.Decimal", "ImpRetrAnnoCorrente_Euro", , , , "IIF ( [TipoValuta] = 'L' , [ImpRetrAnnoCorrente] / 1936.27, ImpRetrAnnoCorrente)")
            Me.Inserisci_Colonna(_tabella, "Usa18Perc", "System.Boolean", "Usa18Perc", , False)
            ' With Usa18Perc True and 1000 as the converted amount, this gives 1000 * 0.18 = 180.
            ' With False, the default, it gives 0.
            Me.Inserisci_Colonna(_tabella, "ImpPerc18", "System.Decimal", "ImpPerc18", , , , "IIF ( [Usa18Perc] = true, [ImpRetrAnnoCorrente_Euro] *0.18, 0)")
            ' Gives 1000 + 180 = 1180, or just the converted amount when ImpPerc18 is 0.
            Me.Inserisci_Colonna(_tabella, "ImpRetrAnnoCorrenteCon18", "System.Decimal", "ImpRetrAnnoCorrenteCon18", , , , "ImpRetrAnnoCorrente_Euro +ImpPerc18")
            Me.Inserisci_Colonna(_tabella, "AliquotaContribuzione", "System.Single", "AliquotaContribuzione", , 0)
            ' The rate is a percentage: 1180 * 33 / 100 = 389.4. With the default rate of 0 the
            ' contribution is 0.
            Me.Inserisci_Colonna(_tabella, "MontanteContrAnnoCorrente", "System.Decimal", "MontanteContrAnnoCorrente", , , , "ImpRetrAnnoCorrenteCon18 * AliquotaContribuzione/100")

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Tabella Emolumenti")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a per-year table of salaries and revaluation values, all stored, so the caller
    ''' computes the 18 percent share, the coefficient and the revalued totals. It has no Try:
    ''' column errors are reported inside Inserisci_Colonna, but a failure while setting the key
    ''' reaches the caller.
    ''' </summary>
    Friend Sub CreaTabellaImportiMedi_Cumulo(_tabella As DataTable)

        Call Inserisci_Colonna(_tabella, "CodiceDipende", "System.String", "CodiceDipende")
        Call Inserisci_Colonna(_tabella, "Indice", "System.Int16", "Indice")
        Call Inserisci_Colonna(_tabella, "Anno", "System.Int16", "Anno", , 1990)
        Call Inserisci_Colonna(_tabella, "ImpRetrAnnoCorrente", "System.Decimal", "ImpRetrAnnoCorrente", , 0)
        ' Unlike the emolumenti table, Usa18Perc starts as True here.
        Call Inserisci_Colonna(_tabella, "Usa18Perc", "System.Boolean", "Usa18Perc", , True)
        Call Inserisci_Colonna(_tabella, "ImpPerc18", "System.Decimal", "ImpPerc18", , 0)
        Call Inserisci_Colonna(_tabella, "ImpRetrAnnoCorrenteCon18", "System.Decimal", "ImpRetrAnnoCorrenteCon18", , 0)
        Call Inserisci_Colonna(_tabella, "PuntoPerAnni", "System.Single", "Punto Per Anni")
        Call Inserisci_Colonna(_tabella, "IndiceIstatAnno", "System.Single", "_U")
        Call Inserisci_Colonna(_tabella, "IndiceIstatFinale", "System.Single", "_U")
        Call Inserisci_Colonna(_tabella, "CoefRivalutazione", "System.Single", "_U")
        Call Inserisci_Colonna(_tabella, "StipendioRivalutato", "System.Decimal", "_U")
        Call Inserisci_Colonna(_tabella, "NumeroSettimane", "System.Int16", "_U", , 0)
        Call Inserisci_Colonna(_tabella, "StipendioRivalutatoComplessivo", "System.Decimal", "Stipendio Tecnico")
        Call Inserisci_Colonna(_tabella, "TipoCalcoloMedia", "System.String", "CodiceDipende", , 0)
        ' Keying by Anno alone allows one row per year, so a second row for the same year, even
        ' with another CodiceDipende, raises a ConstraintException.
        _tabella.PrimaryKey = {_tabella.Columns("Anno")}
    End Sub

    ''' <summary>
    ''' Builds a month-by-month salary and TFR table with no defaults, keys or expressions, so the
    ''' caller writes every value, totals and net amounts included.
    ''' </summary>
    Friend Sub CreaTabellaStipendiMensile(_tabella As DataTable)
        Try


            Call Inserisci_Colonna(_tabella, "Anno", "System.Int16", "Anno", , , , )
            Call Inserisci_Colonna(_tabella, "Mese", "System.Int16", "Mese", , , , )
            Call Inserisci_Colonna(_tabella, "CodiceMansione", "System.Int16", "CodiceMansione", , , , )
            Call Inserisci_Colonna(_tabella, "OreFatte", "System.Int16", "OreFatte", , , , )
            Call Inserisci_Colonna(_tabella, "OreDaFare", "System.Int16", "OreDaFare", , , , )
            Call Inserisci_Colonna(_tabella, "OreAssenza", "System.Int16", "OreAssenza")
            Call Inserisci_Colonna(_tabella, "RapportoOre", "System.Single", "RapportoOre")
            Call Inserisci_Colonna(_tabella, "GiorniAssenza", "System.Int16", "GiorniAssenza")
            Call Inserisci_Colonna(_tabella, "Stipendio", "System.Decimal", "Stipendio")
            Call Inserisci_Colonna(_tabella, "Contingenza", "System.Decimal", "Contingenza")
            Call Inserisci_Colonna(_tabella, "Totale", "System.Decimal", "Totale")
            Call Inserisci_Colonna(_tabella, "Imponibile", "System.Decimal", "Imponibile")
            Call Inserisci_Colonna(_tabella, "ContingeDetratta", "System.Decimal", "ContingeDetratta")
            Call Inserisci_Colonna(_tabella, "StipendioNetto", "System.Decimal", "StipendioNetto")
            Call Inserisci_Colonna(_tabella, "TfrBase", "System.Decimal", "TfrBase")
            Call Inserisci_Colonna(_tabella, "AliquotaIIS", "System.Decimal", "AliquotaIIS")
            Call Inserisci_Colonna(_tabella, "AliquotaStipendio", "System.Decimal", "AliquotaStipendio")
            Call Inserisci_Colonna(_tabella, "TfrLordo", "System.Decimal", "TfrLordo")
            Call Inserisci_Colonna(_tabella, "Rivalsa", "System.Decimal", "Rivalsa")
            Call Inserisci_Colonna(_tabella, "TfrNetto", "System.Decimal", "TfrNetto")

        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Crea Classe")
        End Try
    End Sub

    ''' <summary>
    ''' Holds date ranges together with their length as years, months and total months, all stored
    ''' as given. Int16 limits each count to 32767, and a larger value is rejected when assigned.
    ''' </summary>
    Friend Sub Crea_TabellaAnniNecessariPensione(_tabella As DataTable)
        Try


            Call Inserisci_Colonna(_tabella, "DataInizio", "System.DateTime", "DataInizio", , , , )
            Call Inserisci_Colonna(_tabella, "DataFine", "System.DateTime", "DataFine")
            Call Inserisci_Colonna(_tabella, "Anni", "System.Int16", "Anni", , , , )
            Call Inserisci_Colonna(_tabella, "Mesi", "System.Int16", "Mesi", , , , )
            Call Inserisci_Colonna(_tabella, "MesiTotali", "System.Int16", "MesiTotali", , , , )

        Catch ex As Exception
            ' The stack trace is appended to the message text, so the report shows where the
            ' failure arose.
            VBGenerali.MostraErrore(ex, "Crea Classe " + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Describes print items by name, position, size and font, using Int16 and string columns. The
    ''' trailing empty arguments leave every optional setting at its default.
    ''' </summary>
    Friend Sub Crea_TabTipoDatiStampa(_tabella As DataTable)
        Const TIT As String = "Crea Classe "


        Try


            Call Inserisci_Colonna(_tabella, "Nome", "System.String", "Nome", , , , )
            Call Inserisci_Colonna(_tabella, "PosiX", "System.Int16", "PosiX", , , , )
            Call Inserisci_Colonna(_tabella, "PosiY", "System.Int16", "PosiY", , , , )
            Call Inserisci_Colonna(_tabella, "Altezza", "System.Int16", "Altezza", , , , )
            Call Inserisci_Colonna(_tabella, "Larghezza", "System.Int16", "Larghezza", , , , )
            Call Inserisci_Colonna(_tabella, "FontCor", "System.String", "FontCor", , , , )
            Call Inserisci_Colonna(_tabella, "FontAltezza", "System.Int16", "FontAltezza", , , , )
            Call Inserisci_Colonna(_tabella, "FontLarghezza", "System.Int16", "FontLarghezza", , , , )


        Catch ex As Exception

            VBGenerali.MostraErrore(ex, TIT + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a wide per-employee record of dates, ages and service periods. If the table already
    ''' has columns, it only clears the rows and returns before the Try. Columns created directly as
    ''' DataColumn objects keep framework defaults for caption and null rules, which matches what
    ''' Inserisci_Colonna gives with "_U".
    ''' </summary>
    Friend Sub Crea_TabellaPerDatiUtili(_tabella As DataTable)
        ' _Campo is reused for each column, and every assignment creates a new DataColumn, so
        ' columns already added are not affected.
        Dim _Campo As DataColumn
        If _tabella.Columns.Count > 0 Then _tabella.Clear() : Exit Sub
        Try


            With _tabella
                Inserisci_Colonna(_tabella, "CodiceDipende", "System.String", "CodiceDipende", 10)
                Inserisci_Colonna(_tabella, "CodiceTipoDato", "System.String", "CodiceTipoDato", 2)
                _Campo = New DataColumn("DataImmissioneEconomica")
                _Campo.DataType = System.Type.GetType("System.DateTime")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("DataPensione")
                _Campo.DataType = System.Type.GetType("System.DateTime")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("TipoCalcoloPensione")
                _Campo.DataType = System.Type.GetType("System.String")
                .Columns.Add(_Campo)
                ' This Columns.Add overload creates and adds the column in one call, with the same
                ' result as the three-step pattern around it.
                .Columns.Add("CodiceTipoCalcoloPensione", System.Type.GetType("System.String"))
                _Campo = New DataColumn("TipoPensione")
                _Campo.DataType = System.Type.GetType("System.String")
                .Columns.Add(_Campo)


                _Campo = New DataColumn("EtaAnniFineAnnoPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("EtaMesiFineAnnoPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("PensioneAnniFineAnno")

                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("PensioneMesiFineAnno")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)



                _Campo = New DataColumn("PartTimeCK")
                _Campo.DataType = System.Type.GetType("System.Boolean")
                .Columns.Add(_Campo)

                ' FlagPartTime is computed from PartTimeCK, which must be added first: True gives
                ' 'S' and False gives 'N'. Being computed, it cannot be written directly.
                .Columns.Add("FlagPartTime", System.Type.GetType("System.String"), " IIF( PartTimeCK = True, 'S', 'N')")

                _Campo = New DataColumn("PartTimeAnni")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("PartTimeMesi")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("Fine92Anni")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("Fine92Mesi")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("Fine92Perc")
                _Campo.DataType = System.Type.GetType("System.Single")
                .Columns.Add(_Campo)



                _Campo = New DataColumn("Fine95Anni")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("Fine95Mesi")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("Fine95Perc")
                _Campo.DataType = System.Type.GetType("System.Single")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("Fine97Anni")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("Fine97Mesi")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("Fine97Perc")
                _Campo.DataType = System.Type.GetType("System.Single")
                .Columns.Add(_Campo)


                _Campo = New DataColumn("Fine2011Anni")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("Fine2011Mesi")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("Fine2011Perc")
                _Campo.DataType = System.Type.GetType("System.Single")
                .Columns.Add(_Campo)


                _Campo = New DataColumn("DataPensioneAnni")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("DataPensioneMesi")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("DataPensionePerc")
                _Campo.DataType = System.Type.GetType("System.Single")
                .Columns.Add(_Campo)


                _Campo = New DataColumn("EtaAnniDataPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)


                _Campo = New DataColumn("EtaMesiDataPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("AnniUtiliBuonuscita")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                ' Direct adds and Inserisci_Colonna calls are mixed, and their order becomes the
                ' column order seen by any code that reads columns by position.
                Inserisci_Colonna(_tabella, "MesiConvenzionaliBuon", "System.Int16", "MesiConvenzionaliBuon")

                _Campo = New DataColumn("PercentualeContributivo")
                _Campo.DataType = System.Type.GetType("System.Single")
                .Columns.Add(_Campo)

                ' DataPensioneAnticipata must exist before the two computed Q100 columns below,
                ' because both of their expressions refer to it.
                Inserisci_Colonna(_tabella, "DataPensioneVecchiaia", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataPensioneAnticipata", "System.DateTime", "_U")

                _Campo = New DataColumn("DataPensioneQ100")
                _Campo.DataType = System.Type.GetType("System.DateTime")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("TipoDataPensioneAnticipata_Q100")
                _Campo.DataType = System.Type.GetType("System.String")
                ' Compares the two dates: when DataPensioneQ100 is the earlier one the result is
                ' 'Q'; otherwise, equal dates included, it is 'F'.
                _Campo.Expression = " IIF( DataPensioneQ100 < DataPensioneAnticipata, 'Q', 'F')"
                .Columns.Add(_Campo)

                _Campo = New DataColumn("DataPensioneAnticipata_Q100")
                _Campo.DataType = System.Type.GetType("System.DateTime")
                ' Uses the same test to pick the earlier date. A Q100 date one month before the
                ' anticipated date yields the Q100 date here and 'Q' in the column above.
                _Campo.Expression = " IIF( DataPensioneQ100 < DataPensioneAnticipata, DataPensioneQ100, DataPensioneAnticipata)"
                .Columns.Add(_Campo)

                _Campo = New DataColumn("CKOrfanodiGuerra")
                _Campo.DataType = System.Type.GetType("System.Boolean")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("AnniRuoloPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("MesiRuoloPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("GiorniRuoloPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("AnniTotaliPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("MesiTotaliPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("GiorniTotaliPensione")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("AnniTotaliBuonuscita")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("MesiTotaliBuonuscita")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("GiorniTotaliBuonuscita")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("AnniTotaliPensioneConCumulo")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                _Campo = New DataColumn("MesiTotaliPensioneConCumulo")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)
                _Campo = New DataColumn("GiorniTotaliPensioneConCumulo")
                _Campo.DataType = System.Type.GetType("System.Int16")
                .Columns.Add(_Campo)

                Inserisci_Colonna(_tabella, "MesiDa92", "System.Int16", "_U")

                Inserisci_Colonna(_tabella, "DataTermineRuolo", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataInizioContributivo", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataPensioneAnzianita", "System.DateTime", "_U")

                Inserisci_Colonna(_tabella, "DataOpzioneDonna", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "Data35AnniOpzioneDonna", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataEtaOpzioneDonna", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "NumeroFigliOpzioneDonna", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "EtaNecessariaOpzioneDonna", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "DataCompimento65Anni", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataPensionedUfficio", "System.DateTime", "_U")

                ' These Quota columns are separate from DataPensioneQ100 and are not referenced by
                ' the computed columns above.
                Inserisci_Colonna(_tabella, "DataPensioneQuota100", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataPensioneQuota102", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataPensioneQuota103", "System.DateTime", "_U")

                Inserisci_Colonna(_tabella, "DataPensioneAnticipata_Fornero", "System.DateTime", "_U")
                Inserisci_Colonna(_tabella, "DataPensioneAnticipata_Quota100", "System.DateTime", "_U")

                Inserisci_Colonna(_tabella, "MesiPensione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "AnniPensione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "AnniPensione_InizioRuolo", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "MesiPensione_InizioRuolo", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "GiorniPensione_InizioRuolo", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "AnniUtiliPensione_DataPensione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "MesiUtiliPensione_DataPensione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "AnniUtiliPensioneConCumulo_DataPensione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "MesiUtiliPensioneConCumulo_DataPensione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "Spiega", "System.String", "_U")

                Inserisci_Colonna(_tabella, "AnniTotalizzazione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "MesiTotalizzazione", "System.Int16", "_U")
                Inserisci_Colonna(_tabella, "GiorniTotalizzazione", "System.Int16", "_U")

            End With

        Catch ex As Exception

            VBGenerali.MostraErrore(ex, "Crea tabella dati Utili" + ex.StackTrace)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Creates one column from a type name and options, then adds it to Tabella. Every error is
    ''' caught and reported, so a bad column is skipped and the calling method goes on with the next
    ''' one.
    ''' </summary>
    Private Sub Inserisci_Colonna(Tabella As System.Data.DataTable, _NomeColonna As String, _Tipo As String,
                                  _Caption As String, Optional _Lunghezza As Integer = 0,
                                  Optional _Predefinito As Object = Nothing, Optional Unico As Boolean = False, Optional Espressione As String = "",
                                  Optional PermettiValoreNUllo As Boolean = True)
        Dim _Campo As DataColumn

        Try
            _Campo = New DataColumn(_NomeColonna)
            ' "_U" is the marker for using the column name as the caption.
            If _Caption = "_U" Then _Caption = _NomeColonna
            With _Campo
                ' With PermettiValoreNUllo False, adding a row that leaves this column without a
                ' value raises an exception, because new rows hold DBNull unless a default is set.
                .AllowDBNull = PermettiValoreNUllo
                ' Type.GetType resolves the core type names the callers pass, such as
                ' "System.Int16", "System.Decimal" or "System.DateTime".
                .DataType = System.Type.GetType(_Tipo)
                .Caption = _Caption
                ' In a string comparison, > "" holds for any non-empty text, so the empty default
                ' means the column has no expression. When an expression is given, length,
                ' uniqueness and default are not set.
                If Espressione > "" Then
                    .Expression = Espressione
                Else
                    ' MaxLength is applied only to string columns with a positive length, so the
                    ' default 0 leaves the length unlimited.
                    If _Tipo = "System.String" And _Lunghezza > 0 Then
                        .MaxLength = _Lunghezza
                    End If
                    .Unique = Unico
                    ' A default is skipped for DateTime columns even when one is passed, so date
                    ' columns start as DBNull. Passing Nothing also means no default.
                    If Not IsNothing(_Predefinito) And _Tipo <> "System.DateTime" Then .DefaultValue = _Predefinito
                End If
            End With
            ' The column joins the table only after all its properties are set. An expression that
            ' names a column not yet in Tabella fails at this Add and is reported by the Catch.
            Tabella.Columns.Add(_Campo)

        Catch ex As Exception

            VBGenerali.MostraErrore(ex, "Valori_Colonna")
        End Try
    End Sub
    ''' <summary>
    ''' Sets only whether the given column accepts DBNull, and reports errors under the same title
    ''' used by Inserisci_Colonna.
    ''' </summary>
    Private Sub DatiAggiuntivi_Colonna(Colonna As DataColumn, DatiNulli As Boolean)


        Try
            With Colonna
                .AllowDBNull = DatiNulli

            End With
        Catch ex As Exception

            VBGenerali.MostraErrore(ex, "Valori_Colonna")
        End Try

    End Sub

    ''' <summary>
    ''' Adds the columns to the shared table VbInquadramenti.TBInquadro96 rather than to a
    ''' parameter. There is no check for existing columns and no Try, so a second call lets a
    ''' DuplicateNameException reach the caller.
    ''' </summary>
    Friend Sub CreaTabellaInquadro96()
        With VbInquadramenti.TBInquadro96

            .Columns.Add("DataCorrente", System.Type.GetType("System.DateTime"))
            ' Columns.Add returns the new column, so MaxLength can be set on the same line: 60
            ' here and 10 for the two class-code columns below.
            .Columns.Add("Mansione", System.Type.GetType("System.String")).MaxLength = 60
            .Columns.Add("AnniGiuridEcon", System.Type.GetType("System.Int16"))
            .Columns.Add("MesiGiuridEcon", System.Type.GetType("System.Single"))
            .Columns.Add("AnniSoloEcon", System.Type.GetType("System.Int16"))
            .Columns.Add("MesiSoloEcon", System.Type.GetType("System.Int16"))
            .Columns.Add("AnniComplessivi", System.Type.GetType("System.Int16"))
            .Columns.Add("MesiComplessivi", System.Type.GetType("System.Int16"))
            .Columns.Add("Anni95", System.Type.GetType("System.Int16"))
            .Columns.Add("Posiz95", System.Type.GetType("System.Int16"))
            .Columns.Add("Classe96", System.Type.GetType("System.Int16"))
            .Columns.Add("Classe96Assegnata", System.Type.GetType("System.String")).MaxLength = 10
            .Columns.Add("AnniNellaClasse", System.Type.GetType("System.Int16"))
            .Columns.Add("AnniMancanti", System.Type.GetType("System.Int16"))
            .Columns.Add("OreAggiornamento", System.Type.GetType("System.Int16"))
            .Columns.Add("DataProssimoCambio", System.Type.GetType("System.DateTime"))
            .Columns.Add("ClasseSuccessiva", System.Type.GetType("System.Int16"))
            .Columns.Add("ClasseSuccessivaAssegnata", System.Type.GetType("System.String")).MaxLength = 10
            .Columns.Add("Stip95", System.Type.GetType("System.Decimal"))
            .Columns.Add("Funz95", System.Type.GetType("System.Decimal"))
            .Columns.Add("Aumenti95", System.Type.GetType("System.Decimal"))
            .Columns.Add("StipTot95", System.Type.GetType("System.Decimal"))
            .Columns.Add("Stip96", System.Type.GetType("System.Decimal"))
            .Columns.Add("StipTot96", System.Type.GetType("System.Decimal"))
            .Columns.Add("Adpersona", System.Type.GetType("System.Decimal"))
            .Columns.Add("AdpersonaMensile", System.Type.GetType("System.Decimal"))
            .Columns.Add("Incremento96", System.Type.GetType("System.Decimal"))
            .Columns.Add("MesiMaturati96", System.Type.GetType("System.Int16"))
            .Columns.Add("MesiComplessivi96", System.Type.GetType("System.Int16"))
            .Columns.Add("Rateo96", System.Type.GetType("System.Decimal"))
            .Columns.Add("Rateo96Mensile", System.Type.GetType("System.Decimal"))
            .Columns.Add("Incremento97", System.Type.GetType("System.Int16"))
            .Columns.Add("MesiMaturati97", System.Type.GetType("System.Int16"))
            .Columns.Add("MesiComplessivi97", System.Type.GetType("System.Int16"))
            .Columns.Add("Rateo97", System.Type.GetType("System.Decimal"))
            .Columns.Add("Rateo97Mensile", System.Type.GetType("System.Decimal"))

        End With
    End Sub
    ''' <summary>
    ''' Adds code, abbreviation and name columns to the shared Vb_AvvioPensione.TabRegione. Any
    ''' failure, such as a repeat call meeting existing names, is reported through ShowError with an
    ''' empty message.
    ''' </summary>
    Friend Sub CreaTabellaRegione()
        Try
            Dim Colonna As DataColumn
            Colonna = New DataColumn("CodiceRegione")
            Colonna.DataType = System.Type.GetType("System.Int16")
            Vb_AvvioPensione.TabRegione.Columns.Add(Colonna)


            Colonna = New DataColumn("SiglaRegione")
            Colonna.DataType = System.Type.GetType("System.String")
            Vb_AvvioPensione.TabRegione.Columns.Add(Colonna)

            Colonna = New DataColumn("NomeRegione")
            Colonna.DataType = System.Type.GetType("System.String")
            Vb_AvvioPensione.TabRegione.Columns.Add(Colonna)


        Catch ex As Exception

            VBGenerali.ShowError("")
        End Try
    End Sub

End Class
