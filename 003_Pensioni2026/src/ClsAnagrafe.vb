' Collects the personal and career inputs for a pension calculation and, as some properties are
' set, copies their values into the shared objects C_Carriera, C_DatiUtili_Calcolo, C_Eta and
' C_TabValori. Several getters derive their result instead of returning what was stored: the TFR
' start and TFS dates depend on the TFS/TFR calculation type, the pension type name comes from its
' code, and the reversibility code reads as empty while the reversibility flag is off.
' DatiIniziali fills in default values, links the helper objects to each other and to their
' tables, and reports an error if the old-age requirements table is missing. Some setters read
' other fields when they run, so the order in which properties are set matters.
Imports System.Data.OleDb
Imports CNPensIr_26
Imports CNPensSt_26

''' <summary>
''' In questa classe memorizziamo i dati riportati nella form di inserimento dati anagrafici SPECIFICI PER QUESTA APPLICAZIONE.
'''  Controlli effettuati: 
'''  Analizzare con attenzione ciò che è SCRITTO CAPITALIZZATO perchè possono essere proprietà da copiare
'''  nelle classi di CALCOLO DELLA PENSIONE DIRETTA
'''  -Rapporti_Contributivi_Calcolo
'''  -ClsCalcolaEsperoModV2
'''  Analizzare COMUNQUE gli INPUT più importanti
'''  -selectDataPensione
'''  -tipoEsperoInseritoCombo
'''  -tipoPartTimeCombo
''' </summary>
''' <remarks></remarks>
Public Class ClsAnagrafe
    Inherits ClsDatiFormAnagrafe

    '''' <summary>
    '''' Data errata
    '''' </summary>
    '''' <remarks></remarks>
    Private Const _DataErrata As Date = #1/1/1900#
    Private _DatoErrore As String = "Classe Anagrafe: "
    Private _TipoCalcoloEspero As Integer = 0   'Espero già calcolato
    Private _MesiPreruolo As Integer = 0
    Private _AnniPreruolo As Integer = 0
    Private _GiorniPreruolo As Integer = 0
    Private _MesiMilitare As Integer = 0
    Private _AnniMilitare As Integer = 0
    Private _GiorniMilitare As Integer = 0
    Private _MesiFunzione As Integer = 0
    Private _Motivazione As Integer = -1
    Private _TipoCalcoloTFS_TFR As Integer = 0
    Private _OpzioneTuttoContributivo As Boolean = False
    Private _OpzioneQuota103 As Boolean = False
    Private _DataInizioContributivo As Date = DataErrata
    Private _DataCalcoloTFS As Date = DataErrata
    Private _DataInizioTFR As Date = DataErrata
    Private _CodiceDipende As String = "NESSUNO"
    ''' <summary>
    ''' Stays -1 until the setter runs; DatiIniziali sets it to 8.
    ''' </summary>
    Private _CodiceMansioneImmissione As Integer = -1
    Private _CodiceTipoPensione As String = "Ant" 'Anticipata
    Private _NomeTipoPensione As String = "Anticipata" 'Anticipata
    Private _CkPartTime As Boolean = True
    Private _FlagPensioneReversibilita As Boolean = False
    Private _CodiceTipoReversibilita As String = ""

    '-----------  DATI PASSATI ALLA CLASSE CALCOLA_PENSIONE -----
    Friend DataCalcolo As Date = Date.Now ' Viene impostata con i Dati Iniziali = data corrente
    Friend TipoPensione As String = "R"
    Friend NoMinimo As Boolean = False              'Per la diretta settare a FALSE
    Friend OrfanoGuerra As Boolean = False          'Per la diretta settare a FALSE (da verificare)
    Friend MesiConvenzionaliBuon As Short = 0       '0 in quanto la pensione è calcolata all'ultimo mese
    Friend DataInizioUsoEmolumenti As Date = DataErrata
    Friend NomeMansione As String
    Friend FlagUsaEmolumenti As Boolean = False  'Recuperare il valore dall'anagrafica
    Friend Flag18_Contributivo As Boolean = True 'Recuperare il valore dall'anagrafica
    Friend BeneficiariReversibilita As String = ""
    Friend PercentualeReversibilita As String = ""  'Riduzione per la Reversibilità
    Friend TabRequisitiPensioneVecchiaia As DataTable
#Region "Campi Privati"
    '*********************************   CAMPI PRIVATI *************************************
#End Region

