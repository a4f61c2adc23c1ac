Partial Public Class FrmCumulo
    Inherits System.Windows.Forms.Form


    '*---------------------------------------------------------------
    '*   Posizioni~
    '*---------------------------------------------------------------
    Private Sub BdsImporti_CurrentChanged(sender As Object, e As EventArgs)
        Dim TestoCorrente As String
        TestoCorrente = CStr(CType(sender, BindingManagerBase).Current)
    End Sub

    ''' <summary>
    ''' Under Mono the grid shows a second, blank row when a new row is committed, a removal leaves
    ''' the grid and the entry fields on different rows, and the fields keep their values when no
    ''' row is left: the grid is bound again, the position set back, the fields emptied.
    ''' </summary>
    Private Sub BdsImporti_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs)
        Try
            If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso Not BdsImporti(e.NewIndex).IsNew Then BdsImporti.ResetBindings(False)
            ' Mono moves past the row that takes the removed one's place, where the grid stays.
            If e.ListChangedType = System.ComponentModel.ListChangedType.ItemDeleted Then BdsImporti.Position = e.NewIndex
            If BdsImporti.Count > 0 Then Exit Sub
            DbcTipoContribuzione.SelectedIndex = -1
            For Each Campo As Control In {MtxtAnno, MtxtSettimaneDiritto, MtxtSettimaneMisura, TxtImportoEmolumenti, TxtTipoValuta, DbcTipoContribuzione, EtiAliquotaContribuzione}
                Campo.Text = ""
            Next
            CkUsa18Perc.Checked = False
        Catch ex As Exception
            MostraErrore(ex, "Cambia Posizione", "")

        End Try
    End Sub

    Private Sub CmdAzzera_Click(sender As Object, e As EventArgs) Handles CmdAzzera.Click
        If MsgBox("Cancello Gli archivi?", MsgBoxStyle.YesNo, "Attenzione") = MsgBoxResult.Yes Then
            ' Removes every row from the table in memory only; nothing is saved here.
            DsCumulo.Tables("_tabellaImportiCumulo").Clear()
        End If

    End Sub

    Private Sub CmdNuovo_Click(sender As Object, e As EventArgs) Handles CmdNuovo.Click
        ' Commits pending edits of the current record before the new row is added.
        BdsImporti.EndEdit()
        BdsImporti.AddNew()
        ' Under Mono the position stays on the first row after AddNew; the new row is the last.
        BdsImporti.MoveLast()
    End Sub

    Private Sub CmdSalva_Click(sender As Object, e As EventArgs) Handles CmdSalva.Click
        Try
            ' Commits the edit in progress so the values still being typed are written into the
            ' table before it is saved.
            BdsImporti.EndEdit()

            SalvaDati_DsCumulo_XML()

        Catch ex As Exception
            MostraErrore(ex, "Salva dato", "")
        End Try
    End Sub
    Private Sub CmdElimina_Click(sender As Object, e As EventArgs) Handles CmdElimina.Click
        ' Any answer other than OK, including closing the box, leaves the record in place.
        If MsgBox("Elimino il dato corrente" & Chr(13) & "Impossibile annullare" & Chr(13) & "Procedo?", MsgBoxStyle.OkCancel, "Attenzione") <> MsgBoxResult.Ok Then Return
        BdsImporti.RemoveCurrent()

    End Sub


End Class
