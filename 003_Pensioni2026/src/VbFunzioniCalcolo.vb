Module VbFunzioniCalcolo

    ''' <summary>
    ''' Years and months of service lost to part-time work up to DataFine, through
    ''' Cls_DatiUtili_PartTime on the employee of DatiAnagrafe. False when the employee is not
    ''' part-time or the calculation fails; Anni and Mesi are then 0.
    ''' </summary>
    Friend Function CalcolaMesiPartTime(ByVal DataFine As Date, ByRef Anni As Integer, ByRef Mesi As Integer) As Boolean
        Dim C_PartTime As New Cls_DatiUtili_PartTime
        C_PartTime.FlagPartTime = Vb_AvvioPensione.DatiAnagrafe.CkPartTimeP
        C_PartTime.DataFineRetributivo = DataFine
        Dim Calcolato As Boolean = C_PartTime.Ricalcola()
        Anni = C_PartTime.AnniPartTime
        Mesi = C_PartTime.MesiPartTime
        Return Calcolato And C_PartTime.FlagPartTime
    End Function

    ''' <summary>
    ''' Contributive montante from DataInizioContributivo to DataCessazione, through
    ''' ClsMontanteContributivo.ImpMontanteContributivo_Riepilogo.
    ''' </summary>
    Friend Function ImpMontanteContributivo_Riepilogo(ByVal DataInizioContributivo As Date, ByVal DataCessazione As Date,
                                                      ByVal Montanteiniziale As Decimal, Optional ByRef Stato As Integer = 0) As Decimal
        Dim C_Montante As New ClsMontanteContributivo
        Return C_Montante.ImpMontanteContributivo_Riepilogo(DataInizioContributivo, DataCessazione, Montanteiniziale, Stato)
    End Function

End Module
