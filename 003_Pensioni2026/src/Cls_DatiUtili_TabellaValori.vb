''' <summary>
''' The table of service slots that the 2026 calculation reads. It is ClsTabellaDatiUtiliPensione
''' with the names the calculation uses: the hire date set through DataImmissione is the start of
''' the role, read back as Ruolo, DataInizioRuolo and DataImmissioneEconomica.
''' </summary>
Public Class Cls_DatiUtili_TabellaValori
    Inherits ClsTabellaDatiUtiliPensione

    Friend Property DataImmissione(Optional CkRicalcola As Boolean = False) As Date
        Get
            Return DataInizioruolo
        End Get
        Set(value As Date)
            DataInizioruolo(CkRicalcola) = value
        End Set
    End Property

    Friend ReadOnly Property Ruolo() As Date
        Get
            Return DataInizioruolo
        End Get
    End Property

    Friend ReadOnly Property DataImmissioneEconomica(Optional CkRicalcola As Boolean = False) As Date
        Get
            Return DataInizioruolo
        End Get
    End Property

    ''' <summary>
    ''' 31 December of the year the role ends, DataErrata while that date is unset.
    ''' </summary>
    Friend ReadOnly Property DataFineAnno() As Date
        Get
            Return _DataFineAnno
        End Get
    End Property

    ''' <summary>
    ''' Slot 1, the role itself.
    ''' </summary>
    Friend ReadOnly Property GiorniTotaliRuolo_Pens() As Integer
        Get
            Return GiorniTotaliPensione(1)
        End Get
    End Property

    ''' <summary>
    ''' Slots 2 to 6, the services before the role.
    ''' </summary>
    Friend ReadOnly Property GiorniTotaliPreruolo_Pens() As Integer
        Get
            Dim Totale As Integer = 0
            For MyInd As Integer = 2 To 6
                Totale += GiorniTotaliPensione(MyInd)
            Next
            Return Totale
        End Get
    End Property

    ''' <summary>
    ''' Slot 7, the contributions joined from other funds.
    ''' </summary>
    Friend ReadOnly Property GiorniTotaliRicongiunzione_Pens() As Integer
        Get
            Return GiorniTotaliPensione(7)
        End Get
    End Property
End Class
