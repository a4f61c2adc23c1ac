Module VBCalcoliPensione

    ''' <summary>
    ''' Transformation coefficient (percent) for the age Anni, Mesi at Data, from
    ''' PercentualePensioneContributivo: the row of that age with the latest DataInizio not after
    ''' Data, or the earliest one before the table starts. Twelve months count as one more year;
    ''' ages outside the table take its first or last age. Giorni is not read.
    ''' </summary>
    Friend Function ImpPercentualeContributivo(ByVal Data As Date, ByVal Anni As Integer, ByVal Mesi As Integer, ByVal Giorni As Integer) As Single
        Try
            Anni += Mesi \ 12
            Mesi = Mesi Mod 12
            Dim Tabella As DataTable = DsStipendi.PercentualePensioneContributivo
            Dim EtaMinima As Integer = Tabella.Compute("Min(ETA)", "")
            Dim EtaMassima As Integer = Tabella.Compute("Max(ETA)", "")
            If Anni < EtaMinima Then
                Anni = EtaMinima : Mesi = 0
            ElseIf Anni > EtaMassima Then
                Anni = EtaMassima : Mesi = 0
            End If
            ' In date order: the first row of the age, then each later one that starts by Data.
            Dim RigaScelta As DataRow = Nothing
            For Each Riga As DataRow In Tabella.Select("", "DataInizio ASC")
                If Riga("ETA") = Anni AndAlso (IsNothing(RigaScelta) OrElse Riga("DataInizio") <= Data) Then RigaScelta = Riga
            Next
            If Not IsNothing(RigaScelta) Then Return RigaScelta(Mesi.ToString)
        Catch ex As Exception
            MostraErrore(ex, "Coefficiente di trasformazione", "ImpPercentualeContributivo")
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Earnings-based percentage for MesiTot months of service, Mesi94 of them by the end of 1994:
    ''' the rule of ClsCumulo.PercentualeRetributivo for a date from 1995 on.
    ''' </summary>
    Friend Sub CalcolaPercentualeRetributivo(ByVal Mesi94 As Integer, ByVal MesiTot As Integer, ByRef Perc As Single)
        Dim C_Cumulo As New ClsCumulo
        C_Cumulo.PercentualeRetributivo(#1/1/1995#, Mesi94, MesiTot, Perc)
    End Sub

End Module
