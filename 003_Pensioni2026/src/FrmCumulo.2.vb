Partial Public Class FrmCumulo
    Inherits System.Windows.Forms.Form


    '*---------------------------------------------------------------
    '*   Posizioni~
    '*---------------------------------------------------------------
    Private Sub EldazaBdsImporti_CurrentChanged(sender As Object, e As EventArgs)
        Dim TestoCorrente As String
        TestoCorrente = CStr(CType(sender, BindingManagerBase).Current)
    End Sub

    Private Sub EldazaBdsImporti_CurrentItemChanged(sender As Object, e As EventArgs)
        Try

        Catch ex As Exception
            MostraErrore(ex, "Cambia Posizione", "")

        End Try
    End Sub

    Private Sub CmdAzzera_Click(sender As Object, e As EventArgs) Handles CmdAzzera.Click
        Dim MsgResult As MsgBoxResult

        MsgResult = MsgBox("Cancello Gli archivi?", MsgBoxStyle.YesNo, "Attenzione")

        If MsgResult = MsgBoxResult.Yes Then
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
        Dim Msg As String
        Msg = "Elimino il dato corrente" & Chr(13) & "Impossibile annullare" & Chr(13) & "Procedo?"
        ' Any answer other than OK, including closing the box, leaves the record in place.
        If MsgBox(Msg, MsgBoxStyle.OkCancel, "Attenzione") <> MsgBoxResult.Ok Then Return
        BdsImporti.RemoveCurrent()

    End Sub


End Class
