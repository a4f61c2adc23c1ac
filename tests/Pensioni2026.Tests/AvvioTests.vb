Imports Pensioni_2026

Public Class AvvioTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, so the start runs before every test of this
    ''' class.
    ''' </summary>
    Public Sub New()
        Programma.Avvia()
    End Sub

    <Fact>
    Public Sub StartFillsTheIstatIrpefAndReferenceTables()
        ' Each count is that of the table filled at start; TabRegione has its 20 rows from
        ' CaricaTabellaRegione.
        Assert.Equal(66, DsIstat.Tables("TabIstatRivalutato").Rows.Count)
        Assert.True(CNPensIr_26.DsArchiviIrpef.Tables("TabAliquoteIrpef").Rows.Count > 0)
        Assert.Equal(15, DsStipendi.PercentualePensioneContributivo.Rows.Count)
        Assert.Equal(15, DsArchivi.Tables("PercCont2019").Rows.Count)
        Assert.Equal(20, TabRegione.Rows.Count)
        Assert.True(TBInquadro96.Columns.Count > 0)
        ' TBInquadro96 is shared program state, so the test adds a row to check its three columns
        ' and removes it again, leaving the table as it found it.
        Dim Inquadro As DataRow = TBInquadro96.NewRow
        Inquadro("Mansione") = "Docente"
        Inquadro("Classe96Assegnata") = "3"
        Inquadro("ClasseSuccessivaAssegnata") = "4"
        TBInquadro96.Rows.Add(Inquadro)
        Assert.Equal({"Docente", "3", "4"}, {Inquadro("Mansione"), Inquadro("Classe96Assegnata"), Inquadro("ClasseSuccessivaAssegnata")})
        TBInquadro96.Rows.Remove(Inquadro)
        ' 804 months comes from the 2019–2026 case of CaricaRequisitiPensione; the women's early
        ' figure is 514 − 12 = 502.
        Assert.Equal(804, CInt(DsArchivi.RequisitiPensioneVecchiaia.Select("Anno = 2026")(0)("MesiUomoTotale")))
        Assert.Equal(502, CInt(DsArchivi.RequisitiPensioneAnticipata.Select("Anno = 2026")(0)("MesiDonnaTotale_A")))
    End Sub

    <Fact>
    Public Sub MessagesReachTheMainWindow()
        Dim Finestra As MdiFrmBase = Pensioni_2026.My.MyProject.Forms.MdiFrmBase
        ' Flag 1 appends ", attendere..." to the text; an empty text with flag 0 restores
        ' "Pronto".
        MsgBar("Calcolo", 1)
        Assert.Equal("Calcolo, attendere...", Finestra.BarraStato.Panels(0).Text)
        MsgBar("", 0)
        Assert.Equal("Pronto", Finestra.BarraStato.Panels(0).Text)
        ' Flag 0 shows the message on a red background.
        EtiMsg("Dati mancanti", 0, Nothing)
        Assert.Equal("Dati mancanti", Finestra.EtiMessaggio.Text)
        Assert.Equal(Drawing.Color.Red, Finestra.EtiMessaggio.BackColor)
    End Sub

    <Fact>
    Public Sub QuotaBCoefficientsWithAndWithoutThe1993Base()
        Dim Tabella As DataTable = DsIstat.Tables("Tab_Coef_QuotaB")
        Assert.True(Vb_Istat.Calcola_Coef_QuotaB(2017, 2020, False))
        ' The span 2017–2020 gives one row per year, four in all.
        Assert.Equal(4, Tabella.Rows.Count)
        ' 2017: 1 + 2 points, times the index ratio 102.6 / 101; the last two years give 1.
        Assert.Equal(1.0361, CDbl(Tabella.Rows.Find(2017)("CoefficienteB")), 4)
        ' Worked: 1.02 × 102.6 / 101 ≈ 1.0361, compared to four decimals.
        Assert.Equal(1.0, CDbl(Tabella.Rows.Find(2020)("CoefficienteB")), 4)
        Assert.Equal(102.6, CDbl(Tabella.Rows.Find(2017)("IstatFinale")), 2)

        ' The 1993 base rescales the indexes by the 1993 link, the coefficients stay.
        Assert.True(Vb_Istat.Calcola_Coef_QuotaB(2017, 2020, True))
        Assert.Equal(1.0361, CDbl(Tabella.Rows.Find(2017)("CoefficienteB")), 4)
        ' With the 1993 base only the indexes change; they are compared to one decimal.
        Assert.Equal(102.6 * 24.9441128 / 14.88086, CDbl(Tabella.Rows.Find(2017)("IstatFinale")), 1)
    End Sub

    <Fact>
    Public Sub RaccordiIstatComputesOnOpeningAndReportsABlankYear()
        Dim Maschera As New FrmRaccordiIstat
        Try
            ' Opening the form computes the table at once: 33 years, 1993 among them.
            Maschera.Show()
            Dim Tabella As DataTable = DsIstat.Tables("Tab_Coef_QuotaB")
            Assert.Equal(33, Tabella.Rows.Count)
            Assert.NotNull(Tabella.Rows.Find(1993))

            Maschera.TabControl1.SelectedTab = Maschera.TabPage2
            ' An empty start year must produce exactly one message, naming the Quota B table
            ' calculation.
            Maschera.MtxtAnnoIn.Text = ""
            Dim Testi = Messaggi.Raccogli(Sub() Maschera.CmdCalcola.PerformClick())
            Assert.Single(Testi)
            Assert.Contains("Calcola tabella Quota B", Testi(0))
        Finally
            ' The form is disposed even when an assertion fails.
            Maschera.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ContributionRateIsClampedToTheTableYears()
        ' Worked: 2000 falls before 2007, so 32.7. 1980 is clamped to 1996, also 32.7. 2050 is
        ' clamped to 2026, giving 33.0. The argument -1 is not read.
        Assert.Equal(32.7F, AliquotaContribuzione(2000, "LavDip_Statali", -1))
        Assert.Equal(32.7F, AliquotaContribuzione(1980, "LavDip_Statali", -1))
        Assert.Equal(33.0F, AliquotaContribuzione(2050, "LavDip_Statali", -1))
    End Sub

    <Fact>
    Public Sub TransformationCoefficientByAgeAndMonths()
        Assert.Equal(5.604, CDbl(ImpPercentualeContributivo(#6/1/2026#, 67, 0, 0)), 3)
        ' Six months add half of the 0.2 step between 67 and 68 years.
        Assert.Equal(5.704, CDbl(ImpPercentualeContributivo(#6/1/2026#, 67, 6, 0)), 3)
        ' Twelve months are one more year.
        Assert.Equal(5.804, CDbl(ImpPercentualeContributivo(#6/1/2026#, 67, 12, 0)), 3)
    End Sub

    <Fact>
    Public Sub MinimumPensionOfTheYear()
        ' The 2026 monthly amount from CaricaPensioneMinima.
        Assert.Equal(611.85D, ImpMinimoPensione(2026))
    End Sub

    <Fact>
    Public Sub EarningsPercentageOnEachSideOfItsThresholds()
        Dim Perc As Single
        ' Reading the second figure as total months: with 0 months before, 240 months at 1/6 give
        ' 40%.
        CalcolaPercentualeRetributivo(0, 240, Perc)
        Assert.Equal(40.0, CDbl(Perc), 3)
        ' 15 years or more by 1994: 35% at 15 years, then 1.8% a year.
        CalcolaPercentualeRetributivo(200, 120, Perc)
        ' Below 15 years the 35% is prorated: 35 × 120 / 180 = 23.333.
        Assert.Equal(23.3333, CDbl(Perc), 3)
        ' 300 months are 25 years: 35 + 10 × 1.8 = 53.
        CalcolaPercentualeRetributivo(200, 300, Perc)
        Assert.Equal(53.0, CDbl(Perc), 3)
        ' Fewer: the months to 1994 at 7/36, the later ones at 1/6.
        CalcolaPercentualeRetributivo(120, 100, Perc)
        ' All 100 months fall within the 120 before 1995: 100 × 7/36 = 19.444.
        Assert.Equal(19.4444, CDbl(Perc), 3)
        ' Worked: 120 × 7/36 + 80/6 = 23.333 + 13.333 = 36.667.
        CalcolaPercentualeRetributivo(120, 200, Perc)
        Assert.Equal(36.6667, CDbl(Perc), 3)
        CalcolaPercentualeRetributivo(120, 0, Perc)
        Assert.Equal(0.0, CDbl(Perc), 3)
    End Sub

    <Fact>
    Public Sub HoursOfAKnownAndAnUnknownRole()
        ' Role 7 is the middle-school teacher, 18 hours in TabMansione; an unknown code gives 0.
        Assert.Equal(18, VBLeggeImporti.Oremansione(7))
        Assert.Equal(0, VBLeggeImporti.Oremansione(99))
    End Sub

    <Fact>
    Public Sub LireBecomeEuroAndABackwardSpanIsNegativeInEveryPart()
        Dim Importo As Decimal = 1936270D
        ' At the fixed rate of 1936.27 lire per euro, 1,936,270 lire are 1000 euro.
        Assert.True(CambiaLireEuro(Importo, #1/1/2001#))
        Assert.Equal(1000D, Math.Round(Importo, 2))
        Dim Anni, Mesi, Giorni As Integer
        ' The end date comes before the start, so each part of the span comes out negative.
        BakDiffDate(#3/31/2021#, #1/1/2020#, Anni, Mesi, Giorni)
        Assert.Equal({-1, -3, 0}, {Anni, Mesi, Giorni})
    End Sub
End Class
