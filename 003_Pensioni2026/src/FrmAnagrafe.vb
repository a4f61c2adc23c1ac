''' <summary>
''' The anagrafe form: hands the employee's personal data, the service periods and the monthly
''' salaries to Vb_AvvioPensione.DatiAnagrafe, which every calculation reads, and shows what the
''' classes compute from them. Nothing is saved.
''' </summary>
Public Class FrmAnagrafe

    ''' <summary>
    ''' One row of GrdServizi for each slot of DatiAnagrafe.C_TabValori from 1 to 15. Slot 0 has no
    ''' row, because slot 15 is copied into it. Slot 1 is the role, worked out from the hiring and
    ''' cessation dates, so its row is only shown.
    ''' </summary>
    Private ReadOnly NomiServizi() As String = {"", "Ruolo", "Preruolo 1", "Preruolo 2", "Preruolo 3",
        "Preruolo 4", "Preruolo 5", "Ricongiunzione", "Riscatto università", "Servizio militare",
        "Figurativo fino al 1992", "Figurativo 1993-1995", "Figurativo 1996-1997",
        "Figurativo 1998-2011", "Figurativo dal 2012", "Cumulo"}

    Private Sub FrmAnagrafe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DbcMansione.DataSource = Vb_AvvioPensione.DsArcPensDip.TabMansione
            DbcMansione.DisplayMember = "NomeMansione"
            DbcMansione.ValueMember = "CodiceMansione"

            DbcRegione.DataSource = Vb_AvvioPensione.TabRegione
            DbcRegione.DisplayMember = "NomeRegione"
            DbcRegione.ValueMember = "CodiceRegione"

            ' The pension types that ClsAnagrafe.NomeTipoPensione knows.
            Dim TabTipoPensione As New DataTable("TipoPensione")
            TabTipoPensione.Columns.Add("CodiceTipoPensione", GetType(String))
            TabTipoPensione.Columns.Add("NomeTipoPensione", GetType(String))
            TabTipoPensione.Rows.Add("Ant", "Anticipata")
            TabTipoPensione.Rows.Add("Anz", "Anzianità")
            TabTipoPensione.Rows.Add("Vec", "Vecchiaia")
            TabTipoPensione.Rows.Add("InT", "Inabilità totale")
            TabTipoPensione.Rows.Add("InM", "Inabilità alla mansione")
            DbcTipoPensione.DataSource = TabTipoPensione
            DbcTipoPensione.DisplayMember = "NomeTipoPensione"
            DbcTipoPensione.ValueMember = "CodiceTipoPensione"

            ' Unbound, as GrdServizi: a column for each column of the monthly salaries.
            For Each Colonna As DataColumn In Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Columns
                GrdStipendi.Columns.Add(Colonna.ColumnName, Colonna.ColumnName)
            Next

            MostraDatiAnagrafe()
        Catch ex As Exception
            MostraErrore(ex, "Anagrafe", "Carica form")
        End Try
    End Sub

    Private Sub CmdCalcola_Click(sender As Object, e As EventArgs) Handles CmdCalcola.Click
        Calcola()
    End Sub

    Private Sub CmdChiudi_Click(sender As Object, e As EventArgs) Handles CmdChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows in the controls the data that DatiAnagrafe holds, at first those of DatiIniziali.
    ''' </summary>
    Private Sub MostraDatiAnagrafe()
        With Vb_AvvioPensione.DatiAnagrafe
            TxtCodiceDipende.Text = .CodiceDipende
            DbcSesso.SelectedItem = .Sesso
            MtxtDataNascita.Text = .DataNascitaP
            MtxtDataImmissioneGiuridica.Text = .DataImmissioneGiuridicaP
            MtxtDataImmissioneEconomica.Text = .DataImmissioneEconomicaP
            MtxtMesePensione.Text = .MesePensione
            MtxtAnnoPensione.Text = .AnnoPensione
            MtxtMeseCalcoloStipendio.Text = .MeseCalcoloStipendio
            MtxtAnnoCalcoloStipendio.Text = .AnnoCalcoloStipendio
            CkDataCessazioneFornita.Checked = .FlagDataCessazioneFornita
            MtxtMeseCessazione.Text = .MeseCessazioneFornito
            MtxtAnnoCessazione.Text = .AnnoCessazioneFornito
            MtxtTipoLavoro.Text = .TipoLavoro
            MtxtNumeroFigliOpzioneDonna.Text = .NumeroFigliOpzioneDonna2023.ToString
            ' SelectedValue matches on the type of the table's column, so the code is converted to it.
            DbcMansione.SelectedValue = Convert.ChangeType(.CodiceMansioneImmissione, Vb_AvvioPensione.DsArcPensDip.TabMansione.Columns("CodiceMansione").DataType)
            DbcRegione.SelectedValue = Convert.ChangeType(Vb_AvvioPensione.CodiceRegione, Vb_AvvioPensione.TabRegione.Columns("CodiceRegione").DataType)
            DbcTipoPensione.SelectedValue = .CodiceTipoPensione
            DbcTipoTFS_TFR.SelectedIndex = .TipoCalcoloTFS_TFR
            CkPartTime.Checked = .CkPartTimeP
            CkOpzioneTuttoContributivo.Checked = .OpzioneTuttoContributivo
            CkOpzioneQuota103.Checked = .OpzioneQuota103
            CkOrfanoGuerra.Checked = .OrfanoGuerra
            CkPensioneReversibilita.Checked = .FlagPensioneReversibilita
            TxtBeneficiariReversibilita.Text = .BeneficiariReversibilita
            TxtPercentualeReversibilita.Text = .PercentualeReversibilita
            MtxtDatoConiuge.Text = .DatoConiuge.ToString
            MtxtNumeroFigliMin3.Text = .NumeroFigliMin3.ToString
            MtxtNumeroFigliMag3.Text = .NumeroFigliMag3.ToString
            MtxtNumeroAltriFam.Text = .NumeroAltriFam.ToString

            GrdServizi.Rows.Clear()
            For Indice As Integer = 1 To 15
                GrdServizi.Rows.Add(NomiServizi(Indice), .C_TabValori.Anni(Indice), .C_TabValori.Mesi(Indice), .C_TabValori.Giorni(Indice),
                                    CBool(.C_TabValori.ValidoPensione(Indice)), CBool(.C_TabValori.ValidoBuonuscita(Indice)))
            Next
            GrdServizi.Rows(0).ReadOnly = True
        End With

        GrdStipendi.Rows.Clear()
        For Each Riga As DataRow In Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows
            GrdStipendi.Rows.Add(Riga.ItemArray)
        Next
    End Sub

    ''' <summary>
    ''' Hands the controls to DatiAnagrafe through its setters. The economic hiring date goes before
    ''' the pension month and year and before OpzioneTuttoContributivo, which read it; the
    ''' cessation month and year go before the pension ones, whose setters pass the end of work on.
    ''' </summary>
    Private Sub AggiornaDatiAnagrafe()
        GrdServizi.EndEdit()
        GrdStipendi.EndEdit()
        With Vb_AvvioPensione.DatiAnagrafe
            .CodiceDipende = TxtCodiceDipende.Text
            .Sesso = DbcSesso.Text
            .DataNascitaP = MtxtDataNascita.Text
            .DataImmissioneGiuridicaP = MtxtDataImmissioneGiuridica.Text
            .DataImmissioneEconomicaP = MtxtDataImmissioneEconomica.Text
            .FlagDataCessazioneFornita = CkDataCessazioneFornita.Checked
            If CkDataCessazioneFornita.Checked Then
                .MeseCessazioneFornito = MtxtMeseCessazione.Text
                .AnnoCessazioneFornito = MtxtAnnoCessazione.Text
            End If
            .AnnoPensione = MtxtAnnoPensione.Text
            .MesePensione = MtxtMesePensione.Text
            .AnnoCalcoloStipendio = MtxtAnnoCalcoloStipendio.Text
            .MeseCalcoloStipendio = MtxtMeseCalcoloStipendio.Text
            .TipoLavoro = MtxtTipoLavoro.Text
            .NumeroFigliOpzioneDonna2023 = CShort(Val(MtxtNumeroFigliOpzioneDonna.Text))
            .CodiceMansioneImmissione = CInt(DbcMansione.SelectedValue)
            .CodiceTipoPensione = DbcTipoPensione.SelectedValue
            .TipoCalcoloTFS_TFR = DbcTipoTFS_TFR.SelectedIndex
            .CkPartTimeP = CkPartTime.Checked
            .OpzioneTuttoContributivo = CkOpzioneTuttoContributivo.Checked
            .OpzioneQuota103 = CkOpzioneQuota103.Checked
            .OrfanoGuerra = CkOrfanoGuerra.Checked
            ' Turning the flag off clears beneficiaries and percentage, so they are set only with it on.
            .FlagPensioneReversibilita = CkPensioneReversibilita.Checked
            If CkPensioneReversibilita.Checked Then
                .BeneficiariReversibilita = TxtBeneficiariReversibilita.Text
                .PercentualeReversibilita = TxtPercentualeReversibilita.Text
            End If
            .DatoConiuge = CInt(Val(MtxtDatoConiuge.Text))
            .NumeroFigliMin3 = CInt(Val(MtxtNumeroFigliMin3.Text))
            .NumeroFigliMag3 = CInt(Val(MtxtNumeroFigliMag3.Text))
            .NumeroAltriFam = CInt(Val(MtxtNumeroAltriFam.Text))

            For Each Riga As DataGridViewRow In GrdServizi.Rows
                Dim Indice As Integer = Riga.Index + 1
                If Indice = 1 Then Continue For
                .C_TabValori.Anni(Indice) = CInt(Val(Riga.Cells("AnniServizio").Value & ""))
                .C_TabValori.Mesi(Indice) = CInt(Val(Riga.Cells("MesiServizio").Value & ""))
                .C_TabValori.Giorni(Indice) = CInt(Val(Riga.Cells("GiorniServizio").Value & ""))
                .C_TabValori.ValidoPensione(Indice) = CBool(Riga.Cells("ValidoPensione").Value)
                .C_TabValori.ValidoBuonuscita(Indice) = CBool(Riga.Cells("ValidoBuonuscita").Value)
            Next
        End With
        Vb_AvvioPensione.CodiceRegione = CInt(DbcRegione.SelectedValue)

        ' The calculation takes the first row as the first month, so the rows go in Anno, Mese
        ' order; an amount left blank keeps the column's 0.
        With Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili
            .Clear()
            For Each Riga As DataGridViewRow In GrdStipendi.Rows.Cast(Of DataGridViewRow).OrderBy(Function(R) CInt(R.Cells("Anno").Value) * 12 + CInt(R.Cells("Mese").Value))
                Dim NuovaRiga As DataRow = .NewRow
                For Each Cella As DataGridViewCell In Riga.Cells
                    If Cella.Value & "" <> "" Then NuovaRiga(Cella.ColumnIndex) = CDec(Cella.Value)
                Next
                .Rows.Add(NuovaRiga)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Adds the month after the last row, or the month of the economic hiring when there is none.
    ''' </summary>
    Private Sub CmdNuovoStipendio_Click(sender As Object, e As EventArgs) Handles CmdNuovoStipendio.Click
        Try
            Dim Mese As Date
            If GrdStipendi.Rows.Count = 0 Then
                Mese = CDate(MtxtDataImmissioneEconomica.Text)
            Else
                With GrdStipendi.Rows(GrdStipendi.Rows.Count - 1)
                    Mese = DateSerial(CInt(.Cells("Anno").Value), CInt(.Cells("Mese").Value) + 1, 1)
                End With
            End If
            GrdStipendi.Rows.Add(Mese.Year, Mese.Month)
            GrdStipendi.CurrentCell = GrdStipendi.Rows(GrdStipendi.Rows.Count - 1).Cells("Stipendio")
            GrdStipendi.Focus()
        Catch ex As Exception
            MostraErrore(ex, "Anagrafe", "Nuovo stipendio")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the rows of the selected cells: a row selected by its header is not the current one
    ''' under Mono.
    ''' </summary>
    Private Sub CmdEliminaStipendio_Click(sender As Object, e As EventArgs) Handles CmdEliminaStipendio.Click
        For Each Riga As DataGridViewRow In GrdStipendi.SelectedCells.Cast(Of DataGridViewCell).Select(Function(Cella) Cella.OwningRow).Distinct.ToList
            GrdStipendi.Rows.Remove(Riga)
        Next
    End Sub

    ''' <summary>
    ''' The setters turn a date they cannot read, or one out of order, into DataErrata; such a date
    ''' stops the calculation and its error is shown in place of the results.
    ''' </summary>
    Private Function ControllaDate(ByRef Errore As String) As Boolean
        With Vb_AvvioPensione.DatiAnagrafe
            If .DataNascita = DataErrata Then
                Errore = "La data di nascita sembra errata"
            ElseIf Not .ControllaEsattezzaDateImmissione() Then
                Errore = .DatoErrore
            ElseIf .DataPensione = DataErrata Then
                Errore = "La data di pensionamento sembra errata"
            ElseIf .DataCessazioneLavoro = DataErrata Then
                Errore = "La data di cessazione sembra errata"
            Else
                Return True
            End If
        End With
        Return False
    End Function

    Private Sub Calcola()
        Try
            Dim Errore As String = ""
            AzzeraRisultati()
            AggiornaDatiAnagrafe()
            If Not ControllaDate(Errore) Then
                AggiornaEtichetta(Errore, EtiDatoErrore)
                Exit Sub
            End If
            If Not Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.Ricalcola() Then
                AggiornaEtichetta("Calcolo dei dati utili non effettuato", EtiDatoErrore)
                Exit Sub
            End If
            MostraRisultati()
        Catch ex As Exception
            MostraErrore(ex, "Anagrafe", "Calcola")
        End Try
    End Sub

    Private Sub AzzeraRisultati()
        EtiDatoErrore.Text = ""
        For Each Etichetta As Control In TabRisultati.Controls
            If Etichetta.Name.StartsWith("Eti") Then Etichetta.Text = ""
        Next
    End Sub

    Private Sub MostraRisultati()
        With Vb_AvvioPensione.DatiAnagrafe
            ' The role, slot 1, is worked out from the dates.
            GrdServizi.Rows(0).Cells("AnniServizio").Value = .C_TabValori.Anni(1)
            GrdServizi.Rows(0).Cells("MesiServizio").Value = .C_TabValori.Mesi(1)
            GrdServizi.Rows(0).Cells("GiorniServizio").Value = .C_TabValori.Giorni(1)

            AggiornaEtichetta(.DataPensione, EtiDataPensione)
            AggiornaEtichetta(.DataCessazioneLavoro, EtiDataCessazioneLavoro)
            AggiornaEtichetta(.EtaAnniDataPensione, EtiEtaAnniDataPensione)
            AggiornaEtichetta(.EtaMesiDataPensione, EtiEtaMesiDataPensione)
            AggiornaEtichetta(.EtaGiorniDataPensione, EtiEtaGiorniDataPensione)

            With .C_DatiUtili_Calcolo.C_Possibilita
                AggiornaEtichetta(.DataPensioneVecchiaia, EtiDataPensioneVecchiaia)
                AggiornaEtichetta(.DataPensioneAnticipata, EtiDataPensioneAnticipata)
                AggiornaEtichetta(.DataPensioneDufficio, EtiDataPensioneDufficio)
                AggiornaEtichetta(.DataPensioneQuota100, EtiDataPensioneQuota100)
                AggiornaEtichetta(.DataPensioneQuota102, EtiDataPensioneQuota102)
                AggiornaEtichetta(.DataPensioneQuota103, EtiDataPensioneQuota103)
                AggiornaEtichetta(.DataPensioneQuota103_Contributivo, EtiDataPensioneQuota103_Contributivo)
                AggiornaEtichetta(.Data35AnniOpzioneDonna, EtiData35AnniOpzioneDonna)
                AggiornaEtichetta(.DataOpzioneDonna, EtiDataOpzioneDonna)
            End With

            ' The service at the pension date is the one at the cessation, the day before.
            With .C_DatiUtili_Calcolo.C_Misura
                AggiornaEtichetta(.Fine92Anni, EtiFine92Anni)
                AggiornaEtichetta(.Fine92Mesi, EtiFine92Mesi)
                AggiornaEtichetta(.Fine92Perc, EtiFine92Perc, 2)
                AggiornaEtichetta(.Fine95Anni, EtiFine95Anni)
                AggiornaEtichetta(.Fine95Mesi, EtiFine95Mesi)
                AggiornaEtichetta(.Fine95Perc, EtiFine95Perc, 2)
                AggiornaEtichetta(.Fine97Anni, EtiFine97Anni)
                AggiornaEtichetta(.Fine97Mesi, EtiFine97Mesi)
                AggiornaEtichetta(.Fine97Perc, EtiFine97Perc, 2)
                AggiornaEtichetta(.Fine2011Anni, EtiFine2011Anni)
                AggiornaEtichetta(.Fine2011Mesi, EtiFine2011Mesi)
                AggiornaEtichetta(.Fine2011Perc, EtiFine2011Perc, 2)
                AggiornaEtichetta(.DataCessazioneAnni, EtiDataCessazioneAnni)
                AggiornaEtichetta(.DataCessazioneMesi, EtiDataCessazioneMesi)
                AggiornaEtichetta(.DataCessazionePerc, EtiDataCessazionePerc, 2)
                AggiornaEtichetta(.PercentualeContributivo, EtiPercentualeContributivo, 3)
            End With
        End With
    End Sub

End Class
