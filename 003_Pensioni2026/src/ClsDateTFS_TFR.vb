''' <summary>
''' Severance dates worked out from the legal hire date and the end of work, by the rule
''' ClsAnagrafe applies for calculation type 0: TFR only for hires from 2001, TFS up to the end of
''' work when that falls from 2001 on.
''' </summary>
Public Class ClsDateTFS_TFR
    Friend DataImmissioneInruoloGiuridica As Date = #1/1/1900#
    Friend DataCessazioneLavoro As Date = #1/1/1900#

    ''' <summary>
    ''' 1/1/1900 for a legal hire before 2001, else the hire date: hired 15/09/2003 gives
    ''' 15/09/2003.
    ''' </summary>
    Friend ReadOnly Property DataInizioTFR() As Date
        Get
            If DataImmissioneInruoloGiuridica < DateSerial(2001, 1, 1) Then
                Return DateSerial(1900, 1, 1)
            Else
                Return DataImmissioneInruoloGiuridica
            End If
        End Get
    End Property

    ''' <summary>
    ''' TFR runs to the end of work when it applies at all, else 1/1/1900.
    ''' </summary>
    Friend ReadOnly Property DataCalcoloTFR() As Date
        Get
            If DataInizioTFR > DateSerial(1900, 1, 1) Then
                Return DataCessazioneLavoro
            Else
                Return DateSerial(1900, 1, 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' The end of work when it is on or after 1/1/2001, else Date.MinValue.
    ''' </summary>
    Friend ReadOnly Property DataCalcoloTFS() As Date
        Get
            If DataCessazioneLavoro >= DateSerial(2001, 1, 1) Then
                Return DataCessazioneLavoro
            Else
                Return Date.MinValue
            End If
        End Get
    End Property
End Class
