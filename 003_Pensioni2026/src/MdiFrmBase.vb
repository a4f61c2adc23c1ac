''' <summary>
''' The main window: an MDI container whose menu opens the program's forms. VBGenerali writes its
''' messages to BarraStato (MsgBar) and EtiMessaggio (EtiMsg).
''' </summary>
Public Class MdiFrmBase

    Private Sub MnuRaccordiIstat_Click(sender As Object, e As EventArgs) Handles MnuRaccordiIstat.Click
        Try
            ' The default instance is reused, so a second click brings the open window forward
            ' through Activate rather than opening another.
            FrmRaccordiIstat.MdiParent = Me
            FrmRaccordiIstat.Show()
            FrmRaccordiIstat.Activate()
        Catch ex As Exception
            MostraErrore(ex, "Apertura tabelle Istat", "MnuRaccordiIstat_Click")
        End Try
    End Sub

    Private Sub MnuVaria_Click(sender As Object, e As EventArgs) Handles MnuVaria.Click
        Try
            FrmVaria.MdiParent = Me
            FrmVaria.Show()
            FrmVaria.Activate()
        Catch ex As Exception
            MostraErrore(ex, "Apertura tabelle di lavoro", "MnuVaria_Click")
        End Try
    End Sub

    Private Sub MnuAnagrafe_Click(sender As Object, e As EventArgs) Handles MnuAnagrafe.Click
        Try
            ' Each click opens a new anagrafe window, but all of them read and write the same
            ' Vb_AvvioPensione.DatiAnagrafe.
            Dim Frm As New FrmAnagrafe
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MostraErrore(ex, "Apertura anagrafe", "MnuAnagrafe_Click")
        End Try
    End Sub

    Private Sub MnuCalcoloPensione_Click(sender As Object, e As EventArgs) Handles MnuCalcoloPensione.Click
        ' Has no Try of its own because CalcolaPensione catches its errors and shows them itself;
        ' it recomputes on each click and then shows the default instance.
        FrmResoconti.CalcolaPensione()
    End Sub

    Private Sub MnuCumulo_Click(sender As Object, e As EventArgs) Handles MnuCumulo.Click
        Try
            ' Each click opens a new window.
            Dim Frm As New FrmCumulo
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MostraErrore(ex, "Apertura Cumulo", "MnuCumulo_Click")
        End Try
    End Sub

    Private Sub MnuEsci_Click(sender As Object, e As EventArgs) Handles MnuEsci.Click
        ' Closing the MDI container also closes every child form.
        Me.Close()
    End Sub
End Class
