<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnagrafe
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
        Me.TabDatiAnagrafe = New System.Windows.Forms.TabControl()
        Me.TabAnagrafe = New System.Windows.Forms.TabPage()
        Me.TabServizi = New System.Windows.Forms.TabPage()
        Me.GrdServizi = New System.Windows.Forms.DataGridView()
        Me.NomeServizio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnniServizio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MesiServizio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GiorniServizio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValidoPensione = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ValidoBuonuscita = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabStipendi = New System.Windows.Forms.TabPage()
        Me.GrdStipendi = New System.Windows.Forms.DataGridView()
        Me.CmdNuovoStipendio = New System.Windows.Forms.Button()
        Me.CmdEliminaStipendio = New System.Windows.Forms.Button()
        Me.TabRisultati = New System.Windows.Forms.TabPage()
        Me.CmdCalcola = New System.Windows.Forms.Button()
        Me.CmdChiudi = New System.Windows.Forms.Button()
        Me.EtiDatoErrore = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCodiceDipende = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DbcSesso = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MtxtDataNascita = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MtxtDataImmissioneGiuridica = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MtxtDataImmissioneEconomica = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DbcMansione = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MtxtMesePensione = New System.Windows.Forms.MaskedTextBox()
        Me.MtxtAnnoPensione = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MtxtMeseCalcoloStipendio = New System.Windows.Forms.MaskedTextBox()
        Me.MtxtAnnoCalcoloStipendio = New System.Windows.Forms.MaskedTextBox()
        Me.CkDataCessazioneFornita = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MtxtMeseCessazione = New System.Windows.Forms.MaskedTextBox()
        Me.MtxtAnnoCessazione = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DbcTipoPensione = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DbcTipoTFS_TFR = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DbcRegione = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.MtxtTipoLavoro = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MtxtNumeroFigliOpzioneDonna = New System.Windows.Forms.MaskedTextBox()
        Me.CkPartTime = New System.Windows.Forms.CheckBox()
        Me.CkOpzioneTuttoContributivo = New System.Windows.Forms.CheckBox()
        Me.CkOpzioneQuota103 = New System.Windows.Forms.CheckBox()
        Me.CkOrfanoGuerra = New System.Windows.Forms.CheckBox()
        Me.CkPensioneReversibilita = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtBeneficiariReversibilita = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtPercentualeReversibilita = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MtxtDatoConiuge = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.MtxtNumeroFigliMin3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MtxtNumeroFigliMag3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.MtxtNumeroAltriFam = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.EtiDataPensione = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.EtiDataCessazioneLavoro = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.EtiEtaAnniDataPensione = New System.Windows.Forms.Label()
        Me.EtiEtaMesiDataPensione = New System.Windows.Forms.Label()
        Me.EtiEtaGiorniDataPensione = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneVecchiaia = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneAnticipata = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneDufficio = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneQuota100 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneQuota102 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneQuota103 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.EtiDataPensioneQuota103_Contributivo = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.EtiData35AnniOpzioneDonna = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.EtiDataOpzioneDonna = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.EtiFine92Anni = New System.Windows.Forms.Label()
        Me.EtiFine92Mesi = New System.Windows.Forms.Label()
        Me.EtiFine92Perc = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.EtiFine95Anni = New System.Windows.Forms.Label()
        Me.EtiFine95Mesi = New System.Windows.Forms.Label()
        Me.EtiFine95Perc = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.EtiFine97Anni = New System.Windows.Forms.Label()
        Me.EtiFine97Mesi = New System.Windows.Forms.Label()
        Me.EtiFine97Perc = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.EtiFine2011Anni = New System.Windows.Forms.Label()
        Me.EtiFine2011Mesi = New System.Windows.Forms.Label()
        Me.EtiFine2011Perc = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.EtiDataCessazioneAnni = New System.Windows.Forms.Label()
        Me.EtiDataCessazioneMesi = New System.Windows.Forms.Label()
        Me.EtiDataCessazionePerc = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.EtiPercentualeContributivo = New System.Windows.Forms.Label()
        Me.TabDatiAnagrafe.SuspendLayout()
        Me.TabAnagrafe.SuspendLayout()
        Me.TabServizi.SuspendLayout()
        CType(Me.GrdServizi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStipendi.SuspendLayout()
        CType(Me.GrdStipendi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRisultati.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabDatiAnagrafe
        '
        Me.TabDatiAnagrafe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabDatiAnagrafe.Controls.Add(Me.TabAnagrafe)
        Me.TabDatiAnagrafe.Controls.Add(Me.TabServizi)
        Me.TabDatiAnagrafe.Controls.Add(Me.TabStipendi)
        Me.TabDatiAnagrafe.Controls.Add(Me.TabRisultati)
        Me.TabDatiAnagrafe.Location = New System.Drawing.Point(12, 12)
        Me.TabDatiAnagrafe.Name = "TabDatiAnagrafe"
        Me.TabDatiAnagrafe.SelectedIndex = 0
        Me.TabDatiAnagrafe.Size = New System.Drawing.Size(960, 440)
        Me.TabDatiAnagrafe.TabIndex = 0
        '
        'TabAnagrafe
        '
        Me.TabAnagrafe.Controls.Add(Me.Label1)
        Me.TabAnagrafe.Controls.Add(Me.TxtCodiceDipende)
        Me.TabAnagrafe.Controls.Add(Me.Label2)
        Me.TabAnagrafe.Controls.Add(Me.DbcSesso)
        Me.TabAnagrafe.Controls.Add(Me.Label3)
        Me.TabAnagrafe.Controls.Add(Me.MtxtDataNascita)
        Me.TabAnagrafe.Controls.Add(Me.Label4)
        Me.TabAnagrafe.Controls.Add(Me.MtxtDataImmissioneGiuridica)
        Me.TabAnagrafe.Controls.Add(Me.Label5)
        Me.TabAnagrafe.Controls.Add(Me.MtxtDataImmissioneEconomica)
        Me.TabAnagrafe.Controls.Add(Me.Label6)
        Me.TabAnagrafe.Controls.Add(Me.DbcMansione)
        Me.TabAnagrafe.Controls.Add(Me.Label7)
        Me.TabAnagrafe.Controls.Add(Me.MtxtMesePensione)
        Me.TabAnagrafe.Controls.Add(Me.MtxtAnnoPensione)
        Me.TabAnagrafe.Controls.Add(Me.Label8)
        Me.TabAnagrafe.Controls.Add(Me.MtxtMeseCalcoloStipendio)
        Me.TabAnagrafe.Controls.Add(Me.MtxtAnnoCalcoloStipendio)
        Me.TabAnagrafe.Controls.Add(Me.CkDataCessazioneFornita)
        Me.TabAnagrafe.Controls.Add(Me.Label9)
        Me.TabAnagrafe.Controls.Add(Me.MtxtMeseCessazione)
        Me.TabAnagrafe.Controls.Add(Me.MtxtAnnoCessazione)
        Me.TabAnagrafe.Controls.Add(Me.Label10)
        Me.TabAnagrafe.Controls.Add(Me.DbcTipoPensione)
        Me.TabAnagrafe.Controls.Add(Me.Label11)
        Me.TabAnagrafe.Controls.Add(Me.DbcTipoTFS_TFR)
        Me.TabAnagrafe.Controls.Add(Me.Label12)
        Me.TabAnagrafe.Controls.Add(Me.DbcRegione)
        Me.TabAnagrafe.Controls.Add(Me.Label13)
        Me.TabAnagrafe.Controls.Add(Me.MtxtTipoLavoro)
        Me.TabAnagrafe.Controls.Add(Me.Label14)
        Me.TabAnagrafe.Controls.Add(Me.MtxtNumeroFigliOpzioneDonna)
        Me.TabAnagrafe.Controls.Add(Me.CkPartTime)
        Me.TabAnagrafe.Controls.Add(Me.CkOpzioneTuttoContributivo)
        Me.TabAnagrafe.Controls.Add(Me.CkOpzioneQuota103)
        Me.TabAnagrafe.Controls.Add(Me.CkOrfanoGuerra)
        Me.TabAnagrafe.Controls.Add(Me.CkPensioneReversibilita)
        Me.TabAnagrafe.Controls.Add(Me.Label15)
        Me.TabAnagrafe.Controls.Add(Me.TxtBeneficiariReversibilita)
        Me.TabAnagrafe.Controls.Add(Me.Label16)
        Me.TabAnagrafe.Controls.Add(Me.TxtPercentualeReversibilita)
        Me.TabAnagrafe.Controls.Add(Me.Label17)
        Me.TabAnagrafe.Controls.Add(Me.MtxtDatoConiuge)
        Me.TabAnagrafe.Controls.Add(Me.Label18)
        Me.TabAnagrafe.Controls.Add(Me.MtxtNumeroFigliMin3)
        Me.TabAnagrafe.Controls.Add(Me.Label19)
        Me.TabAnagrafe.Controls.Add(Me.MtxtNumeroFigliMag3)
        Me.TabAnagrafe.Controls.Add(Me.Label20)
        Me.TabAnagrafe.Controls.Add(Me.MtxtNumeroAltriFam)
        Me.TabAnagrafe.Location = New System.Drawing.Point(4, 24)
        Me.TabAnagrafe.Name = "TabAnagrafe"
        Me.TabAnagrafe.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnagrafe.Size = New System.Drawing.Size(952, 412)
        Me.TabAnagrafe.TabIndex = 0
        Me.TabAnagrafe.Text = "Dati anagrafici"
        Me.TabAnagrafe.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Codice dipendente"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCodiceDipende
        '
        Me.TxtCodiceDipende.BackColor = System.Drawing.Color.Blue
        Me.TxtCodiceDipende.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodiceDipende.ForeColor = System.Drawing.Color.White
        Me.TxtCodiceDipende.Location = New System.Drawing.Point(210, 15)
        Me.TxtCodiceDipende.Name = "TxtCodiceDipende"
        Me.TxtCodiceDipende.Size = New System.Drawing.Size(150, 21)
        Me.TxtCodiceDipende.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 22)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Sesso"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbcSesso
        '
        Me.DbcSesso.BackColor = System.Drawing.Color.Blue
        Me.DbcSesso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DbcSesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbcSesso.ForeColor = System.Drawing.Color.White
        Me.DbcSesso.FormattingEnabled = True
        Me.DbcSesso.Items.AddRange(New Object() {"M", "F"})
        Me.DbcSesso.Location = New System.Drawing.Point(210, 45)
        Me.DbcSesso.Name = "DbcSesso"
        Me.DbcSesso.Size = New System.Drawing.Size(60, 23)
        Me.DbcSesso.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 22)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Data di nascita"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtDataNascita
        '
        Me.MtxtDataNascita.BackColor = System.Drawing.Color.Blue
        Me.MtxtDataNascita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtDataNascita.ForeColor = System.Drawing.Color.White
        Me.MtxtDataNascita.Location = New System.Drawing.Point(210, 75)
        Me.MtxtDataNascita.Mask = "00/00/0000"
        Me.MtxtDataNascita.Name = "MtxtDataNascita"
        Me.MtxtDataNascita.Size = New System.Drawing.Size(100, 21)
        Me.MtxtDataNascita.TabIndex = 6
        Me.MtxtDataNascita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 22)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Data immissione giuridica"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtDataImmissioneGiuridica
        '
        Me.MtxtDataImmissioneGiuridica.BackColor = System.Drawing.Color.Blue
        Me.MtxtDataImmissioneGiuridica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtDataImmissioneGiuridica.ForeColor = System.Drawing.Color.White
        Me.MtxtDataImmissioneGiuridica.Location = New System.Drawing.Point(210, 105)
        Me.MtxtDataImmissioneGiuridica.Mask = "00/00/0000"
        Me.MtxtDataImmissioneGiuridica.Name = "MtxtDataImmissioneGiuridica"
        Me.MtxtDataImmissioneGiuridica.Size = New System.Drawing.Size(100, 21)
        Me.MtxtDataImmissioneGiuridica.TabIndex = 8
        Me.MtxtDataImmissioneGiuridica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(190, 22)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Data immissione economica"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtDataImmissioneEconomica
        '
        Me.MtxtDataImmissioneEconomica.BackColor = System.Drawing.Color.Blue
        Me.MtxtDataImmissioneEconomica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtDataImmissioneEconomica.ForeColor = System.Drawing.Color.White
        Me.MtxtDataImmissioneEconomica.Location = New System.Drawing.Point(210, 135)
        Me.MtxtDataImmissioneEconomica.Mask = "00/00/0000"
        Me.MtxtDataImmissioneEconomica.Name = "MtxtDataImmissioneEconomica"
        Me.MtxtDataImmissioneEconomica.Size = New System.Drawing.Size(100, 21)
        Me.MtxtDataImmissioneEconomica.TabIndex = 10
        Me.MtxtDataImmissioneEconomica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(190, 22)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Mansione all'immissione"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbcMansione
        '
        Me.DbcMansione.BackColor = System.Drawing.Color.Blue
        Me.DbcMansione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DbcMansione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbcMansione.ForeColor = System.Drawing.Color.White
        Me.DbcMansione.FormattingEnabled = True
        Me.DbcMansione.Location = New System.Drawing.Point(210, 165)
        Me.DbcMansione.Name = "DbcMansione"
        Me.DbcMansione.Size = New System.Drawing.Size(250, 23)
        Me.DbcMansione.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(190, 22)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Mese e anno pensione"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtMesePensione
        '
        Me.MtxtMesePensione.BackColor = System.Drawing.Color.Blue
        Me.MtxtMesePensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtMesePensione.ForeColor = System.Drawing.Color.White
        Me.MtxtMesePensione.Location = New System.Drawing.Point(210, 195)
        Me.MtxtMesePensione.Mask = "99"
        Me.MtxtMesePensione.Name = "MtxtMesePensione"
        Me.MtxtMesePensione.Size = New System.Drawing.Size(40, 21)
        Me.MtxtMesePensione.TabIndex = 14
        Me.MtxtMesePensione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtMesePensione.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'MtxtAnnoPensione
        '
        Me.MtxtAnnoPensione.BackColor = System.Drawing.Color.Blue
        Me.MtxtAnnoPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtAnnoPensione.ForeColor = System.Drawing.Color.White
        Me.MtxtAnnoPensione.Location = New System.Drawing.Point(260, 195)
        Me.MtxtAnnoPensione.Mask = "9999"
        Me.MtxtAnnoPensione.Name = "MtxtAnnoPensione"
        Me.MtxtAnnoPensione.Size = New System.Drawing.Size(60, 21)
        Me.MtxtAnnoPensione.TabIndex = 15
        Me.MtxtAnnoPensione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtAnnoPensione.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(190, 22)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Mese e anno calcolo stipendio"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtMeseCalcoloStipendio
        '
        Me.MtxtMeseCalcoloStipendio.BackColor = System.Drawing.Color.Blue
        Me.MtxtMeseCalcoloStipendio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtMeseCalcoloStipendio.ForeColor = System.Drawing.Color.White
        Me.MtxtMeseCalcoloStipendio.Location = New System.Drawing.Point(210, 225)
        Me.MtxtMeseCalcoloStipendio.Mask = "99"
        Me.MtxtMeseCalcoloStipendio.Name = "MtxtMeseCalcoloStipendio"
        Me.MtxtMeseCalcoloStipendio.Size = New System.Drawing.Size(40, 21)
        Me.MtxtMeseCalcoloStipendio.TabIndex = 17
        Me.MtxtMeseCalcoloStipendio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtMeseCalcoloStipendio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'MtxtAnnoCalcoloStipendio
        '
        Me.MtxtAnnoCalcoloStipendio.BackColor = System.Drawing.Color.Blue
        Me.MtxtAnnoCalcoloStipendio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtAnnoCalcoloStipendio.ForeColor = System.Drawing.Color.White
        Me.MtxtAnnoCalcoloStipendio.Location = New System.Drawing.Point(260, 225)
        Me.MtxtAnnoCalcoloStipendio.Mask = "9999"
        Me.MtxtAnnoCalcoloStipendio.Name = "MtxtAnnoCalcoloStipendio"
        Me.MtxtAnnoCalcoloStipendio.Size = New System.Drawing.Size(60, 21)
        Me.MtxtAnnoCalcoloStipendio.TabIndex = 18
        Me.MtxtAnnoCalcoloStipendio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtAnnoCalcoloStipendio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'CkDataCessazioneFornita
        '
        Me.CkDataCessazioneFornita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkDataCessazioneFornita.Location = New System.Drawing.Point(210, 255)
        Me.CkDataCessazioneFornita.Name = "CkDataCessazioneFornita"
        Me.CkDataCessazioneFornita.Size = New System.Drawing.Size(250, 22)
        Me.CkDataCessazioneFornita.TabIndex = 19
        Me.CkDataCessazioneFornita.Text = "Data di cessazione fornita"
        Me.CkDataCessazioneFornita.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 285)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(190, 22)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Mese e anno cessazione"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtMeseCessazione
        '
        Me.MtxtMeseCessazione.BackColor = System.Drawing.Color.Blue
        Me.MtxtMeseCessazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtMeseCessazione.ForeColor = System.Drawing.Color.White
        Me.MtxtMeseCessazione.Location = New System.Drawing.Point(210, 285)
        Me.MtxtMeseCessazione.Mask = "99"
        Me.MtxtMeseCessazione.Name = "MtxtMeseCessazione"
        Me.MtxtMeseCessazione.Size = New System.Drawing.Size(40, 21)
        Me.MtxtMeseCessazione.TabIndex = 21
        Me.MtxtMeseCessazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtMeseCessazione.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'MtxtAnnoCessazione
        '
        Me.MtxtAnnoCessazione.BackColor = System.Drawing.Color.Blue
        Me.MtxtAnnoCessazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtAnnoCessazione.ForeColor = System.Drawing.Color.White
        Me.MtxtAnnoCessazione.Location = New System.Drawing.Point(260, 285)
        Me.MtxtAnnoCessazione.Mask = "9999"
        Me.MtxtAnnoCessazione.Name = "MtxtAnnoCessazione"
        Me.MtxtAnnoCessazione.Size = New System.Drawing.Size(60, 21)
        Me.MtxtAnnoCessazione.TabIndex = 22
        Me.MtxtAnnoCessazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtAnnoCessazione.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 315)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(190, 22)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Tipo pensione"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbcTipoPensione
        '
        Me.DbcTipoPensione.BackColor = System.Drawing.Color.Blue
        Me.DbcTipoPensione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DbcTipoPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbcTipoPensione.ForeColor = System.Drawing.Color.White
        Me.DbcTipoPensione.FormattingEnabled = True
        Me.DbcTipoPensione.Location = New System.Drawing.Point(210, 315)
        Me.DbcTipoPensione.Name = "DbcTipoPensione"
        Me.DbcTipoPensione.Size = New System.Drawing.Size(250, 23)
        Me.DbcTipoPensione.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 345)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(190, 22)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Tipo TFS/TFR"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbcTipoTFS_TFR
        '
        Me.DbcTipoTFS_TFR.BackColor = System.Drawing.Color.Blue
        Me.DbcTipoTFS_TFR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DbcTipoTFS_TFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbcTipoTFS_TFR.ForeColor = System.Drawing.Color.White
        Me.DbcTipoTFS_TFR.FormattingEnabled = True
        Me.DbcTipoTFS_TFR.Items.AddRange(New Object() {"TFS/TFR secondo la data di immissione", "TFR dalla data di opzione"})
        Me.DbcTipoTFS_TFR.Location = New System.Drawing.Point(210, 345)
        Me.DbcTipoTFS_TFR.Name = "DbcTipoTFS_TFR"
        Me.DbcTipoTFS_TFR.Size = New System.Drawing.Size(250, 23)
        Me.DbcTipoTFS_TFR.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 375)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(190, 22)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Regione"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbcRegione
        '
        Me.DbcRegione.BackColor = System.Drawing.Color.Blue
        Me.DbcRegione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DbcRegione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbcRegione.ForeColor = System.Drawing.Color.White
        Me.DbcRegione.FormattingEnabled = True
        Me.DbcRegione.Location = New System.Drawing.Point(210, 375)
        Me.DbcRegione.Name = "DbcRegione"
        Me.DbcRegione.Size = New System.Drawing.Size(250, 23)
        Me.DbcRegione.TabIndex = 28
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(480, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(190, 22)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Tipo lavoro"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtTipoLavoro
        '
        Me.MtxtTipoLavoro.BackColor = System.Drawing.Color.Blue
        Me.MtxtTipoLavoro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtTipoLavoro.ForeColor = System.Drawing.Color.White
        Me.MtxtTipoLavoro.Location = New System.Drawing.Point(700, 15)
        Me.MtxtTipoLavoro.Mask = "9"
        Me.MtxtTipoLavoro.Name = "MtxtTipoLavoro"
        Me.MtxtTipoLavoro.Size = New System.Drawing.Size(40, 21)
        Me.MtxtTipoLavoro.TabIndex = 30
        Me.MtxtTipoLavoro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtTipoLavoro.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(480, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(190, 22)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Figli (opzione donna 2023)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtNumeroFigliOpzioneDonna
        '
        Me.MtxtNumeroFigliOpzioneDonna.BackColor = System.Drawing.Color.Blue
        Me.MtxtNumeroFigliOpzioneDonna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtNumeroFigliOpzioneDonna.ForeColor = System.Drawing.Color.White
        Me.MtxtNumeroFigliOpzioneDonna.Location = New System.Drawing.Point(700, 45)
        Me.MtxtNumeroFigliOpzioneDonna.Mask = "9"
        Me.MtxtNumeroFigliOpzioneDonna.Name = "MtxtNumeroFigliOpzioneDonna"
        Me.MtxtNumeroFigliOpzioneDonna.Size = New System.Drawing.Size(40, 21)
        Me.MtxtNumeroFigliOpzioneDonna.TabIndex = 32
        Me.MtxtNumeroFigliOpzioneDonna.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtNumeroFigliOpzioneDonna.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'CkPartTime
        '
        Me.CkPartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkPartTime.Location = New System.Drawing.Point(700, 75)
        Me.CkPartTime.Name = "CkPartTime"
        Me.CkPartTime.Size = New System.Drawing.Size(250, 22)
        Me.CkPartTime.TabIndex = 33
        Me.CkPartTime.Text = "Part-time"
        Me.CkPartTime.UseVisualStyleBackColor = True
        '
        'CkOpzioneTuttoContributivo
        '
        Me.CkOpzioneTuttoContributivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkOpzioneTuttoContributivo.Location = New System.Drawing.Point(700, 105)
        Me.CkOpzioneTuttoContributivo.Name = "CkOpzioneTuttoContributivo"
        Me.CkOpzioneTuttoContributivo.Size = New System.Drawing.Size(250, 22)
        Me.CkOpzioneTuttoContributivo.TabIndex = 34
        Me.CkOpzioneTuttoContributivo.Text = "Opzione tutto contributivo"
        Me.CkOpzioneTuttoContributivo.UseVisualStyleBackColor = True
        '
        'CkOpzioneQuota103
        '
        Me.CkOpzioneQuota103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkOpzioneQuota103.Location = New System.Drawing.Point(700, 135)
        Me.CkOpzioneQuota103.Name = "CkOpzioneQuota103"
        Me.CkOpzioneQuota103.Size = New System.Drawing.Size(250, 22)
        Me.CkOpzioneQuota103.TabIndex = 35
        Me.CkOpzioneQuota103.Text = "Opzione quota 103"
        Me.CkOpzioneQuota103.UseVisualStyleBackColor = True
        '
        'CkOrfanoGuerra
        '
        Me.CkOrfanoGuerra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkOrfanoGuerra.Location = New System.Drawing.Point(700, 165)
        Me.CkOrfanoGuerra.Name = "CkOrfanoGuerra"
        Me.CkOrfanoGuerra.Size = New System.Drawing.Size(250, 22)
        Me.CkOrfanoGuerra.TabIndex = 36
        Me.CkOrfanoGuerra.Text = "Orfano di guerra"
        Me.CkOrfanoGuerra.UseVisualStyleBackColor = True
        '
        'CkPensioneReversibilita
        '
        Me.CkPensioneReversibilita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkPensioneReversibilita.Location = New System.Drawing.Point(700, 195)
        Me.CkPensioneReversibilita.Name = "CkPensioneReversibilita"
        Me.CkPensioneReversibilita.Size = New System.Drawing.Size(250, 22)
        Me.CkPensioneReversibilita.TabIndex = 37
        Me.CkPensioneReversibilita.Text = "Pensione di reversibilità"
        Me.CkPensioneReversibilita.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(480, 225)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(190, 22)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Beneficiari reversibilità"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtBeneficiariReversibilita
        '
        Me.TxtBeneficiariReversibilita.BackColor = System.Drawing.Color.Blue
        Me.TxtBeneficiariReversibilita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBeneficiariReversibilita.ForeColor = System.Drawing.Color.White
        Me.TxtBeneficiariReversibilita.Location = New System.Drawing.Point(700, 225)
        Me.TxtBeneficiariReversibilita.Name = "TxtBeneficiariReversibilita"
        Me.TxtBeneficiariReversibilita.Size = New System.Drawing.Size(200, 21)
        Me.TxtBeneficiariReversibilita.TabIndex = 39
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(480, 255)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(190, 22)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Percentuale reversibilità"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPercentualeReversibilita
        '
        Me.TxtPercentualeReversibilita.BackColor = System.Drawing.Color.Blue
        Me.TxtPercentualeReversibilita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPercentualeReversibilita.ForeColor = System.Drawing.Color.White
        Me.TxtPercentualeReversibilita.Location = New System.Drawing.Point(700, 255)
        Me.TxtPercentualeReversibilita.Name = "TxtPercentualeReversibilita"
        Me.TxtPercentualeReversibilita.Size = New System.Drawing.Size(60, 21)
        Me.TxtPercentualeReversibilita.TabIndex = 41
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(480, 285)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(190, 22)
        Me.Label17.TabIndex = 42
        Me.Label17.Text = "Coniuge a carico"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtDatoConiuge
        '
        Me.MtxtDatoConiuge.BackColor = System.Drawing.Color.Blue
        Me.MtxtDatoConiuge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtDatoConiuge.ForeColor = System.Drawing.Color.White
        Me.MtxtDatoConiuge.Location = New System.Drawing.Point(700, 285)
        Me.MtxtDatoConiuge.Mask = "9"
        Me.MtxtDatoConiuge.Name = "MtxtDatoConiuge"
        Me.MtxtDatoConiuge.Size = New System.Drawing.Size(40, 21)
        Me.MtxtDatoConiuge.TabIndex = 43
        Me.MtxtDatoConiuge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtDatoConiuge.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(480, 315)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(190, 22)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Figli minori di 3 anni"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtNumeroFigliMin3
        '
        Me.MtxtNumeroFigliMin3.BackColor = System.Drawing.Color.Blue
        Me.MtxtNumeroFigliMin3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtNumeroFigliMin3.ForeColor = System.Drawing.Color.White
        Me.MtxtNumeroFigliMin3.Location = New System.Drawing.Point(700, 315)
        Me.MtxtNumeroFigliMin3.Mask = "99"
        Me.MtxtNumeroFigliMin3.Name = "MtxtNumeroFigliMin3"
        Me.MtxtNumeroFigliMin3.Size = New System.Drawing.Size(40, 21)
        Me.MtxtNumeroFigliMin3.TabIndex = 45
        Me.MtxtNumeroFigliMin3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtNumeroFigliMin3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(480, 345)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(190, 22)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "Figli maggiori di 3 anni"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtNumeroFigliMag3
        '
        Me.MtxtNumeroFigliMag3.BackColor = System.Drawing.Color.Blue
        Me.MtxtNumeroFigliMag3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtNumeroFigliMag3.ForeColor = System.Drawing.Color.White
        Me.MtxtNumeroFigliMag3.Location = New System.Drawing.Point(700, 345)
        Me.MtxtNumeroFigliMag3.Mask = "99"
        Me.MtxtNumeroFigliMag3.Name = "MtxtNumeroFigliMag3"
        Me.MtxtNumeroFigliMag3.Size = New System.Drawing.Size(40, 21)
        Me.MtxtNumeroFigliMag3.TabIndex = 47
        Me.MtxtNumeroFigliMag3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtNumeroFigliMag3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(480, 375)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(190, 22)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "Altri familiari a carico"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtxtNumeroAltriFam
        '
        Me.MtxtNumeroAltriFam.BackColor = System.Drawing.Color.Blue
        Me.MtxtNumeroAltriFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtxtNumeroAltriFam.ForeColor = System.Drawing.Color.White
        Me.MtxtNumeroAltriFam.Location = New System.Drawing.Point(700, 375)
        Me.MtxtNumeroAltriFam.Mask = "99"
        Me.MtxtNumeroAltriFam.Name = "MtxtNumeroAltriFam"
        Me.MtxtNumeroAltriFam.Size = New System.Drawing.Size(40, 21)
        Me.MtxtNumeroAltriFam.TabIndex = 49
        Me.MtxtNumeroAltriFam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtxtNumeroAltriFam.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'TabServizi
        '
        Me.TabServizi.Controls.Add(Me.GrdServizi)
        Me.TabServizi.Location = New System.Drawing.Point(4, 24)
        Me.TabServizi.Name = "TabServizi"
        Me.TabServizi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabServizi.Size = New System.Drawing.Size(952, 412)
        Me.TabServizi.TabIndex = 1
        Me.TabServizi.Text = "Servizi"
        Me.TabServizi.UseVisualStyleBackColor = True
        '
        'GrdServizi
        '
        Me.GrdServizi.AllowUserToAddRows = False
        Me.GrdServizi.AllowUserToDeleteRows = False
        Me.GrdServizi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrdServizi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdServizi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NomeServizio, Me.AnniServizio, Me.MesiServizio, Me.GiorniServizio, Me.ValidoPensione, Me.ValidoBuonuscita})
        Me.GrdServizi.Location = New System.Drawing.Point(6, 6)
        Me.GrdServizi.Name = "GrdServizi"
        Me.GrdServizi.Size = New System.Drawing.Size(940, 400)
        Me.GrdServizi.TabIndex = 0
        '
        'NomeServizio
        '
        Me.NomeServizio.HeaderText = "Servizio"
        Me.NomeServizio.Name = "NomeServizio"
        Me.NomeServizio.ReadOnly = True
        Me.NomeServizio.Width = 220
        '
        'AnniServizio
        '
        Me.AnniServizio.HeaderText = "Anni"
        Me.AnniServizio.Name = "AnniServizio"
        Me.AnniServizio.Width = 70
        '
        'MesiServizio
        '
        Me.MesiServizio.HeaderText = "Mesi"
        Me.MesiServizio.Name = "MesiServizio"
        Me.MesiServizio.Width = 70
        '
        'GiorniServizio
        '
        Me.GiorniServizio.HeaderText = "Giorni"
        Me.GiorniServizio.Name = "GiorniServizio"
        Me.GiorniServizio.Width = 70
        '
        'ValidoPensione
        '
        Me.ValidoPensione.HeaderText = "Valido pensione"
        Me.ValidoPensione.Name = "ValidoPensione"
        Me.ValidoPensione.Width = 110
        '
        'ValidoBuonuscita
        '
        Me.ValidoBuonuscita.HeaderText = "Valido buonuscita"
        Me.ValidoBuonuscita.Name = "ValidoBuonuscita"
        Me.ValidoBuonuscita.Width = 110
        '
        'TabStipendi
        '
        Me.TabStipendi.Controls.Add(Me.GrdStipendi)
        Me.TabStipendi.Controls.Add(Me.CmdNuovoStipendio)
        Me.TabStipendi.Controls.Add(Me.CmdEliminaStipendio)
        Me.TabStipendi.Location = New System.Drawing.Point(4, 24)
        Me.TabStipendi.Name = "TabStipendi"
        Me.TabStipendi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStipendi.Size = New System.Drawing.Size(952, 412)
        Me.TabStipendi.TabIndex = 2
        Me.TabStipendi.Text = "Stipendi mensili"
        Me.TabStipendi.UseVisualStyleBackColor = True
        '
        'GrdStipendi
        '
        Me.GrdStipendi.AllowUserToAddRows = False
        Me.GrdStipendi.AllowUserToDeleteRows = False
        Me.GrdStipendi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrdStipendi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdStipendi.Location = New System.Drawing.Point(6, 6)
        Me.GrdStipendi.Name = "GrdStipendi"
        Me.GrdStipendi.Size = New System.Drawing.Size(940, 366)
        Me.GrdStipendi.TabIndex = 0
        '
        'CmdNuovoStipendio
        '
        Me.CmdNuovoStipendio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdNuovoStipendio.Location = New System.Drawing.Point(6, 378)
        Me.CmdNuovoStipendio.Name = "CmdNuovoStipendio"
        Me.CmdNuovoStipendio.Size = New System.Drawing.Size(90, 28)
        Me.CmdNuovoStipendio.TabIndex = 1
        Me.CmdNuovoStipendio.Text = "&Nuovo"
        Me.CmdNuovoStipendio.UseVisualStyleBackColor = True
        '
        'CmdEliminaStipendio
        '
        Me.CmdEliminaStipendio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdEliminaStipendio.Location = New System.Drawing.Point(102, 378)
        Me.CmdEliminaStipendio.Name = "CmdEliminaStipendio"
        Me.CmdEliminaStipendio.Size = New System.Drawing.Size(90, 28)
        Me.CmdEliminaStipendio.TabIndex = 2
        Me.CmdEliminaStipendio.Text = "&Elimina"
        Me.CmdEliminaStipendio.UseVisualStyleBackColor = True
        '
        'TabRisultati
        '
        Me.TabRisultati.Controls.Add(Me.Label21)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensione)
        Me.TabRisultati.Controls.Add(Me.Label22)
        Me.TabRisultati.Controls.Add(Me.EtiDataCessazioneLavoro)
        Me.TabRisultati.Controls.Add(Me.Label23)
        Me.TabRisultati.Controls.Add(Me.EtiEtaAnniDataPensione)
        Me.TabRisultati.Controls.Add(Me.EtiEtaMesiDataPensione)
        Me.TabRisultati.Controls.Add(Me.EtiEtaGiorniDataPensione)
        Me.TabRisultati.Controls.Add(Me.Label24)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensioneVecchiaia)
        Me.TabRisultati.Controls.Add(Me.Label25)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensioneAnticipata)
        Me.TabRisultati.Controls.Add(Me.Label26)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensioneDufficio)
        Me.TabRisultati.Controls.Add(Me.Label27)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensioneQuota100)
        Me.TabRisultati.Controls.Add(Me.Label28)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensioneQuota102)
        Me.TabRisultati.Controls.Add(Me.Label29)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensioneQuota103)
        Me.TabRisultati.Controls.Add(Me.Label30)
        Me.TabRisultati.Controls.Add(Me.EtiDataPensioneQuota103_Contributivo)
        Me.TabRisultati.Controls.Add(Me.Label31)
        Me.TabRisultati.Controls.Add(Me.EtiData35AnniOpzioneDonna)
        Me.TabRisultati.Controls.Add(Me.Label32)
        Me.TabRisultati.Controls.Add(Me.EtiDataOpzioneDonna)
        Me.TabRisultati.Controls.Add(Me.Label33)
        Me.TabRisultati.Controls.Add(Me.Label34)
        Me.TabRisultati.Controls.Add(Me.Label35)
        Me.TabRisultati.Controls.Add(Me.Label36)
        Me.TabRisultati.Controls.Add(Me.Label37)
        Me.TabRisultati.Controls.Add(Me.EtiFine92Anni)
        Me.TabRisultati.Controls.Add(Me.EtiFine92Mesi)
        Me.TabRisultati.Controls.Add(Me.EtiFine92Perc)
        Me.TabRisultati.Controls.Add(Me.Label38)
        Me.TabRisultati.Controls.Add(Me.EtiFine95Anni)
        Me.TabRisultati.Controls.Add(Me.EtiFine95Mesi)
        Me.TabRisultati.Controls.Add(Me.EtiFine95Perc)
        Me.TabRisultati.Controls.Add(Me.Label39)
        Me.TabRisultati.Controls.Add(Me.EtiFine97Anni)
        Me.TabRisultati.Controls.Add(Me.EtiFine97Mesi)
        Me.TabRisultati.Controls.Add(Me.EtiFine97Perc)
        Me.TabRisultati.Controls.Add(Me.Label40)
        Me.TabRisultati.Controls.Add(Me.EtiFine2011Anni)
        Me.TabRisultati.Controls.Add(Me.EtiFine2011Mesi)
        Me.TabRisultati.Controls.Add(Me.EtiFine2011Perc)
        Me.TabRisultati.Controls.Add(Me.Label41)
        Me.TabRisultati.Controls.Add(Me.EtiDataCessazioneAnni)
        Me.TabRisultati.Controls.Add(Me.EtiDataCessazioneMesi)
        Me.TabRisultati.Controls.Add(Me.EtiDataCessazionePerc)
        Me.TabRisultati.Controls.Add(Me.Label42)
        Me.TabRisultati.Controls.Add(Me.EtiPercentualeContributivo)
        Me.TabRisultati.Location = New System.Drawing.Point(4, 24)
        Me.TabRisultati.Name = "TabRisultati"
        Me.TabRisultati.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRisultati.Size = New System.Drawing.Size(952, 412)
        Me.TabRisultati.TabIndex = 3
        Me.TabRisultati.Text = "Risultati"
        Me.TabRisultati.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(190, 22)
        Me.Label21.TabIndex = 50
        Me.Label21.Text = "Data pensione"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensione
        '
        Me.EtiDataPensione.BackColor = System.Drawing.Color.White
        Me.EtiDataPensione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensione.Location = New System.Drawing.Point(210, 15)
        Me.EtiDataPensione.Name = "EtiDataPensione"
        Me.EtiDataPensione.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensione.TabIndex = 51
        Me.EtiDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(190, 22)
        Me.Label22.TabIndex = 52
        Me.Label22.Text = "Data cessazione"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataCessazioneLavoro
        '
        Me.EtiDataCessazioneLavoro.BackColor = System.Drawing.Color.White
        Me.EtiDataCessazioneLavoro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataCessazioneLavoro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataCessazioneLavoro.Location = New System.Drawing.Point(210, 45)
        Me.EtiDataCessazioneLavoro.Name = "EtiDataCessazioneLavoro"
        Me.EtiDataCessazioneLavoro.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataCessazioneLavoro.TabIndex = 53
        Me.EtiDataCessazioneLavoro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(10, 75)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(190, 22)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = "Età alla data pensione (a/m/g)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiEtaAnniDataPensione
        '
        Me.EtiEtaAnniDataPensione.BackColor = System.Drawing.Color.White
        Me.EtiEtaAnniDataPensione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiEtaAnniDataPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiEtaAnniDataPensione.Location = New System.Drawing.Point(210, 75)
        Me.EtiEtaAnniDataPensione.Name = "EtiEtaAnniDataPensione"
        Me.EtiEtaAnniDataPensione.Size = New System.Drawing.Size(50, 22)
        Me.EtiEtaAnniDataPensione.TabIndex = 55
        Me.EtiEtaAnniDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiEtaMesiDataPensione
        '
        Me.EtiEtaMesiDataPensione.BackColor = System.Drawing.Color.White
        Me.EtiEtaMesiDataPensione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiEtaMesiDataPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiEtaMesiDataPensione.Location = New System.Drawing.Point(265, 75)
        Me.EtiEtaMesiDataPensione.Name = "EtiEtaMesiDataPensione"
        Me.EtiEtaMesiDataPensione.Size = New System.Drawing.Size(50, 22)
        Me.EtiEtaMesiDataPensione.TabIndex = 56
        Me.EtiEtaMesiDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiEtaGiorniDataPensione
        '
        Me.EtiEtaGiorniDataPensione.BackColor = System.Drawing.Color.White
        Me.EtiEtaGiorniDataPensione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiEtaGiorniDataPensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiEtaGiorniDataPensione.Location = New System.Drawing.Point(320, 75)
        Me.EtiEtaGiorniDataPensione.Name = "EtiEtaGiorniDataPensione"
        Me.EtiEtaGiorniDataPensione.Size = New System.Drawing.Size(50, 22)
        Me.EtiEtaGiorniDataPensione.TabIndex = 57
        Me.EtiEtaGiorniDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(10, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(190, 22)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "Pensione di vecchiaia"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneVecchiaia
        '
        Me.EtiDataPensioneVecchiaia.BackColor = System.Drawing.Color.White
        Me.EtiDataPensioneVecchiaia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensioneVecchiaia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneVecchiaia.Location = New System.Drawing.Point(210, 105)
        Me.EtiDataPensioneVecchiaia.Name = "EtiDataPensioneVecchiaia"
        Me.EtiDataPensioneVecchiaia.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneVecchiaia.TabIndex = 59
        Me.EtiDataPensioneVecchiaia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 135)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(190, 22)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "Pensione anticipata"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneAnticipata
        '
        Me.EtiDataPensioneAnticipata.BackColor = System.Drawing.Color.White
        Me.EtiDataPensioneAnticipata.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensioneAnticipata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneAnticipata.Location = New System.Drawing.Point(210, 135)
        Me.EtiDataPensioneAnticipata.Name = "EtiDataPensioneAnticipata"
        Me.EtiDataPensioneAnticipata.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneAnticipata.TabIndex = 61
        Me.EtiDataPensioneAnticipata.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(10, 165)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(190, 22)
        Me.Label26.TabIndex = 62
        Me.Label26.Text = "Pensione d'ufficio"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneDufficio
        '
        Me.EtiDataPensioneDufficio.BackColor = System.Drawing.Color.White
        Me.EtiDataPensioneDufficio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensioneDufficio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneDufficio.Location = New System.Drawing.Point(210, 165)
        Me.EtiDataPensioneDufficio.Name = "EtiDataPensioneDufficio"
        Me.EtiDataPensioneDufficio.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneDufficio.TabIndex = 63
        Me.EtiDataPensioneDufficio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(10, 195)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(190, 22)
        Me.Label27.TabIndex = 64
        Me.Label27.Text = "Quota 100"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneQuota100
        '
        Me.EtiDataPensioneQuota100.BackColor = System.Drawing.Color.White
        Me.EtiDataPensioneQuota100.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensioneQuota100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneQuota100.Location = New System.Drawing.Point(210, 195)
        Me.EtiDataPensioneQuota100.Name = "EtiDataPensioneQuota100"
        Me.EtiDataPensioneQuota100.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneQuota100.TabIndex = 65
        Me.EtiDataPensioneQuota100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(10, 225)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(190, 22)
        Me.Label28.TabIndex = 66
        Me.Label28.Text = "Quota 102"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneQuota102
        '
        Me.EtiDataPensioneQuota102.BackColor = System.Drawing.Color.White
        Me.EtiDataPensioneQuota102.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensioneQuota102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneQuota102.Location = New System.Drawing.Point(210, 225)
        Me.EtiDataPensioneQuota102.Name = "EtiDataPensioneQuota102"
        Me.EtiDataPensioneQuota102.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneQuota102.TabIndex = 67
        Me.EtiDataPensioneQuota102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(10, 255)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(190, 22)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "Quota 103"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneQuota103
        '
        Me.EtiDataPensioneQuota103.BackColor = System.Drawing.Color.White
        Me.EtiDataPensioneQuota103.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensioneQuota103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneQuota103.Location = New System.Drawing.Point(210, 255)
        Me.EtiDataPensioneQuota103.Name = "EtiDataPensioneQuota103"
        Me.EtiDataPensioneQuota103.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneQuota103.TabIndex = 69
        Me.EtiDataPensioneQuota103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(10, 285)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(190, 22)
        Me.Label30.TabIndex = 70
        Me.Label30.Text = "Quota 103 contributiva"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataPensioneQuota103_Contributivo
        '
        Me.EtiDataPensioneQuota103_Contributivo.BackColor = System.Drawing.Color.White
        Me.EtiDataPensioneQuota103_Contributivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataPensioneQuota103_Contributivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataPensioneQuota103_Contributivo.Location = New System.Drawing.Point(210, 285)
        Me.EtiDataPensioneQuota103_Contributivo.Name = "EtiDataPensioneQuota103_Contributivo"
        Me.EtiDataPensioneQuota103_Contributivo.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataPensioneQuota103_Contributivo.TabIndex = 71
        Me.EtiDataPensioneQuota103_Contributivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(10, 315)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(190, 22)
        Me.Label31.TabIndex = 72
        Me.Label31.Text = "35 anni opzione donna"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiData35AnniOpzioneDonna
        '
        Me.EtiData35AnniOpzioneDonna.BackColor = System.Drawing.Color.White
        Me.EtiData35AnniOpzioneDonna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiData35AnniOpzioneDonna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiData35AnniOpzioneDonna.Location = New System.Drawing.Point(210, 315)
        Me.EtiData35AnniOpzioneDonna.Name = "EtiData35AnniOpzioneDonna"
        Me.EtiData35AnniOpzioneDonna.Size = New System.Drawing.Size(90, 22)
        Me.EtiData35AnniOpzioneDonna.TabIndex = 73
        Me.EtiData35AnniOpzioneDonna.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 345)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(190, 22)
        Me.Label32.TabIndex = 74
        Me.Label32.Text = "Opzione donna"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataOpzioneDonna
        '
        Me.EtiDataOpzioneDonna.BackColor = System.Drawing.Color.White
        Me.EtiDataOpzioneDonna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataOpzioneDonna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataOpzioneDonna.Location = New System.Drawing.Point(210, 345)
        Me.EtiDataOpzioneDonna.Name = "EtiDataOpzioneDonna"
        Me.EtiDataOpzioneDonna.Size = New System.Drawing.Size(90, 22)
        Me.EtiDataOpzioneDonna.TabIndex = 75
        Me.EtiDataOpzioneDonna.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(480, 15)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(190, 22)
        Me.Label33.TabIndex = 76
        Me.Label33.Text = "Servizio utile"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(680, 15)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 22)
        Me.Label34.TabIndex = 77
        Me.Label34.Text = "Anni"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(745, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 22)
        Me.Label35.TabIndex = 78
        Me.Label35.Text = "Mesi"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(810, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 22)
        Me.Label36.TabIndex = 79
        Me.Label36.Text = "Percentuale"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(480, 45)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(190, 22)
        Me.Label37.TabIndex = 80
        Me.Label37.Text = "Fine 1992"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiFine92Anni
        '
        Me.EtiFine92Anni.BackColor = System.Drawing.Color.White
        Me.EtiFine92Anni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine92Anni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine92Anni.Location = New System.Drawing.Point(690, 45)
        Me.EtiFine92Anni.Name = "EtiFine92Anni"
        Me.EtiFine92Anni.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine92Anni.TabIndex = 81
        Me.EtiFine92Anni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine92Mesi
        '
        Me.EtiFine92Mesi.BackColor = System.Drawing.Color.White
        Me.EtiFine92Mesi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine92Mesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine92Mesi.Location = New System.Drawing.Point(755, 45)
        Me.EtiFine92Mesi.Name = "EtiFine92Mesi"
        Me.EtiFine92Mesi.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine92Mesi.TabIndex = 82
        Me.EtiFine92Mesi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine92Perc
        '
        Me.EtiFine92Perc.BackColor = System.Drawing.Color.White
        Me.EtiFine92Perc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine92Perc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine92Perc.Location = New System.Drawing.Point(820, 45)
        Me.EtiFine92Perc.Name = "EtiFine92Perc"
        Me.EtiFine92Perc.Size = New System.Drawing.Size(80, 22)
        Me.EtiFine92Perc.TabIndex = 83
        Me.EtiFine92Perc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(480, 75)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(190, 22)
        Me.Label38.TabIndex = 84
        Me.Label38.Text = "Fine 1995"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiFine95Anni
        '
        Me.EtiFine95Anni.BackColor = System.Drawing.Color.White
        Me.EtiFine95Anni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine95Anni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine95Anni.Location = New System.Drawing.Point(690, 75)
        Me.EtiFine95Anni.Name = "EtiFine95Anni"
        Me.EtiFine95Anni.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine95Anni.TabIndex = 85
        Me.EtiFine95Anni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine95Mesi
        '
        Me.EtiFine95Mesi.BackColor = System.Drawing.Color.White
        Me.EtiFine95Mesi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine95Mesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine95Mesi.Location = New System.Drawing.Point(755, 75)
        Me.EtiFine95Mesi.Name = "EtiFine95Mesi"
        Me.EtiFine95Mesi.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine95Mesi.TabIndex = 86
        Me.EtiFine95Mesi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine95Perc
        '
        Me.EtiFine95Perc.BackColor = System.Drawing.Color.White
        Me.EtiFine95Perc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine95Perc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine95Perc.Location = New System.Drawing.Point(820, 75)
        Me.EtiFine95Perc.Name = "EtiFine95Perc"
        Me.EtiFine95Perc.Size = New System.Drawing.Size(80, 22)
        Me.EtiFine95Perc.TabIndex = 87
        Me.EtiFine95Perc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(480, 105)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(190, 22)
        Me.Label39.TabIndex = 88
        Me.Label39.Text = "Fine 1997"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiFine97Anni
        '
        Me.EtiFine97Anni.BackColor = System.Drawing.Color.White
        Me.EtiFine97Anni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine97Anni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine97Anni.Location = New System.Drawing.Point(690, 105)
        Me.EtiFine97Anni.Name = "EtiFine97Anni"
        Me.EtiFine97Anni.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine97Anni.TabIndex = 89
        Me.EtiFine97Anni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine97Mesi
        '
        Me.EtiFine97Mesi.BackColor = System.Drawing.Color.White
        Me.EtiFine97Mesi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine97Mesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine97Mesi.Location = New System.Drawing.Point(755, 105)
        Me.EtiFine97Mesi.Name = "EtiFine97Mesi"
        Me.EtiFine97Mesi.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine97Mesi.TabIndex = 90
        Me.EtiFine97Mesi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine97Perc
        '
        Me.EtiFine97Perc.BackColor = System.Drawing.Color.White
        Me.EtiFine97Perc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine97Perc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine97Perc.Location = New System.Drawing.Point(820, 105)
        Me.EtiFine97Perc.Name = "EtiFine97Perc"
        Me.EtiFine97Perc.Size = New System.Drawing.Size(80, 22)
        Me.EtiFine97Perc.TabIndex = 91
        Me.EtiFine97Perc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(480, 135)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(190, 22)
        Me.Label40.TabIndex = 92
        Me.Label40.Text = "Fine 2011"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiFine2011Anni
        '
        Me.EtiFine2011Anni.BackColor = System.Drawing.Color.White
        Me.EtiFine2011Anni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine2011Anni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine2011Anni.Location = New System.Drawing.Point(690, 135)
        Me.EtiFine2011Anni.Name = "EtiFine2011Anni"
        Me.EtiFine2011Anni.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine2011Anni.TabIndex = 93
        Me.EtiFine2011Anni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine2011Mesi
        '
        Me.EtiFine2011Mesi.BackColor = System.Drawing.Color.White
        Me.EtiFine2011Mesi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine2011Mesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine2011Mesi.Location = New System.Drawing.Point(755, 135)
        Me.EtiFine2011Mesi.Name = "EtiFine2011Mesi"
        Me.EtiFine2011Mesi.Size = New System.Drawing.Size(50, 22)
        Me.EtiFine2011Mesi.TabIndex = 94
        Me.EtiFine2011Mesi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiFine2011Perc
        '
        Me.EtiFine2011Perc.BackColor = System.Drawing.Color.White
        Me.EtiFine2011Perc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiFine2011Perc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiFine2011Perc.Location = New System.Drawing.Point(820, 135)
        Me.EtiFine2011Perc.Name = "EtiFine2011Perc"
        Me.EtiFine2011Perc.Size = New System.Drawing.Size(80, 22)
        Me.EtiFine2011Perc.TabIndex = 95
        Me.EtiFine2011Perc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(480, 165)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(190, 22)
        Me.Label41.TabIndex = 96
        Me.Label41.Text = "Alla data di pensione"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiDataCessazioneAnni
        '
        Me.EtiDataCessazioneAnni.BackColor = System.Drawing.Color.White
        Me.EtiDataCessazioneAnni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataCessazioneAnni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataCessazioneAnni.Location = New System.Drawing.Point(690, 165)
        Me.EtiDataCessazioneAnni.Name = "EtiDataCessazioneAnni"
        Me.EtiDataCessazioneAnni.Size = New System.Drawing.Size(50, 22)
        Me.EtiDataCessazioneAnni.TabIndex = 97
        Me.EtiDataCessazioneAnni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiDataCessazioneMesi
        '
        Me.EtiDataCessazioneMesi.BackColor = System.Drawing.Color.White
        Me.EtiDataCessazioneMesi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataCessazioneMesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataCessazioneMesi.Location = New System.Drawing.Point(755, 165)
        Me.EtiDataCessazioneMesi.Name = "EtiDataCessazioneMesi"
        Me.EtiDataCessazioneMesi.Size = New System.Drawing.Size(50, 22)
        Me.EtiDataCessazioneMesi.TabIndex = 98
        Me.EtiDataCessazioneMesi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EtiDataCessazionePerc
        '
        Me.EtiDataCessazionePerc.BackColor = System.Drawing.Color.White
        Me.EtiDataCessazionePerc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiDataCessazionePerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDataCessazionePerc.Location = New System.Drawing.Point(820, 165)
        Me.EtiDataCessazionePerc.Name = "EtiDataCessazionePerc"
        Me.EtiDataCessazionePerc.Size = New System.Drawing.Size(80, 22)
        Me.EtiDataCessazionePerc.TabIndex = 99
        Me.EtiDataCessazionePerc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(480, 195)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(190, 22)
        Me.Label42.TabIndex = 100
        Me.Label42.Text = "Coefficiente contributivo"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EtiPercentualeContributivo
        '
        Me.EtiPercentualeContributivo.BackColor = System.Drawing.Color.White
        Me.EtiPercentualeContributivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EtiPercentualeContributivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiPercentualeContributivo.Location = New System.Drawing.Point(820, 195)
        Me.EtiPercentualeContributivo.Name = "EtiPercentualeContributivo"
        Me.EtiPercentualeContributivo.Size = New System.Drawing.Size(80, 22)
        Me.EtiPercentualeContributivo.TabIndex = 101
        Me.EtiPercentualeContributivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdCalcola
        '
        Me.CmdCalcola.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdCalcola.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCalcola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCalcola.ForeColor = System.Drawing.Color.Black
        Me.CmdCalcola.Location = New System.Drawing.Point(782, 462)
        Me.CmdCalcola.Name = "CmdCalcola"
        Me.CmdCalcola.Size = New System.Drawing.Size(90, 28)
        Me.CmdCalcola.TabIndex = 1
        Me.CmdCalcola.Text = "&Calcola"
        Me.CmdCalcola.UseVisualStyleBackColor = False
        '
        'CmdChiudi
        '
        Me.CmdChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdChiudi.BackColor = System.Drawing.SystemColors.Control
        Me.CmdChiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChiudi.ForeColor = System.Drawing.Color.Black
        Me.CmdChiudi.Location = New System.Drawing.Point(882, 462)
        Me.CmdChiudi.Name = "CmdChiudi"
        Me.CmdChiudi.Size = New System.Drawing.Size(90, 28)
        Me.CmdChiudi.TabIndex = 2
        Me.CmdChiudi.Text = "&Chiudi"
        Me.CmdChiudi.UseVisualStyleBackColor = False
        '
        'EtiDatoErrore
        '
        Me.EtiDatoErrore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EtiDatoErrore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtiDatoErrore.ForeColor = System.Drawing.Color.Red
        Me.EtiDatoErrore.Location = New System.Drawing.Point(12, 462)
        Me.EtiDatoErrore.Name = "EtiDatoErrore"
        Me.EtiDatoErrore.Size = New System.Drawing.Size(760, 28)
        Me.EtiDatoErrore.TabIndex = 3
        Me.EtiDatoErrore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmAnagrafe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 502)
        Me.Controls.Add(Me.EtiDatoErrore)
        Me.Controls.Add(Me.CmdChiudi)
        Me.Controls.Add(Me.CmdCalcola)
        Me.Controls.Add(Me.TabDatiAnagrafe)
        Me.Name = "FrmAnagrafe"
        Me.Text = "Anagrafe"
        Me.TabDatiAnagrafe.ResumeLayout(False)
        Me.TabAnagrafe.ResumeLayout(False)
        Me.TabAnagrafe.PerformLayout()
        Me.TabServizi.ResumeLayout(False)
        CType(Me.GrdServizi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStipendi.ResumeLayout(False)
        CType(Me.GrdStipendi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRisultati.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabDatiAnagrafe As System.Windows.Forms.TabControl
    Friend WithEvents TabAnagrafe As System.Windows.Forms.TabPage
    Friend WithEvents TabServizi As System.Windows.Forms.TabPage
    Friend WithEvents GrdServizi As System.Windows.Forms.DataGridView
    Friend WithEvents NomeServizio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AnniServizio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MesiServizio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GiorniServizio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValidoPensione As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ValidoBuonuscita As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TabStipendi As System.Windows.Forms.TabPage
    Friend WithEvents GrdStipendi As System.Windows.Forms.DataGridView
    Friend WithEvents CmdNuovoStipendio As System.Windows.Forms.Button
    Friend WithEvents CmdEliminaStipendio As System.Windows.Forms.Button
    Friend WithEvents TabRisultati As System.Windows.Forms.TabPage
    Friend WithEvents CmdCalcola As System.Windows.Forms.Button
    Friend WithEvents CmdChiudi As System.Windows.Forms.Button
    Friend WithEvents EtiDatoErrore As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCodiceDipende As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DbcSesso As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MtxtDataNascita As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MtxtDataImmissioneGiuridica As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MtxtDataImmissioneEconomica As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DbcMansione As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MtxtMesePensione As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MtxtAnnoPensione As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MtxtMeseCalcoloStipendio As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MtxtAnnoCalcoloStipendio As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CkDataCessazioneFornita As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MtxtMeseCessazione As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MtxtAnnoCessazione As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DbcTipoPensione As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DbcTipoTFS_TFR As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DbcRegione As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MtxtTipoLavoro As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MtxtNumeroFigliOpzioneDonna As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CkPartTime As System.Windows.Forms.CheckBox
    Friend WithEvents CkOpzioneTuttoContributivo As System.Windows.Forms.CheckBox
    Friend WithEvents CkOpzioneQuota103 As System.Windows.Forms.CheckBox
    Friend WithEvents CkOrfanoGuerra As System.Windows.Forms.CheckBox
    Friend WithEvents CkPensioneReversibilita As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtBeneficiariReversibilita As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtPercentualeReversibilita As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MtxtDatoConiuge As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MtxtNumeroFigliMin3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MtxtNumeroFigliMag3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents MtxtNumeroAltriFam As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensione As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents EtiDataCessazioneLavoro As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents EtiEtaAnniDataPensione As System.Windows.Forms.Label
    Friend WithEvents EtiEtaMesiDataPensione As System.Windows.Forms.Label
    Friend WithEvents EtiEtaGiorniDataPensione As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneVecchiaia As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneAnticipata As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneDufficio As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneQuota100 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneQuota102 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneQuota103 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneQuota103_Contributivo As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents EtiData35AnniOpzioneDonna As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents EtiDataOpzioneDonna As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents EtiFine92Anni As System.Windows.Forms.Label
    Friend WithEvents EtiFine92Mesi As System.Windows.Forms.Label
    Friend WithEvents EtiFine92Perc As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents EtiFine95Anni As System.Windows.Forms.Label
    Friend WithEvents EtiFine95Mesi As System.Windows.Forms.Label
    Friend WithEvents EtiFine95Perc As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents EtiFine97Anni As System.Windows.Forms.Label
    Friend WithEvents EtiFine97Mesi As System.Windows.Forms.Label
    Friend WithEvents EtiFine97Perc As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents EtiFine2011Anni As System.Windows.Forms.Label
    Friend WithEvents EtiFine2011Mesi As System.Windows.Forms.Label
    Friend WithEvents EtiFine2011Perc As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents EtiDataCessazioneAnni As System.Windows.Forms.Label
    Friend WithEvents EtiDataCessazioneMesi As System.Windows.Forms.Label
    Friend WithEvents EtiDataCessazionePerc As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents EtiPercentualeContributivo As System.Windows.Forms.Label
End Class
