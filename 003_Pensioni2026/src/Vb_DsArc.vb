Module Vb_DsArc

    ''' <summary>
    ''' Rate of the column Tipo (e.g. LavDip_Statali) of AliquotaContributiva for the year. As in the
    ''' OleDb variants, years outside the table take the nearest year's rate and a year
    ''' missing inside it gives 0. Stato is not read.
    ''' </summary>
    Friend Function AliquotaContribuzione(ByVal Anno As Integer, ByVal Tipo As String, ByVal Stato As Integer) As Single
        Try
            Dim Riga As DataRow = RigaAnno(DsStipendi.AliquotaContributiva, Anno)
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
            Dim Riga As DataRow = RigaAnno(DsStipendi.PensioneMinima, Anno)
            If Not IsNothing(Riga) Then Return Riga.Item("ImportoMensile")
        Catch ex As Exception
            MostraErrore(ex, "Pensione minima", "ImpMinimoPensione")
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' The row of the year in a table keyed on Anno and sorted by it; a year outside the table
    ''' takes the nearest year's row.
    ''' </summary>
    Private Function RigaAnno(Tabella As DataTable, Anno As Integer) As DataRow
        Dim minAnno As Integer = Tabella.Rows(0).Item("Anno")
        Dim maxAnno As Integer = Tabella.Rows(Tabella.Rows.Count - 1).Item("Anno")
        Return Tabella.Rows.Find(Math.Min(Math.Max(Anno, minAnno), maxAnno))
    End Function

End Module
