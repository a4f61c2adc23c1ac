''' <summary>
''' Holds the personal and service data entered on a form for a pension calculation. It turns date
''' texts and month/year texts into dates and pushes each result into the collaborator objects
''' C_Eta, C_TabValori, C_DatiUtili_Calcolo, C_Carriera and C_DateTFS_TFR. Every invalid or rejected
''' date collapses to the sentinel DataErrata (1/1/1900), and the latest problem is kept as text in
''' _DatoErrore. Setting the pension month or year rebuilds three things in turn: the pension date,
''' the calculated cessation date as the day before it, and the working cessation date. That
''' cessation date also drives the maximum retributive percentage, taken from a table of required
''' months by sex and date. The immission dates should be set before the pension and cessation
''' fields, because those steps compare against them.
''' </summary>
Public Class ClsDatiFormAnagrafe
    Friend C_Eta As VbClassiPensione.ClsEta = New VbClassiPensione.ClsEta
    Friend C_TabValori As Cls_DatiUtili_TabellaValori = New Cls_DatiUtili_TabellaValori
    Friend C_DatiUtili_Calcolo As Cls_DatiUtili_Calcolo = New Cls_DatiUtili_Calcolo
    Friend C_Carriera As Clscarriera = New Clscarriera
    Friend C_DateTFS_TFR As New ClsDateTFS_TFR
    ''' <summary>
    ''' Sentinel for "no valid date": every setter and check in this class falls back to it, and
    ''' later comparisons treat anything not greater than it as missing.
    ''' </summary>
    Friend DataErrata As Date = #1/1/1900#
    Friend CalcoloEffettuato As Boolean = False
    ''' <summary>
    ''' Sentinel for age values not yet computed; the Eta... fields below start at this value.
    ''' </summary>
    Friend ValoreErrato As Integer = -1000

    ''' <summary>
    ''' Holds only the latest error text, because each failing setter or check overwrites it. It
    ''' starts with the same prefix that DatoErrore adds, so before anything changes it DatoErrore
    ''' returns "Dati Anagrafe: Dati Anagrafe: ".
    ''' </summary>
    Private _DatoErrore As String = "Dati Anagrafe: "

    Private _DataNascitaP As String = ""
    Private _DataNascita As Date = DataErrata
    Private _Sesso As String = "M"
    Private _NumeroFigliOpzioneDonna2023 As Int16 = 0
    Private _DataImmissioneEconomicaP As String = ""
    Private _DataImmissioneEconomica As Date = DataErrata
    Private _DataImmissioneGiuridicaP As String = ""
    Private _DataImmissioneGiuridica As Date = DataErrata
    ''' <summary>
    ''' Month fields start at the month of DataErrata, 1, and year fields at its year, 1900.
    ''' </summary>
    Private _MeseCalcoloStipendio As Integer = DataErrata.Month
    Private _AnnoCalcoloStipendio As Integer = DataErrata.Year
    Private _MesePensione As Integer = DataErrata.Month
    Private _AnnoPensione As Integer = DataErrata.Year
    Private _FlagDataCessazioneFornita As Boolean = False
    Private _MeseCessazioneFornito As Integer = DataErrata.Month
    Private _AnnoCessazioneFornito As Integer = DataErrata.Year

    Private _DataCessazioneFornito As Date = DataErrata
    Private _DataCessazioneCalcolata As Date = DataErrata
    Private _DataCessazioneLavoro As Date = DataErrata
    Private _DataFineServizio As Date = DataErrata
    Private _DataPensione As Date = DataErrata
    Private _DataCalcoloStipendio As Date = DataErrata
    Private _TipoLavoro As Integer = 1
    ''' <summary>
    ''' Overwritten each time TrovaDataCessazioneLavoro runs, so it always reflects the cessation
    ''' date chosen last.
    ''' </summary>
    Private _PercentualeMassimaRetributivo As Single
    '!---- dati utili per il calcolo e la stampa anche se non si tratta di dati del form-----
    Friend Domicilio As String
    Friend CodiceComuneNasc As String
    Friend CodiceComuneRes As String
    Friend CodiceFiscale As String
    Friend CodiceTipoCessazione As String
    Friend Nome As String = ""
    Friend Cognome As String = " "
    Friend DatoConiuge As Integer = 1
    Friend NumeroFamiliari As Integer = 0
    Friend NumeroFigliMag3 As Integer = 0
    Friend NumeroFigliMin3 As Integer = 0
    Friend NumeroAltriFam As Integer = 0
    ''' <summary>
    ''' Taken once, when the object is built, from the system clock.
    ''' </summary>
    Friend AnnoCalcolo As Integer = Date.Now.Year
    Friend EtaAnniDataCessazione As Integer = ValoreErrato
    Friend EtaMesiDataCessazione As Integer = ValoreErrato
    Friend EtaGiorniDataCessazione As Integer = ValoreErrato
    Friend EtaGiorniTotaliDataCessazione As Integer = ValoreErrato
    Friend EtaGiorniTotaliDataPensione As Integer = ValoreErrato
    Friend EtaGiorniFineAnnoPensione As Integer = ValoreErrato
    Friend EtaGiorniTotaliFineAnnoPensione As Integer = ValoreErrato
    Friend MesiRuoloPensione As Integer = 0
    Friend AnniRuoloPensione As Integer = 0
    Friend GiorniRuoloPensione As Integer = 0

    '-----fine dati del form-----

    Friend Property [DataNascitaP](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _DataNascitaP
        End Get
        Set(ByVal value As String)
            ' The raw text is kept as typed even when it does not parse, so the getter returns the
            ' user's input rather than a normalised date.
            _DataNascitaP = value
            _DataNascita = DataErrata
            ' Only texts of exactly 10 characters are tried, e.g. "15/03/1965"; a text like
            ' "5/3/1965" stays DataErrata without being parsed.
            If value.Length <> 10 Then
                _DataNascita = DataErrata
            Else
                ' On a failed parse TryParse leaves Date.MinValue, which is below DataErrata, so
                ' the range check on the next line turns it into DataErrata.
                Date.TryParse(_DataNascitaP, _DataNascita)
            End If
            ' Birth dates before 1900 or in the future are rejected the same way as unparsable
            ' ones.
            If _DataNascita < DataErrata Or _DataNascita > Date.Today Then _DataNascita = DataErrata
            ' The age helper receives the cleaned date, never the raw text, so it sees DataErrata
            ' whenever the input was rejected.
            C_Eta.DataNascitaP(EffettuaRicalcolo) = _DataNascita
        End Set
    End Property
    Friend Property Sesso(Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _Sesso
        End Get
        Set(ByVal value As String)
            _Sesso = value
            ' The same value goes both to the calculation data and to the age helper; the age
            ' helper is called with recalculation turned off.
            C_DatiUtili_Calcolo.Sesso = _Sesso
            C_Eta.Sesso(False) = _Sesso
        End Set
    End Property
    Friend Property [NumeroFigliOpzioneDonna2023](Optional ByVal EffettuaRicalcolo As Boolean = False) As Int16
        Get
            Return _NumeroFigliOpzioneDonna2023
        End Get
        Set(ByVal value As Int16)
            _NumeroFigliOpzioneDonna2023 = value
            C_DatiUtili_Calcolo.NumeroFigliOpzioneDonna2023 = _NumeroFigliOpzioneDonna2023
        End Set
    End Property

    Friend Property [DataImmissioneEconomicaP](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _DataImmissioneEconomicaP
        End Get
        Set(ByVal value As String)
            Try
                _DataImmissioneEconomicaP = value
                _DataImmissioneEconomica = DataErrata
                ' Here the length only has to be at least 10, unlike the birth date; Len returns 0
                ' for Nothing, so a missing text skips parsing and stays DataErrata.
                If (Len(value) >= 10) Then
                    Date.TryParse(_DataImmissioneEconomicaP, _DataImmissioneEconomica)
                    ' A date after today, or a failed parse (Date.MinValue), is replaced by
                    ' DataErrata.
                    If _DataImmissioneEconomica < DataErrata Or _DataImmissioneEconomica > Date.Today Then _DataImmissioneEconomica = DataErrata
                End If
            Catch s As Exception
                _DataImmissioneEconomica = DataErrata
            End Try
            ' Both collaborators are updated even when the date was rejected, so they receive
            ' DataErrata and not the previous value.
            C_TabValori.DataImmissione(True) = _DataImmissioneEconomica
            C_Carriera.DataImmissioneEconomica(True) = _DataImmissioneEconomica
            ' A valid date does not clear an earlier error message; only
            ' ControllaEsattezzaDateImmissione resets _DatoErrore to empty.
            If _DataImmissioneEconomica = DataErrata Then
                _DatoErrore = "La data dImmissione economica sembra errata"
            End If
        End Set
    End Property

    Friend Property [DataImmissioneGiuridicaP](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _DataImmissioneGiuridicaP
        End Get
        Set(ByVal value As String)
            _DataImmissioneGiuridicaP = value

            Try
                _DataImmissioneGiuridica = DataErrata
                If Len(value) >= 10 Then
                    Date.TryParse(_DataImmissioneGiuridicaP, _DataImmissioneGiuridica)
                    If _DataImmissioneGiuridica < DataErrata Or _DataImmissioneGiuridica > Date.Today Then _DataImmissioneGiuridica = DataErrata
                End If
            Catch s As Exception
                _DataImmissioneGiuridica = DataErrata
            End Try

            ' C_Carriera receives the date as short-date text in the current culture, while
            ' C_DateTFS_TFR on the next line receives the Date itself.
            C_Carriera.DataImmissioneGiuridica(True) = _DataImmissioneGiuridica.ToShortDateString
            C_DateTFS_TFR.DataImmissioneInruoloGiuridica = _DataImmissioneGiuridica
            If _DataImmissioneGiuridica = DataErrata Then
                _DatoErrore = "La data Di Immissione Giuridica sembra errata"
            End If
        End Set
    End Property
    ''' <summary>
    ''' Checks the two immission dates in a fixed order and returns True only when both are valid
    ''' and the economic one is not earlier than the juridical one. Equal dates pass. For example,
    ''' juridical 1/9/2000 and economic 1/10/2000 return True and clear _DatoErrore, while the
    ''' reverse order returns False with the "precedente" message.
    ''' </summary>
    Friend Function ControllaEsattezzaDateImmissione() As Boolean
        ' Tested first, so that when both dates are missing the combined message wins over the two
        ' single-date messages below.
        If _DataImmissioneEconomica = DataErrata And DataImmissioneGiuridica = DataErrata Then
            _DatoErrore = "Le date di immissione, guiridica ed sconomica, sono entrambe errate"
            ControllaEsattezzaDateImmissione = False
        ElseIf _DataImmissioneGiuridica = DataErrata Then
            _DatoErrore = "La data di Immissione Giuridica sembra errata"
            ControllaEsattezzaDateImmissione = False
        ElseIf _DataImmissioneEconomica = DataErrata Then
            _DatoErrore = "La data di Immissione economica sembra errata"
            ControllaEsattezzaDateImmissione = False
        ElseIf _DataImmissioneEconomica < _DataImmissioneGiuridica Then
            _DatoErrore = "La data di Immissione economica è precedente alla data di immisione giuridica"
            ControllaEsattezzaDateImmissione = False
        Else
            _DatoErrore = ""
            Return True
        End If
    End Function

    Friend Property [MesePensione](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _MesePensione.ToString
        End Get
        Set(ByVal value As String)
            ' Convert.ToInt16 throws on non-numeric text, and this setter has no Try block, so the
            ' exception reaches the caller.
            _MesePensione = Convert.ToInt16(value)
            ' The pension always starts on the first of the month. DateSerial rolls an
            ' out-of-range month into the next year, so month 13 of 2025 gives 1/1/2026.
            _DataPensione = DateSerial(_AnnoPensione, _MesePensione, 1)
            ' The pension date must be strictly after the economic immission date. When that date
            ' is still DataErrata, any pension date after 1/1/1900 passes.
            If _DataPensione > _DataImmissioneEconomica = False Then _DataPensione = DataErrata
            C_Eta.DataPensioneP(True) = _DataPensione
            ' The order matters: the calculated cessation date is derived from _DataPensione, and
            ' the working cessation date is derived from the calculated one, so neither call can
            ' come before the pension date is rebuilt.
            TrovaDataCessazioneCalcolata()
            _DataCessazioneLavoro = TrovaDataCessazioneLavoro()
            C_TabValori.DataTermineRuolo(True) = _DataCessazioneLavoro
        End Set
    End Property

    Friend Property [AnnoPensione](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _AnnoPensione.ToString
        End Get
        Set(ByVal value As String)
            ' The month and year setters perform the same rebuild, so after both have been set the
            ' result does not depend on their order. Until then the other part keeps its initial
            ' 1900 or 1 value, e.g. year 2025 with the default month gives 1/1/2025.
            _AnnoPensione = Convert.ToInt16(value)
            _DataPensione = DateSerial(_AnnoPensione, _MesePensione, 1)
            If _DataPensione > _DataImmissioneEconomica = False Then _DataPensione = DataErrata
            C_Eta.DataPensioneP(True) = _DataPensione
            TrovaDataCessazioneCalcolata()
            _DataCessazioneLavoro = TrovaDataCessazioneLavoro()
            C_TabValori.DataTermineRuolo(True) = _DataCessazioneLavoro
        End Set
    End Property

    Friend Property [MeseCalcoloStipendio](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _MeseCalcoloStipendio.ToString
        End Get
        Set(ByVal value As String)
            ' Only the stipend date is rebuilt here, with no range check and no propagation to the
            ' collaborators.
            _MeseCalcoloStipendio = Convert.ToInt16(value)
            _DataCalcoloStipendio = DateSerial(_AnnoCalcoloStipendio, _MeseCalcoloStipendio, 1)
        End Set
    End Property

    Friend Property [AnnoCalcoloStipendio](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _AnnoCalcoloStipendio.ToString
        End Get
        Set(ByVal value As String)
            _AnnoCalcoloStipendio = Convert.ToInt16(value)
            _DataCalcoloStipendio = DateSerial(_AnnoCalcoloStipendio, _MeseCalcoloStipendio, 1)
        End Set
    End Property
    Friend Property TipoLavoro(Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            ' The Integer field is converted implicitly to String on read, e.g. 1 is returned as
            ' "1".
            Return _TipoLavoro
        End Get
        Set(ByVal value As String)
            ' CInt throws on non-numeric text, and the setter does not catch it.
            _TipoLavoro = CInt(value)
            C_DatiUtili_Calcolo.TipoLavoro = _TipoLavoro 'B 
        End Set
    End Property
    Friend Property [FlagDataCessazioneFornita](Optional ByVal EffettuaRicalcolo As Boolean = False) As Boolean
        Get
            Return _FlagDataCessazioneFornita
        End Get
        Set(ByVal value As Boolean)
            _FlagDataCessazioneFornita = value
            ' Only this setter uses its optional argument. With the default False it just stores
            ' the flag, and the cessation date is rebuilt at the next setter or read of
            ' DataCessazioneLavoro.
            If EffettuaRicalcolo Then
                _DataCessazioneLavoro = TrovaDataCessazioneLavoro()
                C_TabValori.DataTermineRuolo(True) = TrovaDataCessazioneLavoro()
            End If
        End Set
    End Property

    Friend Property [MeseCessazioneFornito](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _MeseCessazioneFornito.ToString
        End Get
        Set(ByVal value As String)
            _MeseCessazioneFornito = Convert.ToInt16(value)
            ' Gives the last day of the chosen month: month 2 of 2024 yields DateSerial(2024, 3,
            ' 1) minus one day, 29/2/2024, and month 12 rolls to 1/1 of the next year, giving
            ' 31/12.
            _DataCessazioneFornito = DateSerial(_AnnoCessazioneFornito, _MeseCessazioneFornito + 1, 1).AddDays(-1)

            TrovaDataCessazioneCalcolata()
            ' Through TrovaDataCessazioneLavoro the new date reaches C_DatiUtili_Calcolo and
            ' C_Eta; C_TabValori is not updated here, unlike in the pension setters.
            _DataCessazioneLavoro = TrovaDataCessazioneLavoro()
        End Set
    End Property

    Friend Property [AnnoCessazioneFornito](Optional ByVal EffettuaRicalcolo As Boolean = False) As String
        Get
            Return _AnnoCessazioneFornito.ToString
        End Get
        Set(ByVal value As String)
            _AnnoCessazioneFornito = Convert.ToInt16(value)
            _DataCessazioneFornito = DateSerial(_AnnoCessazioneFornito, _MeseCessazioneFornito + 1, 1).AddDays(-1)
            TrovaDataCessazioneCalcolata()
            _DataCessazioneLavoro = TrovaDataCessazioneLavoro()
        End Set
    End Property

    'Read only properties
    Public ReadOnly Property DataNascita() As Date
        Get
            Return _DataNascita
        End Get
    End Property

    'Read only properties
    Public ReadOnly Property DataImmissioneEconomica() As Date
        Get
            Return _DataImmissioneEconomica
        End Get
    End Property
    'Read only properties
    Friend ReadOnly Property DataPensione() As Date
        Get
            Return _DataPensione
        End Get
    End Property

    Friend ReadOnly Property DataCalcoloStipendio() As Date
        Get
            Return _DataCalcoloStipendio
        End Get
    End Property

    'Read only properties
    Public ReadOnly Property DataImmissioneGiuridica() As Date
        Get
            Return _DataImmissioneGiuridica
        End Get
    End Property

    'Read only properties
    Friend ReadOnly Property DataCessazioneLavoro() As Date
        Get
            ' Reading this property reruns TrovaDataCessazioneLavoro. Each read therefore rewrites
            ' _DataCessazioneLavoro and the percentage field, and pushes the date to
            ' C_DatiUtili_Calcolo and C_Eta again.
            Return TrovaDataCessazioneLavoro()
        End Get
    End Property

    'Read only properties
    Friend ReadOnly Property DataCessazioneFornito() As Date
        Get
            Return _DataCessazioneFornito
        End Get
    End Property
    'Read only properties
    Friend ReadOnly Property DataCessazioneCalcolata() As Date
        Get
            Return _DataCessazioneCalcolata
        End Get
    End Property

    'Read only properties
    Friend ReadOnly Property DataCalcoloPensione() As Date
        Get
            Return DataPensione
        End Get
    End Property
    Friend ReadOnly Property DataInizioContributivo() As Date
        Get
            Return C_DatiUtili_Calcolo.DataInizioContributivo
        End Get
    End Property

    Friend ReadOnly Property DataFineRetributivo() As Date
        Get
            Return C_DatiUtili_Calcolo.DataFineRetributivo
        End Get
    End Property
    Friend ReadOnly Property GiorniMilitare() As Integer
        Get
            ' Days, months and years are read from the same row 9 of C_TabValori; the years are
            ' read with False as the second argument.
            Return C_TabValori.Giorni(9, True)
        End Get
    End Property

    Friend ReadOnly Property MesiMilitare() As Integer
        Get
            Return C_TabValori.Mesi(9, True)
        End Get
    End Property

    Friend ReadOnly Property AnniMilitare() As Integer
        Get
            Return C_TabValori.Anni(9, False)
        End Get
    End Property
    '--------------------------------------- 
    Friend ReadOnly Property [DataPensioneVecchiaia]() As Date
        Get
            Return C_Eta.DataPensioneVecchiaia
        End Get
    End Property
    Friend ReadOnly Property DataCompimento65Anni() As Date
        Get
            Return C_Eta.Data65Anni
        End Get
    End Property

    Friend ReadOnly Property DatoErrore() As String
        Get
            ' The prefix is added on every read, so callers must not add it again.
            Return "Dati Anagrafe: " & _DatoErrore
        End Get
    End Property

    Friend ReadOnly Property D_DataImmissioneGiuridica() As Date
        Get
            D_DataImmissioneGiuridica = _DataImmissioneGiuridica
        End Get
    End Property

    Friend ReadOnly Property CodiceTipoCalcoloPensione() As String
        Get
            Return C_DatiUtili_Calcolo.CodiceTipoCalcoloPensione
        End Get
    End Property

    ''' <summary>
    ''' Maps the calculation code to a display name; any code other than "M", "C" or "T", including
    ''' an empty or missing one, is shown as "Retributivo".
    ''' </summary>
    Public ReadOnly Property NomeTipoCalcoloPensione() As String
        Get
            Select Case C_DatiUtili_Calcolo.CodiceTipoCalcoloPensione
                Case Is = "M"
                    Return "Misto"
                Case Is = "C"
                    Return "Contributivo"
                Case Is = "T"
                    Return "Tutto contributivo"
                Case Else
                    Return "Retributivo"
            End Select
        End Get
    End Property


    Public ReadOnly Property EtaAnnifineAnnoPensione() As Integer
        Get
            Return C_Eta.AnniFineAnnoPens
        End Get
    End Property

    Public ReadOnly Property EtaMesifineAnnoPensione() As Integer
        Get
            Return C_Eta.MesiFineAnnoPens
        End Get
    End Property

    Public ReadOnly Property EtaAnniDataPensione() As Integer
        Get
            Return C_Eta.AnniPensione
        End Get
    End Property

    Public ReadOnly Property EtaMesiDataPensione() As Integer
        Get
            Return C_Eta.MesiPensione
        End Get
    End Property
    Public ReadOnly Property EtaGiorniDataPensione() As Integer
        Get
            Return C_Eta.GiorniPensione
        End Get
    End Property

    '9-4-2022
    '----------------------------------------------------------------------------
    Private Sub TrovaDataCessazioneCalcolata()
        ' The calculated cessation date is the day before the pension starts, e.g. pension
        ' 1/3/2025 gives 28/2/2025, and 1/1/2026 gives 31/12/2025.
        If _DataPensione > DataErrata Then
            _DataCessazioneCalcolata = _DataPensione.AddDays(-1)
        Else
            _DataCessazioneCalcolata = DataErrata
        End If
        ' A calculated date that is not strictly after the economic immission date is discarded
        ' with an error message; a missing pension date always ends here because DataErrata is not
        ' after any date.
        If _DataCessazioneCalcolata > _DataImmissioneEconomica = False Then
            _DatoErrore = "La data di fine servizio sembra errata"
            _DataCessazioneCalcolata = DataErrata
        End If
    End Sub
    '----------------------------------------------------------------------------
    Friend Function TrovaDataCessazioneLavoro() As Date

        '************************11 01 2023 B inizio
        If FlagDataCessazioneFornita = False Then
            '*****************************************
            If _DataCessazioneCalcolata > DataErrata Then
                _DataCessazioneLavoro = _DataCessazioneCalcolata
            Else
                _DataCessazioneLavoro = DataErrata
            End If
            '*****************************************
        Else

            ' These bounds are applied only when the pension date or juridical date is itself
            ' valid, so with both missing any provided date from 1900 on is accepted.
            If _DataCessazioneFornito < DataErrata Then
                _DataCessazioneLavoro = DataErrata
            ElseIf _DataPensione > DataErrata And _DataCessazioneFornito >= _DataPensione Then
                _DataCessazioneLavoro = DataErrata
            ElseIf _DataImmissioneGiuridica > DataErrata And _DataCessazioneFornito < DataImmissioneGiuridica Then
                _DataCessazioneLavoro = DataErrata
            Else
                _DataCessazioneLavoro = _DataCessazioneFornito
            End If
        End If
        '************************11 01 2023 B fine
        _PercentualeMassimaRetributivo = TrovaPercentualeMassimaRetributivo()
        ' The percentage is computed before this push but after _DataCessazioneLavoro is assigned
        ' above, since TrovaPercentualeMassimaRetributivo reads that field.
        C_DatiUtili_Calcolo.DataTermineRuolo = _DataCessazioneLavoro
        '---------------------
        C_Eta.DataCessazioneP(True) = _DataCessazioneLavoro
        '------------------------------------

        Return _DataCessazioneLavoro
    End Function

    '********************************************************************************************
    Friend Function TrovaPercentualeMassimaRetributivo() As Single
        ' The field is zeroed here but the function returns a local value, so the field only
        ' receives the result when TrovaDataCessazioneLavoro assigns it.
        _PercentualeMassimaRetributivo = 0
        ' The percentage is 80 for a cessation up to 31/12/2011. After that date, a sixth of the
        ' Q100 months over 480 is added, rounded to two decimals: 505 months give 84.17.
        Dim MesiRichiestiQ100 As Integer = TrovaMesiRichiestiPensione(_DataCessazioneLavoro, _Sesso, "Q100")
        Dim PercentualeMassima As Single = 80
        If _DataCessazioneLavoro > #12/31/2011# Then
            Dim MesiAggiunti60 As Integer = MesiRichiestiQ100 - 480
            Dim UnSesto As Single = 1 / 6
            PercentualeMassima = PercentualeMassima + Math.Round(UnSesto * MesiAggiunti60, 2)
        End If
        Return PercentualeMassima
    End Function
    '********************************************************************************************
    Friend Function TrovaMesiRichiestiPensione(ByRef DataPensione As Date, ByVal Sesso As String, Optional ByRef TipoRichiesta As String = "Q100") As Integer
        Dim _DatoMesi As Integer
        If TipoRichiesta = "Q110" Then
            '';;;;;;;;;;;;;;;;;;;;;;;;;;
            If UCase(Sesso) = "M" Then
                ' In this table the 2016-2018 and 2019-2026 bands give the same value, 514, and
                ' from 2027 the values match the default table.
                Select Case DataPensione
                    Case Is < #1/1/2012#
                        _DatoMesi = 480
                    Case #1/1/2012# To #12/31/2012#
                        _DatoMesi = 505
                    Case #1/1/2013# To #12/31/2013#
                        _DatoMesi = 509
                    Case #1/1/2014# To #12/31/2015#
                        _DatoMesi = 510
                    Case #1/1/2016# To #12/31/2018#
                        _DatoMesi = 514
                    Case #1/1/2019# To #12/31/2026#
                        _DatoMesi = 514
                    Case #1/1/2027# To #12/31/2028#
                        _DatoMesi = 531
                    Case #1/1/2029# To #12/31/2030#
                        _DatoMesi = 533
                    Case Is >= #1/1/2030#
                        _DatoMesi = 535
                End Select
            ElseIf UCase(Sesso) = "F" Then
                Select Case DataPensione
                    Case Is < #1/1/2012#
                        _DatoMesi = 480
                    Case #1/1/2012# To #12/31/2012#
                        _DatoMesi = 493
                    Case #1/1/2013# To #12/31/2013#
                        _DatoMesi = 497
                    Case #1/1/2014# To #12/31/2015#
                        _DatoMesi = 498
                    Case #1/1/2016# To #12/31/2018#
                        _DatoMesi = 502
                    Case #1/1/2019# To #12/31/2026#
                        _DatoMesi = 502
                    Case #1/1/2027# To #12/31/2028#
                        _DatoMesi = 519
                    Case #1/1/2029# To #12/31/2030#
                        _DatoMesi = 521
                    Case Is >= #1/1/2030#
                        _DatoMesi = 523
                End Select
            End If
        Else
            If UCase(Sesso) = "M" Then
                ' The default table steps every two years from 2019, e.g. a date in 2025 gives 528
                ' for a man and 516 for a woman.
                Select Case DataPensione
                    Case Is < #1/1/2012#
                        _DatoMesi = 480
                    Case #1/1/2012# To #12/31/2012#
                        _DatoMesi = 505
                    Case #1/1/2013# To #12/31/2013#
                        _DatoMesi = 509
                    Case #1/1/2014# To #12/31/2015#
                        _DatoMesi = 510
                    Case #1/1/2016# To #12/31/2018#
                        _DatoMesi = 514
                    Case #1/1/2019# To #12/31/2020#
                        _DatoMesi = 519
                    Case #1/1/2021# To #12/31/2022#
                        _DatoMesi = 522
                    Case #1/1/2023# To #12/31/2024#
                        _DatoMesi = 525
                    Case #1/1/2025# To #12/31/2026#
                        _DatoMesi = 528
                    Case #1/1/2027# To #12/31/2028#
                        _DatoMesi = 531
                    Case #1/1/2029# To #12/31/2030#
                        _DatoMesi = 533
                    Case Is >= #1/1/2030#
                        _DatoMesi = 535
                End Select
            ElseIf UCase(Sesso) = "F" Then
                Select Case DataPensione
                    Case Is < #1/1/2012#
                        _DatoMesi = 480
                    Case #1/1/2012# To #12/31/2012#
                        _DatoMesi = 493
                    Case #1/1/2013# To #12/31/2013#
                        _DatoMesi = 497
                    Case #1/1/2014# To #12/31/2015#
                        _DatoMesi = 498
                    Case #1/1/2016# To #12/31/2018#
                        _DatoMesi = 502
                    Case #1/1/2019# To #12/31/2020#
                        _DatoMesi = 507
                    Case #1/1/2021# To #12/31/2022#
                        _DatoMesi = 510
                    Case #1/1/2023# To #12/31/2024#
                        _DatoMesi = 513
                    Case #1/1/2025# To #12/31/2026#
                        _DatoMesi = 516
                    Case #1/1/2027# To #12/31/2028#
                        _DatoMesi = 519
                    Case #1/1/2029# To #12/31/2030#
                        _DatoMesi = 521
                    Case Is >= #1/1/2030#
                        _DatoMesi = 523
                End Select
            End If
        End If
        Return _DatoMesi
    End Function


End Class
