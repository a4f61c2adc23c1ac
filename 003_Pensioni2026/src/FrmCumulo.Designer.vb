Partial Class FrmCumulo
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GrdImporti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SettimaneDiritto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SettimaneMisura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoContribuzione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usa18Perc = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label035 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MtxtAnno = New System.Windows.Forms.MaskedTextBox()
        Me.TxtImportoEmolumenti = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CmdCalcola = New System.Windows.Forms.Button()
        Me.CmdAzzera = New System.Windows.Forms.Button()
        Me.CmdAnnulla = New System.Windows.Forms.Button()
        Me.CmdStampa = New System.Windows.Forms.Button()
        Me.CmdElimina = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CmdSalva = New System.Windows.Forms.Button()
        Me.CmdNuovo = New System.Windows.Forms.Button()
        Me.CmdChiudi = New System.Windows.Forms.Button()
        Me.EtiCodiceDipende = New System.Windows.Forms.Label()
        Me.EtiAliquotaContribuzione = New System.Windows.Forms.Label()
        Me.CkUsa18Perc = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtTipoValuta = New System.Windows.Forms.TextBox()
        Me.TabCalcoloPensione = New System.Windows.Forms.TabControl()
        Me.Tabelle = New System.Windows.Forms.TabPage()
        Me.EtiDataPensioneM = New System.Windows.Forms.Label()
        Me.CkProva_Cumulo = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.EtiGiorniMisura = New System.Windows.Forms.Label()
        Me.EtiMesiMisura = New System.Windows.Forms.Label()
        Me.EtiAnniMisura = New System.Windows.Forms.Label()
        Me.MtxtSettimaneMisura = New System.Windows.Forms.MaskedTextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.DbcTipoContribuzione = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.EtiGiorniDiritto = New System.Windows.Forms.Label()
        Me.EtiMesiDiritto = New System.Windows.Forms.Label()
        Me.EtiAnniDiritto = New System.Windows.Forms.Label()
        Me.MtxtSettimaneDiritto = New System.Windows.Forms.MaskedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabMOntanteContributivo = New System.Windows.Forms.TabPage()
        Me.GrdMontante = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Imp18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpRetrAnnoCorrenteCon18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabStipendioMedio = New System.Windows.Forms.TabPage()
        Me.GrdStipendioMedio = New System.Windows.Forms.DataGridView()
        Me.Anno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StipendioAnno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpPerc18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleAnno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PuntoPerAnno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoefRivalutazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StipendioRivalutato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroSettimane = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StipendioTecnico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Totale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndiceIstatAnno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleCon18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabQuotaA = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.EtiImpMensileQuotaA = New System.Windows.Forms.Label()
        Me.EtiPercIstat = New System.Windows.Forms.Label()
        Me.EtiPercIstatAnnoPens = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.EtiImpAnnuoQuotaA = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.EtiPercIstatAnnoStip = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.EtiImpAnnuoUltimoStipendio = New System.Windows.Forms.Label()
        Me.EtiAnniMisura92 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.EtiSettimaneUltimoStipendio = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.EtiGiorniMisura92 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.EtiImpUltimoStipendioRivalutato = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.EtiImpUltimoStipendio = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.EtiPercRet_Quota_A = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneA = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.EtiAnnoUltimoStipendio = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.EtiMesiMisura92 = New System.Windows.Forms.Label()
        Me.TabQuotaB = New System.Windows.Forms.TabPage()
        Me.EtiAnnoMaxB = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.EtiAnnoMinB = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.EtiAnniMisura95 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.EtiGiorniMisura95 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.EtiMesiMisura95 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneB = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.EtiImpMensilePensione_QuotaB = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.EtiImpAnnuoPensione_QuotaB = New System.Windows.Forms.Label()
        Me.EtiPercRet_Quota_B = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.EtiImportoMedioAnnuo_QuotaB = New System.Windows.Forms.Label()
        Me.EtiImportoMedioMensile_QuotaB = New System.Windows.Forms.Label()
        Me.EtiComplessivoTecnico = New System.Windows.Forms.Label()
        Me.EtiNumeroSettimaneQuotaB = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabQuotaContributiva = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.EtiImpMensilePensione_QuotaC = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.EtiImpAnnuoPensione_QuotaC = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.EtCoeffcienteContributivo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.EtiMOntanteContributivo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.EtiDataPensione = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.EtiEtaMesiDataPensione = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EtiAnniDataPensione = New System.Windows.Forms.Label()
        Me.TabTotale = New System.Windows.Forms.TabPage()
        Me.CmdInserisciInDatiUtili = New System.Windows.Forms.Button()
        Me.EtiAnniTotUtili = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.EtiGiorniTotUtili = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.EtiMesiTotUtili = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.EtiSettimaneTotUtili = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.EtiAnniTotDiritto = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.EtiGiorniTotDiritto = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.EtiMesiTotDiritto = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.EtiSettimaneTotDiritto = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.EtiMensTot = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.EtiMensQuotaC = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.EtiMensQuotaB = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.EtiMensQuotaA = New System.Windows.Forms.Label()
        CType(Me.GrdImporti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabCalcoloPensione.SuspendLayout()
        Me.Tabelle.SuspendLayout()
        Me.TabMOntanteContributivo.SuspendLayout()
        CType(Me.GrdMontante, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStipendioMedio.SuspendLayout()
        CType(Me.GrdStipendioMedio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabQuotaA.SuspendLayout()
        Me.TabQuotaB.SuspendLayout()
        Me.TabQuotaContributiva.SuspendLayout()
        Me.TabTotale.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrdImporti
        '
        Me.GrdImporti.AllowDrop = True
        Me.GrdImporti.AllowUserToAddRows = False
        Me.GrdImporti.AllowUserToOrderColumns = True
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrdImporti.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdImporti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.GrdImporti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdImporti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.SettimaneDiritto, Me.SettimaneMisura, Me.DataGridViewTextBoxColumn31, Me.TipoContribuzione, Me.DataGridViewTextBoxColumn30, Me.Usa18Perc, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35})
        Me.GrdImporti.Location = New System.Drawing.Point(56, 80)
        Me.GrdImporti.Name = "GrdImporti"
        Me.GrdImporti.RowHeadersWidth = 30
        Me.GrdImporti.Size = New System.Drawing.Size(836, 381)
        Me.GrdImporti.TabIndex = 6
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "anno"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn24.Frozen = True
        Me.DataGridViewTextBoxColumn24.HeaderText = "Anno"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Width = 50
        '
        'SettimaneDiritto
        '
        Me.SettimaneDiritto.DataPropertyName = "SettimaneDiritto"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.SettimaneDiritto.DefaultCellStyle = DataGridViewCellStyle22
        Me.SettimaneDiritto.HeaderText = "Settim. Diritto"
        Me.SettimaneDiritto.Name = "SettimaneDiritto"
        Me.SettimaneDiritto.Width = 50
        '
        'SettimaneMisura
        '
        Me.SettimaneMisura.DataPropertyName = "SettimaneMisura"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.SettimaneMisura.DefaultCellStyle = DataGridViewCellStyle23
        Me.SettimaneMisura.HeaderText = "Sett. Misura"
        Me.SettimaneMisura.Name = "SettimaneMisura"
        Me.SettimaneMisura.Width = 50
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "ImpRetrAnnoCorrente"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn31.HeaderText = "Importo"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Width = 95
        '
        'TipoContribuzione
        '
        Me.TipoContribuzione.DataPropertyName = "CodiceTipoContribuzione"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TipoContribuzione.DefaultCellStyle = DataGridViewCellStyle25
        Me.TipoContribuzione.HeaderText = "Tipo Contrib."
        Me.TipoContribuzione.Name = "TipoContribuzione"
        Me.TipoContribuzione.ToolTipText = "Tipo Contribuzione"
        Me.TipoContribuzione.Width = 50
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "TipoValuta"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.NullValue = Nothing
        DataGridViewCellStyle26.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn30.HeaderText = "Tipo Valuta"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Width = 40
        '
        'Usa18Perc
        '
        Me.Usa18Perc.DataPropertyName = "Usa18Perc"
        Me.Usa18Perc.HeaderText = "Usa 18%"
        Me.Usa18Perc.Name = "Usa18Perc"
        Me.Usa18Perc.Width = 40
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.DataPropertyName = "ImpRetrAnnoCorrente_Euro"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "C2"
        DataGridViewCellStyle27.NullValue = Nothing
        DataGridViewCellStyle27.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn36.HeaderText = "Importi in Euro"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "ImpPerc18"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "C2"
        DataGridViewCellStyle28.NullValue = Nothing
        DataGridViewCellStyle28.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn32.HeaderText = "Imp 18%"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Width = 70
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "ImpRetrAnnoCorrenteCon18"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "C2"
        DataGridViewCellStyle29.NullValue = Nothing
        DataGridViewCellStyle29.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn33.HeaderText = "Importo Maggiorato del 18%"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Width = 90
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "AliquotaContribuzione"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn34.HeaderText = "Aliquota Contribuz."
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Width = 60
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "MontanteContrAnnoCorrente"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "C2"
        DataGridViewCellStyle31.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn35.HeaderText = "Montante Contributivo"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Width = 90
        '
        'Label035
        '
        Me.Label035.AutoSize = True
        Me.Label035.BackColor = System.Drawing.Color.Transparent
        Me.Label035.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label035.ForeColor = System.Drawing.Color.Black
        Me.Label035.Location = New System.Drawing.Point(575, 14)
        Me.Label035.Name = "Label035"
        Me.Label035.Size = New System.Drawing.Size(53, 16)
        Me.Label035.TabIndex = 23
        Me.Label035.Text = "Importo"
        Me.Label035.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(752, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 22)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Usa 18%"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtAnno
        '
        Me.MtxtAnno.BackColor = System.Drawing.Color.Blue
        Me.MtxtAnno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtAnno.ForeColor = System.Drawing.Color.White
        Me.MtxtAnno.Location = New System.Drawing.Point(179, 11)
        Me.MtxtAnno.Mask = "0000"
        Me.MtxtAnno.Name = "MtxtAnno"
        Me.MtxtAnno.ResetOnPrompt = False
        Me.MtxtAnno.Size = New System.Drawing.Size(48, 22)
        Me.MtxtAnno.TabIndex = 0
        Me.MtxtAnno.Tag = "tagdatain"
        Me.MtxtAnno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtAnno.ValidatingType = GetType(Integer)
        '
        'TxtImportoEmolumenti
        '
        Me.TxtImportoEmolumenti.BackColor = System.Drawing.Color.Blue
        Me.TxtImportoEmolumenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtImportoEmolumenti.ForeColor = System.Drawing.Color.White
        Me.TxtImportoEmolumenti.Location = New System.Drawing.Point(632, 11)
        Me.TxtImportoEmolumenti.MaxLength = 15
        Me.TxtImportoEmolumenti.Name = "TxtImportoEmolumenti"
        Me.TxtImportoEmolumenti.Size = New System.Drawing.Size(95, 22)
        Me.TxtImportoEmolumenti.TabIndex = 4
        Me.TxtImportoEmolumenti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CmdCalcola)
        Me.Panel1.Controls.Add(Me.CmdAzzera)
        Me.Panel1.Controls.Add(Me.CmdAnnulla)
        Me.Panel1.Controls.Add(Me.CmdStampa)
        Me.Panel1.Controls.Add(Me.CmdElimina)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.CmdSalva)
        Me.Panel1.Controls.Add(Me.CmdNuovo)
        Me.Panel1.Controls.Add(Me.CmdChiudi)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1039, 28)
        Me.Panel1.TabIndex = 26
        Me.Panel1.TabStop = True
        '
        'CmdCalcola
        '
        Me.CmdCalcola.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCalcola.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdCalcola.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdCalcola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCalcola.ForeColor = System.Drawing.Color.Black
        Me.CmdCalcola.Location = New System.Drawing.Point(470, 0)
        Me.CmdCalcola.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCalcola.Name = "CmdCalcola"
        Me.CmdCalcola.Size = New System.Drawing.Size(70, 26)
        Me.CmdCalcola.TabIndex = 9
        Me.CmdCalcola.Text = "Calcola"
        Me.CmdCalcola.UseVisualStyleBackColor = False
        '
        'CmdAzzera
        '
        Me.CmdAzzera.BackColor = System.Drawing.SystemColors.Control
        Me.CmdAzzera.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdAzzera.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdAzzera.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAzzera.ForeColor = System.Drawing.Color.Black
        Me.CmdAzzera.Location = New System.Drawing.Point(400, 0)
        Me.CmdAzzera.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdAzzera.Name = "CmdAzzera"
        Me.CmdAzzera.Size = New System.Drawing.Size(70, 26)
        Me.CmdAzzera.TabIndex = 8
        Me.CmdAzzera.Text = "Azzera"
        Me.CmdAzzera.UseVisualStyleBackColor = False
        '
        'CmdAnnulla
        '
        Me.CmdAnnulla.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmdAnnulla.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdAnnulla.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAnnulla.ForeColor = System.Drawing.Color.Black
        Me.CmdAnnulla.Location = New System.Drawing.Point(330, 0)
        Me.CmdAnnulla.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdAnnulla.Name = "CmdAnnulla"
        Me.CmdAnnulla.Size = New System.Drawing.Size(70, 26)
        Me.CmdAnnulla.TabIndex = 5
        Me.CmdAnnulla.Text = "&Annulla"
        Me.CmdAnnulla.UseVisualStyleBackColor = False
        '
        'CmdStampa
        '
        Me.CmdStampa.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmdStampa.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdStampa.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdStampa.ForeColor = System.Drawing.Color.Black
        Me.CmdStampa.Location = New System.Drawing.Point(245, 0)
        Me.CmdStampa.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdStampa.Name = "CmdStampa"
        Me.CmdStampa.Size = New System.Drawing.Size(85, 26)
        Me.CmdStampa.TabIndex = 4
        Me.CmdStampa.Text = "stam&Pa"
        Me.CmdStampa.UseVisualStyleBackColor = False
        '
        'CmdElimina
        '
        Me.CmdElimina.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmdElimina.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdElimina.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdElimina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdElimina.ForeColor = System.Drawing.Color.Black
        Me.CmdElimina.Location = New System.Drawing.Point(160, 0)
        Me.CmdElimina.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdElimina.Name = "CmdElimina"
        Me.CmdElimina.Size = New System.Drawing.Size(85, 26)
        Me.CmdElimina.TabIndex = 3
        Me.CmdElimina.Text = "&Elimina"
        Me.CmdElimina.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(3, 38)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(735, 60)
        Me.Panel2.TabIndex = 3
        '
        'CmdSalva
        '
        Me.CmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSalva.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdSalva.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdSalva.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.ForeColor = System.Drawing.Color.Black
        Me.CmdSalva.Location = New System.Drawing.Point(75, 0)
        Me.CmdSalva.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(85, 26)
        Me.CmdSalva.TabIndex = 2
        Me.CmdSalva.Text = "&Salva"
        Me.CmdSalva.UseVisualStyleBackColor = False
        '
        'CmdNuovo
        '
        Me.CmdNuovo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmdNuovo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdNuovo.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdNuovo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNuovo.ForeColor = System.Drawing.Color.Black
        Me.CmdNuovo.Location = New System.Drawing.Point(0, 0)
        Me.CmdNuovo.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdNuovo.Name = "CmdNuovo"
        Me.CmdNuovo.Size = New System.Drawing.Size(75, 26)
        Me.CmdNuovo.TabIndex = 1
        Me.CmdNuovo.Text = "&Nuovo"
        Me.CmdNuovo.UseVisualStyleBackColor = False
        '
        'CmdChiudi
        '
        Me.CmdChiudi.BackColor = System.Drawing.SystemColors.Control
        Me.CmdChiudi.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdChiudi.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdChiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChiudi.ForeColor = System.Drawing.Color.Black
        Me.CmdChiudi.Location = New System.Drawing.Point(935, 0)
        Me.CmdChiudi.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdChiudi.Name = "CmdChiudi"
        Me.CmdChiudi.Size = New System.Drawing.Size(102, 26)
        Me.CmdChiudi.TabIndex = 0
        Me.CmdChiudi.Text = "&Chiudi"
        Me.CmdChiudi.UseVisualStyleBackColor = False
        '
        'EtiCodiceDipende
        '
        Me.EtiCodiceDipende.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiCodiceDipende.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiCodiceDipende.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiCodiceDipende.Location = New System.Drawing.Point(905, 10)
        Me.EtiCodiceDipende.Name = "EtiCodiceDipende"
        Me.EtiCodiceDipende.Size = New System.Drawing.Size(90, 22)
        Me.EtiCodiceDipende.TabIndex = 42
        Me.EtiCodiceDipende.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiAliquotaContribuzione
        '
        Me.EtiAliquotaContribuzione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAliquotaContribuzione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAliquotaContribuzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAliquotaContribuzione.Location = New System.Drawing.Point(318, 10)
        Me.EtiAliquotaContribuzione.Name = "EtiAliquotaContribuzione"
        Me.EtiAliquotaContribuzione.Size = New System.Drawing.Size(42, 22)
        Me.EtiAliquotaContribuzione.TabIndex = 36
        Me.EtiAliquotaContribuzione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CkUsa18Perc
        '
        Me.CkUsa18Perc.AutoSize = True
        Me.CkUsa18Perc.Location = New System.Drawing.Point(823, 19)
        Me.CkUsa18Perc.Name = "CkUsa18Perc"
        Me.CkUsa18Perc.Size = New System.Drawing.Size(15, 14)
        Me.CkUsa18Perc.TabIndex = 6
        Me.CkUsa18Perc.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(126, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Anno"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(233, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 16)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Aliq.Contrib."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(551, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Tipo Valuta"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtTipoValuta
        '
        Me.TxtTipoValuta.BackColor = System.Drawing.Color.Blue
        Me.TxtTipoValuta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTipoValuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTipoValuta.ForeColor = System.Drawing.Color.White
        Me.TxtTipoValuta.Location = New System.Drawing.Point(632, 46)
        Me.TxtTipoValuta.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTipoValuta.MaxLength = 1
        Me.TxtTipoValuta.Name = "TxtTipoValuta"
        Me.TxtTipoValuta.Size = New System.Drawing.Size(36, 22)
        Me.TxtTipoValuta.TabIndex = 5
        Me.TxtTipoValuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabCalcoloPensione
        '
        Me.TabCalcoloPensione.Controls.Add(Me.Tabelle)
        Me.TabCalcoloPensione.Controls.Add(Me.TabMOntanteContributivo)
        Me.TabCalcoloPensione.Controls.Add(Me.TabStipendioMedio)
        Me.TabCalcoloPensione.Controls.Add(Me.TabQuotaA)
        Me.TabCalcoloPensione.Controls.Add(Me.TabQuotaB)
        Me.TabCalcoloPensione.Controls.Add(Me.TabQuotaContributiva)
        Me.TabCalcoloPensione.Controls.Add(Me.TabTotale)
        Me.TabCalcoloPensione.Location = New System.Drawing.Point(28, 42)
        Me.TabCalcoloPensione.Name = "TabCalcoloPensione"
        Me.TabCalcoloPensione.SelectedIndex = 0
        Me.TabCalcoloPensione.Size = New System.Drawing.Size(1010, 506)
        Me.TabCalcoloPensione.TabIndex = 42
        '
        'Tabelle
        '
        Me.Tabelle.Controls.Add(Me.EtiDataPensioneM)
        Me.Tabelle.Controls.Add(Me.CkProva_Cumulo)
        Me.Tabelle.Controls.Add(Me.Label60)
        Me.Tabelle.Controls.Add(Me.EtiCodiceDipende)
        Me.Tabelle.Controls.Add(Me.EtiGiorniMisura)
        Me.Tabelle.Controls.Add(Me.EtiMesiMisura)
        Me.Tabelle.Controls.Add(Me.EtiAnniMisura)
        Me.Tabelle.Controls.Add(Me.MtxtSettimaneMisura)
        Me.Tabelle.Controls.Add(Me.Label51)
        Me.Tabelle.Controls.Add(Me.DbcTipoContribuzione)
        Me.Tabelle.Controls.Add(Me.Label18)
        Me.Tabelle.Controls.Add(Me.EtiGiorniDiritto)
        Me.Tabelle.Controls.Add(Me.EtiMesiDiritto)
        Me.Tabelle.Controls.Add(Me.EtiAnniDiritto)
        Me.Tabelle.Controls.Add(Me.MtxtSettimaneDiritto)
        Me.Tabelle.Controls.Add(Me.Label16)
        Me.Tabelle.Controls.Add(Me.GrdImporti)
        Me.Tabelle.Controls.Add(Me.Label4)
        Me.Tabelle.Controls.Add(Me.MtxtAnno)
        Me.Tabelle.Controls.Add(Me.TxtTipoValuta)
        Me.Tabelle.Controls.Add(Me.Label8)
        Me.Tabelle.Controls.Add(Me.Label2)
        Me.Tabelle.Controls.Add(Me.Label035)
        Me.Tabelle.Controls.Add(Me.Label1)
        Me.Tabelle.Controls.Add(Me.TxtImportoEmolumenti)
        Me.Tabelle.Controls.Add(Me.CkUsa18Perc)
        Me.Tabelle.Controls.Add(Me.EtiAliquotaContribuzione)
        Me.Tabelle.Location = New System.Drawing.Point(4, 22)
        Me.Tabelle.Name = "Tabelle"
        Me.Tabelle.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabelle.Size = New System.Drawing.Size(1002, 480)
        Me.Tabelle.TabIndex = 0
        Me.Tabelle.Text = "Emolumenti"
        Me.Tabelle.UseVisualStyleBackColor = True
        '
        'EtiDataPensioneM
        '
        Me.EtiDataPensioneM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataPensioneM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiDataPensioneM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneM.Location = New System.Drawing.Point(906, 40)
        Me.EtiDataPensioneM.Name = "EtiDataPensioneM"
        Me.EtiDataPensioneM.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneM.TabIndex = 55
        Me.EtiDataPensioneM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CkProva_Cumulo
        '
        Me.CkProva_Cumulo.AutoSize = True
        Me.CkProva_Cumulo.Location = New System.Drawing.Point(980, 444)
        Me.CkProva_Cumulo.Name = "CkProva_Cumulo"
        Me.CkProva_Cumulo.Size = New System.Drawing.Size(15, 14)
        Me.CkProva_Cumulo.TabIndex = 54
        Me.CkProva_Cumulo.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(898, 439)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(79, 22)
        Me.Label60.TabIndex = 53
        Me.Label60.Text = "Usa prova"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiGiorniMisura
        '
        Me.EtiGiorniMisura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiGiorniMisura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiGiorniMisura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniMisura.Location = New System.Drawing.Point(954, 228)
        Me.EtiGiorniMisura.Name = "EtiGiorniMisura"
        Me.EtiGiorniMisura.Size = New System.Drawing.Size(41, 22)
        Me.EtiGiorniMisura.TabIndex = 52
        Me.EtiGiorniMisura.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiMesiMisura
        '
        Me.EtiMesiMisura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiMisura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMesiMisura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiMisura.Location = New System.Drawing.Point(954, 201)
        Me.EtiMesiMisura.Name = "EtiMesiMisura"
        Me.EtiMesiMisura.Size = New System.Drawing.Size(41, 22)
        Me.EtiMesiMisura.TabIndex = 51
        Me.EtiMesiMisura.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiAnniMisura
        '
        Me.EtiAnniMisura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniMisura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnniMisura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniMisura.Location = New System.Drawing.Point(954, 176)
        Me.EtiAnniMisura.Name = "EtiAnniMisura"
        Me.EtiAnniMisura.Size = New System.Drawing.Size(41, 22)
        Me.EtiAnniMisura.TabIndex = 50
        Me.EtiAnniMisura.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MtxtSettimaneMisura
        '
        Me.MtxtSettimaneMisura.BackColor = System.Drawing.Color.Blue
        Me.MtxtSettimaneMisura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtSettimaneMisura.ForeColor = System.Drawing.Color.White
        Me.MtxtSettimaneMisura.Location = New System.Drawing.Point(484, 44)
        Me.MtxtSettimaneMisura.Mask = "00"
        Me.MtxtSettimaneMisura.Name = "MtxtSettimaneMisura"
        Me.MtxtSettimaneMisura.Size = New System.Drawing.Size(48, 22)
        Me.MtxtSettimaneMisura.TabIndex = 3
        Me.MtxtSettimaneMisura.Tag = "taggiorni"
        Me.MtxtSettimaneMisura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtSettimaneMisura.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.MtxtSettimaneMisura.ValidatingType = GetType(Integer)
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(367, 47)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(111, 16)
        Me.Label51.TabIndex = 49
        Me.Label51.Text = "Settimane Misura"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbcTipoContribuzione
        '
        Me.DbcTipoContribuzione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.DbcTipoContribuzione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.DbcTipoContribuzione.BackColor = System.Drawing.Color.Blue
        Me.DbcTipoContribuzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbcTipoContribuzione.ForeColor = System.Drawing.Color.White
        Me.DbcTipoContribuzione.FormattingEnabled = True
        Me.DbcTipoContribuzione.Location = New System.Drawing.Point(179, 43)
        Me.DbcTipoContribuzione.MaxDropDownItems = 9
        Me.DbcTipoContribuzione.Name = "DbcTipoContribuzione"
        Me.DbcTipoContribuzione.Size = New System.Drawing.Size(181, 23)
        Me.DbcTipoContribuzione.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(53, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 16)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "Tipo Contribuzione"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiGiorniDiritto
        '
        Me.EtiGiorniDiritto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiGiorniDiritto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiGiorniDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniDiritto.Location = New System.Drawing.Point(954, 132)
        Me.EtiGiorniDiritto.Name = "EtiGiorniDiritto"
        Me.EtiGiorniDiritto.Size = New System.Drawing.Size(41, 22)
        Me.EtiGiorniDiritto.TabIndex = 46
        Me.EtiGiorniDiritto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiMesiDiritto
        '
        Me.EtiMesiDiritto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiDiritto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMesiDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiDiritto.Location = New System.Drawing.Point(954, 105)
        Me.EtiMesiDiritto.Name = "EtiMesiDiritto"
        Me.EtiMesiDiritto.Size = New System.Drawing.Size(41, 22)
        Me.EtiMesiDiritto.TabIndex = 45
        Me.EtiMesiDiritto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiAnniDiritto
        '
        Me.EtiAnniDiritto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniDiritto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnniDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniDiritto.Location = New System.Drawing.Point(954, 80)
        Me.EtiAnniDiritto.Name = "EtiAnniDiritto"
        Me.EtiAnniDiritto.Size = New System.Drawing.Size(41, 22)
        Me.EtiAnniDiritto.TabIndex = 44
        Me.EtiAnniDiritto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MtxtSettimaneDiritto
        '
        Me.MtxtSettimaneDiritto.BackColor = System.Drawing.Color.Blue
        Me.MtxtSettimaneDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtSettimaneDiritto.ForeColor = System.Drawing.Color.White
        Me.MtxtSettimaneDiritto.Location = New System.Drawing.Point(484, 10)
        Me.MtxtSettimaneDiritto.Mask = "00"
        Me.MtxtSettimaneDiritto.Name = "MtxtSettimaneDiritto"
        Me.MtxtSettimaneDiritto.Size = New System.Drawing.Size(48, 22)
        Me.MtxtSettimaneDiritto.TabIndex = 2
        Me.MtxtSettimaneDiritto.Tag = "taggiorni"
        Me.MtxtSettimaneDiritto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtSettimaneDiritto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.MtxtSettimaneDiritto.ValidatingType = GetType(Integer)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(373, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 16)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Settimane Diritto"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabMOntanteContributivo
        '
        Me.TabMOntanteContributivo.Controls.Add(Me.GrdMontante)
        Me.TabMOntanteContributivo.Location = New System.Drawing.Point(4, 22)
        Me.TabMOntanteContributivo.Name = "TabMOntanteContributivo"
        Me.TabMOntanteContributivo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMOntanteContributivo.Size = New System.Drawing.Size(1002, 480)
        Me.TabMOntanteContributivo.TabIndex = 1
        Me.TabMOntanteContributivo.Text = "Montante Contributivo"
        Me.TabMOntanteContributivo.UseVisualStyleBackColor = True
        '
        'GrdMontante
        '
        Me.GrdMontante.AllowUserToAddRows = False
        Me.GrdMontante.AllowUserToDeleteRows = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrdMontante.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdMontante.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.GrdMontante.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdMontante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.Imp18, Me.ImpRetrAnnoCorrenteCon18, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn20})
        Me.GrdMontante.Location = New System.Drawing.Point(66, 20)
        Me.GrdMontante.Name = "GrdMontante"
        Me.GrdMontante.ReadOnly = True
        Me.GrdMontante.RowHeadersVisible = False
        Me.GrdMontante.Size = New System.Drawing.Size(801, 454)
        Me.GrdMontante.TabIndex = 7
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "anno"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn5.HeaderText = "Anno"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "MontanteAnniPrecedenti"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn7.HeaderText = "Montante Anni Precedenti"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 95
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "PIL"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "N6"
        DataGridViewCellStyle36.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn8.HeaderText = "PIL"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 65
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "MontanteContrRivalutato"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn17.HeaderText = "Montante Contributivo Rivalutato"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 95
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "ImpRetrAnnoCorrente"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn18.HeaderText = "Retribuzione Anno"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 95
        '
        'Imp18
        '
        Me.Imp18.DataPropertyName = "ImpPerc18"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.NullValue = Nothing
        DataGridViewCellStyle39.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Imp18.DefaultCellStyle = DataGridViewCellStyle39
        Me.Imp18.HeaderText = "Imp 18%"
        Me.Imp18.Name = "Imp18"
        Me.Imp18.ReadOnly = True
        Me.Imp18.Width = 70
        '
        'ImpRetrAnnoCorrenteCon18
        '
        Me.ImpRetrAnnoCorrenteCon18.DataPropertyName = "ImpRetrAnnoCorrenteCon18"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = Nothing
        DataGridViewCellStyle40.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ImpRetrAnnoCorrenteCon18.DefaultCellStyle = DataGridViewCellStyle40
        Me.ImpRetrAnnoCorrenteCon18.HeaderText = "Stipendio Maggiorato del 18%"
        Me.ImpRetrAnnoCorrenteCon18.Name = "ImpRetrAnnoCorrenteCon18"
        Me.ImpRetrAnnoCorrenteCon18.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "MontanteContrAnnoCorrente"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn21.HeaderText = "Montante Contributivo Anno Corrente"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "MontanteCompRivalutato"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.NullValue = Nothing
        DataGridViewCellStyle42.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn22.HeaderText = "Montante Complessivo  Rivalutato"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn20.HeaderText = "Aliquota Contribuz."
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 70
        '
        'TabStipendioMedio
        '
        Me.TabStipendioMedio.Controls.Add(Me.GrdStipendioMedio)
        Me.TabStipendioMedio.Location = New System.Drawing.Point(4, 22)
        Me.TabStipendioMedio.Name = "TabStipendioMedio"
        Me.TabStipendioMedio.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStipendioMedio.Size = New System.Drawing.Size(1002, 480)
        Me.TabStipendioMedio.TabIndex = 6
        Me.TabStipendioMedio.Text = "Importo Medio"
        Me.TabStipendioMedio.UseVisualStyleBackColor = True
        '
        'GrdStipendioMedio
        '
        Me.GrdStipendioMedio.AllowUserToAddRows = False
        Me.GrdStipendioMedio.AllowUserToDeleteRows = False
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrdStipendioMedio.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle44
        Me.GrdStipendioMedio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdStipendioMedio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Anno, Me.StipendioAnno, Me.ImpPerc18, Me.TotaleAnno, Me.PuntoPerAnno, Me.CoefRivalutazione, Me.StipendioRivalutato, Me.NumeroSettimane, Me.StipendioTecnico, Me.Totale, Me.IndiceIstatAnno, Me.TotaleCon18})
        Me.GrdStipendioMedio.Location = New System.Drawing.Point(129, 28)
        Me.GrdStipendioMedio.Name = "GrdStipendioMedio"
        Me.GrdStipendioMedio.ReadOnly = True
        Me.GrdStipendioMedio.RowHeadersVisible = False
        Me.GrdStipendioMedio.Size = New System.Drawing.Size(702, 412)
        Me.GrdStipendioMedio.TabIndex = 56
        '
        'Anno
        '
        Me.Anno.DataPropertyName = "anno"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Anno.DefaultCellStyle = DataGridViewCellStyle45
        Me.Anno.HeaderText = "Anno"
        Me.Anno.Name = "Anno"
        Me.Anno.ReadOnly = True
        Me.Anno.Width = 50
        '
        'StipendioAnno
        '
        Me.StipendioAnno.DataPropertyName = "ImpRetrAnnoCorrente"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "n2"
        DataGridViewCellStyle46.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.StipendioAnno.DefaultCellStyle = DataGridViewCellStyle46
        Me.StipendioAnno.HeaderText = "Importo Stipendio "
        Me.StipendioAnno.Name = "StipendioAnno"
        Me.StipendioAnno.ReadOnly = True
        Me.StipendioAnno.Width = 85
        '
        'ImpPerc18
        '
        Me.ImpPerc18.DataPropertyName = "ImpPerc18"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = Nothing
        DataGridViewCellStyle47.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ImpPerc18.DefaultCellStyle = DataGridViewCellStyle47
        Me.ImpPerc18.HeaderText = "Imp 18%"
        Me.ImpPerc18.Name = "ImpPerc18"
        Me.ImpPerc18.ReadOnly = True
        Me.ImpPerc18.Width = 70
        '
        'TotaleAnno
        '
        Me.TotaleAnno.DataPropertyName = "ImpRetrAnnoCorrenteCon18"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle48.Format = "N2"
        DataGridViewCellStyle48.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.TotaleAnno.DefaultCellStyle = DataGridViewCellStyle48
        Me.TotaleAnno.HeaderText = "Totale Anno"
        Me.TotaleAnno.Name = "TotaleAnno"
        Me.TotaleAnno.ReadOnly = True
        Me.TotaleAnno.Width = 90
        '
        'PuntoPerAnno
        '
        Me.PuntoPerAnno.DataPropertyName = "PuntoPeranni"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.Format = "N4"
        DataGridViewCellStyle49.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.PuntoPerAnno.DefaultCellStyle = DataGridViewCellStyle49
        Me.PuntoPerAnno.HeaderText = "Punto Per Anno"
        Me.PuntoPerAnno.Name = "PuntoPerAnno"
        Me.PuntoPerAnno.ReadOnly = True
        Me.PuntoPerAnno.Width = 65
        '
        'CoefRivalutazione
        '
        Me.CoefRivalutazione.DataPropertyName = "CoefRivalutazione"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.Format = "N4"
        DataGridViewCellStyle50.NullValue = Nothing
        Me.CoefRivalutazione.DefaultCellStyle = DataGridViewCellStyle50
        Me.CoefRivalutazione.FillWeight = 80.0!
        Me.CoefRivalutazione.HeaderText = "Coeffic. Rivalutazione"
        Me.CoefRivalutazione.Name = "CoefRivalutazione"
        Me.CoefRivalutazione.ReadOnly = True
        Me.CoefRivalutazione.Width = 80
        '
        'StipendioRivalutato
        '
        Me.StipendioRivalutato.DataPropertyName = "StipendioRivalutato"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle51.Format = "N2"
        DataGridViewCellStyle51.NullValue = Nothing
        DataGridViewCellStyle51.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.StipendioRivalutato.DefaultCellStyle = DataGridViewCellStyle51
        Me.StipendioRivalutato.HeaderText = "Stipendio Rivalutato"
        Me.StipendioRivalutato.Name = "StipendioRivalutato"
        Me.StipendioRivalutato.ReadOnly = True
        Me.StipendioRivalutato.Width = 90
        '
        'NumeroSettimane
        '
        Me.NumeroSettimane.DataPropertyName = "NumeroSettimane"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.NumeroSettimane.DefaultCellStyle = DataGridViewCellStyle1
        Me.NumeroSettimane.HeaderText = "Numero Settimane"
        Me.NumeroSettimane.Name = "NumeroSettimane"
        Me.NumeroSettimane.ReadOnly = True
        Me.NumeroSettimane.Width = 50
        '
        'StipendioTecnico
        '
        Me.StipendioTecnico.DataPropertyName = "StipendioRivalutatoComplessivo"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.StipendioTecnico.DefaultCellStyle = DataGridViewCellStyle2
        Me.StipendioTecnico.HeaderText = "Stipendio Complessivo"
        Me.StipendioTecnico.Name = "StipendioTecnico"
        Me.StipendioTecnico.ReadOnly = True
        '
        'Totale
        '
        Me.Totale.DataPropertyName = "IndiceIstatIniziale"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Totale.DefaultCellStyle = DataGridViewCellStyle3
        Me.Totale.HeaderText = "Indice Istat Iniziale"
        Me.Totale.Name = "Totale"
        Me.Totale.ReadOnly = True
        Me.Totale.Visible = False
        Me.Totale.Width = 80
        '
        'IndiceIstatAnno
        '
        Me.IndiceIstatAnno.DataPropertyName = "IndiceIstatAnno"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.IndiceIstatAnno.DefaultCellStyle = DataGridViewCellStyle4
        Me.IndiceIstatAnno.HeaderText = "Indice Istat  Anno"
        Me.IndiceIstatAnno.Name = "IndiceIstatAnno"
        Me.IndiceIstatAnno.ReadOnly = True
        Me.IndiceIstatAnno.Visible = False
        Me.IndiceIstatAnno.Width = 80
        '
        'TotaleCon18
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.TotaleCon18.DefaultCellStyle = DataGridViewCellStyle5
        Me.TotaleCon18.HeaderText = "Stipendio Maggiorato 18%"
        Me.TotaleCon18.Name = "TotaleCon18"
        Me.TotaleCon18.ReadOnly = True
        Me.TotaleCon18.Visible = False
        Me.TotaleCon18.Width = 90
        '
        'TabQuotaA
        '
        Me.TabQuotaA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabQuotaA.Controls.Add(Me.Label13)
        Me.TabQuotaA.Controls.Add(Me.Label26)
        Me.TabQuotaA.Controls.Add(Me.Label22)
        Me.TabQuotaA.Controls.Add(Me.Label20)
        Me.TabQuotaA.Controls.Add(Me.EtiImpMensileQuotaA)
        Me.TabQuotaA.Controls.Add(Me.EtiPercIstat)
        Me.TabQuotaA.Controls.Add(Me.EtiPercIstatAnnoPens)
        Me.TabQuotaA.Controls.Add(Me.Label42)
        Me.TabQuotaA.Controls.Add(Me.EtiImpAnnuoQuotaA)
        Me.TabQuotaA.Controls.Add(Me.Label40)
        Me.TabQuotaA.Controls.Add(Me.EtiPercIstatAnnoStip)
        Me.TabQuotaA.Controls.Add(Me.Label17)
        Me.TabQuotaA.Controls.Add(Me.Label38)
        Me.TabQuotaA.Controls.Add(Me.EtiImpAnnuoUltimoStipendio)
        Me.TabQuotaA.Controls.Add(Me.EtiAnniMisura92)
        Me.TabQuotaA.Controls.Add(Me.Label37)
        Me.TabQuotaA.Controls.Add(Me.Label34)
        Me.TabQuotaA.Controls.Add(Me.EtiSettimaneUltimoStipendio)
        Me.TabQuotaA.Controls.Add(Me.Label23)
        Me.TabQuotaA.Controls.Add(Me.Label32)
        Me.TabQuotaA.Controls.Add(Me.EtiGiorniMisura92)
        Me.TabQuotaA.Controls.Add(Me.Label31)
        Me.TabQuotaA.Controls.Add(Me.EtiImpUltimoStipendioRivalutato)
        Me.TabQuotaA.Controls.Add(Me.Label19)
        Me.TabQuotaA.Controls.Add(Me.EtiImpUltimoStipendio)
        Me.TabQuotaA.Controls.Add(Me.Label21)
        Me.TabQuotaA.Controls.Add(Me.EtiPercRet_Quota_A)
        Me.TabQuotaA.Controls.Add(Me.Label25)
        Me.TabQuotaA.Controls.Add(Me.EtiDataPensioneA)
        Me.TabQuotaA.Controls.Add(Me.Label27)
        Me.TabQuotaA.Controls.Add(Me.EtiAnnoUltimoStipendio)
        Me.TabQuotaA.Controls.Add(Me.Label29)
        Me.TabQuotaA.Controls.Add(Me.EtiMesiMisura92)
        Me.TabQuotaA.Location = New System.Drawing.Point(4, 22)
        Me.TabQuotaA.Name = "TabQuotaA"
        Me.TabQuotaA.Padding = New System.Windows.Forms.Padding(3)
        Me.TabQuotaA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabQuotaA.Size = New System.Drawing.Size(1002, 480)
        Me.TabQuotaA.TabIndex = 3
        Me.TabQuotaA.Text = "Quota A - Pensione"
        Me.TabQuotaA.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Red
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Yellow
        Me.Label13.Location = New System.Drawing.Point(3, 453)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(994, 22)
        Me.Label13.TabIndex = 90
        Me.Label13.Text = "ATTENZIONE:  Importi solo indicativi"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(867, 307)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(116, 18)
        Me.Label26.TabIndex = 89
        Me.Label26.Text = "Anno Base:   1960"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(378, 407)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 16)
        Me.Label22.TabIndex = 88
        Me.Label22.Text = "Importo Mensile"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(72, 410)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, 16)
        Me.Label20.TabIndex = 87
        Me.Label20.Text = "Importo Annuo"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpMensileQuotaA
        '
        Me.EtiImpMensileQuotaA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpMensileQuotaA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpMensileQuotaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpMensileQuotaA.Location = New System.Drawing.Point(482, 404)
        Me.EtiImpMensileQuotaA.Name = "EtiImpMensileQuotaA"
        Me.EtiImpMensileQuotaA.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpMensileQuotaA.TabIndex = 86
        Me.EtiImpMensileQuotaA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiPercIstat
        '
        Me.EtiPercIstat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercIstat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiPercIstat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiPercIstat.Location = New System.Drawing.Point(692, 303)
        Me.EtiPercIstat.Name = "EtiPercIstat"
        Me.EtiPercIstat.Size = New System.Drawing.Size(77, 22)
        Me.EtiPercIstat.TabIndex = 85
        Me.EtiPercIstat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiPercIstatAnnoPens
        '
        Me.EtiPercIstatAnnoPens.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercIstatAnnoPens.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiPercIstatAnnoPens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiPercIstatAnnoPens.Location = New System.Drawing.Point(588, 303)
        Me.EtiPercIstatAnnoPens.Name = "EtiPercIstatAnnoPens"
        Me.EtiPercIstatAnnoPens.Size = New System.Drawing.Size(77, 22)
        Me.EtiPercIstatAnnoPens.TabIndex = 84
        Me.EtiPercIstatAnnoPens.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(31, 383)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(115, 16)
        Me.Label42.TabIndex = 83
        Me.Label42.Text = "Quota A pensione"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpAnnuoQuotaA
        '
        Me.EtiImpAnnuoQuotaA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpAnnuoQuotaA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpAnnuoQuotaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpAnnuoQuotaA.Location = New System.Drawing.Point(200, 404)
        Me.EtiImpAnnuoQuotaA.Name = "EtiImpAnnuoQuotaA"
        Me.EtiImpAnnuoQuotaA.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpAnnuoQuotaA.TabIndex = 82
        Me.EtiImpAnnuoQuotaA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(342, 306)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(116, 16)
        Me.Label40.TabIndex = 81
        Me.Label40.Text = "percentuali ISTAT"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiPercIstatAnnoStip
        '
        Me.EtiPercIstatAnnoStip.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercIstatAnnoStip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiPercIstatAnnoStip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiPercIstatAnnoStip.Location = New System.Drawing.Point(482, 303)
        Me.EtiPercIstatAnnoStip.Name = "EtiPercIstatAnnoStip"
        Me.EtiPercIstatAnnoStip.Size = New System.Drawing.Size(77, 22)
        Me.EtiPercIstatAnnoStip.TabIndex = 80
        Me.EtiPercIstatAnnoStip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(71, 347)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 16)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = "Importo Rivalutato"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(99, 306)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(94, 16)
        Me.Label38.TabIndex = 78
        Me.Label38.Text = "Importo Annuo"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpAnnuoUltimoStipendio
        '
        Me.EtiImpAnnuoUltimoStipendio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpAnnuoUltimoStipendio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpAnnuoUltimoStipendio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpAnnuoUltimoStipendio.Location = New System.Drawing.Point(201, 303)
        Me.EtiImpAnnuoUltimoStipendio.Name = "EtiImpAnnuoUltimoStipendio"
        Me.EtiImpAnnuoUltimoStipendio.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpAnnuoUltimoStipendio.TabIndex = 77
        Me.EtiImpAnnuoUltimoStipendio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiAnniMisura92
        '
        Me.EtiAnniMisura92.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniMisura92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnniMisura92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniMisura92.Location = New System.Drawing.Point(200, 112)
        Me.EtiAnniMisura92.Name = "EtiAnniMisura92"
        Me.EtiAnniMisura92.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnniMisura92.TabIndex = 76
        Me.EtiAnniMisura92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(159, 118)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(34, 16)
        Me.Label37.TabIndex = 75
        Me.Label37.Text = "Anni"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(271, 246)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(68, 16)
        Me.Label34.TabIndex = 74
        Me.Label34.Text = "Settimane"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiSettimaneUltimoStipendio
        '
        Me.EtiSettimaneUltimoStipendio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiSettimaneUltimoStipendio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiSettimaneUltimoStipendio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiSettimaneUltimoStipendio.Location = New System.Drawing.Point(345, 243)
        Me.EtiSettimaneUltimoStipendio.Name = "EtiSettimaneUltimoStipendio"
        Me.EtiSettimaneUltimoStipendio.Size = New System.Drawing.Size(40, 22)
        Me.EtiSettimaneUltimoStipendio.TabIndex = 73
        Me.EtiSettimaneUltimoStipendio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(439, 246)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(114, 16)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "Importo Percepito"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(378, 118)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 16)
        Me.Label32.TabIndex = 71
        Me.Label32.Text = "Giorni"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiGiorniMisura92
        '
        Me.EtiGiorniMisura92.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiGiorniMisura92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiGiorniMisura92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniMisura92.Location = New System.Drawing.Point(426, 112)
        Me.EtiGiorniMisura92.Name = "EtiGiorniMisura92"
        Me.EtiGiorniMisura92.Size = New System.Drawing.Size(40, 22)
        Me.EtiGiorniMisura92.TabIndex = 70
        Me.EtiGiorniMisura92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(10, 89)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(172, 16)
        Me.Label31.TabIndex = 69
        Me.Label31.Text = "Dati Utili Pensione fine 1992"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpUltimoStipendioRivalutato
        '
        Me.EtiImpUltimoStipendioRivalutato.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpUltimoStipendioRivalutato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpUltimoStipendioRivalutato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpUltimoStipendioRivalutato.Location = New System.Drawing.Point(200, 341)
        Me.EtiImpUltimoStipendioRivalutato.Name = "EtiImpUltimoStipendioRivalutato"
        Me.EtiImpUltimoStipendioRivalutato.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpUltimoStipendioRivalutato.TabIndex = 67
        Me.EtiImpUltimoStipendioRivalutato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(41, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 16)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "Ultimo Stipendio "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpUltimoStipendio
        '
        Me.EtiImpUltimoStipendio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpUltimoStipendio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpUltimoStipendio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpUltimoStipendio.Location = New System.Drawing.Point(559, 243)
        Me.EtiImpUltimoStipendio.Name = "EtiImpUltimoStipendio"
        Me.EtiImpUltimoStipendio.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpUltimoStipendio.TabIndex = 65
        Me.EtiImpUltimoStipendio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(31, 156)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 16)
        Me.Label21.TabIndex = 64
        Me.Label21.Text = "Coefficiente Retributivo 92"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiPercRet_Quota_A
        '
        Me.EtiPercRet_Quota_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercRet_Quota_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiPercRet_Quota_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiPercRet_Quota_A.Location = New System.Drawing.Point(200, 156)
        Me.EtiPercRet_Quota_A.Name = "EtiPercRet_Quota_A"
        Me.EtiPercRet_Quota_A.Size = New System.Drawing.Size(82, 22)
        Me.EtiPercRet_Quota_A.TabIndex = 63
        Me.EtiPercRet_Quota_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(90, 51)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 16)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "Data Pensione"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneA
        '
        Me.EtiDataPensioneA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataPensioneA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiDataPensioneA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneA.Location = New System.Drawing.Point(200, 51)
        Me.EtiDataPensioneA.Name = "EtiDataPensioneA"
        Me.EtiDataPensioneA.Size = New System.Drawing.Size(102, 22)
        Me.EtiDataPensioneA.TabIndex = 59
        Me.EtiDataPensioneA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(278, 118)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 16)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "Mesi"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiAnnoUltimoStipendio
        '
        Me.EtiAnnoUltimoStipendio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnnoUltimoStipendio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnnoUltimoStipendio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnnoUltimoStipendio.Location = New System.Drawing.Point(200, 243)
        Me.EtiAnnoUltimoStipendio.Name = "EtiAnnoUltimoStipendio"
        Me.EtiAnnoUltimoStipendio.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnnoUltimoStipendio.TabIndex = 57
        Me.EtiAnnoUltimoStipendio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(159, 249)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 16)
        Me.Label29.TabIndex = 56
        Me.Label29.Text = "Anno"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiMisura92
        '
        Me.EtiMesiMisura92.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiMisura92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMesiMisura92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiMisura92.Location = New System.Drawing.Point(320, 112)
        Me.EtiMesiMisura92.Name = "EtiMesiMisura92"
        Me.EtiMesiMisura92.Size = New System.Drawing.Size(40, 22)
        Me.EtiMesiMisura92.TabIndex = 55
        Me.EtiMesiMisura92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabQuotaB
        '
        Me.TabQuotaB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabQuotaB.Controls.Add(Me.EtiAnnoMaxB)
        Me.TabQuotaB.Controls.Add(Me.Label58)
        Me.TabQuotaB.Controls.Add(Me.EtiAnnoMinB)
        Me.TabQuotaB.Controls.Add(Me.Label55)
        Me.TabQuotaB.Controls.Add(Me.EtiAnniMisura95)
        Me.TabQuotaB.Controls.Add(Me.Label49)
        Me.TabQuotaB.Controls.Add(Me.Label50)
        Me.TabQuotaB.Controls.Add(Me.EtiGiorniMisura95)
        Me.TabQuotaB.Controls.Add(Me.Label52)
        Me.TabQuotaB.Controls.Add(Me.Label54)
        Me.TabQuotaB.Controls.Add(Me.EtiMesiMisura95)
        Me.TabQuotaB.Controls.Add(Me.Label46)
        Me.TabQuotaB.Controls.Add(Me.Label47)
        Me.TabQuotaB.Controls.Add(Me.EtiDataPensioneB)
        Me.TabQuotaB.Controls.Add(Me.Label43)
        Me.TabQuotaB.Controls.Add(Me.Label45)
        Me.TabQuotaB.Controls.Add(Me.Label39)
        Me.TabQuotaB.Controls.Add(Me.Label41)
        Me.TabQuotaB.Controls.Add(Me.EtiImpMensilePensione_QuotaB)
        Me.TabQuotaB.Controls.Add(Me.Label44)
        Me.TabQuotaB.Controls.Add(Me.EtiImpAnnuoPensione_QuotaB)
        Me.TabQuotaB.Controls.Add(Me.EtiPercRet_Quota_B)
        Me.TabQuotaB.Controls.Add(Me.Label28)
        Me.TabQuotaB.Controls.Add(Me.Label30)
        Me.TabQuotaB.Controls.Add(Me.Label33)
        Me.TabQuotaB.Controls.Add(Me.EtiImportoMedioAnnuo_QuotaB)
        Me.TabQuotaB.Controls.Add(Me.EtiImportoMedioMensile_QuotaB)
        Me.TabQuotaB.Controls.Add(Me.EtiComplessivoTecnico)
        Me.TabQuotaB.Controls.Add(Me.EtiNumeroSettimaneQuotaB)
        Me.TabQuotaB.Controls.Add(Me.Label35)
        Me.TabQuotaB.Controls.Add(Me.Label14)
        Me.TabQuotaB.Location = New System.Drawing.Point(4, 22)
        Me.TabQuotaB.Name = "TabQuotaB"
        Me.TabQuotaB.Size = New System.Drawing.Size(1002, 480)
        Me.TabQuotaB.TabIndex = 4
        Me.TabQuotaB.Text = "Quota B Pensione"
        Me.TabQuotaB.UseVisualStyleBackColor = True
        '
        'EtiAnnoMaxB
        '
        Me.EtiAnnoMaxB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnnoMaxB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnnoMaxB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnnoMaxB.Location = New System.Drawing.Point(752, 229)
        Me.EtiAnnoMaxB.Name = "EtiAnnoMaxB"
        Me.EtiAnnoMaxB.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnnoMaxB.TabIndex = 110
        Me.EtiAnnoMaxB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(681, 232)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(63, 16)
        Me.Label58.TabIndex = 109
        Me.Label58.Text = "Anno Fin."
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiAnnoMinB
        '
        Me.EtiAnnoMinB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnnoMinB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnnoMinB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnnoMinB.Location = New System.Drawing.Point(622, 228)
        Me.EtiAnnoMinB.Name = "EtiAnnoMinB"
        Me.EtiAnnoMinB.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnnoMinB.TabIndex = 108
        Me.EtiAnnoMinB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(562, 232)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(55, 16)
        Me.Label55.TabIndex = 107
        Me.Label55.Text = "Anno In."
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiAnniMisura95
        '
        Me.EtiAnniMisura95.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniMisura95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnniMisura95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniMisura95.Location = New System.Drawing.Point(214, 101)
        Me.EtiAnniMisura95.Name = "EtiAnniMisura95"
        Me.EtiAnniMisura95.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnniMisura95.TabIndex = 106
        Me.EtiAnniMisura95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(167, 104)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(34, 16)
        Me.Label49.TabIndex = 105
        Me.Label49.Text = "Anni"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(392, 104)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(43, 16)
        Me.Label50.TabIndex = 104
        Me.Label50.Text = "Giorni"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiGiorniMisura95
        '
        Me.EtiGiorniMisura95.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiGiorniMisura95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiGiorniMisura95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniMisura95.Location = New System.Drawing.Point(440, 101)
        Me.EtiGiorniMisura95.Name = "EtiGiorniMisura95"
        Me.EtiGiorniMisura95.Size = New System.Drawing.Size(40, 22)
        Me.EtiGiorniMisura95.TabIndex = 103
        Me.EtiGiorniMisura95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(39, 142)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(162, 16)
        Me.Label52.TabIndex = 102
        Me.Label52.Text = "Coefficiente Retributivo 92"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(284, 104)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(37, 16)
        Me.Label54.TabIndex = 100
        Me.Label54.Text = "Mesi"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiMisura95
        '
        Me.EtiMesiMisura95.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiMisura95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMesiMisura95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiMisura95.Location = New System.Drawing.Point(326, 101)
        Me.EtiMesiMisura95.Name = "EtiMesiMisura95"
        Me.EtiMesiMisura95.Size = New System.Drawing.Size(40, 22)
        Me.EtiMesiMisura95.TabIndex = 99
        Me.EtiMesiMisura95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(29, 76)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(239, 16)
        Me.Label46.TabIndex = 98
        Me.Label46.Text = "Dati Utili Pensione periodo 1992 -  1995"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(104, 29)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(97, 16)
        Me.Label47.TabIndex = 97
        Me.Label47.Text = "Data Pensione"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneB
        '
        Me.EtiDataPensioneB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataPensioneB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiDataPensioneB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneB.Location = New System.Drawing.Point(214, 26)
        Me.EtiDataPensioneB.Name = "EtiDataPensioneB"
        Me.EtiDataPensioneB.Size = New System.Drawing.Size(102, 22)
        Me.EtiDataPensioneB.TabIndex = 96
        Me.EtiDataPensioneB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(388, 392)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(103, 16)
        Me.Label43.TabIndex = 95
        Me.Label43.Text = "Importo Mensile"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(107, 392)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 16)
        Me.Label45.TabIndex = 94
        Me.Label45.Text = "Importo Annuo"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(388, 307)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(103, 16)
        Me.Label39.TabIndex = 93
        Me.Label39.Text = "Importo Mensile"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(107, 307)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(94, 16)
        Me.Label41.TabIndex = 92
        Me.Label41.Text = "Importo Annuo"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpMensilePensione_QuotaB
        '
        Me.EtiImpMensilePensione_QuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpMensilePensione_QuotaB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpMensilePensione_QuotaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpMensilePensione_QuotaB.Location = New System.Drawing.Point(502, 385)
        Me.EtiImpMensilePensione_QuotaB.Name = "EtiImpMensilePensione_QuotaB"
        Me.EtiImpMensilePensione_QuotaB.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpMensilePensione_QuotaB.TabIndex = 91
        Me.EtiImpMensilePensione_QuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(86, 357)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(115, 16)
        Me.Label44.TabIndex = 90
        Me.Label44.Text = "Quota B pensione"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpAnnuoPensione_QuotaB
        '
        Me.EtiImpAnnuoPensione_QuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpAnnuoPensione_QuotaB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpAnnuoPensione_QuotaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpAnnuoPensione_QuotaB.Location = New System.Drawing.Point(214, 389)
        Me.EtiImpAnnuoPensione_QuotaB.Name = "EtiImpAnnuoPensione_QuotaB"
        Me.EtiImpAnnuoPensione_QuotaB.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpAnnuoPensione_QuotaB.TabIndex = 89
        Me.EtiImpAnnuoPensione_QuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiPercRet_Quota_B
        '
        Me.EtiPercRet_Quota_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercRet_Quota_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiPercRet_Quota_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiPercRet_Quota_B.Location = New System.Drawing.Point(214, 139)
        Me.EtiPercRet_Quota_B.Name = "EtiPercRet_Quota_B"
        Me.EtiPercRet_Quota_B.Size = New System.Drawing.Size(82, 22)
        Me.EtiPercRet_Quota_B.TabIndex = 65
        Me.EtiPercRet_Quota_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(48, 229)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(153, 21)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "Importo Complessivo"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(97, 271)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 21)
        Me.Label30.TabIndex = 62
        Me.Label30.Text = "Stipendio Medio"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(29, 192)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(183, 21)
        Me.Label33.TabIndex = 61
        Me.Label33.Text = "Calcolo Stipendio Medio"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImportoMedioAnnuo_QuotaB
        '
        Me.EtiImportoMedioAnnuo_QuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImportoMedioAnnuo_QuotaB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImportoMedioAnnuo_QuotaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImportoMedioAnnuo_QuotaB.Location = New System.Drawing.Point(214, 305)
        Me.EtiImportoMedioAnnuo_QuotaB.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.EtiImportoMedioAnnuo_QuotaB.Name = "EtiImportoMedioAnnuo_QuotaB"
        Me.EtiImportoMedioAnnuo_QuotaB.Size = New System.Drawing.Size(121, 21)
        Me.EtiImportoMedioAnnuo_QuotaB.TabIndex = 60
        Me.EtiImportoMedioAnnuo_QuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImportoMedioMensile_QuotaB
        '
        Me.EtiImportoMedioMensile_QuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImportoMedioMensile_QuotaB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImportoMedioMensile_QuotaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImportoMedioMensile_QuotaB.Location = New System.Drawing.Point(502, 305)
        Me.EtiImportoMedioMensile_QuotaB.Name = "EtiImportoMedioMensile_QuotaB"
        Me.EtiImportoMedioMensile_QuotaB.Size = New System.Drawing.Size(114, 21)
        Me.EtiImportoMedioMensile_QuotaB.TabIndex = 59
        Me.EtiImportoMedioMensile_QuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiComplessivoTecnico
        '
        Me.EtiComplessivoTecnico.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiComplessivoTecnico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiComplessivoTecnico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiComplessivoTecnico.Location = New System.Drawing.Point(214, 229)
        Me.EtiComplessivoTecnico.Margin = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.EtiComplessivoTecnico.Name = "EtiComplessivoTecnico"
        Me.EtiComplessivoTecnico.Size = New System.Drawing.Size(114, 21)
        Me.EtiComplessivoTecnico.TabIndex = 58
        Me.EtiComplessivoTecnico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiNumeroSettimaneQuotaB
        '
        Me.EtiNumeroSettimaneQuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiNumeroSettimaneQuotaB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiNumeroSettimaneQuotaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiNumeroSettimaneQuotaB.Location = New System.Drawing.Point(502, 229)
        Me.EtiNumeroSettimaneQuotaB.Name = "EtiNumeroSettimaneQuotaB"
        Me.EtiNumeroSettimaneQuotaB.Size = New System.Drawing.Size(38, 21)
        Me.EtiNumeroSettimaneQuotaB.TabIndex = 57
        Me.EtiNumeroSettimaneQuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(336, 229)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(155, 21)
        Me.Label35.TabIndex = 56
        Me.Label35.Text = "Totale Settimane Misura"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Red
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Location = New System.Drawing.Point(0, 456)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(1000, 22)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "ATTENZIONE:  Importi solo indicativi"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabQuotaContributiva
        '
        Me.TabQuotaContributiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabQuotaContributiva.Controls.Add(Me.Label12)
        Me.TabQuotaContributiva.Controls.Add(Me.Label24)
        Me.TabQuotaContributiva.Controls.Add(Me.Label10)
        Me.TabQuotaContributiva.Controls.Add(Me.EtiImpMensilePensione_QuotaC)
        Me.TabQuotaContributiva.Controls.Add(Me.Label11)
        Me.TabQuotaContributiva.Controls.Add(Me.EtiImpAnnuoPensione_QuotaC)
        Me.TabQuotaContributiva.Controls.Add(Me.Label9)
        Me.TabQuotaContributiva.Controls.Add(Me.EtCoeffcienteContributivo)
        Me.TabQuotaContributiva.Controls.Add(Me.Label7)
        Me.TabQuotaContributiva.Controls.Add(Me.EtiMOntanteContributivo)
        Me.TabQuotaContributiva.Controls.Add(Me.Label6)
        Me.TabQuotaContributiva.Controls.Add(Me.EtiDataPensione)
        Me.TabQuotaContributiva.Controls.Add(Me.Label5)
        Me.TabQuotaContributiva.Controls.Add(Me.EtiEtaMesiDataPensione)
        Me.TabQuotaContributiva.Controls.Add(Me.Label3)
        Me.TabQuotaContributiva.Controls.Add(Me.EtiAnniDataPensione)
        Me.TabQuotaContributiva.Location = New System.Drawing.Point(4, 22)
        Me.TabQuotaContributiva.Name = "TabQuotaContributiva"
        Me.TabQuotaContributiva.Padding = New System.Windows.Forms.Padding(3)
        Me.TabQuotaContributiva.Size = New System.Drawing.Size(1002, 480)
        Me.TabQuotaContributiva.TabIndex = 2
        Me.TabQuotaContributiva.Text = "Quota C  - Pensione"
        Me.TabQuotaContributiva.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Red
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Location = New System.Drawing.Point(3, 453)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(994, 22)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "ATTENZIONE:  Importi solo indicativi"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(55, 83)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 16)
        Me.Label24.TabIndex = 54
        Me.Label24.Text = "Età Data Pensione"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(120, 326)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 16)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Mensile"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpMensilePensione_QuotaC
        '
        Me.EtiImpMensilePensione_QuotaC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpMensilePensione_QuotaC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpMensilePensione_QuotaC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpMensilePensione_QuotaC.Location = New System.Drawing.Point(188, 326)
        Me.EtiImpMensilePensione_QuotaC.Name = "EtiImpMensilePensione_QuotaC"
        Me.EtiImpMensilePensione_QuotaC.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpMensilePensione_QuotaC.TabIndex = 51
        Me.EtiImpMensilePensione_QuotaC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(34, 281)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(141, 16)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Pensione Contributivo "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiImpAnnuoPensione_QuotaC
        '
        Me.EtiImpAnnuoPensione_QuotaC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpAnnuoPensione_QuotaC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiImpAnnuoPensione_QuotaC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiImpAnnuoPensione_QuotaC.Location = New System.Drawing.Point(188, 281)
        Me.EtiImpAnnuoPensione_QuotaC.Name = "EtiImpAnnuoPensione_QuotaC"
        Me.EtiImpAnnuoPensione_QuotaC.Size = New System.Drawing.Size(114, 22)
        Me.EtiImpAnnuoPensione_QuotaC.TabIndex = 49
        Me.EtiImpAnnuoPensione_QuotaC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 226)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 16)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Coefficiente Contributivo"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtCoeffcienteContributivo
        '
        Me.EtCoeffcienteContributivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtCoeffcienteContributivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtCoeffcienteContributivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtCoeffcienteContributivo.Location = New System.Drawing.Point(188, 226)
        Me.EtCoeffcienteContributivo.Name = "EtCoeffcienteContributivo"
        Me.EtCoeffcienteContributivo.Size = New System.Drawing.Size(82, 22)
        Me.EtCoeffcienteContributivo.TabIndex = 47
        Me.EtCoeffcienteContributivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(39, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Montante Contributivo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMOntanteContributivo
        '
        Me.EtiMOntanteContributivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMOntanteContributivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMOntanteContributivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMOntanteContributivo.Location = New System.Drawing.Point(188, 177)
        Me.EtiMOntanteContributivo.Name = "EtiMOntanteContributivo"
        Me.EtiMOntanteContributivo.Size = New System.Drawing.Size(114, 22)
        Me.EtiMOntanteContributivo.TabIndex = 45
        Me.EtiMOntanteContributivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(78, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 16)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Data Pensione"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensione
        '
        Me.EtiDataPensione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataPensione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiDataPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensione.Location = New System.Drawing.Point(188, 39)
        Me.EtiDataPensione.Name = "EtiDataPensione"
        Me.EtiDataPensione.Size = New System.Drawing.Size(102, 22)
        Me.EtiDataPensione.TabIndex = 43
        Me.EtiDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(262, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Mesi "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiEtaMesiDataPensione
        '
        Me.EtiEtaMesiDataPensione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiEtaMesiDataPensione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiEtaMesiDataPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiEtaMesiDataPensione.Location = New System.Drawing.Point(308, 113)
        Me.EtiEtaMesiDataPensione.Name = "EtiEtaMesiDataPensione"
        Me.EtiEtaMesiDataPensione.Size = New System.Drawing.Size(40, 22)
        Me.EtiEtaMesiDataPensione.TabIndex = 41
        Me.EtiEtaMesiDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(138, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Anni "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiAnniDataPensione
        '
        Me.EtiAnniDataPensione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniDataPensione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnniDataPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniDataPensione.Location = New System.Drawing.Point(188, 113)
        Me.EtiAnniDataPensione.Name = "EtiAnniDataPensione"
        Me.EtiAnniDataPensione.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnniDataPensione.TabIndex = 39
        Me.EtiAnniDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabTotale
        '
        Me.TabTotale.Controls.Add(Me.CmdInserisciInDatiUtili)
        Me.TabTotale.Controls.Add(Me.EtiAnniTotUtili)
        Me.TabTotale.Controls.Add(Me.Label63)
        Me.TabTotale.Controls.Add(Me.Label65)
        Me.TabTotale.Controls.Add(Me.EtiGiorniTotUtili)
        Me.TabTotale.Controls.Add(Me.Label67)
        Me.TabTotale.Controls.Add(Me.EtiMesiTotUtili)
        Me.TabTotale.Controls.Add(Me.Label69)
        Me.TabTotale.Controls.Add(Me.EtiSettimaneTotUtili)
        Me.TabTotale.Controls.Add(Me.Label59)
        Me.TabTotale.Controls.Add(Me.EtiAnniTotDiritto)
        Me.TabTotale.Controls.Add(Me.Label61)
        Me.TabTotale.Controls.Add(Me.Label62)
        Me.TabTotale.Controls.Add(Me.EtiGiorniTotDiritto)
        Me.TabTotale.Controls.Add(Me.Label64)
        Me.TabTotale.Controls.Add(Me.EtiMesiTotDiritto)
        Me.TabTotale.Controls.Add(Me.Label57)
        Me.TabTotale.Controls.Add(Me.EtiSettimaneTotDiritto)
        Me.TabTotale.Controls.Add(Me.Label15)
        Me.TabTotale.Controls.Add(Me.Label56)
        Me.TabTotale.Controls.Add(Me.EtiMensTot)
        Me.TabTotale.Controls.Add(Me.Label53)
        Me.TabTotale.Controls.Add(Me.EtiMensQuotaC)
        Me.TabTotale.Controls.Add(Me.Label48)
        Me.TabTotale.Controls.Add(Me.EtiMensQuotaB)
        Me.TabTotale.Controls.Add(Me.Label36)
        Me.TabTotale.Controls.Add(Me.EtiMensQuotaA)
        Me.TabTotale.Location = New System.Drawing.Point(4, 22)
        Me.TabTotale.Name = "TabTotale"
        Me.TabTotale.Size = New System.Drawing.Size(1002, 480)
        Me.TabTotale.TabIndex = 5
        Me.TabTotale.Text = "Totale"
        Me.TabTotale.UseVisualStyleBackColor = True
        '
        'CmdInserisciInDatiUtili
        '
        Me.CmdInserisciInDatiUtili.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmdInserisciInDatiUtili.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CmdInserisciInDatiUtili.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInserisciInDatiUtili.ForeColor = System.Drawing.Color.Black
        Me.CmdInserisciInDatiUtili.Location = New System.Drawing.Point(31, 350)
        Me.CmdInserisciInDatiUtili.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdInserisciInDatiUtili.Name = "CmdInserisciInDatiUtili"
        Me.CmdInserisciInDatiUtili.Size = New System.Drawing.Size(148, 26)
        Me.CmdInserisciInDatiUtili.TabIndex = 122
        Me.CmdInserisciInDatiUtili.Text = "Inserisci in Dati Utili"
        Me.CmdInserisciInDatiUtili.UseVisualStyleBackColor = False
        '
        'EtiAnniTotUtili
        '
        Me.EtiAnniTotUtili.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniTotUtili.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnniTotUtili.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniTotUtili.Location = New System.Drawing.Point(139, 249)
        Me.EtiAnniTotUtili.Name = "EtiAnniTotUtili"
        Me.EtiAnniTotUtili.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnniTotUtili.TabIndex = 121
        Me.EtiAnniTotUtili.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(95, 252)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(34, 16)
        Me.Label63.TabIndex = 120
        Me.Label63.Text = "Anni"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(86, 318)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(43, 16)
        Me.Label65.TabIndex = 119
        Me.Label65.Text = "Giorni"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiGiorniTotUtili
        '
        Me.EtiGiorniTotUtili.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiGiorniTotUtili.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiGiorniTotUtili.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniTotUtili.Location = New System.Drawing.Point(139, 312)
        Me.EtiGiorniTotUtili.Name = "EtiGiorniTotUtili"
        Me.EtiGiorniTotUtili.Size = New System.Drawing.Size(40, 22)
        Me.EtiGiorniTotUtili.TabIndex = 118
        Me.EtiGiorniTotUtili.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(92, 287)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(37, 16)
        Me.Label67.TabIndex = 117
        Me.Label67.Text = "Mesi"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiTotUtili
        '
        Me.EtiMesiTotUtili.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiTotUtili.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMesiTotUtili.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiTotUtili.Location = New System.Drawing.Point(139, 281)
        Me.EtiMesiTotUtili.Name = "EtiMesiTotUtili"
        Me.EtiMesiTotUtili.Size = New System.Drawing.Size(40, 22)
        Me.EtiMesiTotUtili.TabIndex = 116
        Me.EtiMesiTotUtili.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(28, 202)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(93, 32)
        Me.Label69.TabIndex = 115
        Me.Label69.Text = "Totale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Settimane Utili"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiSettimaneTotUtili
        '
        Me.EtiSettimaneTotUtili.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiSettimaneTotUtili.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiSettimaneTotUtili.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiSettimaneTotUtili.Location = New System.Drawing.Point(139, 212)
        Me.EtiSettimaneTotUtili.Name = "EtiSettimaneTotUtili"
        Me.EtiSettimaneTotUtili.Size = New System.Drawing.Size(40, 22)
        Me.EtiSettimaneTotUtili.TabIndex = 114
        Me.EtiSettimaneTotUtili.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(447, 58)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(211, 16)
        Me.Label59.TabIndex = 113
        Me.Label59.Text = "Importo Mensile Pensione - Lordo "
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiAnniTotDiritto
        '
        Me.EtiAnniTotDiritto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniTotDiritto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiAnniTotDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiAnniTotDiritto.Location = New System.Drawing.Point(139, 73)
        Me.EtiAnniTotDiritto.Name = "EtiAnniTotDiritto"
        Me.EtiAnniTotDiritto.Size = New System.Drawing.Size(40, 22)
        Me.EtiAnniTotDiritto.TabIndex = 112
        Me.EtiAnniTotDiritto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(95, 76)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(34, 16)
        Me.Label61.TabIndex = 111
        Me.Label61.Text = "Anni"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(86, 142)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(43, 16)
        Me.Label62.TabIndex = 110
        Me.Label62.Text = "Giorni"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiGiorniTotDiritto
        '
        Me.EtiGiorniTotDiritto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiGiorniTotDiritto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiGiorniTotDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiGiorniTotDiritto.Location = New System.Drawing.Point(139, 136)
        Me.EtiGiorniTotDiritto.Name = "EtiGiorniTotDiritto"
        Me.EtiGiorniTotDiritto.Size = New System.Drawing.Size(40, 22)
        Me.EtiGiorniTotDiritto.TabIndex = 109
        Me.EtiGiorniTotDiritto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(92, 111)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(37, 16)
        Me.Label64.TabIndex = 108
        Me.Label64.Text = "Mesi"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMesiTotDiritto
        '
        Me.EtiMesiTotDiritto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiTotDiritto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMesiTotDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMesiTotDiritto.Location = New System.Drawing.Point(139, 105)
        Me.EtiMesiTotDiritto.Name = "EtiMesiTotDiritto"
        Me.EtiMesiTotDiritto.Size = New System.Drawing.Size(40, 22)
        Me.EtiMesiTotDiritto.TabIndex = 107
        Me.EtiMesiTotDiritto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(28, 26)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(105, 32)
        Me.Label57.TabIndex = 106
        Me.Label57.Text = "Totale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Settimane Diritto"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiSettimaneTotDiritto
        '
        Me.EtiSettimaneTotDiritto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiSettimaneTotDiritto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiSettimaneTotDiritto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiSettimaneTotDiritto.Location = New System.Drawing.Point(139, 36)
        Me.EtiSettimaneTotDiritto.Name = "EtiSettimaneTotDiritto"
        Me.EtiSettimaneTotDiritto.Size = New System.Drawing.Size(40, 22)
        Me.EtiSettimaneTotDiritto.TabIndex = 105
        Me.EtiSettimaneTotDiritto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Red
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Yellow
        Me.Label15.Location = New System.Drawing.Point(0, 458)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1002, 22)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "ATTENZIONE:  Importi solo indicativi"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(544, 228)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(47, 16)
        Me.Label56.TabIndex = 103
        Me.Label56.Text = "Totale"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMensTot
        '
        Me.EtiMensTot.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMensTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMensTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMensTot.Location = New System.Drawing.Point(607, 225)
        Me.EtiMensTot.Name = "EtiMensTot"
        Me.EtiMensTot.Size = New System.Drawing.Size(114, 22)
        Me.EtiMensTot.TabIndex = 102
        Me.EtiMensTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(535, 164)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(56, 16)
        Me.Label53.TabIndex = 101
        Me.Label53.Text = "Quota C"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMensQuotaC
        '
        Me.EtiMensQuotaC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMensQuotaC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMensQuotaC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMensQuotaC.Location = New System.Drawing.Point(607, 161)
        Me.EtiMensQuotaC.Name = "EtiMensQuotaC"
        Me.EtiMensQuotaC.Size = New System.Drawing.Size(114, 22)
        Me.EtiMensQuotaC.TabIndex = 100
        Me.EtiMensQuotaC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(535, 128)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(56, 16)
        Me.Label48.TabIndex = 99
        Me.Label48.Text = "Quota B"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMensQuotaB
        '
        Me.EtiMensQuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMensQuotaB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMensQuotaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMensQuotaB.Location = New System.Drawing.Point(607, 125)
        Me.EtiMensQuotaB.Name = "EtiMensQuotaB"
        Me.EtiMensQuotaB.Size = New System.Drawing.Size(114, 22)
        Me.EtiMensQuotaB.TabIndex = 98
        Me.EtiMensQuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(532, 90)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 16)
        Me.Label36.TabIndex = 97
        Me.Label36.Text = " Quota A"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiMensQuotaA
        '
        Me.EtiMensQuotaA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMensQuotaA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiMensQuotaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiMensQuotaA.Location = New System.Drawing.Point(607, 87)
        Me.EtiMensQuotaA.Name = "EtiMensQuotaA"
        Me.EtiMensQuotaA.Size = New System.Drawing.Size(114, 22)
        Me.EtiMensQuotaA.TabIndex = 96
        Me.EtiMensQuotaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmCumulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1039, 562)
        Me.Controls.Add(Me.TabCalcoloPensione)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmCumulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cumulo"
        CType(Me.GrdImporti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabCalcoloPensione.ResumeLayout(False)
        Me.Tabelle.ResumeLayout(False)
        Me.Tabelle.PerformLayout()
        Me.TabMOntanteContributivo.ResumeLayout(False)
        CType(Me.GrdMontante, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStipendioMedio.ResumeLayout(False)
        CType(Me.GrdStipendioMedio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabQuotaA.ResumeLayout(False)
        Me.TabQuotaA.PerformLayout()
        Me.TabQuotaB.ResumeLayout(False)
        Me.TabQuotaB.PerformLayout()
        Me.TabQuotaContributiva.ResumeLayout(False)
        Me.TabQuotaContributiva.PerformLayout()
        Me.TabTotale.ResumeLayout(False)
        Me.TabTotale.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
