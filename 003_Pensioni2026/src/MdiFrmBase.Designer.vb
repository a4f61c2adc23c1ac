<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MdiFrmBase
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuPrincipale = New System.Windows.Forms.MenuStrip()
        Me.MnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuEsci = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTabelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRaccordiIstat = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuVaria = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCalcoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuAnagrafe = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCalcoloPensione = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCumulo = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtiMessaggio = New System.Windows.Forms.Label()
        Me.BarraStato = New System.Windows.Forms.StatusBar()
        Me.PnlMessaggio = New System.Windows.Forms.StatusBarPanel()
        Me.MenuPrincipale.SuspendLayout()
        CType(Me.PnlMessaggio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuPrincipale
        '
        Me.MenuPrincipale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFile, Me.MnuCalcoli, Me.MnuTabelle})
        Me.MenuPrincipale.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipale.Name = "MenuPrincipale"
        Me.MenuPrincipale.Size = New System.Drawing.Size(1024, 24)
        Me.MenuPrincipale.TabIndex = 0
        '
        'MnuFile
        '
        Me.MnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuEsci})
        Me.MnuFile.Name = "MnuFile"
        Me.MnuFile.Text = "&File"
        '
        'MnuEsci
        '
        Me.MnuEsci.Name = "MnuEsci"
        Me.MnuEsci.Text = "&Esci"
        '
        'MnuTabelle
        '
        Me.MnuTabelle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuRaccordiIstat, Me.MnuVaria})
        Me.MnuTabelle.Name = "MnuTabelle"
        Me.MnuTabelle.Text = "&Tabelle"
        '
        'MnuRaccordiIstat
        '
        Me.MnuRaccordiIstat.Name = "MnuRaccordiIstat"
        Me.MnuRaccordiIstat.Text = "Indici &Istat e coefficienti Quota B"
        '
        'MnuVaria
        '
        Me.MnuVaria.Name = "MnuVaria"
        Me.MnuVaria.Text = "Tabelle di &lavoro"
        '
        'MnuCalcoli
        '
        Me.MnuCalcoli.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAnagrafe, Me.MnuCalcoloPensione, Me.MnuCumulo})
        Me.MnuCalcoli.Name = "MnuCalcoli"
        Me.MnuCalcoli.Text = "&Calcoli"
        '
        'MnuAnagrafe
        '
        Me.MnuAnagrafe.Name = "MnuAnagrafe"
        Me.MnuAnagrafe.Text = "&Anagrafe"
        '
        'MnuCalcoloPensione
        '
        Me.MnuCalcoloPensione.Name = "MnuCalcoloPensione"
        Me.MnuCalcoloPensione.Text = "Calcolo &pensione"
        '
        'MnuCumulo
        '
        Me.MnuCumulo.Name = "MnuCumulo"
        Me.MnuCumulo.Text = "C&umulo"
        '
        'EtiMessaggio
        '
        Me.EtiMessaggio.BackColor = System.Drawing.Color.Azure
        Me.EtiMessaggio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMessaggio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.EtiMessaggio.Location = New System.Drawing.Point(0, 700)
        Me.EtiMessaggio.Name = "EtiMessaggio"
        Me.EtiMessaggio.Size = New System.Drawing.Size(1024, 22)
        Me.EtiMessaggio.TabIndex = 1
        Me.EtiMessaggio.Text = "Pronto"
        Me.EtiMessaggio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BarraStato
        '
        Me.BarraStato.Location = New System.Drawing.Point(0, 722)
        Me.BarraStato.Name = "BarraStato"
        Me.BarraStato.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.PnlMessaggio})
        Me.BarraStato.ShowPanels = True
        Me.BarraStato.Size = New System.Drawing.Size(1024, 22)
        Me.BarraStato.TabIndex = 2
        '
        'PnlMessaggio
        '
        Me.PnlMessaggio.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.PnlMessaggio.Name = "PnlMessaggio"
        Me.PnlMessaggio.Text = "Pronto"
        '
        'MdiFrmBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 744)
        Me.Controls.Add(Me.EtiMessaggio)
        Me.Controls.Add(Me.BarraStato)
        Me.Controls.Add(Me.MenuPrincipale)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuPrincipale
        Me.Name = "MdiFrmBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pensioni 2026"
        Me.MenuPrincipale.ResumeLayout(False)
        Me.MenuPrincipale.PerformLayout()
        CType(Me.PnlMessaggio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuPrincipale As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuEsci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTabelle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRaccordiIstat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuVaria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCalcoli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuAnagrafe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCalcoloPensione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCumulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EtiMessaggio As System.Windows.Forms.Label
    Friend WithEvents BarraStato As System.Windows.Forms.StatusBar
    Friend WithEvents PnlMessaggio As System.Windows.Forms.StatusBarPanel
End Class
