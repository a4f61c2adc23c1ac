<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRaccordiIstat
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle15 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CmdSalva = New System.Windows.Forms.Button()
        Me.CmdChiudi = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabRaccordi = New System.Windows.Forms.TabPage()
        Me.GrdTabellaRaccordi = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CmdCalcola = New System.Windows.Forms.Button()
        Me.MtxtAnnoFin = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MtxtAnnoIn = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrdTab_Coef_QuotaB = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoefficienteQuotaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GrdIndiciIstat = New System.Windows.Forms.DataGridView()
        Me.Anno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gennaio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Febbraio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aprile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Maggio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Giugno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Luglio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Settembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ottobre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Novembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dicembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Media = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InflazioneAnno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoefficienteRaccordo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CkAnnoBase93 = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabRaccordi.SuspendLayout()
        CType(Me.GrdTabellaRaccordi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GrdTab_Coef_QuotaB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.GrdIndiciIstat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CmdSalva)
        Me.Panel1.Controls.Add(Me.CmdChiudi)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(995, 26)
        Me.Panel1.TabIndex = 12
        Me.Panel1.TabStop = True
        '
        'CmdSalva
        '
        Me.CmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSalva.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.Location = New System.Drawing.Point(0, 0)
        Me.CmdSalva.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(136, 24)
        Me.CmdSalva.TabIndex = 1
        Me.CmdSalva.Text = "&Salva"
        Me.CmdSalva.UseVisualStyleBackColor = False
        '
        'CmdChiudi
        '
        Me.CmdChiudi.BackColor = System.Drawing.SystemColors.Control
        Me.CmdChiudi.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdChiudi.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdChiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChiudi.ForeColor = System.Drawing.Color.Black
        Me.CmdChiudi.Location = New System.Drawing.Point(857, 0)
        Me.CmdChiudi.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdChiudi.Name = "CmdChiudi"
        Me.CmdChiudi.Size = New System.Drawing.Size(136, 24)
        Me.CmdChiudi.TabIndex = 5
        Me.CmdChiudi.Text = "&Chiudi"
        Me.CmdChiudi.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabRaccordi)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(22, 33)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(961, 460)
        Me.TabControl1.TabIndex = 15
        '
        'TabRaccordi
        '
        Me.TabRaccordi.Controls.Add(Me.GrdTabellaRaccordi)
        Me.TabRaccordi.Location = New System.Drawing.Point(4, 22)
        Me.TabRaccordi.Name = "TabRaccordi"
        Me.TabRaccordi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRaccordi.Size = New System.Drawing.Size(953, 434)
        Me.TabRaccordi.TabIndex = 0
        Me.TabRaccordi.Text = "Raccordi Istat"
        Me.TabRaccordi.UseVisualStyleBackColor = True
        '
        'GrdTabellaRaccordi
        '
        Me.GrdTabellaRaccordi.AllowUserToAddRows = False
        Me.GrdTabellaRaccordi.AllowUserToDeleteRows = False
        Me.GrdTabellaRaccordi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdTabellaRaccordi.Location = New System.Drawing.Point(47, 17)
        Me.GrdTabellaRaccordi.Name = "GrdTabellaRaccordi"
        Me.GrdTabellaRaccordi.Size = New System.Drawing.Size(671, 400)
        Me.GrdTabellaRaccordi.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CkAnnoBase93)
        Me.TabPage2.Controls.Add(Me.CmdCalcola)
        Me.TabPage2.Controls.Add(Me.MtxtAnnoFin)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.MtxtAnnoIn)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.GrdTab_Coef_QuotaB)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(953, 434)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tabella Istat Quota B"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CmdCalcola
        '
        Me.CmdCalcola.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCalcola.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdCalcola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCalcola.ForeColor = System.Drawing.Color.Black
        Me.CmdCalcola.Location = New System.Drawing.Point(835, 132)
        Me.CmdCalcola.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCalcola.Name = "CmdCalcola"
        Me.CmdCalcola.Size = New System.Drawing.Size(70, 26)
        Me.CmdCalcola.TabIndex = 44
        Me.CmdCalcola.Text = "Calcola"
        Me.CmdCalcola.UseVisualStyleBackColor = False
        '
        'MtxtAnnoFin
        '
        Me.MtxtAnnoFin.BackColor = System.Drawing.Color.Blue
        Me.MtxtAnnoFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtAnnoFin.ForeColor = System.Drawing.Color.White
        Me.MtxtAnnoFin.Location = New System.Drawing.Point(835, 86)
        Me.MtxtAnnoFin.Mask = "9999"
        Me.MtxtAnnoFin.Name = "MtxtAnnoFin"
        Me.MtxtAnnoFin.Size = New System.Drawing.Size(48, 22)
        Me.MtxtAnnoFin.TabIndex = 42
        Me.MtxtAnnoFin.Tag = "tagdatain"
        Me.MtxtAnnoFin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtAnnoFin.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.MtxtAnnoFin.ValidatingType = GetType(Integer)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(739, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 22)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Anno Finale"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtAnnoIn
        '
        Me.MtxtAnnoIn.BackColor = System.Drawing.Color.Blue
        Me.MtxtAnnoIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtAnnoIn.ForeColor = System.Drawing.Color.White
        Me.MtxtAnnoIn.Location = New System.Drawing.Point(835, 49)
        Me.MtxtAnnoIn.Mask = "9999"
        Me.MtxtAnnoIn.Name = "MtxtAnnoIn"
        Me.MtxtAnnoIn.Size = New System.Drawing.Size(48, 22)
        Me.MtxtAnnoIn.TabIndex = 40
        Me.MtxtAnnoIn.Tag = "tagdatain"
        Me.MtxtAnnoIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtAnnoIn.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.MtxtAnnoIn.ValidatingType = GetType(Integer)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(739, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 22)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Anno Iniziale"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GrdTab_Coef_QuotaB
        '
        Me.GrdTab_Coef_QuotaB.AllowUserToAddRows = False
        Me.GrdTab_Coef_QuotaB.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrdTab_Coef_QuotaB.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.GrdTab_Coef_QuotaB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdTab_Coef_QuotaB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn39, Me.CoefficienteQuotaB})
        Me.GrdTab_Coef_QuotaB.Location = New System.Drawing.Point(103, 15)
        Me.GrdTab_Coef_QuotaB.Name = "GrdTab_Coef_QuotaB"
        Me.GrdTab_Coef_QuotaB.ReadOnly = True
        Me.GrdTab_Coef_QuotaB.RowHeadersWidth = 40
        Me.GrdTab_Coef_QuotaB.Size = New System.Drawing.Size(539, 391)
        Me.GrdTab_Coef_QuotaB.TabIndex = 15
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "Anno"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn38.HeaderText = "Anno"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Width = 50
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.DataPropertyName = "IstatAnno"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N4"
        DataGridViewCellStyle17.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn41.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn41.HeaderText = "Indice Istat  Anno"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Width = 80
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.DataPropertyName = "IstatFinale"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N4"
        DataGridViewCellStyle18.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn40.HeaderText = "Indice Istat Finale"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Width = 80
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.DataPropertyName = "RapportoIstat"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "N4"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn42.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn42.HeaderText = "Coeffic. Rivalutazione"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Width = 80
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.DataPropertyName = "CoeffAnno"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N4"
        DataGridViewCellStyle20.NullValue = Nothing
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn39.HeaderText = "Coeffic. Punto Anno"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Width = 85
        '
        'CoefficienteQuotaB
        '
        Me.CoefficienteQuotaB.DataPropertyName = "CoefficienteB"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N4"
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.CoefficienteQuotaB.DefaultCellStyle = DataGridViewCellStyle21
        Me.CoefficienteQuotaB.HeaderText = "Coeffic.  Quota B"
        Me.CoefficienteQuotaB.Name = "CoefficienteQuotaB"
        Me.CoefficienteQuotaB.ReadOnly = True
        Me.CoefficienteQuotaB.Width = 85
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GrdIndiciIstat)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(953, 434)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GrdIndiciIstat
        '
        Me.GrdIndiciIstat.AllowUserToDeleteRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrdIndiciIstat.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.GrdIndiciIstat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdIndiciIstat.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.GrdIndiciIstat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdIndiciIstat.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Anno, Me.Gennaio, Me.Febbraio, Me.Marzo, Me.Aprile, Me.Maggio, Me.Giugno, Me.Luglio, Me.Agosto, Me.Settembre, Me.Ottobre, Me.Novembre, Me.Dicembre, Me.Media, Me.InflazioneAnno, Me.CoefficienteRaccordo})
        Me.GrdIndiciIstat.Location = New System.Drawing.Point(5, 19)
        Me.GrdIndiciIstat.Margin = New System.Windows.Forms.Padding(5)
        Me.GrdIndiciIstat.Name = "GrdIndiciIstat"
        Me.GrdIndiciIstat.RowHeadersVisible = False
        Me.GrdIndiciIstat.RowHeadersWidth = 20
        Me.GrdIndiciIstat.Size = New System.Drawing.Size(925, 407)
        Me.GrdIndiciIstat.TabIndex = 11
        '
        'Anno
        '
        Me.Anno.DataPropertyName = "Anno"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Anno.DefaultCellStyle = DataGridViewCellStyle7
        Me.Anno.HeaderText = "Anno"
        Me.Anno.Name = "Anno"
        Me.Anno.Width = 55
        '
        'Gennaio
        '
        Me.Gennaio.DataPropertyName = "Gennaio"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Gennaio.DefaultCellStyle = DataGridViewCellStyle8
        Me.Gennaio.HeaderText = "Gen"
        Me.Gennaio.Name = "Gennaio"
        Me.Gennaio.Width = 55
        '
        'Febbraio
        '
        Me.Febbraio.DataPropertyName = "Febbraio"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Febbraio.DefaultCellStyle = DataGridViewCellStyle9
        Me.Febbraio.HeaderText = "Feb"
        Me.Febbraio.Name = "Febbraio"
        Me.Febbraio.Width = 55
        '
        'Marzo
        '
        Me.Marzo.DataPropertyName = "Marzo"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Marzo.DefaultCellStyle = DataGridViewCellStyle10
        Me.Marzo.HeaderText = "Mar"
        Me.Marzo.Name = "Marzo"
        Me.Marzo.Width = 55
        '
        'Aprile
        '
        Me.Aprile.DataPropertyName = "Aprile"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Aprile.DefaultCellStyle = DataGridViewCellStyle11
        Me.Aprile.HeaderText = "Apr"
        Me.Aprile.Name = "Aprile"
        Me.Aprile.Width = 55
        '
        'Maggio
        '
        Me.Maggio.DataPropertyName = "Maggio"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Maggio.DefaultCellStyle = DataGridViewCellStyle12
        Me.Maggio.HeaderText = "Mag"
        Me.Maggio.Name = "Maggio"
        Me.Maggio.Width = 55
        '
        'Giugno
        '
        Me.Giugno.DataPropertyName = "Giugno"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Giugno.DefaultCellStyle = DataGridViewCellStyle13
        Me.Giugno.HeaderText = "Giu"
        Me.Giugno.Name = "Giugno"
        Me.Giugno.Width = 55
        '
        'Luglio
        '
        Me.Luglio.DataPropertyName = "Luglio"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Luglio.DefaultCellStyle = DataGridViewCellStyle14
        Me.Luglio.HeaderText = "Lug"
        Me.Luglio.Name = "Luglio"
        Me.Luglio.Width = 55
        '
        'Agosto
        '
        Me.Agosto.DataPropertyName = "Agosto"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Agosto.DefaultCellStyle = DataGridViewCellStyle1
        Me.Agosto.HeaderText = "Ago"
        Me.Agosto.Name = "Agosto"
        Me.Agosto.Width = 55
        '
        'Settembre
        '
        Me.Settembre.DataPropertyName = "Settembre"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Settembre.DefaultCellStyle = DataGridViewCellStyle2
        Me.Settembre.HeaderText = "Set"
        Me.Settembre.Name = "Settembre"
        Me.Settembre.Width = 55
        '
        'Ottobre
        '
        Me.Ottobre.DataPropertyName = "Ottobre"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Ottobre.DefaultCellStyle = DataGridViewCellStyle3
        Me.Ottobre.HeaderText = "Ott"
        Me.Ottobre.Name = "Ottobre"
        Me.Ottobre.Width = 55
        '
        'Novembre
        '
        Me.Novembre.DataPropertyName = "Novembre"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Novembre.DefaultCellStyle = DataGridViewCellStyle4
        Me.Novembre.HeaderText = "Nov"
        Me.Novembre.Name = "Novembre"
        Me.Novembre.Width = 55
        '
        'Dicembre
        '
        Me.Dicembre.DataPropertyName = "Dicembre"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Dicembre.DefaultCellStyle = DataGridViewCellStyle5
        Me.Dicembre.HeaderText = "Dic"
        Me.Dicembre.Name = "Dicembre"
        Me.Dicembre.Width = 55
        '
        'Media
        '
        Me.Media.DataPropertyName = "Media"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Media.DefaultCellStyle = DataGridViewCellStyle6
        Me.Media.FillWeight = 55.0!
        Me.Media.HeaderText = "Media"
        Me.Media.Name = "Media"
        Me.Media.Width = 55
        '
        'InflazioneAnno
        '
        Me.InflazioneAnno.DataPropertyName = "InflazioneAnno"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.InflazioneAnno.DefaultCellStyle = DataGridViewCellStyle24
        Me.InflazioneAnno.HeaderText = "Inf. A"
        Me.InflazioneAnno.Name = "InflazioneAnno"
        Me.InflazioneAnno.ToolTipText = "Inflazione Anno"
        Me.InflazioneAnno.Width = 55
        '
        'CoefficienteRaccordo
        '
        Me.CoefficienteRaccordo.DataPropertyName = "CoeffRaccordo"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N4"
        DataGridViewCellStyle25.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CoefficienteRaccordo.DefaultCellStyle = DataGridViewCellStyle25
        Me.CoefficienteRaccordo.HeaderText = "Coeff Raccordo"
        Me.CoefficienteRaccordo.Name = "CoefficienteRaccordo"
        Me.CoefficienteRaccordo.Width = 55
        '
        'CkAnnoBase93
        '
        Me.CkAnnoBase93.AutoSize = True
        Me.CkAnnoBase93.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CkAnnoBase93.Checked = True
        Me.CkAnnoBase93.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkAnnoBase93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkAnnoBase93.Location = New System.Drawing.Point(732, 15)
        Me.CkAnnoBase93.Name = "CkAnnoBase93"
        Me.CkAnnoBase93.Size = New System.Drawing.Size(124, 20)
        Me.CkAnnoBase93.TabIndex = 45
        Me.CkAnnoBase93.Text = "Anno Base 1993"
        Me.CkAnnoBase93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CkAnnoBase93.UseVisualStyleBackColor = True
        '
        'FrmRaccordiIstat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 505)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmRaccordiIstat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Raccordi Istat"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabRaccordi.ResumeLayout(False)
        CType(Me.GrdTabellaRaccordi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GrdTab_Coef_QuotaB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GrdIndiciIstat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdSalva As System.Windows.Forms.Button
    Friend WithEvents CmdChiudi As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabRaccordi As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GrdTab_Coef_QuotaB As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoefficienteQuotaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdTabellaRaccordi As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GrdIndiciIstat As System.Windows.Forms.DataGridView
    Friend WithEvents Anno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gennaio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Febbraio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Marzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aprile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Maggio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Giugno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Luglio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Agosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Settembre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ottobre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Novembre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dicembre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Media As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InflazioneAnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoefficienteRaccordo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MtxtAnnoFin As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MtxtAnnoIn As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmdCalcola As System.Windows.Forms.Button
    Friend WithEvents CkAnnoBase93 As System.Windows.Forms.CheckBox
End Class
