''' <summary>
''' The career data that the personal data hand on: worker code, role at hiring and the two hire
''' dates.
''' </summary>
Public Class Clscarriera
    Friend CodiceDipende As String = ""
    Friend TabellaMansione As DataTable

    Private _CodiceMansione As Integer = -1
    Private _DataImmissioneEconomica As Date = #1/1/1900#
    Private _DataImmissioneGiuridica As Date = #1/1/1900#

    Friend Property CodiceMansione(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Return _CodiceMansione
        End Get
        Set(ByVal value As Integer)
            _CodiceMansione = value
        End Set
    End Property

    ''' <summary>
    ''' Name of the role from TabMansione, "" for an unknown code.
    ''' </summary>
    Friend ReadOnly Property NomeMansione() As String
        Get
            Return TrovaNomeMansione(_CodiceMansione)
        End Get
    End Property

    Friend Property DataImmissioneEconomica(Optional ByVal EffettuaRicalcolo As Boolean = False) As Date
        Get
            Return _DataImmissioneEconomica
        End Get
        Set(ByVal value As Date)
            _DataImmissioneEconomica = value
        End Set
    End Property

    Friend Property DataImmissioneGiuridica(Optional ByVal EffettuaRicalcolo As Boolean = False) As Date
        Get
            Return _DataImmissioneGiuridica
        End Get
        Set(ByVal value As Date)
            _DataImmissioneGiuridica = value
        End Set
    End Property
End Class
