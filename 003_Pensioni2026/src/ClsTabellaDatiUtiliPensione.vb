''' <summary>
''' Holds a table of sixteen service entries (C_Valori) plus role and period dates, and turns them
''' into service totals in years, months and days on a 360-day year and 30-day month. Setting the
''' role start, role end or period end date at once recomputes the role span kept in entry 1 and the
''' period totals. Setting Anni, Mesi, Giorni or ValidoPensione on entry 15 also copies the value
''' into entry 0, which the period and pension sums read as the prior-pension total. A setter given
''' CkRicalcola = True then runs Ricalcola, which hands the work to Cls_DatiUtili_Calcolo using data
''' from Vb_AvvioPensione.DatiAnagrafe. DataErrata (1/1/1900) marks an unset date, and several
''' calculations leave their outputs at zero when a needed date is unset or the dates are out of
''' order.
''' </summary>
Public Class ClsTabellaDatiUtiliPensione

    ''' <summary>
    ''' Sixteen entries, indices 0 to 15. Entry 0 mirrors entry 15 for years, months, days and
    ''' pension validity. Entry 1 is filled by CalcolaRuolo with the role span. Entries 2 to 9 are
    ''' summed when the figurative start date is searched.
    ''' </summary>
    Friend C_Valori(15) As ClsValoriDatiUtiliPensione

    Friend CalcoloEffettuato As Boolean = False
    Friend DatiInseriti_Errati As Boolean = False
    Friend ValoreErrato As Integer = 2000
    ''' <summary>
    ''' Sentinel for an unset date: every date field starts at it, and the checks below treat only
    ''' dates strictly after it as set.
    ''' </summary>
    Friend DataErrata As Date = #1/1/1900#
    Friend DatoErrore As String = ""
    Dim _DatoErrore As String = "Dati Utili Pensione: "
    Dim _DatoErrore_Routine As String = "Calcola Dati Utili Pensione"
    Dim _TipoServizi As String

    Dim _Spiega As String = ""

    Dim _GiorniTotRuolo As Integer = 0
    Dim _GiorniTotPeriodo As Integer = 0

    Dim _GiorniTotPensionePrimaDelRuolo As Integer = 0
    Dim _GiorniTotPensioneSenzaRuolo As Integer = 0

    Dim _DataFigurativaInizioPreruolo As Date = DataErrata

    Dim _DataInizioruolo As Date = DataErrata
    Dim _DataTermineRuolo As Date = DataErrata
    Dim _DataTerminePeriodo As Date = DataErrata
    ''' <summary>
    ''' Set only by TrovaDataFineAnno, to 31 December of the role end year; CalcoloMesiDataPensione
    ''' measures the days to year end against it.
    ''' </summary>
    Protected _DataFineAnno As Date = DataErrata


    Dim _TipoCalcoloPensione As String = ""

    ''' <summary>
    ''' Totals in the 360/30 day unit: without prior pensions, with the entry-0 total added, and
    ''' extended to year end.
    ''' </summary>
    Friend GiorniTotaliPensione_DataPensione As Integer = 0
    Friend GiorniTotaliPensioneConCumulo_DataPensione As Integer = 0
    Friend GiorniTotaliPensione_FineAnno As Integer = 0

    Friend GiorniTotaliBuonuscita_DataPensione As Integer = 0

    Friend AnniPensione_DataPensione As Integer = 0
    Friend MesiPensione_DataPensione As Integer = 0
    Friend GiorniPensione_DataPensione As Integer = 0

    Friend AnniPensioneConCumulo_DataPensione As Integer = 0
    Friend MesiPensioneConCumulo_DataPensione As Integer = 0
    Friend GiorniPensioneConCumulo_DataPensione As Integer = 0

    Friend AnniPensione_FineAnnoPensione As Integer = 0
    Friend MesiPensione_FineAnnoPensione As Integer = 0
    Friend GiorniPensione_FineAnnoPensione As Integer = 0

    Friend AnniPeriodo_DataPeriodo As Integer = 0
    Friend MesiPeriodo_DataPeriodo As Integer = 0
    Friend GiorniPeriodo_DataPeriodo As Integer = 0

    Friend AnniPeriodo_FineAnnoPeriodo As Integer = 0
    Friend MesiPeriodo_FineannoPeriodo As Integer = 0
    Friend GiorniPeriodo_FineAnnoPeriodo As Integer = 0

    Friend AnniBuonuscita As Integer = 0
    Friend MesiBuonuscita As Integer = 0
    Friend GiorniBuonuscita As Integer = 0

    ''' <summary>
    ''' Months counted from 31/12/1995, set by TrovaTipoCalcoloPensione: fixed at 120 for code R,
    ''' from the cessation date for code M, zero for code C.
    ''' </summary>
    Friend MesiDa92 As Integer = 0

    Friend CodiceTipoCalcoloPensione As String = ""

    Public Sub New()
        ' Entries 7 and 10 to 15 start flagged as not valid for severance; every other entry keeps
        ' the default of ClsValoriDatiUtiliPensione.
        For MyInd As Integer = 0 To 15
            C_Valori(MyInd) = New ClsValoriDatiUtiliPensione
            C_Valori(MyInd).Indice = MyInd
            Select Case MyInd
                Case 7, 10 To 15
                    C_Valori(MyInd).ValidoBuonuscita = False
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Parameterised property: the optional CkRicalcola is passed as an index argument. Setting the
    ''' role start refreshes both the role span and the period totals, because both are measured
    ''' from this date.
    ''' </summary>
    Property DataInizioruolo(Optional CkRicalcola As Boolean = False) As Date
        Get
            Return _DataInizioruolo
        End Get
        Set(value As Date)
            _DataInizioruolo = value
            CalcolaRuolo()
            CalcolaMesiDataPeriodo()
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property
    ''' <summary>
    ''' Setting the role end refreshes the year-end date and the role span, but not the period
    ''' totals, which depend on the period end instead.
    ''' </summary>
    Property DataTermineRuolo(Optional CkRicalcola As Boolean = False) As Date
        Get
            Return _DataTermineRuolo
        End Get
        Set(value As Date)
            _DataTermineRuolo = value
            TrovaDataFineAnno()
            CalcolaRuolo()
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property
    Property DataTerminePeriodo(Optional CkRicalcola As Boolean = False) As Date
        Get
            Return _DataTerminePeriodo
        End Get
        Set(value As Date)
            ' Only the period totals depend on this date, so the role span is left as it is.
            _DataTerminePeriodo = value
            CalcolaMesiDataPeriodo()
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property
    Friend Property Anni(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_Valori(Indice).Anni
        End Get
        Set(value As Integer)
            C_Valori(Indice).Anni = value
            ' Entry 15 is mirrored into entry 0 because the period and pension sums read their
            ' prior-pension total from entry 0.
            If Indice = 15 Then C_Valori(0).Anni = value
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property
    Friend Property Mesi(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_Valori(Indice).Mesi
        End Get
        Set(value As Integer)
            C_Valori(Indice).Mesi = value
            If Indice = 15 Then C_Valori(0).Mesi = value
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property
    Friend Property Giorni(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_Valori(Indice).Giorni
        End Get
        Set(value As Integer)
            C_Valori(Indice).Giorni = value
            If Indice = 15 Then C_Valori(0).Giorni = value
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property

    Friend Property ValidoPensione(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_Valori(Indice).ValidoPensione
        End Get
        Set(value As Integer)
            C_Valori(Indice).ValidoPensione = value
            If Indice = 15 Then C_Valori(0).ValidoPensione = value
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property
    ''' <summary>
    ''' Unlike the pension flag, the severance flag is not mirrored from entry 15 to entry 0.
    ''' </summary>
    Friend Property ValidoBuonuscita(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_Valori(Indice).ValidoBuonuscita
        End Get
        Set(value As Integer)
            C_Valori(Indice).ValidoBuonuscita = value
            If CkRicalcola = True Then Call Ricalcola()
        End Set
    End Property
    ''' <summary>
    ''' CkRicalcola is accepted but ignored, so changing a service type never triggers a
    ''' recalculation.
    ''' </summary>
    Friend Property TipoServizi(Indice As Integer, Optional CkRicalcola As Boolean = False) As String
        Get
            Return C_Valori(Indice).TipoServizi
        End Get
        Set(value As String)
            C_Valori(Indice).TipoServizi = value
        End Set
    End Property

    Friend ReadOnly Property GiorniTotaliPensione(Indice As Integer) As Integer
        Get
            Return C_Valori(Indice).GiorniTotaliPensione
        End Get
    End Property
    Friend ReadOnly Property GiorniTotaliBuonuscita(Indice As Integer) As Integer
        Get
            Return C_Valori(Indice).GiorniTotaliBuonuscita
        End Get
    End Property

    '''''' PROPRIETA' DA INVOCARE SENZA INPUTTARE NULLA

    Friend ReadOnly Property DataFigurativaInizioPreruolo() As Date
        Get
            Return _DataFigurativaInizioPreruolo
        End Get
    End Property

    Friend ReadOnly Property GiorniTotRuolo As Integer
        Get
            Return _GiorniTotRuolo
        End Get
    End Property

    Friend ReadOnly Property GiorniTotPensioneSenzaRuolo As Integer
        Get
            Return _GiorniTotPensioneSenzaRuolo
        End Get
    End Property

    ''' <summary>
    ''' Always returns True, whatever the recalculation does.
    ''' </summary>
    Friend Function Ricalcola() As Boolean
        Call Ricalcola_2026()
        Return True
    End Function

    Friend Function Ricalcola_2026() As Boolean

        ' The calculator takes its table, ages and part-time flag from
        ' Vb_AvvioPensione.DatiAnagrafe rather than from this instance's fields.
        Dim Iclass As New Cls_DatiUtili_Calcolo(
            ) With {.C_Tab_Valori = Vb_AvvioPensione.DatiAnagrafe.C_TabValori,
                    .C_Eta = Vb_AvvioPensione.DatiAnagrafe.C_Eta,
                    .FlagPartTime = Vb_AvvioPensione.DatiAnagrafe.CkPartTimeP
        }
        Call Iclass.Ricalcola()

        Return True

    End Function

    Private Sub CalcolaRuolo()
        ' The empty Then branch lets valid, ordered dates fall through. Any unset date or an
        ' inverted range clears entry 1 and the role total and leaves the method.
        If _DataInizioruolo > DataErrata And
            _DataTermineRuolo > DataErrata And
            _DataInizioruolo <= _DataTermineRuolo Then
        Else
            C_Valori(1).Giorni(True) = 0
            C_Valori(1).Mesi(True) = 0
            C_Valori(1).Anni(True) = 0
            _GiorniTotRuolo = 0
            Exit Sub
        End If

        Dim MyAnni As Integer = 0
        Dim MyMesi As Integer = 0
        Dim MyGiorni As Integer = 0

        Call CalcDiffDate(_DataInizioruolo, _DataTermineRuolo, MyAnni, MyMesi, MyGiorni, True, 0)

        C_Valori(1).Giorni(True) = MyGiorni
        C_Valori(1).Mesi(True) = MyMesi
        C_Valori(1).Anni(True) = MyAnni

        ' Converts to the 360/30 day unit: 2 years, 3 months and 10 days give 720 + 90 + 10 = 820
        ' days.
        _GiorniTotRuolo = (MyAnni * 360) + (MyMesi * 30) + MyGiorni

    End Sub
    Private Sub TrovaDataFineAnno()
        ' For example, a role end of 15/06/2024 gives 31/12/2024. An unset role end resets the
        ' year-end date to the sentinel.
        If _DataTermineRuolo > DataErrata Then
            Dim MyAnno As Integer = _DataTermineRuolo.Year
            _DataFineAnno = DateSerial(MyAnno, 12, 31)
        Else
            _DataFineAnno = DataErrata
        End If
    End Sub
    Private Sub TrovaDatiFigurativi()
        '' L'ipotesi è che sia valida in quanto sono iscritto alla previdenza gestione principale
        '' PER IL PERIODO DI TEMPO CHE VA DALLA DATA FIGURATIVA ALLA DATA INIZIO RUOLO

        Dim MyMesi As Integer = 0
        Dim MyAnni As Integer = 0
        Dim MyGiorni As Integer = 0

        ' Without a role start there is nothing to count back from, so the figurative date is
        ' marked unset.
        If _DataInizioruolo = DataErrata Then
            _DataFigurativaInizioPreruolo = DataErrata
            Exit Sub
        End If

        Dim _GiorniPeriodePrecedenti As Integer = 0

        ' Only entries 2 to 9 flagged valid for pension add their years, months and days to the
        ' span counted back from the role start.
        For MyInd As Integer = 2 To 9
            _GiorniPeriodePrecedenti = _GiorniPeriodePrecedenti +
                C_Valori(MyInd).GiorniTotaliPensione
            If C_Valori(MyInd).ValidoPensione = True Then
                MyAnni = MyAnni + C_Valori(MyInd).Anni(True)
                MyMesi = MyMesi + C_Valori(MyInd).Mesi(True)
                MyGiorni = MyGiorni + C_Valori(MyInd).Giorni(True)
            End If
        Next

        Call DividiGiorni(_GiorniPeriodePrecedenti, 0, 0, 0, 0)

        ' Carries the overflow upward: 14 months and 45 days become 15 months and 15 days, then 1
        ' year and 3 months.
        MyMesi = MyMesi + MyGiorni \ 30
        MyGiorni = MyGiorni Mod 30
        MyAnni = MyAnni + MyMesi \ 12
        MyMesi = MyMesi Mod 12

        Dim NuovaData As Date = DataErrata


        Call TrovaDataFigurativa(NuovaData, _DataInizioruolo, MyAnni, MyMesi, MyGiorni)


        ' Results on or before 1/1/1950 are treated as bad input. A search that never converges
        ' leaves NuovaData at the 1900 sentinel and also lands here.
        If NuovaData <= #1/1/1950# Then
            MsgBox("Attenzione i dati inseriti sembrano errati -  Calcolo probabilemente errato", vbCritical, "Trova Data Figurativa")
            _DataFigurativaInizioPreruolo = DataErrata

        Else
            _DataFigurativaInizioPreruolo = NuovaData
        End If

    End Sub


    Private Sub TrovaDataFigurativa(ByRef Data_Figurativa As Date, Data_InizioRuolo As Date, _AP As Integer, _MP As Integer, _GP As Integer)
        Dim MyGiorni As Integer = 0
        Dim MyMesi As Integer = 0
        Dim MyAnni As Integer = 0
        ' Target span in 360/30 days, compared on each step with the span from the candidate date
        ' to the role start.
        Dim MyTotGiorniNew As Integer = (_AP * 360) + (_MP * 30) + _GP

        Dim MyAnno As Integer = Data_InizioRuolo.Year
        Dim MyMese As Integer = Data_InizioRuolo.Month
        Dim NewData As Date = DateSerial(MyAnno, MyMese, 1)

        '' per sicurezza

        NewData = NewData.AddYears(-_AP)
        ' Starts from the first of the role start month, moved back by the years and one month
        ' more than the months, so the candidate begins a little earlier than needed. For example,
        ' a role start of 15/09/2020 with 2 years and 3 months starts the search at 01/05/2018.
        NewData = NewData.AddMonths(-(_MP + 1))

        Dim MyCord As Integer = 0

        While True
            Dim Mymese_New As Integer = NewData.Month
            Dim MyAnno_New As Integer = NewData.Year
            ' DateSerial rolls month 13 into January of the next year, so subtracting one day
            ' always gives the last day of the candidate's month.
            Dim MyTestData As Date = DateSerial(MyAnno_New, Mymese_New + 1, 1)

            MyTestData = MyTestData.AddDays(-1)
            ' Tolerance set by the month length: 2 for a 28-day February, 0 for a 30-day month, -1
            ' for a 31-day month; the comparison below uses its absolute value.
            Dim COEFF_RIP = 30 - MyTestData.Day

            Call CalcDiffDate(NewData, Data_InizioRuolo, MyAnni, MyMesi, MyGiorni, False, 0)

            Dim MyTotGiorni_New As Integer = (MyAnni * 360) + (MyMesi * 30) + MyGiorni

            Dim VarTotGiorni As Integer = MyTotGiorniNew - MyTotGiorni_New

            ' An exact match of years, months and days ends the search at once.
            If MyAnni = _AP And MyMesi = _MP And MyGiorni = _GP Then
                Data_Figurativa = NewData
                Exit While
            End If

            ' Otherwise a day difference within the month-length tolerance is accepted, since the
            ' 30-day month cannot match calendar days exactly.
            If Math.Abs(VarTotGiorni) <= Math.Abs(COEFF_RIP) Then
                Data_Figurativa = NewData
                Exit While
            End If

            ' A positive difference means the span is still too short, so the candidate moves one
            ' day earlier; a negative one moves it one day later.
            If VarTotGiorni > 0 Then
                NewData = NewData.AddDays(-1)
            ElseIf VarTotGiorni < 0 Then
                NewData = NewData.AddDays(+1)
            End If

            MyCord = MyCord + 1
            ' Stops after 301 steps. Data_Figurativa then keeps whatever value the caller passed
            ' in.
            If MyCord > 300 Then
                Exit While
            End If

        End While

    End Sub
    Private Sub CalcolaMesiDataPeriodo()
        ' All period outputs are zeroed first, so an invalid date pair leaves them at zero rather
        ' than stale.
        AnniPeriodo_DataPeriodo = 0
        MesiPeriodo_DataPeriodo = 0
        GiorniPeriodo_DataPeriodo = 0

        AnniPeriodo_FineAnnoPeriodo = 0
        MesiPeriodo_FineannoPeriodo = 0
        GiorniPeriodo_FineAnnoPeriodo = 0

        Dim GiorniPeriodoTotali As Integer = 0

        '' CALCOLO DEI GIORNI TRA LA DATA DEL PERIODO E L'INIZIO ATTIVITA'
        If _DataInizioruolo > DataErrata And
            _DataTerminePeriodo > DataErrata And
            _DataInizioruolo <= _DataTerminePeriodo Then
        Else
            Exit Sub
        End If

        Dim MyAnni As Integer = 0
        Dim MyMesi As Integer = 0
        Dim MyGiorni As Integer = 0

        Call CalcDiffDate(_DataInizioruolo, _DataTerminePeriodo, MyAnni, MyMesi, MyGiorni, True, 0)

        GiorniPeriodoTotali = (MyAnni * 360) + (MyMesi * 30) + MyGiorni

        '' CALCOLO DEI GIORNI TRA INIZIO ATTIVITA' E INIZIO ANNO 
        '' COMPRESI I GIORNI CHE SONO VALIDI PER L'ANNO SUCCESSIVO
        '' INOLTRE TROVO IL COEFFCIENTE DI RIPARAZIONE DEL PERIODO 

        Dim GiorniInizioAnno As Integer = 0
        Dim Coeff_Riparazione As Integer = 0
        Dim _GiorniPeriodiRiscattoPrimaDataPeriodo As Integer = 0

        Dim MyInd_Periodo As Integer = 0

        ' Finds the last table entry that counts up to the period end date; entries 2 up to it are
        ' added, and if it is below 2 the loop adds nothing.
        Call TrovaIndiceFinale(MyInd_Periodo, _DataTerminePeriodo)

        GiorniInizioAnno = C_Valori(0).GiorniTotaliPensione

        For MyInd As Integer = 2 To MyInd_Periodo
            _GiorniPeriodiRiscattoPrimaDataPeriodo = _GiorniPeriodiRiscattoPrimaDataPeriodo +
                C_Valori(MyInd).GiorniTotaliPensione
        Next

        ' Period total = span from role start to period end + entries up to the period index + the
        ' prior-pension total in entry 0.
        Dim _TempGiorni As Integer = GiorniPeriodoTotali + _GiorniPeriodiRiscattoPrimaDataPeriodo + GiorniInizioAnno
        Call DividiGiorni(_TempGiorni, AnniPeriodo_DataPeriodo, MesiPeriodo_DataPeriodo, GiorniPeriodo_DataPeriodo, 0)


        '' ADDATTATA
        Dim MyAnno As Integer = _DataTerminePeriodo.Year
        Dim _DataFineAnnoPeriodo = DateSerial(MyAnno, 12, 31)

        Dim MyAnni_Periodo As Integer = 0
        Dim MyMesi_Periodo As Integer = 0
        Dim MyGiorni_Periodo As Integer = 0

        ' Days from the period end to 31 December of the same year are added to give the year-end
        ' figures.
        Call CalcDiffDate(_DataTerminePeriodo, _DataFineAnnoPeriodo, MyAnni_Periodo, MyMesi_Periodo, MyGiorni_Periodo, False, 0)

        Coeff_Riparazione = 0

        ' The gap to year end should stay under a year. Otherwise a warning is shown and the
        ' year-end figures are split from zero.
        If MyAnni_Periodo = 0 Then
            Coeff_Riparazione = (_TempGiorni + (MyMesi_Periodo * 30) + MyGiorni_Periodo)
        Else
            MsgBox("Calcolo data Fine Anno Periodo errato", vbCritical, "Attenzione")
        End If

        Call DividiGiorni(Coeff_Riparazione, AnniPeriodo_FineAnnoPeriodo, MesiPeriodo_FineannoPeriodo, GiorniPeriodo_FineAnnoPeriodo, 0)

    End Sub
    Private Sub CalcoloMesiDataPensione()
        ' Every pension output is reset first, so the totals do not carry over from a previous
        ' run.
        AnniPensioneConCumulo_DataPensione = 0
        MesiPensioneConCumulo_DataPensione = 0
        GiorniPensioneConCumulo_DataPensione = 0

        AnniPensione_DataPensione = 0
        MesiPensione_DataPensione = 0
        GiorniPensione_DataPensione = 0

        AnniPensione_FineAnnoPensione = 0
        MesiPensione_FineAnnoPensione = 0
        GiorniPensione_FineAnnoPensione = 0

        MesiDa92 = 0

        '' ADDATT
        GiorniTotaliPensione_DataPensione = 0
        GiorniTotaliPensioneConCumulo_DataPensione = 0
        GiorniTotaliPensione_FineAnno = 0

        Dim GiorniTotFitti As Integer = 0

        '' CALCOLO I GIORNI TRA INIZIO ANNO E DATA PENSIONE
        '' CUMULANDO LE PENSIONI PRECEDENTI

        Dim GiorniTotPensioni As Integer = C_Valori(0).GiorniTotaliPensione

        Dim MyInd_Termine_Attivita As Integer = 0
        Call TrovaIndiceFinale(MyInd_Termine_Attivita, _DataTermineRuolo)

        ' Entry 1 (the role span) through the entry found for the role end are summed. The
        ' prior-pension total in entry 0 is added only for the cumulative figure.
        For MyInd As Integer = 1 To MyInd_Termine_Attivita
            GiorniTotFitti = GiorniTotFitti + C_Valori(MyInd).GiorniTotaliPensione
        Next

        Dim _TempGiorni As Integer = GiorniTotFitti + GiorniTotPensioni

        Call DividiGiorni(GiorniTotFitti, AnniPensione_DataPensione, MesiPensione_DataPensione, GiorniPensione_DataPensione, 0)
        Call DividiGiorni(_TempGiorni, AnniPensioneConCumulo_DataPensione, MesiPensioneConCumulo_DataPensione, GiorniPensioneConCumulo_DataPensione, 0)

        '' CALCOLO DEL NUMERO DI GG FITTIZI FINO ALLA DATA FINE ANNO CORRENTE

        Dim MyAnni As Integer = 0
        Dim MyMesi As Integer = 0
        Dim MyGiorni As Integer = 0

        ' Relies on _DataFineAnno having been set by the DataTermineRuolo setter. A gap of a year
        ' or more shows a warning and leaves the year-end total at zero.
        Call CalcDiffDate(_DataTermineRuolo, _DataFineAnno, MyAnni, MyMesi, MyGiorni, False, 0)

        Dim GiorniTotaliFittiFineAnno As Integer = 0

        If MyAnni = 0 Then
            GiorniTotaliFittiFineAnno = _TempGiorni + (MyMesi * 30) + MyGiorni
        Else
            MsgBox("Calcolo data Fine Anno errato", vbCritical, "Attenzione")
        End If

        Call DividiGiorni(GiorniTotaliFittiFineAnno, AnniPensione_FineAnnoPensione, MesiPensione_FineAnnoPensione, GiorniPensione_FineAnnoPensione, 0)

        GiorniTotaliPensione_DataPensione = GiorniTotFitti
        GiorniTotaliPensioneConCumulo_DataPensione = _TempGiorni
        GiorniTotaliPensione_FineAnno = GiorniTotaliFittiFineAnno

    End Sub
    Public Sub CalcoloAnniBuonuscita()

        GiorniTotaliBuonuscita_DataPensione = 0

        Dim GiorniTotaliBuonuscita As Integer = 0
        Dim DataTFR As Date = _DataTermineRuolo

        ' The severance date depends on the calculation type in DatiAnagrafe: type 1 uses the TFS
        ' calculation date, and any other type uses the work cessation date.
        If Vb_AvvioPensione.DatiAnagrafe.TipoCalcoloTFS_TFR = 1 Then
            DataTFR = Vb_AvvioPensione.DatiAnagrafe.DataCalcoloTFS
        Else
            DataTFR = Vb_AvvioPensione.DatiAnagrafe.DataCessazioneLavoro
        End If



        Dim MyInd_FineRuolo As Integer = 0

        Call TrovaIndiceFinale(MyInd_FineRuolo, DataTFR)

        ' Entry 0 is never included; entries 1 up to the index for the severance date contribute
        ' their severance days.
        For MyInd As Integer = 1 To MyInd_FineRuolo
            GiorniTotaliBuonuscita = GiorniTotaliBuonuscita + C_Valori(MyInd).GiorniTotaliBuonuscita
        Next

        Call DividiGiorni(GiorniTotaliBuonuscita, AnniBuonuscita, MesiBuonuscita, GiorniBuonuscita, 0)

        GiorniTotaliBuonuscita_DataPensione = GiorniTotaliBuonuscita
    End Sub
    Private Sub TrovaTipoCalcoloPensione()
        ' Needs the figurative start date; if it is still unset, the previous code and MesiDa92
        ' are kept.
        If _DataFigurativaInizioPreruolo <= DataErrata Then Exit Sub

        CodiceTipoCalcoloPensione = ""
        MesiDa92 = 0

        Dim MyGiorni As Integer = 0
        Dim MyMesi As Integer = 0
        Dim MyAnni As Integer = 0
        Dim MyTotMesi As Integer = 0

        ' A figurative start on or after 31/12/1995 gives code C with no months counted.
        If _DataFigurativaInizioPreruolo >= #12/31/1995# Then
            MesiDa92 = 0
            CodiceTipoCalcoloPensione = "C"
            GoTo PrepPensione

        End If

        Call CalcDiffDate(_DataFigurativaInizioPreruolo, #12/31/1995#, MyAnni, MyMesi, MyGiorni, True, 0)
        MyTotMesi = MyAnni * 12 + MyMesi
        If MyTotMesi < 0 Then MyTotMesi = 0

        ' Months before 31/12/1995 choose the code. For example, 20 years and 11 months gives 251
        ' months, which is over 216, so R with MesiDa92 fixed at 120. From 1 to 216 months gives
        ' M, with MesiDa92 counted from 31/12/1995 to the cessation date.
        Select Case MyTotMesi
            Case Is > 216
                CodiceTipoCalcoloPensione = "R"
                MesiDa92 = 120

            Case 1 To 216
                CodiceTipoCalcoloPensione = "M"
                MesiDa92 = CInt(DateDiff("m", #12/31/1995#, Vb_AvvioPensione.DatiAnagrafe.DataCessazioneLavoro))

            Case Is <= 0
                MesiDa92 = 0
                CodiceTipoCalcoloPensione = "C"


        End Select


PrepPensione:

        ' Branches on the code stored in DatiAnagrafe, not on the CodiceTipoCalcoloPensione just
        ' set above, and within R on the cessation date against 31/12/2011 and the
        ' all-contributory option.
        If Vb_AvvioPensione.DatiAnagrafe.CodiceTipoCalcoloPensione = "R" Then
            If Vb_AvvioPensione.DatiAnagrafe.DataCessazioneLavoro >= #12/31/2011# And
                Not Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo Then

            ElseIf Vb_AvvioPensione.DatiAnagrafe.DataCessazioneLavoro < #12/31/2011# And
 Not Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo Then

                Vb_AvvioPensione.DatiAnagrafe.DataInizioContributivo.AddYears(10)

            ElseIf Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo = True Then


            End If


        ElseIf Vb_AvvioPensione.DatiAnagrafe.CodiceTipoCalcoloPensione = "M" Then
            '' passo ok

            Exit Sub

        ElseIf Vb_AvvioPensione.DatiAnagrafe.CodiceTipoCalcoloPensione = "C" Then

        End If


    End Sub
    Private Function ControllaEsattezzadati(ByRef Errore As Integer) As Boolean

        ' Error 1 means a role date is unset; error 2 means the start falls after the end. On
        ' success Errore is left untouched.
        If _DataInizioruolo <= DataErrata Or _
            _DataTermineRuolo <= DataErrata Then

            Errore = 1
            Return False
        End If

        If _DataInizioruolo > _DataTermineRuolo Then
            Errore = 2
            Return False
        End If

        Return True

    End Function

End Class