#Region "Proprietà Pubbliche"
    '*********************************   PROPRIETA' PUBBLICHE *************************************
    Friend Property CodiceDipende() As String
        Get
            Return _CodiceDipende
        End Get
        Set(ByVal value As String)
            _CodiceDipende = value
            ' The getter returns only the local copy, so C_Carriera stays in step only when the
            ' value is changed through this property.
            C_Carriera.CodiceDipende = _CodiceDipende
        End Set
    End Property


    ''' <summary>
    ''' The optional argument is used only by the setter, which passes it on to
    ''' C_Carriera.CodiceMansione.
    ''' </summary>
    Friend Property CodiceMansioneImmissione(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Return _CodiceMansioneImmissione
        End Get
        Set(ByVal value As Integer)
            _CodiceMansioneImmissione = value
            ' For codes 13, 14, 30, 31 and 32 only the emolument flag is set and C_Carriera is not
            ' updated. Setting 13 after 8 therefore leaves C_Carriera at 8, and
            ' NomeMansioneImmissione and OreMansioneImmissione still read mansion 8.
            Select Case _CodiceMansioneImmissione
                Case 13, 14, 30, 31, 32
                    FlagUsaEmolumenti = True 'Questo flag serve per calcolare l'aumento percentuale della retribuzione senza calcolare il periodo preruolo e altro
                Case Else
                    FlagUsaEmolumenti = False
                    C_Carriera.CodiceMansione(EffettuaRicalcolo) = _CodiceMansioneImmissione
            End Select
        End Set
    End Property

    Friend Property CodiceTipoPensione() As String
        Get
            Return _CodiceTipoPensione
        End Get
        Set(ByVal value As String)
            _CodiceTipoPensione = value
        End Set
    End Property

    Friend Property DataInizioTFR() As Date
        Get
            Dim X As Date
            ' With type 0 the TFR start is the legal hiring date, but only if that date is on or
            ' after the start of 2001. A hire in 1999 gives DataErrata, and a hire in 2005 gives
            ' the hiring date itself.
            If _TipoCalcoloTFS_TFR = 0 Then
                If DataImmissioneGiuridica < DateSerial(2001, 1, 1) Then
                    X = DataErrata
                Else
                    X = DataImmissioneGiuridica
                End If
            Else
                ' The setter caps values at 1 but lets negatives through, so a negative type
                ' reaches the DataErrata branch.
                If TipoCalcoloTFS_TFR >= 1 Then
                    X = _DataInizioTFR
                Else
                    X = DataErrata
                End If
            End If
            Return X
        End Get
        Set(ByVal value As Date)
            _DataInizioTFR = value
        End Set
    End Property

    Friend Property DataCalcoloTFS() As Date
        Get
            ' The result comes from the cessation date or the stored TFR start, never from the
            ' value passed to the setter. With type 0 and a cessation before 2001 the result is
            ' Date.MinValue, not DataErrata.
            If _TipoCalcoloTFS_TFR = 0 Then
                If DataCessazioneLavoro >= DateSerial(2001, 1, 1) Then
                    Return DataCessazioneLavoro
                Else
                    Return Date.MinValue
                End If
            Else
                ' With a non-zero type, the TFS period ends the day before TFR starts. A TFR start
                ' on the first of a month gives the last day of the previous month.
                Return _DataInizioTFR.AddDays(-1)
            End If
        End Get
        Set(ByVal value As Date)
            _DataCalcoloTFS = value
        End Set
    End Property
    Friend Property TipoCalcoloTFS_TFR() As Integer
        Get
            Return _TipoCalcoloTFS_TFR
        End Get
        Set(ByVal value As Integer)
            ' A value of 3 is stored as 1, so only 0, 1 or negatives are ever kept.
            If value > 1 Then
                value = 1
            End If

            _TipoCalcoloTFS_TFR = value
        End Set
    End Property

    Friend Property NomeTipoPensione() As String
        Get
            ' An unknown code leaves the last stored name unchanged, either the default or
            ' whatever the setter last wrote.
            Select Case _CodiceTipoPensione
                Case "Anz" : _NomeTipoPensione = "Anzianità"
                Case "Ant" : _NomeTipoPensione = "Anticipata"
                Case "InT" : _NomeTipoPensione = "Inabilità totale"
                Case "InM" : _NomeTipoPensione = "Inabilità alla mansione"
                Case "Vec" : _NomeTipoPensione = "Vecchiaia"
            End Select
            Return _NomeTipoPensione
        End Get
        Set(ByVal value As String)
            _NomeTipoPensione = value
        End Set
    End Property
    Friend Property CkPartTimeP() As Boolean
        Get
            Return _CkPartTime
        End Get
        Set(ByVal value As Boolean)
            _CkPartTime = value
            ' The flag is copied at once so that C_DatiUtili_Calcolo agrees with this class.
            C_DatiUtili_Calcolo.FlagPartTime = _CkPartTime
        End Set
    End Property

    Friend Property OpzioneTuttoContributivo() As Boolean
        Get
            Return _OpzioneTuttoContributivo
        End Get
        Set(ByVal Value As Boolean)
            ' The start date is taken when the setter runs, so DataImmissioneEconomica must
            ' already be set; changing it later does not move the contributory start. False always
            ' gives the start of 2012.
            If Value = True Then
                _DataInizioContributivo = DataImmissioneEconomica
            Else
                _DataInizioContributivo = DateSerial(2012, 1, 1)
            End If
            _OpzioneTuttoContributivo = Value
        End Set
    End Property
    Friend Property OpzioneQuota103() As Boolean
        Get
            Return _OpzioneQuota103
        End Get
        Set(ByVal Value As Boolean)
            _OpzioneQuota103 = Value
        End Set
    End Property
    Friend Property TipoCalcoloEspero() As Integer
        Get
            Return _TipoCalcoloEspero
        End Get
        Set(ByVal Value As Integer)
            _TipoCalcoloEspero = Value
        End Set
    End Property

    Friend Property DataInizioContributivoP() As Date
        Get
            Return _DataInizioContributivo
        End Get
        Set(ByVal value As Date)
            _DataInizioContributivo = value
        End Set
    End Property

    Friend Property FlagPensioneReversibilita() As Boolean
        Get
            Return _FlagPensioneReversibilita
        End Get
        Set(ByVal value As Boolean)

            ' Turning the flag off clears the code, the beneficiaries and the percentage. The
            ' integer 0 is stored in the string field as "0".
            If value = False Then
                CodiceTipoReversibilita = ""
                BeneficiariReversibilita = ""
                PercentualeReversibilita = 0
            End If
            _FlagPensioneReversibilita = value
        End Set
    End Property
    Friend Property CodiceTipoReversibilita() As String
        Get
            ' While the flag is off the getter returns an empty string, even if a code was set
            ' directly.
            If _FlagPensioneReversibilita Then
                Return _CodiceTipoReversibilita
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            _CodiceTipoReversibilita = value
        End Set
    End Property
    Friend ReadOnly Property NomeMansioneImmissione() As String
        Get
            Return C_Carriera.NomeMansione
        End Get
    End Property

    Friend ReadOnly Property OreMansioneImmissione() As Integer
        Get
            ' Uses the mansion held by C_Carriera, which can differ from _CodiceMansioneImmissione
            ' for the emolument codes.
            Return VBLeggeImporti.Oremansione(C_Carriera.CodiceMansione)
        End Get
    End Property
#End Region

#Region "Metodi Pubblici"

    '*********************************   METODI PUBBLICI *************************************
    Friend Sub ChiudeClsAnagrafe()
        Finalize()
    End Sub
    ''' <summary>
    ''' Caricare i dati iniziali
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub DatiIniziali()
        Try
            Sesso = "M"
            ' From September onwards the pension year moves to the next year, so a run in October
            ' gives September of the following year.
            Dim AnnoPensionamento As Integer = Today.Year
            If Today.Month > 8 Then
                AnnoPensionamento += 1
            End If
            FlagDataCessazioneFornita = False
            TipoLavoro = 1
            MesePensione = 9
            AnnoPensione = AnnoPensionamento
            ' The salary reference is the month before the pension date. With month 9 it is August
            ' of the pension year.
            AnnoCalcoloStipendio = DataPensione.AddMonths(-1).Year
            MeseCalcoloStipendio = DataPensione.AddMonths(-1).Month
            ' Set through the property, so C_Carriera also receives code 8 without a
            ' recalculation, because 8 is not one of the emolument codes.
            CodiceMansioneImmissione = 8

            ' The same sex value and the same C_Eta and C_TabValori objects are handed to
            ' C_DatiUtili_Calcolo, so all of them work from the same data.
            C_Eta.Sesso = Sesso

            C_DatiUtili_Calcolo.Sesso = Sesso
            C_DatiUtili_Calcolo.C_Eta = C_Eta
            C_DatiUtili_Calcolo.C_Tab_Valori = C_TabValori

            ' The table is assigned before the null check below, so the check tests what this
            ' class was actually given.
            C_Eta.T_RequisitiPensioneVecchiaia = TabRequisitiPensioneVecchiaia
            ' The dates are read from whatever DataCessazioneLavoro and DataPensione hold at this
            ' moment, after the month and year set above.
            C_Eta.DataCessazioneP = DataCessazioneLavoro
            C_Eta.DataPensioneP = DataPensione
            C_TabValori.DataTermineRuolo = DataCessazioneLavoro
            C_DatiUtili_Calcolo.TabellaDatiUtili = DsCalcoli.Tables("DatiUtiliPensione")
            C_Carriera.TabellaMansione = DsArcPensDip.TabMansione
            ' The exception is caught below and passed to MostraErrore, so the caller does not
            ' receive it, and every assignment above has already been made.
            If IsNothing(C_Eta.T_RequisitiPensioneVecchiaia) Then
                Throw New System.InvalidOperationException("La tabella requisiti pensione vecchiaia non caricata")
            End If
        Catch ex As Exception
            MostraErrore(ex, "Dati Iniziali")
        End Try
    End Sub

#End Region

End Class
