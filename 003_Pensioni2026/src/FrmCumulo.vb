' Shows and saves one employee's yearly emolument rows for a cumulative pension and displays the
' pension that ClsCumulo computes from them. Load copies the employee code, pension date and age
' from DatiAnagrafe and derives the contribution coefficient. It builds DsCumulo from four tables,
' reloads saved rows from DsCumulo.xml and binds the grid and the entry fields to one filtered
' BindingSource, so they share its Current row. The other handlers depend on the fields that Load
' sets. The calculate button commits the open edit, passes the whole DataSet to ClsCumulo and
' fills only the result labels of quotas that have weeks or a montante.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmCumulo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents EtiGiorniMisura As System.Windows.Forms.Label
    Friend WithEvents EtiMesiMisura As System.Windows.Forms.Label
    Friend WithEvents EtiAnniMisura As System.Windows.Forms.Label
    Friend WithEvents EtiAnniTotDiritto As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents EtiGiorniTotDiritto As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents EtiMesiTotDiritto As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents EtiSettimaneTotDiritto As System.Windows.Forms.Label
    Friend WithEvents Anno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StipendioAnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpPerc18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleAnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PuntoPerAnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoefRivalutazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StipendioRivalutato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroSettimane As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StipendioTecnico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Totale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndiceIstatAnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleCon18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SettimaneDiritto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SettimaneMisura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoContribuzione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usa18Perc As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents EtiAnniTotUtili As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents EtiGiorniTotUtili As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents EtiMesiTotUtili As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents EtiSettimaneTotUtili As System.Windows.Forms.Label
    Friend WithEvents CmdInserisciInDatiUtili As System.Windows.Forms.Button
    Friend WithEvents CkProva_Cumulo As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents EtiDataPensioneM As System.Windows.Forms.Label

    ' Strutture dati e variabili di lavoro
    Private DsCumulo As DataSet
    ''' <summary>
    ''' A view of _tabellaImportiCumulo filtered to the shown employee, and the single data source
    ''' of GrdImporti and every entry field. It stays Nothing until Load assigns it, which is why
    ''' MtxtAnno_TextChanged checks it first.
    ''' </summary>
    Private BdsImporti As BindingSource

    ''' <summary>
    ''' Computed once in Load from the pension date and age, then passed unchanged to every
    ''' ClsCumulo run.
    ''' </summary>
    Private _CoefficienteContributivo As Decimal
    Private _MontanteContributivo As Decimal
    Private _PensioneContributiva As Decimal

    ''' <summary>
    ''' These four are copied from DatiAnagrafe in Load, so a change made there after the form opens
    ''' is not seen here; CodiceDip also drives the row filter, the default code of new rows and the
    ''' calculation.
    ''' </summary>
    Private CodiceDip As String
    Private DataPensione As Date
    Private EtaAnniDataPensione As Integer
    Private EtaMesiDataPensione As Integer

    ''' <summary>
    ''' Reads the employee from DatiAnagrafe, builds DsCumulo with the rows saved before, and binds
    ''' the grids and the entry fields; the entry fields show the employee's current row.
    ''' </summary>
    Private Sub FrmCumulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CodiceDip = Vb_AvvioPensione.DatiAnagrafe.CodiceDipende
            DataPensione = Vb_AvvioPensione.DatiAnagrafe.DataPensione
            EtaAnniDataPensione = Vb_AvvioPensione.DatiAnagrafe.EtaAnniDataPensione
            EtaMesiDataPensione = Vb_AvvioPensione.DatiAnagrafe.EtaMesiDataPensione
            ' The coefficient is derived here and not again on calculate, so it matches the
            ' pension date and age read just above.
            _CoefficienteContributivo = VBCalcoliPensione.ImpPercentualeContributivo(DataPensione, EtaAnniDataPensione, EtaMesiDataPensione, 0)

            AggiornaEtichetta(CodiceDip, EtiCodiceDipende)
            AggiornaEtichetta(DataPensione, EtiDataPensione)
            ' The same pension date is written on each of the labels that display it.
            AggiornaEtichetta(DataPensione, EtiDataPensioneA)
            AggiornaEtichetta(DataPensione, EtiDataPensioneB)
            AggiornaEtichetta(DataPensione, EtiDataPensioneM)
            AggiornaEtichetta(EtaAnniDataPensione, EtiAnniDataPensione)
            AggiornaEtichetta(EtaMesiDataPensione, EtiEtaMesiDataPensione)
            AggiornaEtichetta(_CoefficienteContributivo, EtCoeffcienteContributivo)

            ' Each table is named because the BindingSource finds _tabellaImportiCumulo by that
            ' name and SalvaDati_DsCumulo_XML fetches it the same way; renaming one breaks both.
            Dim V As New ClsCreaTabelle
            Dim TabImporti As New DataTable("_tabellaImportiCumulo")
            Dim TabMontante As New DataTable("_tabellamontante")
            Dim TabImportiMedi As New DataTable("_tabellaImportiMedi")
            Dim TabTipo As New DataTable("TipoContribuzione")
            V.CreaTabellaEmolumenti_Cumulo(TabImporti)
            V.CreaTabellaMontante_Cumulo(TabMontante)
            V.CreaTabellaImportiMedi_Cumulo(TabImportiMedi)
            V.CreaTipoContribuzione(TabTipo)
            ' ClsCumulo takes the rows with a code above 0 as the contributing ones.
            TabTipo.Rows.Add(0, "Solo diritto")
            TabTipo.Rows.Add(1, "Effettiva")
            DsCumulo = New DataSet("DsCumulo")
            ' The four tables travel together in DsCumulo, which is the object handed to ClsCumulo
            ' on calculate.
            DsCumulo.Tables.AddRange({TabImporti, TabMontante, TabImportiMedi, TabTipo})

            ' With no file the table starts empty. The file holds rows of every employee, so all
            ' of them are loaded and the filter below only hides the others, which keeps them in
            ' place for the next save.
            If IO.File.Exists(FileDsCumulo) Then TabImporti.ReadXml(FileDsCumulo)
            ' A row added on this form belongs to the employee shown.
            TabImporti.Columns("CodiceDipende").DefaultValue = CodiceDip

            BdsImporti = New BindingSource(DsCumulo, "_tabellaImportiCumulo")
            ' Single quotes are doubled so the code stays one valid filter literal, e.g. A'B
            ' becomes 'A''B'.
            BdsImporti.Filter = "CodiceDipende = '" & Replace(CodiceDip, "'", "''") & "'"
            ' The handler is attached with AddHandler because BdsImporti is created here and is
            ' not declared WithEvents.
            AddHandler BdsImporti.ListChanged, AddressOf BdsImporti_ListChanged

            ' With automatic columns off, each grid shows only its designer columns and not every
            ' column of its table.
            GrdImporti.AutoGenerateColumns = False
            GrdImporti.DataSource = BdsImporti
            GrdMontante.AutoGenerateColumns = False
            ' The montante and average-amount grids are bound to their whole tables, with no
            ' employee filter.
            GrdMontante.DataSource = TabMontante
            GrdStipendioMedio.AutoGenerateColumns = False
            GrdStipendioMedio.DataSource = TabImportiMedi

            ' The list shows the type names and stores the numeric code, which the binding below
            ' writes to CodiceTipoContribuzione.
            DbcTipoContribuzione.DataSource = TabTipo
            DbcTipoContribuzione.DisplayMember = "NomeTipoContribuzione"
            DbcTipoContribuzione.ValueMember = "CodiceTipoContribuzione"

            ' These simple bindings follow BdsImporti.Current, so moving in the grid refills every
            ' field; Campo_Leave pushes each value back to the row explicitly when its field is
            ' left.
            MtxtAnno.DataBindings.Add("Text", BdsImporti, "Anno")
            MtxtSettimaneDiritto.DataBindings.Add("Text", BdsImporti, "SettimaneDiritto")
            MtxtSettimaneMisura.DataBindings.Add("Text", BdsImporti, "SettimaneMisura")
            TxtImportoEmolumenti.DataBindings.Add("Text", BdsImporti, "ImpRetrAnnoCorrente")
            TxtTipoValuta.DataBindings.Add("Text", BdsImporti, "TipoValuta")
            CkUsa18Perc.DataBindings.Add("Checked", BdsImporti, "Usa18Perc")
            DbcTipoContribuzione.DataBindings.Add("SelectedValue", BdsImporti, "CodiceTipoContribuzione")
            ' The rate label is bound to the row and is also set directly by MtxtAnno_TextChanged
            ' when a year is typed.
            EtiAliquotaContribuzione.DataBindings.Add("Text", BdsImporti, "AliquotaContribuzione")

        Catch ex As Exception
            ' A failure at any step leaves the steps after it undone, e.g. the bindings below a
            ' failed read, while the form stays open.
            MostraErrore(ex, "Apertura Cumulo", "FrmCumulo_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The file in CartellaArchivi that keeps the emoluments of every employee.
    ''' </summary>
    Private ReadOnly Property FileDsCumulo As String
        Get
            ' A single file in CartellaArchivi serves every employee.
            Return IO.Path.Combine(CartellaArchivi, "DsCumulo.xml")
        End Get
    End Property

    ''' <summary>
    ''' Writes every row of the table, not just the filtered ones, so other employees' rows survive;
    ''' no schema is written, because ReadXml in Load relies on the one ClsCreaTabelle builds.
    ''' </summary>
    Private Sub SalvaDati_DsCumulo_XML()
        DsCumulo.Tables("_tabellaImportiCumulo").WriteXml(FileDsCumulo)
    End Sub

    Private Sub CmdChiudi_Click(sender As Object, e As EventArgs) Handles CmdChiudi.Click
        ' Closing the form does not call the save routine.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs ClsCumulo on the employee's rows and shows its results. A quota whose period has no
    ''' weeks keeps its labels blank.
    ''' </summary>
    Private Sub CmdCalcola_Click(sender As Object, e As EventArgs) Handles CmdCalcola.Click
        Try
            ' Commits the row being edited so its typed values are in the table that ClsCumulo
            ' reads; without it the last change could be left out.
            BdsImporti.EndEdit()

            ' ClsCumulo reads the rows itself from the DataSet and the employee code. Both the
            ' pension year and the final year are the year of the pension date, and every property
            ' is set before Calcola.
            Dim C As New ClsCumulo
            C.Ds = DsCumulo
            C.CodiceDipende = CodiceDip
            C.DataPensione = DataPensione
            C.AnnoPensione = DataPensione.Year
            C.AnnoFin = DataPensione.Year
            C.CoefficienteContributivo = _CoefficienteContributivo
            C.Calcola()

            ' Every quota label is cleared first so results of an earlier run do not remain when a
            ' quota is absent this time.
            For Each Etichetta As Label In {EtiAnniMisura92, EtiMesiMisura92, EtiGiorniMisura92, EtiPercRet_Quota_A, EtiAnnoUltimoStipendio,
                    EtiSettimaneUltimoStipendio, EtiImpUltimoStipendio, EtiImpAnnuoUltimoStipendio, EtiPercIstatAnnoStip, EtiPercIstatAnnoPens,
                    EtiPercIstat, EtiImpUltimoStipendioRivalutato, EtiImpAnnuoQuotaA, EtiImpMensileQuotaA, EtiMensQuotaA,
                    EtiAnnoMinB, EtiAnnoMaxB, EtiAnniMisura95, EtiMesiMisura95, EtiGiorniMisura95, EtiPercRet_Quota_B, EtiNumeroSettimaneQuotaB,
                    EtiComplessivoTecnico, EtiImportoMedioAnnuo_QuotaB, EtiImportoMedioMensile_QuotaB, EtiImpAnnuoPensione_QuotaB,
                    EtiImpMensilePensione_QuotaB, EtiMensQuotaB,
                    EtiMOntanteContributivo, EtiImpAnnuoPensione_QuotaC, EtiImpMensilePensione_QuotaC, EtiMensQuotaC}
                Etichetta.Text = ""
            Next

            ' Quota A is shown only when its period has weeks; otherwise its labels stay blank.
            If C.SettimaneMisura92 > 0 Then
                AggiornaEtichetta(C.AnniMisura92, EtiAnniMisura92)
                AggiornaEtichetta(C.MesiMisura92, EtiMesiMisura92)
                AggiornaEtichetta(C.GiorniMisura92, EtiGiorniMisura92)
                AggiornaEtichetta(C.PercRet_Quota_A, EtiPercRet_Quota_A)
                AggiornaEtichetta(C.AnnoUltimoStipendio, EtiAnnoUltimoStipendio)
                AggiornaEtichetta(C.SettimaneUltimoStipendio, EtiSettimaneUltimoStipendio)
                AggiornaEtichetta(C.ImpUltimoStipendio, EtiImpUltimoStipendio, 2)
                AggiornaEtichetta(C.ImpAnnuoUltimoStipendio, EtiImpAnnuoUltimoStipendio, 2)
                AggiornaEtichetta(C.PercIstatAnnoStip, EtiPercIstatAnnoStip)
                AggiornaEtichetta(C.PercIstatAnnoPens, EtiPercIstatAnnoPens)
                AggiornaEtichetta(C.PercIstat, EtiPercIstat)
                AggiornaEtichetta(C.ImpUltimoStipendioRivalutato, EtiImpUltimoStipendioRivalutato, 2)
                AggiornaEtichetta(C.ImpAnnuoPensione_QuotaA, EtiImpAnnuoQuotaA, 2)
                AggiornaEtichetta(C.ImpMensilePensione_QuotaA, EtiImpMensileQuotaA, 2)
                ' The monthly quota A goes to two labels, the second beside the total on
                ' EtiMensTot.
                AggiornaEtichetta(C.ImpMensilePensione_QuotaA, EtiMensQuotaA, 2)
            End If

            ' Quota B follows the same rule, using the weeks of its own period.
            If C.SettimaneMisura95 > 0 Then
                AggiornaEtichetta(C.AnnoMinB, EtiAnnoMinB)
                AggiornaEtichetta(C.AnnoMaxB, EtiAnnoMaxB)
                AggiornaEtichetta(C.AnniMisura95, EtiAnniMisura95)
                AggiornaEtichetta(C.MesiMisura95, EtiMesiMisura95)
                AggiornaEtichetta(C.GiorniMisura95, EtiGiorniMisura95)
                AggiornaEtichetta(C.PercRet_Quota_B, EtiPercRet_Quota_B)
                AggiornaEtichetta(C.NumeroSettimane_QuotaB, EtiNumeroSettimaneQuotaB)
                AggiornaEtichetta(C.ImportoComplessivo_QuotaB, EtiComplessivoTecnico, 2)
                AggiornaEtichetta(C.ImportoMedioAnnuo_QuotaB, EtiImportoMedioAnnuo_QuotaB, 2)
                AggiornaEtichetta(C.ImportoMedioMensile_QuotaB, EtiImportoMedioMensile_QuotaB, 2)
                AggiornaEtichetta(C.ImpAnnuoPensione_QuotaB, EtiImpAnnuoPensione_QuotaB, 2)
                AggiornaEtichetta(C.ImpMensilePensione_QuotaB, EtiImpMensilePensione_QuotaB, 2)
                AggiornaEtichetta(C.ImpMensilePensione_QuotaB, EtiMensQuotaB, 2)
            End If

            ' Quota C depends on the montante rather than on weeks, so a zero montante leaves its
            ' labels blank.
            If C.MontanteContributivo > 0 Then
                AggiornaEtichetta(C.MontanteContributivo, EtiMOntanteContributivo, 2)
                AggiornaEtichetta(C.ImpAnnuoPensione_QuotaC, EtiImpAnnuoPensione_QuotaC, 2)
                AggiornaEtichetta(C.ImpMensilePensione_QuotaC, EtiImpMensilePensione_QuotaC, 2)
                AggiornaEtichetta(C.ImpMensilePensione_QuotaC, EtiMensQuotaC, 2)
            End If

            ' The monthly total and the week totals below are always written, even when every
            ' quota is blank.
            AggiornaEtichetta(C.ImpMensilePensione_Tot, EtiMensTot, 2)

            AggiornaEtichetta(C.SettimaneTotDiritto, EtiSettimaneTotDiritto)
            AggiornaEtichetta(C.AnniTotDiritto, EtiAnniTotDiritto)
            AggiornaEtichetta(C.MesiTotDiritto, EtiMesiTotDiritto)
            AggiornaEtichetta(C.GiorniTotDiritto, EtiGiorniTotDiritto)
            AggiornaEtichetta(C.SettimaneTotUtili, EtiSettimaneTotUtili)
            AggiornaEtichetta(C.AnniTotUtili, EtiAnniTotUtili)
            AggiornaEtichetta(C.MesiTotUtili, EtiMesiTotUtili)
            AggiornaEtichetta(C.GiorniTotUtili, EtiGiorniTotUtili)

        Catch ex As Exception
            MostraErrore(ex, "Calcola Cumulo", "CmdCalcola_Click")
        End Try
    End Sub

    ''' <summary>
    ''' A year typed gives the current row the contribution rate of that year.
    ''' </summary>
    Private Sub MtxtAnno_TextChanged(sender As Object, e As EventArgs) Handles MtxtAnno.TextChanged
        Try
            ' The event can fire before Load has created BdsImporti, or while the filter leaves no
            ' current row.
            If BdsImporti Is Nothing OrElse BdsImporti.Current Is Nothing Then Exit Sub
            ' Val reads leading digits, so each keystroke parses a partial year. Typing 2024 gives
            ' 2, 20 and 202, all under 1900, so only the fourth keystroke looks up a rate; an
            ' empty field gives 0.
            Dim Anno As Integer = Val(MtxtAnno.Text)
            If Anno < 1900 Then Exit Sub
            ' The rate is looked up for the typed year under the LavDip_Statali category.
            Dim Aliquota As Single = Vb_DsArc.AliquotaContribuzione(Anno, "LavDip_Statali", -1)
            ' Written straight into the row and onto its label, so the rate is current without
            ' waiting for the field to be left.
            BdsImporti.Current("AliquotaContribuzione") = Aliquota
            AggiornaEtichetta(Aliquota, EtiAliquotaContribuzione)
        Catch ex As Exception
            MostraErrore(ex, "Anno", "MtxtAnno_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' The rights weeks are converted on every change, while the measure weeks below are converted
    ''' only when their field is left.
    ''' </summary>
    Private Sub MtxtSettimaneDiritto_TextChanged(sender As Object, e As EventArgs) Handles MtxtSettimaneDiritto.TextChanged
        MostraSettimane(MtxtSettimaneDiritto.Text, EtiAnniDiritto, EtiMesiDiritto, EtiGiorniDiritto)
    End Sub

    Private Sub MtxtSettimaneMisura_Leave(sender As Object, e As EventArgs) Handles MtxtSettimaneMisura.Leave
        MostraSettimane(MtxtSettimaneMisura.Text, EtiAnniMisura, EtiMesiMisura, EtiGiorniMisura)
    End Sub

    ''' <summary>
    ''' The weeks typed, shown as years, months and days.
    ''' </summary>
    Private Sub MostraSettimane(Settimane As String, EtiAnni As Label, EtiMesi As Label, EtiGiorni As Label)
        Dim Anni, Mesi, Giorni As Integer
        ' Val turns non-numeric text into 0, so such text shows zero years, months and days.
        DividiSettimane(Val(Settimane), Anni, Mesi, Giorni)
        AggiornaEtichetta(Anni, EtiAnni)
        AggiornaEtichetta(Mesi, EtiMesi)
        AggiornaEtichetta(Giorni, EtiGiorni)
    End Sub

    ''' <summary>
    ''' Leaving an entry field puts its value into the current row; the type list, the type whose
    ''' name it shows, typed or completed.
    ''' </summary>
    Private Sub Campo_Leave(sender As Object, e As EventArgs) Handles MtxtAnno.Leave, MtxtSettimaneDiritto.Leave, MtxtSettimaneMisura.Leave,
            TxtImportoEmolumenti.Leave, TxtTipoValuta.Leave, DbcTipoContribuzione.Leave
        Try
            ' Current is Nothing when the employee has no rows, and then there is no row to write
            ' into.
            If BdsImporti.Current Is Nothing Then Exit Sub
            If sender Is DbcTipoContribuzione Then
                ' FindStringExact ignores case, so typing effettiva selects Effettiva; text
                ' matching no name leaves the selection as it was.
                Dim Indice As Integer = DbcTipoContribuzione.FindStringExact(DbcTipoContribuzione.Text)
                If Indice >= 0 Then DbcTipoContribuzione.SelectedIndex = Indice
            End If
            ' Pushes each bound property of the field into the current row, e.g. the list writes
            ' SelectedValue into CodiceTipoContribuzione.
            For Each Legame As Binding In CType(sender, Control).DataBindings
                Legame.WriteValue()
            Next
        Catch ex As Exception
            ' The error is reported with the name of the field that was left.
            MostraErrore(ex, "Inserimento dati", CType(sender, Control).Name)
        End Try
    End Sub

End Class
