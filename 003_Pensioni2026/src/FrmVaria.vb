''' <summary>
''' Binds six grids on load to tables and views of the shared datasets in Vb_AvvioPensione, and
''' reports any failure through VBGenerali.MostraErrore.
''' </summary>
Public Class FrmVaria

    Private Sub FrmVaria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GrdCarriera.DataSource = Vb_AvvioPensione.DsCarriera.DatiCarriera
            ' Tables looked up by name return Nothing if absent, so reading DefaultView then
            ' throws and jumps to the Catch.
            GrdDatiCalcolati.DataSource = Vb_AvvioPensione.DsCarriera.Tables("CarrieraRuolo").DefaultView
            Grd_DatiCalcolati.DataSource = Vb_AvvioPensione.DsCalcoli.Tables("DatiCalcolati").DefaultView

            GrdDatitUtiliPensione.DataSource = Vb_AvvioPensione.DsArcPensDip.DatiPeriodiPensione.DefaultView
            GrdDiversi.DataSource = Vb_AvvioPensione.DsCalcoli.StipendioMese

            Grd_DatiUtiliPensione.DataSource = Vb_AvvioPensione.DsCalcoli.Tables("DatiUtiliPensione").DefaultView

        Catch Err As Exception
            ' Later grids stay unbound after the first failing binding.
            VBGenerali.MostraErrore(Err, "", "")
        End Try

    End Sub
End Class
