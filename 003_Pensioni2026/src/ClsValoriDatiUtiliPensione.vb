''' <summary>
''' One service slot of the table of useful data: years, months and days of a period and whether
''' it counts for the pension and for the severance pay. The day totals are worked out on a
''' 360-day year whenever they are read.
''' </summary>
Public Class ClsValoriDatiUtiliPensione
    Friend Indice As Integer = 0
    Friend ValidoPensione As Boolean = True
    Friend ValidoBuonuscita As Boolean = True
    Friend TipoServizi As String = ""

    Private _Anni As Integer = 0
    Private _Mesi As Integer = 0
    Private _Giorni As Integer = 0

    ''' <summary>
    ''' The totals are read afresh from the period, so the flag needs no work of its own here.
    ''' </summary>
    Friend Property Anni(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Return _Anni
        End Get
        Set(ByVal value As Integer)
            _Anni = value
        End Set
    End Property

    Friend Property Mesi(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Return _Mesi
        End Get
        Set(ByVal value As Integer)
            _Mesi = value
        End Set
    End Property

    Friend Property Giorni(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Return _Giorni
        End Get
        Set(ByVal value As Integer)
            _Giorni = value
        End Set
    End Property

    ''' <summary>
    ''' Days of the period when it counts for the pension, else 0: 2 years 3 months 10 days give
    ''' 820.
    ''' </summary>
    Friend ReadOnly Property GiorniTotaliPensione() As Integer
        Get
            If ValidoPensione Then Return (_Anni * 360) + (_Mesi * 30) + _Giorni
            Return 0
        End Get
    End Property

    Friend ReadOnly Property GiorniTotaliBuonuscita() As Integer
        Get
            If ValidoBuonuscita Then Return (_Anni * 360) + (_Mesi * 30) + _Giorni
            Return 0
        End Get
    End Property
End Class
