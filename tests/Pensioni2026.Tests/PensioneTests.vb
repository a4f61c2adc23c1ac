Imports Pensioni_2026

''' <summary>
''' Each test sets one employee with Persona and the monthly salaries with Stipendi. It then runs
''' the pension calculation on the shared start-up data, either through the report form or through
''' Calcola.
''' </summary>
Public Class PensioneTests

    ''' <summary>
    ''' Gives DatiAnagrafe one man through the setters that the anagrafe form uses. Day and month
    ''' have two digits, so the short date strings have the 10 characters that the setters want.
    ''' </summary>
    Private Shared Sub Persona(Nascita As Date, Assunzione As Date, AnnoPensione As Integer, Optional TipoPensione As String = "Ant")
        ' This must come first. It resets the employee and clears the salaries, and it sets the
        ' it-IT culture, under which ToShortDateString gives dd/MM/yyyy, such as 10/10/1958.
        Programma.Avvia()
        With Vb_AvvioPensione.DatiAnagrafe
            .CodiceDipende = "PROVA"
            .Sesso = "M"
            .DataNascitaP = Nascita.ToShortDateString
            .DataImmissioneEconomicaP = Assunzione.ToShortDateString
            .DataImmissioneGiuridicaP = Assunzione.ToShortDateString
            .FlagDataCessazioneFornita = False
            .AnnoPensione = AnnoPensione.ToString
            .MesePensione = "9"
            .CodiceTipoPensione = TipoPensione
            .OpzioneTuttoContributivo = False
            .OpzioneQuota103 = False
            .CkPartTimeP = False
            ' February to November, when the regional surcharge is charged.
            .DataCalcolo = #6/15/2026#
        End With
        ' Takes the first region of the table, so that a regional surcharge can be charged; the
        ' first test expects it above zero.
        Vb_AvvioPensione.CodiceRegione = CInt(Vb_AvvioPensione.TabRegione.Rows(0)("CodiceRegione"))
        ' The flag is reset so each test can see whether the calculation set it to 1.
        Vb_AvvioPensione.FlagCalcolaPensione = 0
    End Sub

    ''' <summary>
    ''' Monthly salaries from January of DaAnno to August of AAnno, the month before the pension;
    ''' with SoloTotale the other amounts are left blank, as the anagrafe grid leaves them. Lire
    ''' amounts are given with Scala 1000.
    ''' </summary>
    Private Shared Sub Stipendi(DaAnno As Integer, AAnno As Integer, Optional SoloTotale As Boolean = False, Optional Scala As Decimal = 1)
        Dim Tabella As DataTable = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili
        ' Cleared so that the table holds only this run of months.
        Tabella.Clear()
        For Anno As Integer = DaAnno To AAnno
            ' The last year stops at month 8, August, so the salaries end the month before the
            ' September pension.
            For Mese As Integer = 1 To If(Anno = AAnno, 8, 12)
                Dim Riga As DataRow = Tabella.NewRow
                Riga("Anno") = Anno
                Riga("Mese") = Mese
                Riga("Totale") = 2500D * Scala
                ' The row is added with only Anno, Mese and Totale set, so with SoloTotale all
                ' other columns stay DBNull.
                Tabella.Rows.Add(Riga)
                If SoloTotale Then Continue For
                For Each Colonna As String In {"Stipendio", "StipendioBase"}
                    ' Stipendio 2300 plus Vacanza 200 make the 2500 of Totale and TotaleEffettivo.
                    ' With Scala 1000 each becomes a lire amount, so 2500 becomes 2,500,000.
                    Riga(Colonna) = 2300D * Scala
                Next
                For Each Colonna As String In {"Aumento", "AdPersonam", "Contingenza", "CompensoAggiuntivo", "ContingenzaEffettiva"}
                    Riga(Colonna) = 0D
                Next
                Riga("Vacanza") = 200D * Scala
                Riga("TotaleEffettivo") = 2500D * Scala
                Riga("Maggiore") = 450D * Scala
                Riga("MaggioreEffettivo") = 450D * Scala
            Next
        Next
    End Sub

    Private Shared Function Calcola(ByRef Errore As String) As Boolean
        ' Ricalcola refreshes age and service before the pension is calculated. Its result is not
        ' checked here, and Errore receives the calculation's message.
        Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.Ricalcola()
        Return Vb_AvvioPensione.CAV_CalcoloPensione.Calcolo_Pensione_Normale(Errore)
    End Function

    Private Shared Function Importo(Riga As DataRow, Colonna As String) As Decimal
        ' Blank amounts read as zero, so sums over columns that may be empty do not fail on
        ' DBNull.
        If IsDBNull(Riga(Colonna)) Then Return 0
        Return CDec(Riga(Colonna))
    End Function

    <Fact>
    Public Sub MenuCalculatesAMixedPensionAndShowsItsRow()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        Stipendi(1996, 2026)
        Dim Resoconti As FrmResoconti = Pensioni_2026.My.MyProject.Forms.FrmResoconti

        ' The form's menu action runs inside Raccogli, which closes and records any message box it
        ' shows.
        Dim Testi = Messaggi.Raccogli(Sub() Resoconti.CalcolaPensione())

        Assert.Empty(Testi)
        Assert.Equal(1, Vb_AvvioPensione.FlagCalcolaPensione)
        Dim Riga As DataRow = Vb_AvvioPensione.DsPensione.Pensione.Rows(0)
        Dim QuotaA = Importo(Riga, "ImpPensQuotaA"), QuotaB = Importo(Riga, "ImpPensQuotaB")
        Dim Contributivo = Importo(Riga, "ImpPensContributivo")
        Assert.True(QuotaA > 0 And QuotaB > 0 And Contributivo > 0)
        ' The three yearly shares add up to twelve monthly gross amounts, compared to the cent.
        Assert.Equal(Math.Round(QuotaA + QuotaB + Contributivo, 2), Math.Round(Importo(Riga, "ImpPensioneTotaleLorda") * 12, 2))
        Assert.True(Importo(Riga, "IrpefSuPens") > 0 And Importo(Riga, "IrpefRegionale") > 0)
        ' Net is the reduced total less national and regional IRPEF.
        Assert.Equal(Math.Round(Importo(Riga, "ImpPensioneTotaleRidotta") - Importo(Riga, "IrpefSuPens") - Importo(Riga, "IrpefRegionale"), 2), Math.Round(Importo(Riga, "ImpPensioneNetta"), 2))

        With Vb_AvvioPensione.CAV_CalcoloPensione
            ' Gross IRPEF less the deductions is the IRPEF charged.
            Assert.Equal(Math.Round(.IrpefSuPensione, 2), Math.Round(.IrpefLordo - 12 * (.DetrazLavDipendente + .DetrazConiuge + .DetrazFigli + .DetrazAltriFamiliari), 2))
            ' The FrmVaria label shows the same montante, read back with CDec under the it-IT
            ' culture.
            Assert.Equal(.ImpMontanteContributivo, CDec(Pensioni_2026.My.MyProject.Forms.FrmVaria.EtiMontanteContributivoCal.Text))
        End With

        ' A red background marks a failed calculation, as the minimum-service test shows.
        Assert.NotEqual(Drawing.Color.Red, Resoconti.EtiTipoPensione.BackColor)
        Assert.Equal(Riga("TipoPensione").ToString, Resoconti.EtiTipoPensione.Text)
        ' The label holds the row's net amount formatted N2 under the current culture.
        Assert.Equal(CDbl(Riga("ImpPensioneNetta")).ToString("N2"), Resoconti.EtiImpPensioneNetta.Text)
        Assert.Equal(CDbl(QuotaA).ToString("N2"), Resoconti.EtiImpPensQuotaA.Text)
    End Sub

    <Fact>
    Public Sub AmountsLeftBlankCountAsZero()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        ' Salaries run from 1993, with only Totale filled, so every other salary column is DBNull.
        Stipendi(1993, 2026, SoloTotale:=True)

        Assert.Empty(Messaggi.Raccogli(Sub() Pensioni_2026.My.MyProject.Forms.FrmResoconti.CalcolaPensione()))
        Assert.Equal(1, Vb_AvvioPensione.FlagCalcolaPensione)
    End Sub

    <Fact>
    Public Sub PersonHiredAfter1995GetsOnlyTheContributiveShare()
        ' Hired in October 1996, after 1995, so there is no earnings-based period.
        Persona(#10/10/1958#, #10/10/1996#, 2026)
        Stipendi(1996, 2026)
        Dim Errore As String = ""
        Dim Calcolato As Boolean

        Assert.Empty(Messaggi.Raccogli(Sub() Calcolato = Calcola(Errore)))

        ' Errore is the assertion's message, so a failure shows the calculation's own reason.
        Assert.True(Calcolato, Errore)
        Dim Riga As DataRow = Vb_AvvioPensione.DsPensione.Pensione.Rows(0)
        ' Both earnings-based shares stay DBNull, not zero, and the contributive share alone makes
        ' the yearly amount.
        Assert.True(IsDBNull(Riga("ImpPensQuotaA")) And IsDBNull(Riga("ImpPensQuotaB")))
        Assert.True(Importo(Riga, "ImpPensContributivo") > 0)
        Assert.Equal(Math.Round(Importo(Riga, "ImpPensContributivo"), 2), Math.Round(Importo(Riga, "ImpPensioneTotaleLorda") * 12, 2))
    End Sub

    <Fact>
    Public Sub PensionDateBeforeTheMinimumServiceShowsTheError()
        ' Hired before 1993, so 15 years are needed; by September 1999 there are fewer.
        Persona(#10/10/1958#, #10/10/1985#, 1999)
        Stipendi(1996, 1999)
        Dim Resoconti As FrmResoconti = Pensioni_2026.My.MyProject.Forms.FrmResoconti

        ' Any message box is closed; its text is not checked, only what the form shows afterwards.
        Messaggi.Raccogli(Sub() Resoconti.CalcolaPensione())

        ' The flag stays 0 on failure. The form paints the type red, shows the error and leaves
        ' the net amount blank.
        Assert.Equal(0, Vb_AvvioPensione.FlagCalcolaPensione)
        Assert.Equal(Drawing.Color.Red, Resoconti.EtiTipoPensione.BackColor)
        Assert.Equal("Anni utili alla pensione inferiori al minimo", Resoconti.EtiErrore.Text)
        Assert.Equal("", Resoconti.EtiImpPensioneNetta.Text)
    End Sub

    <Fact>
    Public Sub WithoutMonthlySalariesNoAmountIsComputed()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        ' Both tables are cleared, so the row read below can only come from this calculation.
        Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Clear()
        Vb_AvvioPensione.DsPensione.Pensione.Clear()
        Dim Errore As String = ""

        ' The result is not checked, because a row is still written, with every share DBNull and a
        ' zero net amount.
        Messaggi.Raccogli(Sub() Calcola(Errore))

        Dim Riga As DataRow = Vb_AvvioPensione.DsPensione.Pensione.Rows(0)
        Assert.True(IsDBNull(Riga("ImpPensQuotaA")) And IsDBNull(Riga("ImpPensQuotaB")) And IsDBNull(Riga("ImpPensContributivo")))
        Assert.Equal(0D, Importo(Riga, "ImpPensioneNetta"))
    End Sub

    ''' <summary>
    ''' The montante of the contributive period: a period inside one year takes only its months, a
    ''' year with no salaries counts as zero and its capital is still revalued.
    ''' </summary>
    <Fact>
    Public Sub TheMontanteTakesThePeriodsMonthsAndAYearWithoutSalariesAsZero()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        Stipendi(2018, 2021)
        ' The 2020 rate is in percent, which is why the expected value divides by 100.
        Dim Aliquota As Decimal = CDec(Vb_DsArc.AliquotaContribuzione(2020, "LavDip_Statali", -1))
        Dim Stato As Integer
        ' 01/03/2020 to 30/06/2020 is 4 months of 2500 each, at the 2020 rate.
        Assert.Equal(4 * 2500D * Aliquota / 100, VbFunzioniCalcolo.ImpMontanteContributivo_Riepilogo(#3/1/2020#, #6/30/2020#, 0, Stato))

        ' Deleting the 2019 rows leaves a year with no salaries in the middle of the 2018 to 2021
        ' period.
        For Each Riga As DataRow In Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Select("Anno = 2019")
            Riga.Delete()
        Next
        Dim Montante As Decimal
        Assert.Empty(Messaggi.Raccogli(Sub() Montante = VbFunzioniCalcolo.ImpMontanteContributivo_Riepilogo(#1/1/2018#, #8/31/2021#, 0, Stato)))
        ' Stato comes back 0 and no message box is shown, even with the empty year.
        Assert.Equal(0, Stato)
        Dim Anno2019 As DataRow = Vb_AvvioPensione.DsPensione.MontanteContributivo.Select("Anno = 2019")(0)
        Assert.Equal(0D, CDec(Anno2019("MontanteContrAnnoCorrente")))
        ' The year without salaries still carries the earlier capital forward, multiplied by its
        ' PIL factor.
        Assert.Equal(CDec(Anno2019("MontanteAnniprecedenti")) * CDec(Anno2019("PIL")), CDec(Anno2019("MontanteCompRivalutato")))
        ' 2020 and 2021 add contributions after 2019, so the final montante is larger than the
        ' 2019 revalued figure.
        Assert.True(Montante > CDec(Anno2019("MontanteCompRivalutato")))
    End Sub

    <Fact>
    Public Sub TheFullContributiveOptionBuildsTheFigurativeMontante()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        ' The option is set after Persona, which sets it to False.
        Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo = True
        ' Salaries start from the hire year, 1985.
        Stipendi(1985, 2026)
        Dim Errore As String = ""
        Dim Calcolato As Boolean

        Assert.Empty(Messaggi.Raccogli(Sub() Calcolato = Calcola(Errore)))

        Assert.True(Calcolato, Errore)
        Dim Righe = Vb_AvvioPensione.DsPensione.MontanteContriButivoFigurativo95.Rows.Cast(Of DataRow)
        Assert.NotEmpty(Righe)
        ' Every figurative row covers a full 360-day year.
        Assert.All(Righe, Sub(Riga) Assert.Equal(360, CInt(Riga("NumeroGiorni"))))
    End Sub

    <Fact>
    Public Sub AnEarlyPensionUnderTheLimitsIsReducedOnTheYearlyAmount()
        ' 33 years of service at 55: the reduction for the missing age applies.
        Persona(#10/10/1970#, #10/10/1993#, 2026)
        Stipendi(1993, 2026)
        Dim Errore As String = ""

        Assert.Empty(Messaggi.Raccogli(Sub() Calcola(Errore)))

        With Vb_AvvioPensione.CAV_CalcoloPensione
            ' A 5 percent reduction, so the yearly gross is the total times 0.95.
            Assert.Equal(5, .PercentualeRiduzioneLegge95)
            Assert.Equal(Math.Round(.ImpPensioneTotale * 0.95D, 2), Math.Round(.ImpPensioneTotaleLorda, 2))
        End With
    End Sub

    <Fact>
    Public Sub ALirePensionBefore2002ConvertsBothAveragesToEuro()
        ' Retiring in 2000, before the euro, and Scala 1000 gives salaries of 2,500,000 lire a
        ' month.
        Persona(#10/10/1940#, #10/10/1975#, 2000)
        Stipendi(1985, 2000, Scala:=1000)
        Dim Errore As String = ""
        Dim Calcolato As Boolean

        Assert.Empty(Messaggi.Raccogli(Sub() Calcolato = Calcola(Errore)))

        Assert.True(Calcolato, Errore)
        With Vb_AvvioPensione.CAV_CalcoloPensione
            ' Both are revalued yearly averages of some 30,000 euro.
            Assert.InRange(.StipMedioQuotaB / .StipFinaleQuotaA, 0.5D, 2D)
        End With
    End Sub

    <Fact>
    Public Sub AnInabilityPensionWith18YearsBy1995HasNoFigurativeMontante()
        ' Hired in October 1975, the employee has 20 years 2 months by the end of 1995, past the
        ' 18 years.
        Persona(#10/10/1955#, #10/10/1975#, 2010, "InT")
        Stipendi(1975, 2010)
        Dim Errore As String = ""

        Assert.Empty(Messaggi.Raccogli(Sub() Calcola(Errore)))

        With Vb_AvvioPensione.CAV_CalcoloPensione
            ' The reference age is "0" and the montante is 0, so no figurative montante is built.
            Assert.Equal("0", .EtaRiferimento_Inabilita)
            Assert.Equal(0D, .MontanteContributivo_Inabilita)
        End With
    End Sub
End Class
