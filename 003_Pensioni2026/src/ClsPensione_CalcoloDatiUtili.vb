''' <summary>
''' Computes and stores the pension working data for one employee: counted service, service up to
''' fixed cut-off dates, retributive and contributive percentages, and severance-pay totals.
''' Per-period years, months, days and validity flags live in C_TabellaDatiUtili, which this class
''' wraps. Setters can trigger Ricalcola_InDatiUtili. That method deletes the 'CL' rows of
''' DsCalcoli's DatiUtiliPensione table and checks the personal data and dates. It then runs the
''' table's own recalculation, then CalcolaPercentualiPensione, then the part-time months.
''' AggiornaRigaDatiUtiliPensione copies the results into a new DataRow. The constructor creates
''' nothing, so C_TabellaDatiUtili must be assigned before any property or recalculation is used.
''' </summary>
Friend Class ClsPensione_CalcoloDatiUtili
    Inherits ClsCalcolati_DatiUtili

    ''' <summary>
    ''' Period table that every Anni/Mesi/Giorni/ValidoPensione property reads and writes; index 1
    ''' is the role period, 2 to 9 are summed as pre-role service, 10 onward as figurative days, and
    ''' 14 is written as totalizzazione.
    ''' </summary>
    Friend C_TabellaDatiUtili As ClsTabellaDatiUtiliPensione
    ''' <summary>
    ''' Row most recently added by AggiornaRigaDatiUtiliPensione.
    ''' </summary>
    Private RigaDatiUtiliPensione As DataRow
    Friend CalcoloEffettuato As Boolean = False
    ''' <summary>
    ''' Set by MesiUtiliPensione2019 when it rejects its dates; the text is _DatoErrore followed by
    ''' the reason.
    ''' </summary>
    Friend DatoErrore As String = ""
    Private _DatoErrore As String = "Dati Utili Pensione: "
    Private GiorniFigurativiPrima77 As Integer = 30
    Private GiorniFigurativiPrima86 As Integer = 9
    ''' <summary>
    ''' Start of the role and end of the calculation; DataErrata or earlier means unset, and
    ''' Ricalcola_InDatiUtili replaces an unset _DataCorrente with
    ''' DatiAnagrafe.DataCessazioneLavoro.
    ''' </summary>
    Private _DataInizioruolo As Date, _DataCorrente As Date 'a oggi
    ''' <summary>
    ''' Passed as FlagPartTime to every cut-off computed in CalcolaPercentualiPensione except the
    ''' 1995 one.
    ''' </summary>
    Private _CKPartTime As Boolean = True
    Private _CKOrfanodiGuerra As Boolean
    Private _TipoServizi As String
    Private _Spiega As String = ""

    ''' <summary>
    ''' Years, months and days up to 31/12/2011 before any part-time deduction or rounding, filled
    ''' by the 2011 call in CalcolaPercentualiPensione.
    ''' </summary>
    Private _PensioneAnniFine2011 As Integer = 0
    Private _PensioneMesiFine2011 As Integer = 0
    Private _PensioneGiorniFine2011 As Integer = 0
    Private _PensioneGiorniPreruolo As Integer = 0
    ''' <summary>
    ''' Notional start of service, obtained by moving the role start back by the pre-role service;
    ''' every cut-off in CalcolaPercentualiPensione is measured from this date.
    ''' </summary>
    Private _DataFigurativaInizioPreruolo As Date = DataErrata
    ''' <summary>
    ''' Added to for indices 2 to 9 by TrovaDatiFigurativi, which does not reset it first.
    ''' </summary>
    Private _GiorniTotFigurativi_Preruolo As Integer = 0
    Friend CodiceDipende As String

    ''' <summary>
    ''' Ricalcola_InDatiUtili filters on the literal 'CL', not on this field, so changing it does
    ''' not change which rows are deleted.
    ''' </summary>
    Friend CodiceTipoDato As String = "CL"

    Friend DataPensione As Date = DataErrata
    Friend DataPensione_FineAnno As Date = DataErrata
    ''' <summary>
    ''' Upper bound applied to Fine2011Perc and DataPensionePerc; while it stays 0, any positive
    ''' percentage, for example 35.5, is cut to 0.
    ''' </summary>
    Friend PercentualeMassimaRetributivo As Single = 0

    ''' <summary>
    ''' Leaves C_TabellaDatiUtili as Nothing; the caller must assign it.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' paramentro che viene usato perricalcolo
    ''' In base a questo valore il calcolo viene ricalcolato
    ''' Utilizzando i parametri di ricerca del mio riferimemo
    ''' Se non indicato è falso e non effettua ricalcolo
    ''' come default e false
    ''' Se  vera ricalcolato anche i totali se eseguito il calcolo
    ''' </summary>
    Public Property DataInizioruolo(Optional CkRicalcola As Boolean = False) As Date
        Get
            Return _DataInizioruolo
        End Get
        Set(ByVal value As Date)
            _DataInizioruolo = value
            ' The table receives False so it does not recalculate on its own; when CkRicalcola is
            ' True the full recalculation runs on the next line instead.
            C_TabellaDatiUtili.DataInizioRuolo(False) = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()

        End Set
    End Property

    ''' <summary>
    ''' paramentro che uso per memorizzare la data corrente
    ''' che vale data movimento o data corrente della procedura
    ''' In base a questo valore il calcolo viene ricalcolato
    ''' Utilizzando i parametri di ricerca del mio riferimemo
    ''' Se non indicato è falso e non effettua ricalcolo
    ''' come default e false
    ''' </summary>
    Public Property DataFineRuolo(Optional CkRicalcola As Boolean = False) As Date
        Get
            Return _DataCorrente
        End Get
        Set(ByVal value As Date)
            _DataCorrente = value
            ' Unlike DataInizioruolo, the flag is also forwarded to the table's setter before
            ' Ricalcola_InDatiUtili runs.
            C_TabellaDatiUtili.DataTermineRuolo(CkRicalcola) = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property

    ''' <summary>
    ''' Se non indicato è falso e non effettua ricalcolo
    ''' </summary>
    Friend Property Anni(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            ' Getters read with False, so reading a value never starts a recalculation.
            Return C_TabellaDatiUtili.Anni(Indice, False)
        End Get
        Set(ByVal value As Integer)
            ' With CkRicalcola True, each new value discards and rebuilds all calculated results,
            ' so setting several fields with True recalculates several times; set all but the last
            ' with False.
            C_TabellaDatiUtili.Anni(Indice, CkRicalcola) = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property


    Friend Property Mesi(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_TabellaDatiUtili.Mesi(Indice, False)
        End Get
        Set(ByVal value As Integer)
            C_TabellaDatiUtili.Mesi(Indice, CkRicalcola) = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property


    Friend Property Giorni(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_TabellaDatiUtili.Giorni(Indice, False)
        End Get
        Set(ByVal value As Integer)
            C_TabellaDatiUtili.Giorni(Indice, CkRicalcola) = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property

    Friend Property ValidoPensione(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            Return C_TabellaDatiUtili.ValidoPensione(Indice, False)
        End Get
        Set(ByVal value As Integer)
            C_TabellaDatiUtili.ValidoPensione(Indice, CkRicalcola) = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property

    Friend Property ValidoBuonuscita(Indice As Integer, Optional CkRicalcola As Boolean = False) As Integer
        Get
            ' Unlike the other getters, this one passes CkRicalcola through to the table on read.
            Return C_TabellaDatiUtili.ValidoBuonuscita(Indice, CkRicalcola)
        End Get
        Set(ByVal value As Integer)
            C_TabellaDatiUtili.ValidoBuonuscita(Indice, CkRicalcola) = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property

    ''' <summary>
    ''' CkRicalcola defaults to True here, so a plain assignment such as CKPartTime = False starts a
    ''' full recalculation.
    ''' </summary>
    Friend Property CKPartTime(Optional CkRicalcola As Boolean = True) As Boolean
        Get
            Return _CKPartTime
        End Get
        Set(ByVal value As Boolean)
            _CKPartTime = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property


    ''' <summary>
    ''' The row written by AggiornaRigaDatiUtiliPensione takes its orphan flag from
    ''' DatiAnagrafe.OrfanoGuerra, not from this field.
    ''' </summary>
    Friend Property CKOrfanodiGuerra(Optional CkRicalcola As Boolean = True) As Boolean
        Get
            Return _CKOrfanodiGuerra
        End Get
        Set(ByVal value As Boolean)
            _CKOrfanodiGuerra = value
            If CkRicalcola = True Then Ricalcola_InDatiUtili()
        End Set
    End Property

    ''' <summary>
    ''' The setter never recalculates, whatever CkRicalcola is.
    ''' </summary>
    Friend Property TipoServizi(Indice As Integer, Optional CkRicalcola As Boolean = True) As String
        Get
            Return C_TabellaDatiUtili.TipoServizi(Indice, False)
        End Get
        Set(ByVal value As String)
            ' Keeps only the last value assigned, whatever index it was assigned to.
            _TipoServizi = value
            C_TabellaDatiUtili.TipoServizi(Indice, False) = value
        End Set
    End Property

    Public ReadOnly Property AnniRuoloPensione As Integer
        Get
            ' Index 1 of the table is the role service, the same values stored as
            ' AnniRuoloPensione in the output row.
            Return C_TabellaDatiUtili.Anni(1, False)
        End Get

    End Property
    Public ReadOnly Property MesiRuoloPensione As Integer
        Get
            Return C_TabellaDatiUtili.Mesi(1, False)
        End Get

    End Property
    Public ReadOnly Property GiorniRuoloPensione As Integer
        Get
            Return C_TabellaDatiUtili.Giorni(1, False)
        End Get

    End Property
    Friend ReadOnly Property AnniPensione_DataPensione As Integer
        Get
            Return C_TabellaDatiUtili.AnniPensione_DataPensione
        End Get

    End Property

    '20240312
    Friend ReadOnly Property MesiPensione_Datapensione As Integer
        Get
            Return C_TabellaDatiUtili.MesiPensione_DataPensione
        End Get

    End Property
    Friend ReadOnly Property GiorniPensione_DataPensione As Integer
        Get
            Return C_TabellaDatiUtili.GiorniPensione_DataPensione
        End Get

    End Property
    'Pensione con Cumulo
    Friend ReadOnly Property AnniPensioneConCumulo_Datapensione As Integer
        Get
            Return C_TabellaDatiUtili.AnniPensioneConCumulo_DataPensione
        End Get

    End Property
    Friend ReadOnly Property MesiPensioneConCumulo_Datapensione As Integer
        Get
            Return C_TabellaDatiUtili.MesiPensioneConCumulo_DataPensione
        End Get

    End Property
    Friend ReadOnly Property GiorniPensioneConCumulo_DataPensione As Integer
        Get
            Return C_TabellaDatiUtili.GiorniPensioneConCumulo_DataPensione
        End Get

    End Property
    'fine-----------------
    Friend ReadOnly Property PensioneAnniFineAnno As Integer
        Get
            Return C_TabellaDatiUtili.AnniPensione_FineAnnoPensione
        End Get

    End Property

    Friend ReadOnly Property PensioneMesiFineAnno As Integer
        Get
            Return C_TabellaDatiUtili.MesiPensione_FineAnnoPensione
        End Get

    End Property

    Friend ReadOnly Property AnniTotaliBuonuscita As Integer
        Get
            Return C_TabellaDatiUtili.AnniBuonuscita
        End Get
    End Property

    Friend ReadOnly Property MesiTotaliBuonuscita As Integer
        Get
            Return C_TabellaDatiUtili.MesiBuonuscita
        End Get
    End Property

    Friend ReadOnly Property GiorniTotaliBuonuscita As Integer
        Get
            Return C_TabellaDatiUtili.GiorniBuonuscita
        End Get
    End Property


    Friend ReadOnly Property AnniUtiliBuonuscita As Integer
        Get
            ' Rounds the severance-pay service to whole years: more than 14 days counts as a
            ' month, and more than 6 months counts as a year.
            Dim GImp As Integer = C_TabellaDatiUtili.GiorniBuonuscita
            Dim MImp As Integer = C_TabellaDatiUtili.MesiBuonuscita
            Dim AImp As Integer = C_TabellaDatiUtili.AnniBuonuscita
            ' Example: 10y 6m 20d gives 10y 7m and then 11 years, while 10y 6m 10d stays at 10
            ' years. With 19y 11m 20d the month becomes 12, which is not carried but is over 6,
            ' giving 20.
            If GImp > 14 Then
                MImp += 1
                If MImp > 12 Then
                    AImp += MImp \ 12
                    MImp = MImp Mod 12
                End If
            End If
            If MImp > 6 Then AImp += 1
            Return AImp
        End Get
    End Property


    Friend ReadOnly Property MesiTotFine95 As Integer
        Get
            ' Uses the base-class Fine95 values, so it reflects the last run of
            ' CalcolaPercentualiPensione and is 0 for rounded-out or clamped results.
            Return Fine95Anni * 12 + Fine95Mesi
        End Get
    End Property

    Friend ReadOnly Property GiorniTotFigurativi As Integer
        Get
            ' Indices 10 to 13 are the figurative periods; MesiUtiliPensione2019 starts its own
            ' day sum at index 10 too.
            Return C_TabellaDatiUtili.GiorniTotaliPensione(10) + C_TabellaDatiUtili.GiorniTotaliPensione(11) + C_TabellaDatiUtili.GiorniTotaliPensione(12) + C_TabellaDatiUtili.GiorniTotaliPensione(13)
        End Get
    End Property

    Friend ReadOnly Property CodiceTipoCalcoloPensione As String
        Get
            Return C_TabellaDatiUtili.CodiceTipoCalcoloPensione
        End Get
    End Property


    Friend ReadOnly Property Mesida92 As Integer
        Get
            Return C_TabellaDatiUtili.MesiDa92
        End Get
    End Property

    Friend ReadOnly Property DataFigurativaInizioPreruolo As Date
        Get
            Return _DataFigurativaInizioPreruolo
        End Get
    End Property

    Friend Function Ricalcola_InDatiUtili() As Boolean
        Try
            ' Old results are cleared and the 'CL' rows are deleted before any check, so every
            ' later False return leaves them empty rather than stale.
            AzzeraValoriCalcolati()
            ' Select returns an array, so deleting inside the loop does not disturb the iteration;
            ' Delete marks each row as deleted, or removes it at once if it was added and never
            ' accepted.
            Dim RigheCL() As DataRow = DsCalcoli.Tables("DatiUtiliPensione").Select("CodiceTipodato= 'CL'")
            For RigaNr As Integer = 0 To RigheCL.Length - 1
                RigheCL(RigaNr).Delete()

            Next
        Catch ex As Exception
            MostraErrore(ex, "Ricalcola Datiutili - Rimuove Riga", "")
            Return False
        End Try
        ' Birth date must be after 1/1/1930 and before the cessation date, and sex must be M or F
        ' in either case; each failure shows a message through MsgBar and returns False.
        If DatiAnagrafe.DataNascita <= DateSerial(1930, 1, 1) Then
            MsgBar("La data di nascita sembra errata -PAN", 0)
            Return False
        End If
        If DatiAnagrafe.DataNascita >= DatiAnagrafe.DataCessazioneLavoro Then
            MsgBar("La data di nascita non può essere successiva alla data di calcolo -PAN", 0)
            Return False
        End If
        If UCase(DatiAnagrafe.Sesso(False)) <> "M" And UCase(DatiAnagrafe.Sesso(False)) <> "F" Then
            MsgBar("Non è stato specificato il sesso -PAN", 0)
            Return False
        End If

        ' An empty early-retirement requirements table stops the calculation.
        If DsArchivi.Tables("RequisitiPensioneAnticipata").Rows.Count <= 0 Then
            MsgBar("Manca archivio date pensione anticipata - PAN", 0)
            Return False
        End If
        If _DataInizioruolo <= DataErrata Then
            MsgBar("Manca la data di inizio Servizio - PAN", 0)
            Return False
        End If
        ' An unset end date falls back to the cessation date; only if that is unset as well does
        ' the calculation stop.
        If _DataCorrente <= DataErrata Then
            _DataCorrente = DatiAnagrafe.DataCessazioneLavoro
            If _DataCorrente <= DataErrata Then
                MsgBar("Manca la data di pensione - PAN", 0)
                Return False
            End If
        End If

        Try

            ' CalcolaPercentualiPensione catches and reports its own exceptions and may exit early
            ' on a bad figurative date, so this method can still return True with the percentages
            ' not computed.
            C_TabellaDatiUtili.Ricalcola()
            If Not C_TabellaDatiUtili.CalcoloEffettuato Then Return False
            CalcolaPercentualiPensione()

        Catch ex As Exception
            MostraErrore(ex, "Crea Riga DatiUtili", "")
            Return False
        End Try

        Try
            Dim AnnitempoParziale As Integer = 0
            Dim MesiTempoParziale As Integer = 0
            ' Part time is measured up to DatiAnagrafe.DataCessazioneLavoro, not _DataCorrente.
            ' When the helper returns False, PartTimeAnni and PartTimeMesi keep the values they
            ' had after AzzeraValoriCalcolati.
            Dim RitornoTempoparziale As Boolean = CalcolaMesiPartTime(DatiAnagrafe.DataCessazioneLavoro, AnnitempoParziale, MesiTempoParziale)

            If RitornoTempoparziale = True Then
                PartTimeAnni = AnnitempoParziale
                PartTimeMesi = MesiTempoParziale
            End If

        Catch ex As Exception
            MostraErrore(ex, "Crea Riga DatiUtili", "")
            Return False
        End Try

        Return True
    End Function
    Private Sub TrovaDatiFigurativi()
        Dim AImp As Integer = 0
        Dim MImp As Integer = 0
        Dim GImp As Integer = 0
        ' Only periods 2 to 9 marked valid for pension add to the years, months and days, but the
        ' total days of each one go into _GiorniTotFigurativi_Preruolo regardless.
        For Indice As Integer = 2 To 9
            If C_TabellaDatiUtili.ValidoPensione(Indice, False) = True Then
                AImp += C_TabellaDatiUtili.Anni(Indice, False)
                MImp += C_TabellaDatiUtili.Mesi(Indice, False)
                GImp += C_TabellaDatiUtili.Giorni(Indice, False)
            End If
            _GiorniTotFigurativi_Preruolo += +C_TabellaDatiUtili.GiorniTotaliPensione(Indice)
        Next
        'Sono tutt giorni normali
        MImp += GImp \ 30
        GImp = GImp Mod 30
        AImp += MImp \ 12
        MImp = MImp Mod 12
        Dim MiaDataFig As Date = DataErrata
        TrovaDataFigurativa(MiaDataFig, _DataInizioruolo, AImp, MImp, GImp)
        ' A result at or before 1/1/1950 is treated as bad input: the user is warned and the date
        ' is clamped to 1/1/1950.
        If MiaDataFig <= #1/1/1950# Then
            MsgBox("Attenzione i dati inseriti sembrano errati -  Calcolo probabilemente errato")
            _DataFigurativaInizioPreruolo = #1/1/1950#
        Else
            _DataFigurativaInizioPreruolo = MiaDataFig
        End If
    End Sub

    Private Sub TrovaDataFigurativa(ByRef Data_Figurativa As Date, ByVal Data_InizioRuolo As Date,
                                       ByVal _AP As Integer,
                                       ByVal _MP As Integer,
                                       ByVal _GP As Integer)
        ' Searches day by day for the date whose distance from the role start, measured by
        ' CalcDiffDate, equals the given years, months and days.
        Dim DifImpa As Integer = 0, DifImpM As Integer = 0, DifImpg As Integer = 0
        ' Target span in 360-day years and 30-day months, for example 2y 3m 10d gives 720 + 90 +
        ' 10 = 820.
        Dim _GImpCorrente As Integer = _AP * 360 + _MP * 30 + _GP
        Dim MiaData As Date
        Dim GiorniFinemese As Integer
        Dim GiorniAlfinemese As Integer
        Dim annoimp As Integer = Data_InizioRuolo.Year
        Dim mesemp As Integer = Data_InizioRuolo.Month
        ' First guess: first of the role-start month, minus the years and one month more than the
        ' months; for 15/03/2000 and 2y 3m this gives 1/11/1997.
        MiaData = DateSerial(annoimp, mesemp, 1)
        MiaData = MiaData.AddYears(-_AP)
        MiaData = MiaData.AddMonths(-(_MP + 1))

        Dim Limite As Integer = 0 'porto Miadata all'inizio periodo
        Do
            Dim DataFineMese As Date
            DataFineMese = DateSerial(MiaData.Year, MiaData.Month + 1, 1)
            DataFineMese = DataFineMese.AddDays(-1)
            GiorniFinemese = DataFineMese.Day
            ' Tolerance for the current month: 0 for a 30-day month, -1 for a 31-day month, 2 for
            ' a 28-day February and 1 for a 29-day one; the test uses its absolute value.
            GiorniAlfinemese = 30 - GiorniFinemese
            CalcDiffDate(MiaData, Data_InizioRuolo, DifImpa, DifImpM, DifImpg, False, 0)
            Dim _GImpRetrodato As Integer = DifImpa * 360 + DifImpM * 30 + DifImpg
            Dim FaseImp As Integer = _GImpCorrente - _GImpRetrodato
            ' Stops on an exact match of years, months and days, or on a 360-day gap within the
            ' month tolerance on the next test.
            If DifImpa = _AP And DifImpM = _MP And DifImpg = _GP Then
                Data_Figurativa = MiaData
                Exit Do
            Else
                If Math.Abs(FaseImp) <= Math.Abs(GiorniAlfinemese) Then
                    Data_Figurativa = MiaData
                    Exit Do


                Else
                    ' A positive gap means the span is still shorter than the target, so the date
                    ' moves one day earlier; a negative gap moves it one day later.
                    If FaseImp > 0 Then
                        MiaData = MiaData.AddDays(-1)
                    ElseIf FaseImp < 0 Then
                        MiaData = MiaData.AddDays(1)
                    End If

                End If
            End If

            Limite += 1
            ' After 301 steps the search gives up and returns without assigning Data_Figurativa,
            ' so the caller keeps whatever value it passed in.
            If Limite > 300 Then
                Exit Sub
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Reading this property is not side-effect free: each read adds one more row to
    ''' TabellaDatiUtili.
    ''' </summary>
    Friend ReadOnly Property AggiornaRigaDatiUtiliPensione() As Boolean
        Get
            Try
                ' The table is bound to DsCalcoli's DatiUtiliPensione and cleared only while it
                ' has no columns; after that, rows from earlier reads are kept.
                If TabellaDatiUtili.Columns.Count = 0 Then
                    TabellaDatiUtili = DsCalcoli.Tables("DatiUtiliPensione")
                    TabellaDatiUtili.Clear()
                End If

                ' Rows.Add with no values creates a row with column defaults and adds it at once,
                ' so if a later line throws, a partly filled row stays in the table.
                RigaDatiUtiliPensione = TabellaDatiUtili.Rows.Add()
                RigaDatiUtiliPensione.Item("DataPensioneVecchiaia") = DatiAnagrafe.DataPensioneVecchiaia
                RigaDatiUtiliPensione.Item("DataPensioneAnticipata") = DataPensioneAnticipata
                RigaDatiUtiliPensione.Item("DataPensioneQuota100") = DataPensioneQuota100
                RigaDatiUtiliPensione.Item("DataPensioneQuota102") = DataPensioneQuota102
                RigaDatiUtiliPensione.Item("DataPensioneAnticipata_Fornero") = DataPensioneAnticipata_Fornero
                RigaDatiUtiliPensione.Item("DataPensione") = DatiAnagrafe.DataPensione
                RigaDatiUtiliPensione.Item("TipoPensione") = DatiAnagrafe.NomeTipoPensione
                ' This column is written again further down with CodiceTipoCalcoloPensione, so the
                ' stored value is the code, not this name.
                RigaDatiUtiliPensione.Item("TipoCalcoloPensione") = DatiAnagrafe.NomeTipoCalcoloPensione
                RigaDatiUtiliPensione.Item("EtaAnniFineAnnoPensione") = DatiAnagrafe.EtaAnnifineAnnoPensione
                RigaDatiUtiliPensione.Item("EtaMesiFineAnnoPensione") = DatiAnagrafe.EtaMesifineAnnoPensione
                RigaDatiUtiliPensione.Item("EtaAnniDataPensione") = DatiAnagrafe.EtaAnniDataPensione
                RigaDatiUtiliPensione.Item("EtaMesiDataPensione") = DatiAnagrafe.EtaMesiDataPensione
                RigaDatiUtiliPensione.Item("CKOrfanodiGuerra") = DatiAnagrafe.OrfanoGuerra
                RigaDatiUtiliPensione.Item("MesiConvenzionaliBuon") = DatiAnagrafe.MesiConvenzionaliBuon
                RigaDatiUtiliPensione.Item("AnniRuoloPensione") = C_TabellaDatiUtili.Anni(1, False)
                RigaDatiUtiliPensione.Item("MesiRuoloPensione") = C_TabellaDatiUtili.Mesi(1, False)
                RigaDatiUtiliPensione.Item("GiorniRuoloPensione") = C_TabellaDatiUtili.Giorni(1, False)

                RigaDatiUtiliPensione.Item("AnniTotaliPensione") = C_TabellaDatiUtili.AnniPensione_DataPensione
                RigaDatiUtiliPensione.Item("MesiTotaliPensione") = C_TabellaDatiUtili.MesiPensione_DataPensione
                RigaDatiUtiliPensione.Item("GiorniTotaliPensione") = C_TabellaDatiUtili.GiorniPensione_DataPensione
                ' Index 14 of the period table supplies the totalizzazione figures.
                RigaDatiUtiliPensione.Item("AnniTotalizzazione") = C_TabellaDatiUtili.Anni(14, False)
                RigaDatiUtiliPensione.Item("MesiTotalizzazione") = C_TabellaDatiUtili.Mesi(14, False)
                RigaDatiUtiliPensione.Item("GiorniTotalizzazione") = C_TabellaDatiUtili.Giorni(14, False)

                RigaDatiUtiliPensione.Item("AnniTotaliPensioneConCumulo") = C_TabellaDatiUtili.AnniPensioneConCumulo_DataPensione
                RigaDatiUtiliPensione.Item("MesiTotaliPensioneConCumulo") = C_TabellaDatiUtili.MesiPensioneConCumulo_DataPensione
                RigaDatiUtiliPensione.Item("GiorniTotaliPensioneConCumulo") = C_TabellaDatiUtili.GiorniPensioneConCumulo_DataPensione
                RigaDatiUtiliPensione.Item("PensioneAnniFineAnno") = C_TabellaDatiUtili.AnniPensione_FineAnnoPensione
                RigaDatiUtiliPensione.Item("PensioneMesiFineAnno") = C_TabellaDatiUtili.MesiPensione_FineAnnoPensione

                RigaDatiUtiliPensione.Item("PartTimeCK") = DatiAnagrafe.CkPartTimeP
                RigaDatiUtiliPensione.Item("PartTimeAnni") = PartTimeAnni
                RigaDatiUtiliPensione.Item("PartTimeMesi") = PartTimeMesi
                RigaDatiUtiliPensione.Item("Fine92Anni") = Fine92Anni
                RigaDatiUtiliPensione.Item("Fine92Mesi") = Fine92Mesi
                RigaDatiUtiliPensione.Item("Fine92Perc") = Fine92Perc
                RigaDatiUtiliPensione.Item("Fine95Anni") = Fine95Anni
                RigaDatiUtiliPensione.Item("Fine95Mesi") = Fine95Mesi
                RigaDatiUtiliPensione.Item("Fine95Perc") = Fine95Perc
                RigaDatiUtiliPensione.Item("Fine97Anni") = Fine97Anni
                RigaDatiUtiliPensione.Item("Fine97mesi") = Fine97Mesi
                RigaDatiUtiliPensione.Item("Fine97Perc") = Fine97Perc
                RigaDatiUtiliPensione.Item("Fine2011Anni") = Fine2011Anni
                RigaDatiUtiliPensione.Item("Fine2011Mesi") = Fine2011Mesi
                RigaDatiUtiliPensione.Item("Fine2011Perc") = Fine2011Perc

                RigaDatiUtiliPensione.Item("DataPensioneAnni") = DataPensioneAnni
                RigaDatiUtiliPensione.Item("DataPensioneMesi") = DataPensioneMesi
                RigaDatiUtiliPensione.Item("DataPensionePerc") = DataPensionePerc
                RigaDatiUtiliPensione.Item("PercentualeContributivo") = PercentualeContributivo
                RigaDatiUtiliPensione.Item("TipoCalcoloPensione") = CodiceTipoCalcoloPensione
                ' Stores the rounded whole years from AnniUtiliBuonuscita next to the unrounded
                ' years, months and days.
                RigaDatiUtiliPensione.Item("AnniUtiliBuonuscita") = AnniUtiliBuonuscita
                RigaDatiUtiliPensione.Item("AnniTotaliBuonuscita") = AnniTotaliBuonuscita
                RigaDatiUtiliPensione.Item("MesiTotaliBuonuscita") = MesiTotaliBuonuscita
                RigaDatiUtiliPensione.Item("GiorniTotaliBuonuscita") = GiorniTotaliBuonuscita
                RigaDatiUtiliPensione.Item("CodiceDipende") = DatiAnagrafe.CodiceDipende
                RigaDatiUtiliPensione.Item("Spiega") = Spiega

            Catch ex As Exception
                MostraErrore(ex, "Aggiorna riga Dati utili" & ex.StackTrace, "")
                Return False
            End Try
            Return True

        End Get
    End Property

    Public Sub CalcolaPercentualiPensione()
        Dim AFinoAfineAnno As Integer, MFinoAfineAnno As Integer, GFinoAfineAnno As Integer
        Dim ATotImp As Integer, MTotImp As Integer, GTotImp As Integer
        Dim ATotImp_preruolo As Integer = 0, MTotImp_preruolo As Integer = 0, GTotImp_preruolo As Integer = 0
        Try

            AFinoAfineAnno = 0
            MFinoAfineAnno = 0
            GFinoAfineAnno = 0
            ATotImp = 0 : MTotImp = 0 : GTotImp = 0
            ' The figurative start comes from the period table; an unset date stops the method
            ' with every cut-off value left as cleared.
            _DataFigurativaInizioPreruolo = C_TabellaDatiUtili.DataFigurativaInizioPreruolo
            If _DataFigurativaInizioPreruolo = DataErrata Then
                MsgBar("Data Figurativa errata, calcolo percentuali non effettuato", 0)

                Exit Sub
            End If
            Dim MesiTotFinoa95 As Integer
            ' The 1995 cut-off is the only one computed with part time off; its rounded months and
            ' years go to Fine95Mesi and Fine95Anni, and negatives are clamped to 0 on the next
            ' line.
            MesiUtiliPensione2019(_DataFigurativaInizioPreruolo, #12/31/1995#, ATotImp, MTotImp, GTotImp, Fine95Mesi, Fine95Anni, 0, False)
            MesiTotFinoa95 = Fine95Anni * 12 + Fine95Mesi : If MesiTotFinoa95 < 0 Then MesiTotFinoa95 = 0
            '20230817()
            MesiUtiliPensione2019(_DataFigurativaInizioPreruolo, DateSerial(1994, 12, 31), ATotImp, MTotImp, GTotImp, Fine94Mesi, Fine94Anni, 0, _CKPartTime)
            ' The months up to 1994 are the first argument of every CalcolaPercentualeRetributivo
            ' call below.
            Dim MesiTotFinoa94 As Integer = Fine94Anni * 12 + Fine94Mesi
            '------------------------------------- **** Servizio di Ruolo
            MesiUtiliPensione2019(_DataFigurativaInizioPreruolo, Me.DataInizioruolo(False), GFinoAfineAnno, MFinoAfineAnno, AFinoAfineAnno, InizioRuoloMesi, InizioRuoloAnni, 0, _CKPartTime)
            '2-----------------------------------
            MesiUtiliPensione2019(_DataFigurativaInizioPreruolo, #12/31/1992#, GFinoAfineAnno, MFinoAfineAnno, AFinoAfineAnno, Fine92Mesi, Fine92Anni, 0, _CKPartTime)
            '-----------------------------------
            '20201128
            Dim MesiTotFinoa92 As Integer = Fine92Anni * 12 + Fine92Mesi
            MesiUtiliPensione2019(_DataFigurativaInizioPreruolo, DateSerial(1997, 12, 31), GFinoAfineAnno, MFinoAfineAnno, AFinoAfineAnno, Fine97Mesi, Fine97Anni, 0, _CKPartTime)
            Dim MesiTotFinoa97 As Integer = Fine97Anni * 12 + Fine97Mesi 'può esseere un valore negativo
            'Fine 12/2011
            MesiUtiliPensione2019(_DataFigurativaInizioPreruolo, #12/31/2011#, _PensioneGiorniFine2011, _PensioneMesiFine2011, _PensioneAnniFine2011, Fine2011Mesi, Fine2011Anni, 0, _CKPartTime)
            Dim MesiTotFinoa2011 As Integer = Fine2011Anni * 12 + Fine2011Mesi
            If MesiTotFinoa2011 < 0 Then MesiTotFinoa2011 = 0

            '-----------------

            MesiUtiliPensione2019(_DataFigurativaInizioPreruolo, Me.DatiAnagrafe.DataCessazioneLavoro, GTotImp_preruolo, MTotImp_preruolo, ATotImp_preruolo, DataPensioneMesi, DataPensioneAnni, 0, _CKPartTime)

            '-----------------------------------

            Dim MesiTotPens As Integer = DataPensioneAnni * 12 + DataPensioneMesi

            ' DataPensionePerc is computed only further down, so DataCessazionePerc receives the
            ' value it had before this call.
            DataCessazioneAnni = DataPensioneAnni 'così se gelo gli anni non cambiano
            DataCessazioneMesi = DataPensioneMesi
            DataCessazionePerc = DataPensionePerc

            'Calcolo Percentuali Retributivo

            '-----------------------------
            CalcolaPercentualeRetributivo(MesiTotFinoa94, MesiTotFinoa92, Fine92Perc)
            ' Each cut-off percentage is computed from the 1994 months together with the months up
            ' to that cut-off.
            CalcolaPercentualeRetributivo(MesiTotFinoa94, MesiTotFinoa95, Fine95Perc)
            CalcolaPercentualeRetributivo(MesiTotFinoa94, MesiTotFinoa97, Fine97Perc)
            CalcolaPercentualeRetributivo(MesiTotFinoa94, MesiTotFinoa2011, Fine2011Perc)

            'Percentuali Retributiva

            If Fine2011Perc > PercentualeMassimaRetributivo Then
                Fine2011Perc = PercentualeMassimaRetributivo
            End If

            'Contributivo
            CalcolaPercentualeRetributivo(MesiTotFinoa94, MesiTotPens, DataPensionePerc)
            ' Both the 2011 percentage and the final one are capped at
            ' PercentualeMassimaRetributivo.
            If DataPensionePerc > PercentualeMassimaRetributivo Then DataPensionePerc = PercentualeMassimaRetributivo
            Dim DataImp As Date = DatiAnagrafe.DataPensione
            Dim AnniImp As Integer = DatiAnagrafe.EtaAnniDataPensione
            Dim MesiImp As Integer = DatiAnagrafe.EtaMesiDataPensione
            Dim GiorniImp As Integer = DatiAnagrafe.EtaGiorniDataPensione
            ' The retirement age is rounded to whole months: more than 14 days adds a month, so
            ' 66y 4m 20d becomes 66y 5m; a month over 12 carries into the years.
            If GiorniImp > 14 Then
                MesiImp += 1
                If MesiImp > 12 Then
                    AnniImp += 1
                    MesiImp -= 12
                End If

            End If
            ' The rounded age is passed with 0 days, since the days were already folded into the
            ' months.
            PercentualeContributivo = ImpPercentualeContributivo(DataImp, AnniImp, MesiImp, 0)


        Catch ex As Exception
            MostraErrore(ex, "Calcola Percentuali Pensione", "")
        End Try

    End Sub

    Private Function MesiUtiliPensione2019(Datainizio As Date, DataFine As Date,
                                            ByRef GiorniUtili As Integer,
                                            ByRef MesiUtili As Integer,
                                            ByRef AnniUtili As Integer,
                                            ByRef MesiArrot As Integer,
                                            ByRef AnniArrot As Integer,
                                            ByRef FlagTipoCalcolo As Integer,
                                            FlagPartTime As Boolean) As Boolean
        ' All outputs are zeroed first, so every early return leaves them at 0.
        GiorniUtili = 0 : MesiUtili = 0 : AnniUtili = 0 : MesiArrot = 0 : AnniArrot = 0

        Try
            ' Neither date may be unset, and the start must be after 1/1/1950; any failure sets
            ' DatoErrore and returns False.
            If Datainizio = DataErrata Or DataFine = DataErrata Then
                DatoErrore = _DatoErrore & "Le date sembrano errate"
                Return False
            End If

            Dim DataCessazione As Date = DatiAnagrafe.DataCessazioneLavoro
            If Datainizio <= DateSerial(1950, 1, 1) Then
                DatoErrore = _DatoErrore & "La data di immissione sembra errata"
                Return False
            End If
            ' The end may not be after 31 December of the cessation year; for a cessation on
            ' 10/05/2024, an end of 31/12/2024 is still accepted.
            If DataFine > DateSerial(DataCessazione.Year, 12, 31) Then
                DatoErrore = _DatoErrore & "La data di fine periodo è successiva alla cessazione dal servizio"
                Return False
            End If
            Dim GTotImp As Integer = 0
            Dim MaxIndiceImp As Integer = 0
            TrovaIndiceFinale(MaxIndiceImp, DataFine)
            ' Adds the total days of the figurative periods from index 10 up to the index returned
            ' by TrovaIndiceFinale; if that is below 10, nothing is added.
            For ContPer2 As Integer = 10 To MaxIndiceImp
                GTotImp += C_TabellaDatiUtili.GiorniTotaliPensione(ContPer2)
            Next
            Dim _AImp As Integer = 0
            Dim _MImp As Integer = 0
            Dim _GImp As Integer = 0
            ' Only an end date after the start adds a span; an earlier or equal end contributes
            ' just the figurative days.
            If DataFine > Datainizio Then
                CalcDiffDate(Datainizio, DataFine, _AImp, _MImp, _GImp, True, 0)
            End If

            ' The span is expressed in 360-day years and 30-day months, so 2y 3m 10d adds 820
            ' days.
            GTotImp += _AImp * 360 + _MImp * 30 + _GImp
            DividiGiorni(GTotImp, AnniUtili, MesiUtili, GiorniUtili, 0)
            '******************* Calcolo MesiIntero
            Dim MesiPartTime As Integer = 0
            Dim AnnPartTime As Integer = 0
            Dim GiorniPart As Integer = 0
            ' Part time is deducted only when the flag is on, FlagTipoCalcolo is below 1 and the
            ' calculation type is "R", at 30 days a month; 1y 2m removes 420 days.
            If FlagPartTime = True And FlagTipoCalcolo < 1 And CodiceTipoCalcoloPensione = "R" Then
                CalcolaMesiPartTime(DataFine, AnnPartTime, MesiPartTime)
                GiorniPart = (MesiPartTime + AnnPartTime * 12) * 30
            End If
            Dim GiorniNoPart As Integer = GTotImp - GiorniPart
            Dim GiorniArrImp As Integer = 0
            DividiGiorni(GiorniNoPart, AnniArrot, MesiArrot, GiorniArrImp, 0)
            ' Only for cut-offs strictly before 31/12/2011 do more than 15 leftover days round up
            ' a month: 16 days add one and 15 do not, and the 2011 cut-off itself is never
            ' rounded.
            If DataFine < #12/31/2011# And GiorniArrImp > 15 Then
                MesiArrot += 1
            End If
            ' Carries whole years out of the months; 11 months plus the rounded one become 1 year
            ' and 0 months.
            AnniArrot += MesiArrot \ 12
            MesiArrot = MesiArrot Mod 12
            ' Negative results, such as when the part-time deduction exceeds the total days, are
            ' clamped to 0.
            If AnniArrot < 0 Then AnniArrot = 0
            If MesiArrot < 0 Then MesiArrot = 0

        Catch ex As Exception
            ' On an exception the method returns False, and the outputs may already hold partial
            ' values.
            MostraErrore(ex, "Calcola mesi utili Pensione", "")
            Return False
        End Try
        Return True

    End Function
End Class
