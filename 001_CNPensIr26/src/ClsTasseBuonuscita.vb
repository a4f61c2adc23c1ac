''' <summary>
''' Computes the tax on a severance payment (buonuscita) and its net amount, using public fields
''' that the caller sets before calling Calcola. The tax on ImportoRiferimento, taken from the
''' shared IRPEF tables, gives an average rate, which is then applied to ImponibileIrpefBuonuscita.
''' </summary>
Public Class ClsTasseBuonuscita
    Public RegApplicazione As String = "Classi_Tasse"
    Public MessaggioErrore As String = ""
    Public DataErrata As DateTime = DateTime.MinValue
    Public ValoreErrato As Integer = -1
    Public DatabaseIrpef As String = ""
    Public StringaConIrpef As String = ""
    Public DataCalcolo As Date
    Public ImportoRiferimento As Decimal = -1
    Public ImportoBuonuscita As Decimal = -1
    Public DebitoOpera As Decimal = 0
    Public ImponibileIrpefBuonuscita As Decimal = -1
    Public ImportoIrpefTFS As Decimal = -1
    Public PercMed As Single = -1
    Public PercMax As Single = -1
    Public ImportoTFSNetto As Decimal = -1
    Public Function Calcola()
        Dim Importo As Decimal

        Try
            Importo = Importo_Irpef(DataCalcolo, ImportoRiferimento, DsArchiviIrpef.Tables("TabDateIrpef"), DsArchiviIrpef.Tables("TabAliquoteIrpef"), PercMax, MessaggioErrore, ValoreErrato)

            ImportoIrpefTFS = Math.Round(Importo, 2)


            ' The average rate is a percentage of the ratio rounded to four decimals, so a tax of
            ' 2300 on 10000 gives 23; a zero ImportoRiferimento throws, and Calcola returns False.
            PercMed = (Math.Round(ImportoIrpefTFS / ImportoRiferimento, 4)) * 100
            ' The rate applies to the taxable part, not to the reference amount: 23 percent of
            ' 8000 gives 1840, left unrounded.
            ImportoIrpefTFS = ImponibileIrpefBuonuscita * PercMed / 100
            ' A negative tax counts as 0 here too, as the clamp below reports it.
            ImportoTFSNetto = Math.Round(ImportoBuonuscita - Math.Max(0, ImportoIrpefTFS) - DebitoOpera, 2)

            If ImportoIrpefTFS < 0 Then
                ImportoIrpefTFS = 0
            End If

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Function CalcolaPerMaxSuIrpef(_Importo As Decimal, _DataCalcolo As Date, ByRef _PercMed As Single) As Single
        PercMaxsuIrpef(_DataCalcolo, _Importo, DsArchiviIrpef.Tables("TabDateIrpef"), DsArchiviIrpef.Tables("TabAliquoteIrpef"), _PercMed, MessaggioErrore, ValoreErrato)
        Return 0
    End Function

End Class
