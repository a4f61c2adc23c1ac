''' <summary>
''' Two classes track pension service time. Cls_DatiUtili_TotaleGiorni holds day counts for separate
''' periods and adds them up into running totals, each total covering one more period than the one
''' before it. Cls_DatiUtili_ValutaServizio holds one service span as a start date, an end date and
''' years, months and days. Ricalcola brings those values into line with each other using date
''' helpers inherited from Cls_DatiUtili_FunzioniCalcolo. Setting a property with EffettuaRicalcolo
''' set to True runs Ricalcola and stores its result in CalcoloEffettuato.
''' </summary>
Public Class Cls_DatiUtili_TotaleGiorni
    Friend GiorniTot_IN_92 As Integer = 0
    Friend GiorniTot_93_94 As Integer = 0
    Friend GiorniTot_95_95 As Integer = 0
    Friend GiorniTot_96_97 As Integer = 0
    Friend GiorniTot_98_11 As Integer = 0
    Friend GiorniTot_12_FI As Integer = 0
    Friend GiorniTot_93_95 As Integer = 0
    Friend GiorniTot_FR_FA As Integer = 0
    Friend GiorniTot_Cumulo As Integer = 0
    Friend GiorniTot_InizRuolo As Integer = 0

    Friend ReadOnly Property GiorniTot_92() As Integer
        Get
            GiorniTot_92 = GiorniTot_IN_92
        End Get
    End Property

    Friend ReadOnly Property GiorniTot_94() As Integer
        Get
            ' Totals are cumulative: with IN_92 = 100 and 93_94 = 50 this gives 150, and each
            ' later total adds one more field to the same sum.
            GiorniTot_94 = GiorniTot_IN_92 + GiorniTot_93_94
        End Get
    End Property

    Friend ReadOnly Property GiorniTot_95() As Integer
        Get
            GiorniTot_95 = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95
        End Get
    End Property

    Friend ReadOnly Property GiorniTot_97() As Integer
        Get
            GiorniTot_97 = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97
        End Get
    End Property

    Friend ReadOnly Property GiorniTot_2011() As Integer
        Get
            GiorniTot_2011 = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97 + GiorniTot_98_11
        End Get
    End Property

    Friend ReadOnly Property GiorniTot_FineRuolo() As Integer
        Get
            GiorniTot_FineRuolo = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97 + GiorniTot_98_11 + GiorniTot_12_FI
        End Get
    End Property

    Friend ReadOnly Property GiorniTot_FineAnno() As Integer
        Get
            ' GiorniTot_FR_FA is added only here, on top of the GiorniTot_FineRuolo sum.
            GiorniTot_FineAnno = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97 + GiorniTot_98_11 _
                                + GiorniTot_12_FI + GiorniTot_FR_FA
        End Get
    End Property

    Friend ReadOnly Property GiorniTot_FineAnno_Cumulo() As Integer
        Get
            ' Builds on GiorniTot_FineAnno, so a change to that sum also changes this one.
            GiorniTot_FineAnno_Cumulo = GiorniTot_FineAnno + GiorniTot_Cumulo
        End Get
    End Property
End Class

Public Class Cls_DatiUtili_ValutaServizio
    Inherits Cls_DatiUtili_FunzioniCalcolo

    Friend CodiceDipende As String

    Public DataErrata As Date = #1/1/1900#
    Public ValoreErrato As Integer = -2300
    Friend DatoErrore As String = ""
    Friend CalcoloEffettuato As Boolean = False

    'Inizio importazione

    Friend Tabella_Dati As DataTable
    'Tabella servizio

    Friend TipoServizio As String = ""
    Friend FlagValidoPensione As Boolean = True
    'Fine importazione

    'DATI SUI PERIODI
    'Dati disponibili di inizio e fine; solitamente inizio e fine dell'anno.
    Private _DataInizio As Date
    Private _DataFine As Date
    'Dati calcolati sull'anzianità annuale prestata. Note le date di inizio e fine si può calcolare senza problemi.
    'Ma già che ci sono non resta che eseguire.
    Private _Anni As Integer = 0
    Private _Mesi As Integer = 0
    Private _Giorni As Integer = 0
    'DATI GLOBALI. SERVONO RISPETTIVAMENTE PER STABILIRE QUANTO LAVORARE L'ANNO IN QUESTIONE E PER ESTRARRE I GIORNI PER LA PENSIONE
    Friend AnniPrevisti As Integer = Integer.MinValue
    Friend GiorniTotali As Integer = Integer.MinValue

    ''' <summary>
    ''' With the default False the setter only stores the value. When setting several fields, pass
    ''' True only on the last one, so Ricalcola runs once with all values in place.
    ''' </summary>
    Public Property DataInizio(Optional ByVal EffettuaRicalcolo As Boolean = False) As Date
        Set(ByVal value As Date)
            _DataInizio = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
        Get
            DataInizio = _DataInizio
        End Get
    End Property

    Public Property DataFine(Optional ByVal EffettuaRicalcolo As Boolean = False) As Date
        Get
            DataFine = _DataFine
        End Get
        Set(ByVal value As Date)
            _DataFine = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
    End Property

    Public Property Anni(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Anni = _Anni
        End Get
        Set(ByVal value As Integer)
            _Anni = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
    End Property
    Public Property Mesi(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Mesi = _Mesi
        End Get
        Set(ByVal value As Integer)
            _Mesi = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
    End Property
    Public Property Giorni(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Giorni = _Giorni
        End Get
        Set(ByVal value As Integer)
            _Giorni = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns False on any failure and reports it through MostraErrore, so callers read the
    ''' outcome from CalcoloEffettuato and do not get an exception.
    ''' </summary>
    Friend Function Ricalcola() As Boolean
        Try
            ' Date.MinValue means no start date was supplied. The throw is caught at once, so the
            ' message is reported through MostraErrore and the function returns False.
            If _DataInizio = Date.MinValue Then
                DatoErrore = "Non è stato fornita  la data iniziale"
                Throw New InvalidOperationException(DatoErrore)
            End If
        Catch EX As Exception
            MostraErrore(EX, "Calcolo Servizi")
            Ricalcola = False
            Exit Function
        End Try

        Try
            ' An end date after Date.MinValue counts as given, and years, months and days are
            ' derived from the two dates.
            If _DataFine > Date.MinValue Then
                CalcDiffDate(DataInizio, _DataFine, _Anni, _Mesi, _Giorni, True, GiorniTotali)
            Else
                ' With no end date and all periods zero, the span is empty: the end date becomes
                ' the start date and the function returns True without the steps below.
                If _Anni = 0 And _Mesi = 0 And _Giorni = 0 Then
                    _DataFine = DataInizio
                    Ricalcola = True
                    Exit Function
                End If
            End If
            'Funzione generale
            CalcolaPeriodiDaGiornitot(_DataInizio, _Anni, _Mesi, _Giorni)
            CalcDataDaDiffGiorni(_DataInizio, _Anni, _Mesi, _Giorni, _DataFine)
            Ricalcola = True
        Catch EX As Exception
            MostraErrore(EX, "Ricalcola Ruolo")
            GoTo USCITA
        End Try
        Exit Function
' Reached only from the second Catch, after MostraErrore has reported the error.
USCITA:
        Ricalcola = False
    End Function 'Ricalcola
End Class
