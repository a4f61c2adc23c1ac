' Computes a pension in three quotas for one employee from the rows of the Ds table
' "_tabellaImportiCumulo" whose CodiceDipende matches. Calcola splits those rows into
' TabEmolumenti (all rows) and TabEmolumentiEffettivi (rows with CodiceTipoContribuzione > 0),
' then runs three steps. CalcolaQuotaA works on years up to 1992. CalcolaQuotaB works on 1993–1995
' with an average revalued salary from CalcoloStipendioMedio. CalcolaQuotaC works on a yearly
' montante from CalcolaMontante. Results are kept in Friend fields that each step resets before
' computing, so Ds, CodiceDipende, DataPensione, AnnoPensione, AnnoFin and
' CoefficienteContributivo must be set before Calcola. Errors in the quota steps are shown through
' MostraErrore and become a False result.
Imports System.Windows.Forms
Imports System.Math
Imports System.Data.OleDb

Public Class ClsCumulo
    Friend Ds As DataSet

    Friend TabEmolumenti As New DataTable("TabEmolumenti")
    Friend TabEmolumentiMedi As New DataTable("TabEmolumentiMedi")

    Friend TabMontanteContributivo As New DataTable("TabMontanteContributivo")
    Friend TabEmolumentiEffettivi As New DataTable("TabEmolumentiEffettivi")
    Friend TabEmolumentiMediEffettivi As New DataTable("TabEmolumentiMedi")

    Friend CalcoloQuotaA_Effettuato As Boolean = False
    Friend CalcoloQuotaB_Effettuato As Boolean = False
    Friend CalcoloQuotaC_Effettuato As Boolean = False

    Friend CodiceDipende As String
    ''' <summary>
    ''' DataErrata is a placeholder date until a caller sets a real one; CalcolaQuotaA reads only
    ''' DataPensione.Year.
    ''' </summary>
    Friend DataCessazione As Date = DataErrata
    Friend DataPensione As Date = DataErrata

    Friend Flag18 As Boolean = False
    ''' <summary>
    ''' Last year passed to Vb_Istat.Calcola_Coef_QuotaB in CalcoloStipendioMedio; the caller must
    ''' set it, since nothing in this class does.
    ''' </summary>
    Friend AnnoPensione As Integer = -2000
    Friend Annoin As Integer = 1996
    ''' <summary>
    ''' Inclusive last year of the CalcolaMontante loop; with the default -2000 the loop adds no
    ''' rows, so no yearly montante is built.
    ''' </summary>
    Friend AnnoFin As Integer = -2000

    Friend MontanteContributivo As Decimal = 0
    ''' <summary>
    ''' Read as a percentage by CalcolaQuotaC; nothing in this class assigns it, so Quota C stays 0
    ''' unless a caller sets it.
    ''' </summary>
    Friend CoefficienteContributivo As Single = 0
    Friend ImpAnnuoPensione_QuotaC As Decimal = 0
    Friend ImpMensilePensione_QuotaC As Decimal = 0


    Friend AnniMisura92 As Integer = -1
    Friend MesiMisura92 As Integer = -1
    Friend GiorniMisura92 As Integer = -1
    Friend SettimaneMisura92 As Integer = -1
    ''' <summary>
    ''' MinValue and negative defaults mark values not yet computed; the quota methods put the same
    ''' markers back at the start of each run.
    ''' </summary>
    Friend PercRet_Quota_A As Single = Single.MinValue
    Friend AnnoUltimoStipendio As Integer = -1
    Friend SettimaneUltimoStipendio As Integer = -1
    Friend ImpUltimoStipendio As Decimal = Decimal.MinValue
    Friend ImpAnnuoUltimoStipendio As Decimal = Decimal.MinValue
    Friend PercIstatAnnoStip As Single = 0.0F
    Friend PercIstatAnnoPens As Single = 0.0F
    Friend PercIstat As Single = 0.0F
    Friend ImpUltimoStipendioRivalutato As Decimal = Decimal.MinValue
    Friend ImpAnnuoPensione_QuotaA As Decimal = 0
    Friend ImpMensilePensione_QuotaA As Decimal = 0

    ''' <summary>
    ''' Set by CalcoloStipendioMedio; because CalcolaQuotaB calls that method twice, the values left
    ''' here come from the second call's table.
    ''' </summary>
    Friend AnnoMinB As Integer = -1000
    Friend AnnoMaxB As Integer = -1000
    Friend AnniMisura95 As Integer = -1000
    Friend MesiMisura95 As Integer = -1
    Friend GiorniMisura95 As Integer = -1
    Friend SettimaneMisura95 As Integer = -1
    Friend PercRet_Quota_B As Single = Single.MinValue
    Friend NumeroSettimane_QuotaB As Integer = 0
    Friend ImportoComplessivo_QuotaB As Decimal = 0
    Friend ImportoMedioAnnuo_QuotaB As Decimal = 0
    Friend ImportoMedioMensile_QuotaB As Decimal = 0
    Friend ImpAnnuoPensione_QuotaB As Decimal = 0
    Friend ImpMensilePensione_QuotaB As Decimal = 0
    Friend ImpMensilePensione_Tot As Decimal = 0


    Friend AnniTotDiritto As Integer = -1000
    Friend MesiTotDiritto As Integer = -1
    Friend GiorniTotDiritto As Integer = -1
    Friend SettimaneTotDiritto As Integer = -1

    Friend AnniTotUtili As Integer = -1000
    Friend MesiTotUtili As Integer = -1
    Friend GiorniTotUtili As Integer = -1
    Friend SettimaneTotUtili As Integer = -1


    ''' <summary>
    ''' Prepares TabMontanteContributivo and both average tables through ClsCreaTabelle; a failure
    ''' is shown with MostraErrore and the object is still created.
    ''' </summary>
    Sub New()
        Try
            Dim V As New ClsCreaTabelle

            V.CreaTabellaMontante_Cumulo(TabMontanteContributivo)
            V.CreaTabellaImportiMedi_Cumulo(TabEmolumentiMedi)
            V.CreaTabellaImportiMedi_Cumulo(TabEmolumentiMediEffettivi)

        Catch ex As Exception
            MostraErrore(ex, "ClsCumulo - New", "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when all three quotas succeed; the weeks totals are computed even when a
    ''' quota failed.
    ''' </summary>
    Friend Function Calcola() As Boolean
        Try
            Dim V As New DataView
            V.Table = Ds.Tables("_tabellaImportiCumulo")
            ' Filters with LIKE on the raw CodiceDipende, so the value is matched as a pattern and
            ' not as an exact code; the resulting table replaces the one created by the field
            ' initializer.
            V.RowFilter = "CodiceDipende like '" & CodiceDipende & "'"
            TabEmolumenti = V.ToTable

            V.RowFilter = Nothing
            ' Same employee filter, but keeping only rows with a positive CodiceTipoContribuzione;
            ' this may be empty, and the quota methods then fall back to TabEmolumenti.
            V.RowFilter = "CodiceDipende like '" & CodiceDipende & "' and CodiceTipoContribuzione >0"
            TabEmolumentiEffettivi = V.ToTable


            ' Quotas must run before the totals. Each failed quota leaves Decimal.MinValue in its
            ' monthly field, so the total is summed only when all three succeeded; otherwise it
            ' stays 0 and Calcola returns False.
            CalcoloQuotaA_Effettuato = CalcolaQuotaA()
            CalcoloQuotaB_Effettuato = CalcolaQuotaB()
            CalcoloQuotaC_Effettuato = CalcolaQuotaC()
            Dim QuoteCalcolate As Boolean = CalcoloQuotaA_Effettuato And CalcoloQuotaB_Effettuato And CalcoloQuotaC_Effettuato

            ImpMensilePensione_Tot = 0
            If QuoteCalcolate Then
                ImpMensilePensione_Tot += ImpMensilePensione_QuotaA
                ImpMensilePensione_Tot += ImpMensilePensione_QuotaB
                ImpMensilePensione_Tot += ImpMensilePensione_QuotaC
            End If

            ' Both totals sum SettimaneDiritto, one over all rows and one over the contributing
            ' rows, and both run after the quotas; an exception in either is caught below and
            ' makes Calcola return False.
            CalcolaQuotaTotaliDiritto()
            CalcolaQuotaTotaliUtili()

            Return QuoteCalcolate
        Catch ex As Exception
            MostraErrore(ex, "Ricalcola Cumulo", "")
        End Try
        Return False
    End Function

    Friend Function CalcolaQuotaTotaliDiritto() As Boolean
        ' The counters are zeroed first, so a previous employee's values cannot carry over into
        ' DividiSettimane.
        AnniTotDiritto = 0
        MesiTotDiritto = 0
        GiorniTotDiritto = 0
        SettimaneTotDiritto = 0

        SettimaneTotDiritto = TabEmolumenti.Compute("Sum(SettimaneDiritto)", "Anno >0")

        DividiSettimane(SettimaneTotDiritto, AnniTotDiritto, MesiTotDiritto, GiorniTotDiritto)
    End Function

    Friend Function CalcolaQuotaTotaliUtili() As Boolean
        AnniTotUtili = 0
        MesiTotUtili = 0
        GiorniTotUtili = 0
        SettimaneTotUtili = 0

        ' The count check avoids Compute on an empty table, whose Sum would give DBNull; with no
        ' contributing rows all four values stay 0.
        If TabEmolumentiEffettivi.Rows.Count > 0 Then SettimaneTotUtili = TabEmolumentiEffettivi.Compute("Sum(SettimaneDiritto)", "Anno >0")

        DividiSettimane(SettimaneTotUtili, AnniTotUtili, MesiTotUtili, GiorniTotUtili)
    End Function

    ''' <summary>
    ''' Quota A is the weeks up to 1992 turned into months and then into a percentage, applied to
    ''' the last year's annualised salary revalued by the ratio of two ISTAT index values.
    ''' </summary>
    Friend Function CalcolaQuotaA() As Boolean

        Dim Dr() As DataRow
        Dim Dsorgente As DataTable

        AnniMisura92 = 0
        MesiMisura92 = 0
        GiorniMisura92 = 0
        SettimaneMisura92 = 0
        PercRet_Quota_A = Single.MinValue

        AnnoUltimoStipendio = -1
        SettimaneUltimoStipendio = -1
        ImpUltimoStipendio = Decimal.MinValue
        ImpAnnuoUltimoStipendio = Decimal.MinValue
        PercIstatAnnoStip = Single.MinValue
        PercIstatAnnoPens = Single.MinValue
        PercIstat = Single.MinValue
        ImpUltimoStipendioRivalutato = Decimal.MinValue
        ImpAnnuoPensione_QuotaA = Decimal.MinValue
        ImpMensilePensione_QuotaA = Decimal.MinValue

        Try
            Dim AnnoMassima As Integer
            Dim ImpRetrAnnoCorrente_Euro, ImpPerc18 As Decimal
            Dim ImportoComplessivoAnnuo As Decimal
            ' These locals shadow the fields of the same names and are copied into them through Me
            ' only after every step has succeeded.
            Dim ImpAnnuoUltimoStipendio As Decimal
            Dim SettimaneUltimoStipendio As Integer
            If TabEmolumentiEffettivi.Rows.Count > 0 Then
                Dsorgente = TabEmolumentiEffettivi
            Else
                Dsorgente = TabEmolumenti
            End If
            '----------------
            'Tab Misura 92
            Dr = TabEmolumenti.Select("Anno <= 1992")
            If Dr.Length > 0 Then
                SettimaneMisura92 = TabEmolumenti.Compute("Sum(SettimaneMisura)", "Anno <= 1992")

                DividiSettimane(SettimaneMisura92, AnniMisura92, MesiMisura92, GiorniMisura92)

                Dim MesiTotali As Integer
                MesiTotali = AnniMisura92 * 12 + MesiMisura92
                ' A remainder above 17 days counts as a whole month: 10 years, 5 months and 20
                ' days give 10*12+5+1 = 126 months.
                If GiorniMisura92 > 17 Then
                    MesiTotali = MesiTotali + 1
                End If


                Dim Fake As Single = 0.0!
                ' With the 1992 date and fewer than 180 months this returns 7/36 per month, so 126
                ' months give 24.5; at 180 months or more it returns 1/6 per month. The discarded
                ' Fake argument is not set on the first path.
                PercRet_Quota_A = PercentualeRetributivo(#12/31/1992#, 0, MesiTotali, Fake)
            Else
                SettimaneMisura92 = 0
                AnniMisura92 = 0
                MesiMisura92 = 0
                GiorniMisura92 = 0
                PercRet_Quota_A = 0.0F
            End If
            ' The preferred source is the rows
            ' with CodiceTipoContribuzione > 0, and the full list is used only when none exist.
            AnnoMassima = Dsorgente.Compute("Max(Anno)", "Anno >1900")
            Dim Filter1 As String = "Anno = " & AnnoMassima

            AnnoUltimoStipendio = AnnoMassima

            ImpRetrAnnoCorrente_Euro = Dsorgente.Compute("Sum(ImpRetrAnnoCorrente_Euro)", Filter1)
            ImpPerc18 = Dsorgente.Compute("Sum(ImpPerc18)", Filter1)
            SettimaneUltimoStipendio = Dsorgente.Compute("Sum(SettimaneMisura)", Filter1)
            ImportoComplessivoAnnuo = ImpRetrAnnoCorrente_Euro + ImpPerc18
            ' Scales the year's pay to 52 weeks, so 15000 over 26 weeks gives 30000; zero weeks
            ' makes the Decimal division throw, and Quota A returns False.
            ImpAnnuoUltimoStipendio = ImportoComplessivoAnnuo * 52 / SettimaneUltimoStipendio

            PercIstatAnnoStip = Vb_Istat.Indice_IstatRivalutato(AnnoMassima, 0, 0)
            PercIstatAnnoPens = Vb_Istat.Indice_IstatRivalutato(DataPensione.Year - 1, 0, 0)
            ' The revaluation factor is the index for the year before the pension year divided by
            ' the index for the last salary year.
            PercIstat = PercIstatAnnoPens / PercIstatAnnoStip

            Me.SettimaneUltimoStipendio = SettimaneUltimoStipendio
            ImpUltimoStipendio = ImpRetrAnnoCorrente_Euro
            Me.ImpAnnuoUltimoStipendio = ImpAnnuoUltimoStipendio

            ImpUltimoStipendioRivalutato = ImpAnnuoUltimoStipendio * PercIstat


            ' The percentage is stored as a whole number, so 30000 * 1.1 = 33000 at 24.5 gives
            ' 8085 a year and 673.75 a month.
            ImpAnnuoPensione_QuotaA = ImpUltimoStipendioRivalutato * PercRet_Quota_A / 100
            ImpMensilePensione_QuotaA = ImpAnnuoPensione_QuotaA / 12

            Return True
        Catch ex As Exception
            MostraErrore(ex, "Calcolo Quota A Cumulo", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Quota B is the weeks of 1993–1995 turned into a percentage, applied to the weekly-weighted
    ''' average of revalued yearly pay from 1993 onward.
    ''' </summary>
    Friend Function CalcolaQuotaB() As Boolean
        Dim StipMedio As Decimal
        Dim Dr() As DataRow
        Dim Dsorgente As DataTable, DSEmolumentoMedioA_B As DataTable

        ' -32768 marks the weeks fields as not computed, unlike the -1 defaults used by the field
        ' declarations.
        SettimaneMisura95 = -32768
        AnniMisura95 = -32768
        MesiMisura95 = -32768
        GiorniMisura95 = -32768
        ImportoComplessivo_QuotaB = Decimal.MinValue
        ImportoMedioAnnuo_QuotaB = Decimal.MinValue
        ImportoMedioMensile_QuotaB = Decimal.MinValue
        ImpAnnuoPensione_QuotaB = Decimal.MinValue
        ImpMensilePensione_QuotaB = Decimal.MinValue

        Try
            If TabEmolumentiEffettivi.Rows.Count > 0 Then
                Dsorgente = TabEmolumentiEffettivi
            Else
                Dsorgente = TabEmolumenti
            End If

            ''Tab Misura 95
            Dr = TabEmolumenti.Select("Anno >1992 and Anno < 1996")

            If Dr.Length > 0 Then

                SettimaneMisura95 = TabEmolumenti.Compute("Sum(SettimaneMisura)", "Anno >1992 and Anno < 1996")

                DividiSettimane(SettimaneMisura95, AnniMisura95, MesiMisura95, GiorniMisura95)

                Dim MesiTotale As Integer
                MesiTotale = AnniMisura95 * 12 + MesiMisura95
                If GiorniMisura95 > 17 Then
                    MesiTotale = MesiTotale + 1
                End If

                ' Mesi95 is 0 and the date is not before 1995, so the result is always
                ' MesiTotale/6; 36 months give 6.
                PercRet_Quota_B = PercentualeRetributivo(#12/31/1995#, 0, MesiTotale)
            Else
                SettimaneMisura95 = 0
                AnniMisura95 = 0
                MesiMisura95 = 0
                GiorniMisura95 = 0
                PercRet_Quota_B = 0.0F
            End If

            ' The shared Ds table is cleared and refilled by the second CalcoloStipendioMedio
            ' call, so its earlier content is lost on every run.
            DSEmolumentoMedioA_B = Ds.Tables("_tabellaImportiMedi")

            CalcoloStipendioMedio(TabEmolumenti, TabEmolumentiMedi, StipMedio)
            ' The Quota B average is taken from this second call, built on the contributing rows,
            ' or on all rows when none contribute. The first call only fills TabEmolumentiMedi.
            CalcoloStipendioMedio(Dsorgente, DSEmolumentoMedioA_B, 0)

            If DSEmolumentoMedioA_B.Rows.Count > 0 Then
                NumeroSettimane_QuotaB = DSEmolumentoMedioA_B.Compute("Sum(NumeroSettimane)", "Anno>0")
                ImportoComplessivo_QuotaB = DSEmolumentoMedioA_B.Compute("Sum(StipendioRivalutato)", "Anno>0")
                ' Average annual pay is the revalued total over the weeks scaled to 52; rows whose
                ' weeks sum to 0 make the division throw, and Quota B returns False.
                ImportoMedioAnnuo_QuotaB = ImportoComplessivo_QuotaB * 52 / NumeroSettimane_QuotaB
            Else
                NumeroSettimane_QuotaB = 0
                ImportoComplessivo_QuotaB = 0
                ImportoMedioAnnuo_QuotaB = 0
            End If


            ImportoMedioMensile_QuotaB = ImportoMedioAnnuo_QuotaB / 12

            ImpAnnuoPensione_QuotaB = ImportoMedioAnnuo_QuotaB * PercRet_Quota_B / 100
            ImpMensilePensione_QuotaB = ImpAnnuoPensione_QuotaB / 12

            Return True
        Catch ex As Exception
            MostraErrore(ex, "Calcola Quota B Cumulo", "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Quota C is the final montante times CoefficienteContributivo percent: 200000 at 5 gives
    ''' 10000 a year and about 833.33 a month.
    ''' </summary>
    Friend Function CalcolaQuotaC() As Boolean
        MontanteContributivo = Decimal.MinValue
        ImpAnnuoPensione_QuotaC = Decimal.MinValue
        ImpMensilePensione_QuotaC = Decimal.MinValue
        Try
            Dim DsImporti As DataTable
            DsImporti = TabEmolumenti
            Dim Dr() As DataRow = DsImporti.Select("Anno >1995")
            If Dr.Length > 0 Then
                ' A False from CalcolaMontante leaves MontanteContributivo and both Quota C
                ' amounts at Decimal.MinValue.
                If CalcolaMontante(Ds.Tables("_tabellamontante"), TabEmolumenti, MontanteContributivo) = False Then Return False
            Else 'Se sono minori di 1996 non esiste Quota C
                MontanteContributivo = 0

            End If

            ImpAnnuoPensione_QuotaC = MontanteContributivo * CoefficienteContributivo / 100
            ImpMensilePensione_QuotaC = ImpAnnuoPensione_QuotaC / 12

            Return True
        Catch ex As Exception
            MostraErrore(ex, "Calcola Quota C Cumulo", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Builds one row per year in _TabellaMontante, then chains the rows in year order so that each
    ''' year's revalued montante becomes the next year's starting montante; the last one is returned
    ''' through _MontanteFinale.
    ''' </summary>
    Friend Function CalcolaMontante(_TabellaMontante As DataTable, _TabellaImporti As DataTable, ByRef _MontanteFinale As Decimal) As Boolean
        Try

            _MontanteFinale = Decimal.MinValue

            Dim Indice, y, AnnoMinimoImporto As Integer
            Dim CodiceDip As String
            Dim Montante As Decimal
            CodiceDip = CodiceDipende
            ' Starts from MontanteContributivo, which CalcolaQuotaC has just set to
            ' Decimal.MinValue; the negative check in the loop turns it into 0.
            Montante = MontanteContributivo


            ' The lower bound is 1995 inclusive, while CalcolaQuotaC tests Anno > 1995, so a 1995
            ' row starts the loop a year earlier.
            AnnoMinimoImporto = _TabellaImporti.Compute("Min(Anno)", "Anno >= 1995")

            y = AnnoMinimoImporto

            Indice = 1
            _TabellaMontante.Clear()
            ' Every year in the range gets a row, including years with no amounts; their Sum is
            ' DBNull, the conversion throws into the empty Catch, and the row is added without
            ' those columns.
            While y <= AnnoFin
                If Montante < 0 Then Montante = 0
                Dim F As String = "Anno = " & y
                If y < AnnoMinimoImporto Then
                    y = AnnoMinimoImporto
                ElseIf y > AnnoFin Then
                    Exit While
                End If
                Dim NewR As DataRow = _TabellaMontante.NewRow
                NewR("CodiceDipende") = CodiceDip
                NewR("Indice") = Indice
                NewR("Anno") = y

                Try

                    Dim ImpRetrAnnoCorrente_Euro, ImpPerc18, MontanteContrAnnoCorrente As Decimal

                    ImpRetrAnnoCorrente_Euro = _TabellaImporti.Compute("Sum(ImpRetrAnnoCorrente_Euro)", F)
                    ImpPerc18 = _TabellaImporti.Compute("Sum(ImpPerc18)", F)
                    MontanteContrAnnoCorrente = _TabellaImporti.Compute("Sum(MontanteContrAnnoCorrente)", F)

                    NewR("ImpRetrAnnoCorrente") = ImpRetrAnnoCorrente_Euro
                    NewR("ImpPerc18") = ImpPerc18
                    NewR("ImpRetrAnnoCorrenteCon18") = ImpRetrAnnoCorrente_Euro + ImpPerc18
                    NewR("MontanteContrAnnoCorrente") = MontanteContrAnnoCorrente

                Catch ex As Exception
                End Try
                _TabellaMontante.Rows.Add(NewR)
                y = y + 1 : Indice = Indice + 1
            End While


            Indice = 0
            ' Rows were added in ascending year order, so this index walk processes the years in
            ' order.
            While Indice < _TabellaMontante.Rows.Count
                Dim AppY As Integer
                AppY = _TabellaMontante.Rows(Indice)("Anno")
                With _TabellaMontante.Rows(Indice)
                    .Item("MontanteAnniprecedenti") = Montante
                    .Item("PIL") = PILIndice(AppY)
                    ' The value read back after the two assignments feeds the next row's
                    ' MontanteAnniprecedenti, so each year depends on all the earlier ones.
                    Montante = .Item("MontanteCompRivalutato")
                End With
                Indice = Indice + 1
            End While
            _MontanteFinale = Montante

            Return True
        Catch ex As Exception
            MostraErrore(ex, "Calcolo montante", "ClsMOntenteContributivo")

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Fills _TabImportiMedi with one row per year from the first year after 1992 up to the last,
    ''' each holding the year's pay plus ImpPerc18, revalued and weighted, with a running total.
    ''' </summary>
    Private Function CalcoloStipendioMedio(_TabellaEmolumenti As DataTable, _TabImportiMedi As DataTable, ByRef _StipMedio As Decimal) As Boolean
        _StipMedio = -1
        ' Clearing first means that, on the early return, the caller sees an empty table instead
        ' of an earlier employee's rows.
        _TabImportiMedi.Clear()
        ' With no year after 1992 the table stays empty, and Quota B takes its zero branch.
        If _TabellaEmolumenti.Select("Anno >1992").Length = 0 Then Return False
        Dim IstatMassimo As Single
        Dim i As Integer
        Dim NewR As DataRow
        Dim ImpRetrAnnoCorrente_Euro, ImpPerc18 As Decimal
        Vb_Istat.Calcola_Coef_QuotaB(1993, AnnoPensione, False, False)
        Dim Dtb As DataTable
        Dtb = Vb_Istat.DsIstat.Tables("Tab_Coef_QuotaB")
        ' The index from the first row of Tab_Coef_QuotaB is the target for every year's
        ' revaluation coefficient.
        IstatMassimo = Dtb.Rows(0)("IstatFinale")
        Dim AnnoMax, AnnoMin As Integer
        AnnoMax = _TabellaEmolumenti.Compute("Max(Anno)", "Anno >1992")
        AnnoMin = _TabellaEmolumenti.Compute("Min(Anno)", "Anno >1992")
        AnnoMinB = AnnoMin
        AnnoMaxB = AnnoMax
        Dim Campionefinale As Decimal

        For i = AnnoMin To AnnoMax
            Dim F As String
            F = "Anno = '" & i & "'"
            Dim Dr() As DataRow = _TabellaEmolumenti.Select(F)
            ' Years with no rows inside the range are skipped, so Indice stays consecutive,
            ' starting at 0, over the years actually present.
            If Dr.Length = 0 Then Continue For

            Dim Filtro As String
            Filtro = "Anno = '" & i & "'"
            Dim SettimaneMisura95 As Integer
            SettimaneMisura95 = _TabellaEmolumenti.Compute("Sum(SettimaneMisura)", Filtro)

            NewR = _TabImportiMedi.NewRow
            NewR("CodiceDipende") = CodiceDipende
            NewR("Indice") = _TabImportiMedi.Rows.Count
            NewR("Anno") = i
            Try

                ImpRetrAnnoCorrente_Euro = _TabellaEmolumenti.Compute("Sum(ImpRetrAnnoCorrente_Euro)", Filtro)
                ImpPerc18 = _TabellaEmolumenti.Compute("Sum(ImpPerc18)", Filtro)

                NewR("ImpRetrAnnoCorrente") = ImpRetrAnnoCorrente_Euro
                NewR("ImpPerc18") = ImpPerc18
                NewR("ImpRetrAnnoCorrenteCon18") = ImpRetrAnnoCorrente_Euro + ImpPerc18

                Dim Dr2 As DataRow

                Dr2 = Dtb.Rows.Find(i)

                Dim IndiceIstatAnno, PuntoPerAnni, coefRivalutazione As Single
                Dim ImportoRivalutato As Decimal

                ' When the year has no row in Tab_Coef_QuotaB, these defaults give a coefficient
                ' of 1 and a weight of 1, and the pay is taken at face value.
                IndiceIstatAnno = IstatMassimo
                PuntoPerAnni = 1
                Dim IndiceIstatFinale As Single


                IndiceIstatFinale = 1

                coefRivalutazione = 1


                If IsNothing(Dr2) = False Then
                    IndiceIstatAnno = Dr2("IstatAnno")
                    PuntoPerAnni = Dr2("CoeffAnno")
                    IndiceIstatFinale = Dr2("RapportoIstat")
                End If

                ' Rounded to 4 places, so an index of 100 against a target of 125 gives 1.25.
                coefRivalutazione = Round(IstatMassimo / IndiceIstatAnno, 4)

                NewR("IndiceIstatAnno") = IndiceIstatAnno
                NewR("IndiceIstatFinale") = IstatMassimo
                NewR("CoefRivalutazione") = coefRivalutazione
                NewR("PuntoPerAnni") = PuntoPerAnni

                ' For example, 20000 plus 1000 with a weight of 1 and a coefficient of 1.25 gives
                ' 26250.
                ImportoRivalutato = (ImpRetrAnnoCorrente_Euro + ImpPerc18) * PuntoPerAnni * coefRivalutazione

                NewR("StipendioRivalutato") = ImportoRivalutato

                NewR("NumeroSettimane") = SettimaneMisura95

                Campionefinale = Campionefinale + ImportoRivalutato

                NewR("StipendioRivalutatoComplessivo") = Campionefinale

            Catch ex As Exception
                MostraErrore(ex, "Calcolo Montante Contributivo- Inserimento dati  in tabella montante", "")

            End Try
            ' The row is added even when the Try failed, with whatever columns were set before the
            ' error.
            _TabImportiMedi.Rows.Add(NewR)


        Next

    End Function


    ''' <summary>
    ''' Chooses one of four month-based percentages (1/6, 7/36, 0.15 plus 8, or 1/6 plus 1/36 per
    ''' month of Mesi95), depending on the date, on Mesi95 and on MesiTotali; the result is returned
    ''' and also put into PercTot, except on the early pre-1995 return.
    ''' </summary>
    Friend Function PercentualeRetributivo(DataCorrente As Date, Mesi95 As Integer, MesiTotali As Integer, Optional ByRef PercTot As Single = 0.0F) As Single

        If MesiTotali <= 0 Then
            PercTot = 0
            Return 0
        End If

        Dim CoeffA As Double = 1 / 6
        Dim CoeffB As Double = 7 / 36
        Dim CoeffC As Double = 0.15
        ' 35 - 0.15*15*12 = 8, so FinoA1218 equals 35 at exactly 180 months.
        Dim Differenza As Double = 35 - CoeffC * 15 * 12
        Dim Mesi92 As Double = CoeffA
        Dim MesiSuccessivi92 As Double = (CoeffB - CoeffA) * Mesi95

        Dim FinoA1120 As Single
        Dim Oltre1120 As Single
        Dim FinoA1218 As Single
        Dim Oltre1218 As Single

        FinoA1120 = Round(CoeffA * MesiTotali, 4)
        Oltre1120 = Round(CoeffB * MesiTotali, 4)
        FinoA1218 = Round(CoeffC * MesiTotali + Differenza, 4)
        Oltre1218 = Round(Mesi92 * MesiTotali + MesiSuccessivi92, 4)

        Select Case DataCorrente

            ' Before 1995 with fewer than 180 months, the 7/36 rate is returned at once and
            ' PercTot keeps its incoming value.
            Case Is < #1/1/1995#
                If MesiTotali < 180 Then
                    Return Round(CoeffB * MesiTotali, 4)
                End If
        End Select

        Select Case Mesi95
            Case 0
                PercTot = FinoA1120

            ' Case 0 has already taken 0, so this branch handles 1 to 180; a negative Mesi95
            ' matches no case, and PercTot keeps its incoming value.
            Case 0 To 180
                If MesiTotali <= Mesi95 Then
                    PercTot = Oltre1120
                Else
                    ' Takes the smaller of the two: with 300 months and Mesi95 of 120, FinoA1218 =
                    ' 53 and Oltre1218 ≈ 53.33, so 53 is used.
                    If FinoA1218 > Oltre1218 Then 'Cambio formula al 1/1/98 CONFRONTARE 7 : 15 ANNI
                        PercTot = Oltre1218
                    Else
                        PercTot = FinoA1218
                    End If
                End If
            Case Is > 180
                If MesiTotali <= 180 Then
                    PercTot = Oltre1120
                Else
                    PercTot = FinoA1218
                End If
        End Select
        Return PercTot
    End Function

    ''' <summary>
    ''' Loads the whole AliquotaContributiva table and returns the Tipo column for Anno, after
    ''' clamping Anno into the range of years the table holds.
    ''' </summary>
    Friend Function AliquotaContributivaOleDb(Anno As Integer, Tipo As String) As Single


        Dim DsLocal As New DataSet
        Dim Stringasql As String
        Stringasql = "SELECT * From AliquotaContributiva  ORDER BY Anno"
        Dim Adattatore As OleDb.OleDbDataAdapter
        Dim Comando As New OleDbCommand(Stringasql, CnStipendi)
        Adattatore = New OleDb.OleDbDataAdapter(Comando)
        ' AddWithKey brings the table's primary key, so the Rows.Find call below can look up a row
        ' by that key.
        Adattatore.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Try
            ' CnStipendi must be closed on entry, because Open on an open connection throws; the
            ' error is shown and this method then returns 0. Finally closes it again either way.
            CnStipendi.Open()
            Adattatore.Fill(DsLocal, "AliquotaContributiva")

        Catch ex As Exception
            MostraErrore(ex, "Aliquota contributiva", "AliquotaContributivaOleDb")
            Return 0.0F
        Finally
            CnStipendi.Close()
        End Try
        Dim AnnoMinimoIstat, AnnoMassimoIstat As Integer
        ' The query orders by Anno, so the first and last rows hold the smallest and largest
        ' years; an empty table makes Rows(0) throw to the caller, since this line is outside the
        ' Try.
        AnnoMinimoIstat = DsLocal.Tables("AliquotaContributiva").Rows(0)("Anno")

        AnnoMassimoIstat = DsLocal.Tables("AliquotaContributiva").Rows(DsLocal.Tables("AliquotaContributiva").Rows.Count - 1)("Anno")
        ' Years outside the table use the nearest end: with rows for 1996 to 2020, a request for
        ' 1990 reads 1996.
        If Anno < AnnoMinimoIstat Then
            Anno = AnnoMinimoIstat
        ElseIf Anno > AnnoMassimoIstat Then
            Anno = AnnoMassimoIstat
        End If

        Dim DrIstat As DataRow
        DrIstat = DsLocal.Tables("AliquotaContributiva").Rows.Find(Anno)

        ' A year missing from the middle of the table gives no row, and the method returns 0.
        If IsNothing(DrIstat) = False Then
            Return DrIstat(Tipo)
        End If
        Return 0

    End Function

End Class
