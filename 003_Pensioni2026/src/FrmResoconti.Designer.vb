<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmResoconti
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
        Me.EtiTipoPensione = New System.Windows.Forms.Label()
        Me.EtiErrore = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EtiDataPensione = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EtiDataCessazione = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EtiDataInizioContributivo = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.EtiDataCalcolo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.EtiAnniPensione = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.EtiMesiPensione = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.EtiStipendioFinaleQuotaA = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.EtiPercentualeQuotaA = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.EtiImpPensQuotaA = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.EtiStipendioMedioQuotaB = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.EtiPercentualeQuotaB = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.EtiImpPensQuotaB = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.EtiPercentualeContributivo = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.EtiImpMontanteContributivo = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.EtiImpPensContributivo = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.EtiImpPensioneTotaleLorda = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.EtiImpPensioneTotaleRidotta = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.EtiDetLavDip = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.EtiDetConiuge = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.EtiDetFigli = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.EtiDetAltriFam = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.EtiIrpefSuPens = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.EtiIrpefRegionale = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.EtiImpPensioneNetta = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'EtiTipoPensione
        '
        Me.EtiTipoPensione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EtiTipoPensione.Location = New System.Drawing.Point(12, 12)
        Me.EtiTipoPensione.Name = "EtiTipoPensione"
        Me.EtiTipoPensione.Size = New System.Drawing.Size(756, 24)
        Me.EtiTipoPensione.TabIndex = 0
        Me.EtiTipoPensione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EtiErrore
        '
        Me.EtiErrore.ForeColor = System.Drawing.Color.Red
        Me.EtiErrore.Location = New System.Drawing.Point(12, 42)
        Me.EtiErrore.Name = "EtiErrore"
        Me.EtiErrore.Size = New System.Drawing.Size(756, 40)
        Me.EtiErrore.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Data pensione"
        '
        'EtiDataPensione
        '
        Me.EtiDataPensione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataPensione.Location = New System.Drawing.Point(200, 95)
        Me.EtiDataPensione.Name = "EtiDataPensione"
        Me.EtiDataPensione.Size = New System.Drawing.Size(158, 24)
        Me.EtiDataPensione.TabIndex = 3
        Me.EtiDataPensione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Data cessazione"
        '
        'EtiDataCessazione
        '
        Me.EtiDataCessazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataCessazione.Location = New System.Drawing.Point(200, 125)
        Me.EtiDataCessazione.Name = "EtiDataCessazione"
        Me.EtiDataCessazione.Size = New System.Drawing.Size(158, 24)
        Me.EtiDataCessazione.TabIndex = 5
        Me.EtiDataCessazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Inizio contributivo"
        '
        'EtiDataInizioContributivo
        '
        Me.EtiDataInizioContributivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataInizioContributivo.Location = New System.Drawing.Point(200, 155)
        Me.EtiDataInizioContributivo.Name = "EtiDataInizioContributivo"
        Me.EtiDataInizioContributivo.Size = New System.Drawing.Size(158, 24)
        Me.EtiDataInizioContributivo.TabIndex = 7
        Me.EtiDataInizioContributivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 190)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Data calcolo"
        '
        'EtiDataCalcolo
        '
        Me.EtiDataCalcolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDataCalcolo.Location = New System.Drawing.Point(200, 185)
        Me.EtiDataCalcolo.Name = "EtiDataCalcolo"
        Me.EtiDataCalcolo.Size = New System.Drawing.Size(158, 24)
        Me.EtiDataCalcolo.TabIndex = 9
        Me.EtiDataCalcolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Anni utili pensione"
        '
        'EtiAnniPensione
        '
        Me.EtiAnniPensione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiAnniPensione.Location = New System.Drawing.Point(200, 215)
        Me.EtiAnniPensione.Name = "EtiAnniPensione"
        Me.EtiAnniPensione.Size = New System.Drawing.Size(158, 24)
        Me.EtiAnniPensione.TabIndex = 11
        Me.EtiAnniPensione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Mesi utili pensione"
        '
        'EtiMesiPensione
        '
        Me.EtiMesiPensione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiMesiPensione.Location = New System.Drawing.Point(200, 245)
        Me.EtiMesiPensione.Name = "EtiMesiPensione"
        Me.EtiMesiPensione.Size = New System.Drawing.Size(158, 24)
        Me.EtiMesiPensione.TabIndex = 13
        Me.EtiMesiPensione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Stipendio finale quota A"
        '
        'EtiStipendioFinaleQuotaA
        '
        Me.EtiStipendioFinaleQuotaA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiStipendioFinaleQuotaA.Location = New System.Drawing.Point(200, 275)
        Me.EtiStipendioFinaleQuotaA.Name = "EtiStipendioFinaleQuotaA"
        Me.EtiStipendioFinaleQuotaA.Size = New System.Drawing.Size(158, 24)
        Me.EtiStipendioFinaleQuotaA.TabIndex = 15
        Me.EtiStipendioFinaleQuotaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 310)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Percentuale quota A"
        '
        'EtiPercentualeQuotaA
        '
        Me.EtiPercentualeQuotaA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercentualeQuotaA.Location = New System.Drawing.Point(200, 305)
        Me.EtiPercentualeQuotaA.Name = "EtiPercentualeQuotaA"
        Me.EtiPercentualeQuotaA.Size = New System.Drawing.Size(158, 24)
        Me.EtiPercentualeQuotaA.TabIndex = 17
        Me.EtiPercentualeQuotaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 340)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Quota A"
        '
        'EtiImpPensQuotaA
        '
        Me.EtiImpPensQuotaA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpPensQuotaA.Location = New System.Drawing.Point(200, 335)
        Me.EtiImpPensQuotaA.Name = "EtiImpPensQuotaA"
        Me.EtiImpPensQuotaA.Size = New System.Drawing.Size(158, 24)
        Me.EtiImpPensQuotaA.TabIndex = 19
        Me.EtiImpPensQuotaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 370)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Stipendio medio quota B"
        '
        'EtiStipendioMedioQuotaB
        '
        Me.EtiStipendioMedioQuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiStipendioMedioQuotaB.Location = New System.Drawing.Point(200, 365)
        Me.EtiStipendioMedioQuotaB.Name = "EtiStipendioMedioQuotaB"
        Me.EtiStipendioMedioQuotaB.Size = New System.Drawing.Size(158, 24)
        Me.EtiStipendioMedioQuotaB.TabIndex = 21
        Me.EtiStipendioMedioQuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 400)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Percentuale quota B"
        '
        'EtiPercentualeQuotaB
        '
        Me.EtiPercentualeQuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercentualeQuotaB.Location = New System.Drawing.Point(200, 395)
        Me.EtiPercentualeQuotaB.Name = "EtiPercentualeQuotaB"
        Me.EtiPercentualeQuotaB.Size = New System.Drawing.Size(158, 24)
        Me.EtiPercentualeQuotaB.TabIndex = 23
        Me.EtiPercentualeQuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 430)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Quota B"
        '
        'EtiImpPensQuotaB
        '
        Me.EtiImpPensQuotaB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpPensQuotaB.Location = New System.Drawing.Point(200, 425)
        Me.EtiImpPensQuotaB.Name = "EtiImpPensQuotaB"
        Me.EtiImpPensQuotaB.Size = New System.Drawing.Size(158, 24)
        Me.EtiImpPensQuotaB.TabIndex = 25
        Me.EtiImpPensQuotaB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(402, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Percentuale contributivo"
        '
        'EtiPercentualeContributivo
        '
        Me.EtiPercentualeContributivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiPercentualeContributivo.Location = New System.Drawing.Point(590, 95)
        Me.EtiPercentualeContributivo.Name = "EtiPercentualeContributivo"
        Me.EtiPercentualeContributivo.Size = New System.Drawing.Size(158, 24)
        Me.EtiPercentualeContributivo.TabIndex = 27
        Me.EtiPercentualeContributivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(402, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Montante contributivo"
        '
        'EtiImpMontanteContributivo
        '
        Me.EtiImpMontanteContributivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpMontanteContributivo.Location = New System.Drawing.Point(590, 125)
        Me.EtiImpMontanteContributivo.Name = "EtiImpMontanteContributivo"
        Me.EtiImpMontanteContributivo.Size = New System.Drawing.Size(158, 24)
        Me.EtiImpMontanteContributivo.TabIndex = 29
        Me.EtiImpMontanteContributivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(402, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Quota contributiva"
        '
        'EtiImpPensContributivo
        '
        Me.EtiImpPensContributivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpPensContributivo.Location = New System.Drawing.Point(590, 155)
        Me.EtiImpPensContributivo.Name = "EtiImpPensContributivo"
        Me.EtiImpPensContributivo.Size = New System.Drawing.Size(158, 24)
        Me.EtiImpPensContributivo.TabIndex = 31
        Me.EtiImpPensContributivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(402, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Pensione lorda mensile"
        '
        'EtiImpPensioneTotaleLorda
        '
        Me.EtiImpPensioneTotaleLorda.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpPensioneTotaleLorda.Location = New System.Drawing.Point(590, 185)
        Me.EtiImpPensioneTotaleLorda.Name = "EtiImpPensioneTotaleLorda"
        Me.EtiImpPensioneTotaleLorda.Size = New System.Drawing.Size(158, 24)
        Me.EtiImpPensioneTotaleLorda.TabIndex = 33
        Me.EtiImpPensioneTotaleLorda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(402, 220)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Pensione lorda ridotta"
        '
        'EtiImpPensioneTotaleRidotta
        '
        Me.EtiImpPensioneTotaleRidotta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpPensioneTotaleRidotta.Location = New System.Drawing.Point(590, 215)
        Me.EtiImpPensioneTotaleRidotta.Name = "EtiImpPensioneTotaleRidotta"
        Me.EtiImpPensioneTotaleRidotta.Size = New System.Drawing.Size(158, 24)
        Me.EtiImpPensioneTotaleRidotta.TabIndex = 35
        Me.EtiImpPensioneTotaleRidotta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(402, 250)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Detrazione pensione"
        '
        'EtiDetLavDip
        '
        Me.EtiDetLavDip.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDetLavDip.Location = New System.Drawing.Point(590, 245)
        Me.EtiDetLavDip.Name = "EtiDetLavDip"
        Me.EtiDetLavDip.Size = New System.Drawing.Size(158, 24)
        Me.EtiDetLavDip.TabIndex = 37
        Me.EtiDetLavDip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(402, 280)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Detrazione coniuge"
        '
        'EtiDetConiuge
        '
        Me.EtiDetConiuge.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDetConiuge.Location = New System.Drawing.Point(590, 275)
        Me.EtiDetConiuge.Name = "EtiDetConiuge"
        Me.EtiDetConiuge.Size = New System.Drawing.Size(158, 24)
        Me.EtiDetConiuge.TabIndex = 39
        Me.EtiDetConiuge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(402, 310)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Detrazione figli"
        '
        'EtiDetFigli
        '
        Me.EtiDetFigli.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDetFigli.Location = New System.Drawing.Point(590, 305)
        Me.EtiDetFigli.Name = "EtiDetFigli"
        Me.EtiDetFigli.Size = New System.Drawing.Size(158, 24)
        Me.EtiDetFigli.TabIndex = 41
        Me.EtiDetFigli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(402, 340)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "Detrazione altri familiari"
        '
        'EtiDetAltriFam
        '
        Me.EtiDetAltriFam.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiDetAltriFam.Location = New System.Drawing.Point(590, 335)
        Me.EtiDetAltriFam.Name = "EtiDetAltriFam"
        Me.EtiDetAltriFam.Size = New System.Drawing.Size(158, 24)
        Me.EtiDetAltriFam.TabIndex = 43
        Me.EtiDetAltriFam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(402, 370)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "IRPEF"
        '
        'EtiIrpefSuPens
        '
        Me.EtiIrpefSuPens.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiIrpefSuPens.Location = New System.Drawing.Point(590, 365)
        Me.EtiIrpefSuPens.Name = "EtiIrpefSuPens"
        Me.EtiIrpefSuPens.Size = New System.Drawing.Size(158, 24)
        Me.EtiIrpefSuPens.TabIndex = 45
        Me.EtiIrpefSuPens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(402, 400)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "Addizionale regionale"
        '
        'EtiIrpefRegionale
        '
        Me.EtiIrpefRegionale.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiIrpefRegionale.Location = New System.Drawing.Point(590, 395)
        Me.EtiIrpefRegionale.Name = "EtiIrpefRegionale"
        Me.EtiIrpefRegionale.Size = New System.Drawing.Size(158, 24)
        Me.EtiIrpefRegionale.TabIndex = 47
        Me.EtiIrpefRegionale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(402, 430)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "Pensione netta mensile"
        '
        'EtiImpPensioneNetta
        '
        Me.EtiImpPensioneNetta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EtiImpPensioneNetta.Location = New System.Drawing.Point(590, 425)
        Me.EtiImpPensioneNetta.Name = "EtiImpPensioneNetta"
        Me.EtiImpPensioneNetta.Size = New System.Drawing.Size(158, 24)
        Me.EtiImpPensioneNetta.TabIndex = 49
        Me.EtiImpPensioneNetta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmResoconti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(780, 460)
        Me.Controls.Add(Me.EtiTipoPensione)
        Me.Controls.Add(Me.EtiErrore)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.EtiDataPensione)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.EtiDataCessazione)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.EtiDataInizioContributivo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.EtiDataCalcolo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.EtiAnniPensione)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.EtiMesiPensione)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.EtiStipendioFinaleQuotaA)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.EtiPercentualeQuotaA)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.EtiImpPensQuotaA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.EtiStipendioMedioQuotaB)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.EtiPercentualeQuotaB)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.EtiImpPensQuotaB)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.EtiPercentualeContributivo)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.EtiImpMontanteContributivo)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.EtiImpPensContributivo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.EtiImpPensioneTotaleLorda)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.EtiImpPensioneTotaleRidotta)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.EtiDetLavDip)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.EtiDetConiuge)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.EtiDetFigli)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.EtiDetAltriFam)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.EtiIrpefSuPens)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.EtiIrpefRegionale)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.EtiImpPensioneNetta)
        Me.Name = "FrmResoconti"
        Me.Text = "Resoconto calcolo pensione"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EtiTipoPensione As System.Windows.Forms.Label
    Friend WithEvents EtiErrore As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensione As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EtiDataCessazione As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EtiDataInizioContributivo As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EtiDataCalcolo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EtiAnniPensione As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents EtiMesiPensione As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents EtiStipendioFinaleQuotaA As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents EtiPercentualeQuotaA As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents EtiImpPensQuotaA As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents EtiStipendioMedioQuotaB As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents EtiPercentualeQuotaB As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents EtiImpPensQuotaB As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents EtiPercentualeContributivo As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents EtiImpMontanteContributivo As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents EtiImpPensContributivo As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents EtiImpPensioneTotaleLorda As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents EtiImpPensioneTotaleRidotta As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents EtiDetLavDip As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents EtiDetConiuge As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents EtiDetFigli As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents EtiDetAltriFam As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents EtiIrpefSuPens As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents EtiIrpefRegionale As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents EtiImpPensioneNetta As System.Windows.Forms.Label
End Class
