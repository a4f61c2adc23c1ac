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
    ''' <summary>
    ''' In a DataGridViewCheckBoxColumn, a cell's Value can be Nothing or DBNull rather than a
    ''' Boolean, for example on a new row. Convert it deliberately before testing it.
    ''' </summary>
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
    ''' A BindingSource tracks a current position over its data source. Edits made through the grid
    ''' may stay pending on the current row until EndEdit is called, so commit them before saving or
    ''' recalculating.
    ''' </summary>
    Private BdsImporti As BindingSource

    ''' <summary>
    ''' Money fields are Decimal so that yearly and monthly amounts do not pick up binary
    ''' floating-point drift. Decimal keeps 28 to 29 significant digits and throws OverflowException
    ''' instead of wrapping. Division can still leave a repeating tail: 1000D / 3D gives
    ''' 333.3333333333333333333333333, and multiplying that by 3 gives
    ''' 999.9999999999999999999999999, not 1000. Round each share at a fixed point before adding the
    ''' shares into a total.
    ''' </summary>
    Private _CoefficienteContributivo As Decimal
    Private _MontanteContributivo As Decimal
    Private _PensioneContributiva As Decimal

    ''' <summary>
    ''' A String field is Nothing until it is assigned a value.
    ''' </summary>
    Private CodiceDip As String
    ''' <summary>
    ''' A Date field starts as Date.MinValue (1 January 0001), not Nothing, so an unset retirement
    ''' date cannot be told apart by a null check. Compare against Date.MinValue, or assign the date
    ''' before any age or period is derived from it.
    ''' </summary>
    Private DataPensione As Date
    ''' <summary>
    ''' Both age parts start at 0, so an age that was never computed looks the same as an age of
    ''' zero years and zero months.
    ''' </summary>
    Private EtaAnniDataPensione As Integer
    Private EtaMesiDataPensione As Integer

End Class
