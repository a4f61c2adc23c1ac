<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVaria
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
        Me.Carriera = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GrdCarriera = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GrdDiversi = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GrdDatiCalcolati = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Grd_DatiCalcolati = New System.Windows.Forms.DataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GrdDatitUtiliPensione = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EtiMontanteContributivoCal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.EtiMontanteContributivoR = New System.Windows.Forms.Label()
        Me.ImportoPensQuotaBC = New System.Windows.Forms.Label()
        Me.ImportoPensQuotaBR = New System.Windows.Forms.Label()
        Me.EtiStipendioMedioCal = New System.Windows.Forms.Label()
        Me.EtiStipendioMediaR = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Grd_DatiUtiliPensione = New System.Windows.Forms.DataGridView()
        Me.Carriera.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GrdCarriera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GrdDiversi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GrdDatiCalcolati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Grd_DatiCalcolati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.GrdDatitUtiliPensione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.Grd_DatiUtiliPensione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Carriera
        '
        Me.Carriera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Carriera.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.Carriera.Controls.Add(Me.TabPage1)
        Me.Carriera.Controls.Add(Me.TabPage2)
        Me.Carriera.Controls.Add(Me.TabPage3)
        Me.Carriera.Controls.Add(Me.TabPage4)
        Me.Carriera.Controls.Add(Me.TabPage5)
        Me.Carriera.Controls.Add(Me.TabPage6)
        Me.Carriera.Controls.Add(Me.TabPage7)
        Me.Carriera.Location = New System.Drawing.Point(12, 12)
        Me.Carriera.Name = "Carriera"
        Me.Carriera.SelectedIndex = 0
        Me.Carriera.Size = New System.Drawing.Size(1214, 271)
        Me.Carriera.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuItem
        Me.TabPage1.Controls.Add(Me.GrdCarriera)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1206, 242)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Carriera"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GrdCarriera
        '
        Me.GrdCarriera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrdCarriera.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdCarriera.Location = New System.Drawing.Point(3, 6)
        Me.GrdCarriera.Name = "GrdCarriera"
        Me.GrdCarriera.Size = New System.Drawing.Size(1196, 230)
        Me.GrdCarriera.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GrdDiversi)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1206, 242)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Varia"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GrdDiversi
        '
        Me.GrdDiversi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrdDiversi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdDiversi.Location = New System.Drawing.Point(6, 6)
        Me.GrdDiversi.Name = "GrdDiversi"
        Me.GrdDiversi.Size = New System.Drawing.Size(1200, 233)
        Me.GrdDiversi.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GrdDatiCalcolati)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1206, 242)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "DatiCalcolati"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GrdDatiCalcolati
        '
        Me.GrdDatiCalcolati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrdDatiCalcolati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdDatiCalcolati.Location = New System.Drawing.Point(5, 5)
        Me.GrdDatiCalcolati.Name = "GrdDatiCalcolati"
        Me.GrdDatiCalcolati.Size = New System.Drawing.Size(1195, 234)
        Me.GrdDatiCalcolati.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Grd_DatiCalcolati)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1206, 242)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Resoconto"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Grd_DatiCalcolati
        '
        Me.Grd_DatiCalcolati.Location = New System.Drawing.Point(6, 6)
        Me.Grd_DatiCalcolati.Name = "Grd_DatiCalcolati"
        Me.Grd_DatiCalcolati.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Grd_DatiCalcolati.Size = New System.Drawing.Size(1194, 171)
        Me.Grd_DatiCalcolati.TabIndex = 3
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GrdDatitUtiliPensione)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1206, 242)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Dati Utili"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GrdDatitUtiliPensione
        '
        Me.GrdDatitUtiliPensione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrdDatitUtiliPensione.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdDatitUtiliPensione.Location = New System.Drawing.Point(5, 6)
        Me.GrdDatitUtiliPensione.Name = "GrdDatitUtiliPensione"
        Me.GrdDatitUtiliPensione.Size = New System.Drawing.Size(1198, 230)
        Me.GrdDatitUtiliPensione.TabIndex = 4
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.EtiMontanteContributivoCal)
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.EtiMontanteContributivoR)
        Me.TabPage6.Controls.Add(Me.ImportoPensQuotaBC)
        Me.TabPage6.Controls.Add(Me.ImportoPensQuotaBR)
        Me.TabPage6.Controls.Add(Me.EtiStipendioMedioCal)
        Me.TabPage6.Controls.Add(Me.EtiStipendioMediaR)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1206, 242)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(748, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Montante Contributivo Cal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(755, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Montante Contributivo R"
        '
        'EtiMontanteContributivoCal
        '
        Me.EtiMontanteContributivoCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMontanteContributivoCal.Location = New System.Drawing.Point(917, 77)
        Me.EtiMontanteContributivoCal.Name = "EtiMontanteContributivoCal"
        Me.EtiMontanteContributivoCal.Size = New System.Drawing.Size(158, 24)
        Me.EtiMontanteContributivoCal.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(375, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Quota B cal"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(375, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Quota B R"
        '
        'EtiMontanteContributivoR
        '
        Me.EtiMontanteContributivoR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMontanteContributivoR.Location = New System.Drawing.Point(918, 35)
        Me.EtiMontanteContributivoR.Name = "EtiMontanteContributivoR"
        Me.EtiMontanteContributivoR.Size = New System.Drawing.Size(158, 24)
        Me.EtiMontanteContributivoR.TabIndex = 6
        '
        'ImportoPensQuotaBC
        '
        Me.ImportoPensQuotaBC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ImportoPensQuotaBC.Location = New System.Drawing.Point(496, 77)
        Me.ImportoPensQuotaBC.Name = "ImportoPensQuotaBC"
        Me.ImportoPensQuotaBC.Size = New System.Drawing.Size(158, 24)
        Me.ImportoPensQuotaBC.TabIndex = 5
        '
        'ImportoPensQuotaBR
        '
        Me.ImportoPensQuotaBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ImportoPensQuotaBR.Location = New System.Drawing.Point(496, 35)
        Me.ImportoPensQuotaBR.Name = "ImportoPensQuotaBR"
        Me.ImportoPensQuotaBR.Size = New System.Drawing.Size(158, 24)
        Me.ImportoPensQuotaBR.TabIndex = 4
        '
        'EtiStipendioMedioCal
        '
        Me.EtiStipendioMedioCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiStipendioMedioCal.Location = New System.Drawing.Point(175, 77)
        Me.EtiStipendioMedioCal.Name = "EtiStipendioMedioCal"
        Me.EtiStipendioMedioCal.Size = New System.Drawing.Size(158, 24)
        Me.EtiStipendioMedioCal.TabIndex = 3
        '
        'EtiStipendioMediaR
        '
        Me.EtiStipendioMediaR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiStipendioMediaR.Location = New System.Drawing.Point(175, 35)
        Me.EtiStipendioMediaR.Name = "EtiStipendioMediaR"
        Me.EtiStipendioMediaR.Size = New System.Drawing.Size(158, 24)
        Me.EtiStipendioMediaR.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(55, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Stipendio Medio cal"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(55, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Stipendio Medio R"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Grd_DatiUtiliPensione)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1206, 242)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "DatiUtiliPensione"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Grd_DatiUtiliPensione
        '
        Me.Grd_DatiUtiliPensione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_DatiUtiliPensione.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_DatiUtiliPensione.Location = New System.Drawing.Point(6, 4)
        Me.Grd_DatiUtiliPensione.Name = "Grd_DatiUtiliPensione"
        Me.Grd_DatiUtiliPensione.Size = New System.Drawing.Size(1195, 234)
        Me.Grd_DatiUtiliPensione.TabIndex = 1
        '
        'FrmVaria
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1238, 288)
        Me.Controls.Add(Me.Carriera)
        Me.Location = New System.Drawing.Point(0, 100)
        Me.Name = "FrmVaria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FrmVaria"
        Me.Carriera.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GrdCarriera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GrdDiversi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GrdDatiCalcolati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.Grd_DatiCalcolati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.GrdDatitUtiliPensione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.Grd_DatiUtiliPensione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Carriera As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GrdCarriera As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GrdDiversi As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GrdDatiCalcolati As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Grd_DatiCalcolati As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GrdDatitUtiliPensione As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents EtiStipendioMedioCal As System.Windows.Forms.Label
    Friend WithEvents EtiStipendioMediaR As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImportoPensQuotaBC As System.Windows.Forms.Label
    Friend WithEvents ImportoPensQuotaBR As System.Windows.Forms.Label
    Friend WithEvents EtiMontanteContributivoCal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EtiMontanteContributivoR As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Grd_DatiUtiliPensione As System.Windows.Forms.DataGridView
End Class
