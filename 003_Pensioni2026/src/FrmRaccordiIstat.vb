''' <summary>
''' Shows three tables of the shared Vb_Istat.DsIstat data set in grids bound once in the
''' constructor, and runs Calcola on load with default years 1993 to 2025 and again on each
''' CmdCalcola click, passing the parsed years and the CkAnnoBase93 state to
''' Vb_Istat.Calcola_Coef_QuotaB.
''' </summary>
Public Class FrmRaccordiIstat
    Public Sub New()

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        '
        GrdTabellaRaccordi.DataSource = Vb_Istat.DsIstat.Tables("TabellaRaccordi")
        GrdTab_Coef_QuotaB.DataSource = Vb_Istat.DsIstat.Tables("Tab_Coef_QuotaB")
        GrdIndiciIstat.DataSource = Vb_Istat.DsIstat.Tables("TabIndiciIstat")

    End Sub

    Private Sub CmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub FrmRaccordiIstat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MtxtAnnoIn.Text = "1993"
        MtxtAnnoFin.Text = "2025"
        Calcola()

    End Sub
    Private Sub CmdCalcola_Click(sender As Object, e As EventArgs) Handles CmdCalcola.Click
        Calcola()
    End Sub
    Private Sub Calcola()
        Try
            ' Empty or non-numeric year text makes Integer.Parse throw, so the Catch below reports
            ' it and Calcola_Coef_QuotaB is not called.
            Dim AnnoNumeroIn As Integer = Integer.Parse(MtxtAnnoIn.Text)
            Dim AnnoNumeroFin As Integer = Integer.Parse(MtxtAnnoFin.Text)

            ' Only the third argument follows the checkbox; the fourth is False in both branches.
            If CkAnnoBase93.Checked = False Then
                Call Vb_Istat.Calcola_Coef_QuotaB(AnnoNumeroIn, AnnoNumeroFin, False, False)
            Else
                Call Vb_Istat.Calcola_Coef_QuotaB(AnnoNumeroIn, AnnoNumeroFin, True, False)
            End If


        Catch ex As Exception
            VBGenerali.MostraErrore(ex, "Calcola tabella Quota B", "")
        End Try

    End Sub
End Class
