<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Closes the message boxes that the code under test shows, and keeps their texts.
''' </summary>
Friend Module Messaggi
    Private WithEvents Orologio As New Timer With {.Interval = 50}
    Friend Testi As New List(Of String)
    Private Risposta As DialogResult

    ''' <summary>Runs Azione, answering every message box it shows with Risposta (Cancel unless given); returns their texts.</summary>
    Friend Function Raccogli(Azione As Action, Optional Risposta As DialogResult = DialogResult.Cancel) As List(Of String)
        Testi = New List(Of String)
        Messaggi.Risposta = Risposta
        Orologio.Start()
        Try
            Azione()
        Finally
            Orologio.Stop()
        End Try
        Return Testi
    End Function

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Finestra.Modal AndAlso Finestra.GetType().Name = "MessageBoxForm" Then
                Dim Campo = Finestra.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Testi.Add(Campo?.GetValue(Finestra) & " " & Finestra.Text)
                Finestra.DialogResult = Risposta
            End If
        Next
    End Sub
End Module
