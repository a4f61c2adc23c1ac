Module Vb_DsArc

    ''' <summary>
    ''' Rate of the column Tipo (e.g. LavDip_Statali) of AliquotaContributiva for the year. As in the
    ''' Eldaza OleDb variants, years outside the table take the nearest year's rate and a year
    ''' missing inside it gives 0. Stato is not read.
    ''' </summary>
    Friend Function AliquotaContribuzione(ByVal Anno As Integer, ByVal Tipo As String, ByVal Stato As Integer) As Single
        Try
            Dim Tabella As DataTable = DsStipendi.AliquotaContributiva
            Dim minAnno As Integer = Tabella.Rows(0).Item("Anno")
            Dim maxAnno As Integer = Tabella.Rows(Tabella.Rows.Count - 1).Item("Anno")
            If Anno < minAnno Then
                Anno = minAnno
            ElseIf Anno > maxAnno Then
                Anno = maxAnno
            End If
            Dim Riga As DataRow = Tabella.Rows.Find(Anno)
            If Not IsNothing(Riga) Then Return Riga.Item(Tipo)
        Catch ex As Exception
            MostraErrore(ex, "Aliquota contributiva", "AliquotaContribuzione")
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Monthly minimum pension (trattamento minimo) of the year, from PensioneMinima; years outside
    ''' the table take the nearest year's amount.
    ''' </summary>
    Friend Function ImpMinimoPensione(ByVal Anno As Integer) As Decimal
        Try
            Dim Tabella As DataTable = DsStipendi.PensioneMinima
            Dim minAnno As Integer = Tabella.Rows(0).Item("Anno")
            Dim maxAnno As Integer = Tabella.Rows(Tabella.Rows.Count - 1).Item("Anno")
            If Anno < minAnno Then
                Anno = minAnno
            ElseIf Anno > maxAnno Then
                Anno = maxAnno
            End If
            Dim Riga As DataRow = Tabella.Rows.Find(Anno)
            If Not IsNothing(Riga) Then Return Riga.Item("ImportoMensile")
        Catch ex As Exception
            MostraErrore(ex, "Pensione minima", "ImpMinimoPensione")
        End Try
        Return 0
    End Function

End Module
