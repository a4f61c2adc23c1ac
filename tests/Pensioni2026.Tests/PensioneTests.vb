Imports Pensioni_2026

Public Class PensioneTests

    ''' <summary>
    ''' Gives DatiAnagrafe one man through the setters that the anagrafe form uses. Day and month
    ''' have two digits, so the short date strings have the 10 characters that the setters want.
    ''' </summary>
    Private Shared Sub Persona(Nascita As Date, Assunzione As Date, AnnoPensione As Integer)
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
            .CodiceTipoPensione = "Ant"
            .OpzioneTuttoContributivo = False
            .OpzioneQuota103 = False
            .CkPartTimeP = False
            ' February to November, when the regional surcharge is charged.
            .DataCalcolo = #6/15/2026#
        End With
        Vb_AvvioPensione.CodiceRegione = CInt(Vb_AvvioPensione.TabRegione.Rows(0)("CodiceRegione"))
        Vb_AvvioPensione.FlagCalcolaPensione = 0
    End Sub

    ''' <summary>
    ''' Monthly salaries from January of DaAnno to August of AAnno, the month before the pension;
    ''' with SoloTotale the other amounts are left blank, as the anagrafe grid leaves them.
    ''' </summary>
    Private Shared Sub Stipendi(DaAnno As Integer, AAnno As Integer, Optional SoloTotale As Boolean = False)
        Dim Tabella As DataTable = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili
        Tabella.Clear()
        For Anno As Integer = DaAnno To AAnno
            For Mese As Integer = 1 To If(Anno = AAnno, 8, 12)
                Dim Riga As DataRow = Tabella.NewRow
                Riga("Anno") = Anno
                Riga("Mese") = Mese
                Riga("Totale") = 2500D
                Tabella.Rows.Add(Riga)
                If SoloTotale Then Continue For
                For Each Colonna As String In {"Stipendio", "StipendioBase"}
                    Riga(Colonna) = 2300D
                Next
                For Each Colonna As String In {"Aumento", "AdPersonam", "Contingenza", "CompensoAggiuntivo", "ContingenzaEffettiva"}
                    Riga(Colonna) = 0D
                Next
                Riga("Vacanza") = 200D
                Riga("TotaleEffettivo") = 2500D
                Riga("Maggiore") = 450D
                Riga("MaggioreEffettivo") = 450D
            Next
        Next
    End Sub

    Private Shared Function Calcola(ByRef Errore As String) As Boolean
        Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.Ricalcola()
        Return Vb_AvvioPensione.CAV_CalcoloPensione.Calcolo_Pensione_Normale(Errore)
    End Function

    Private Shared Function Importo(Riga As DataRow, Colonna As String) As Decimal
        If IsDBNull(Riga(Colonna)) Then Return 0
        Return CDec(Riga(Colonna))
    End Function

    <Fact>
    Public Sub MenuCalculatesAMixedPensionAndShowsItsRow()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        Stipendi(1996, 2026)
        Dim Resoconti As FrmResoconti = Pensioni_2026.My.MyProject.Forms.FrmResoconti

        Dim Testi = Messaggi.Raccogli(Sub() Resoconti.CalcolaPensione())

        Assert.Empty(Testi)
        Assert.Equal(1, Vb_AvvioPensione.FlagCalcolaPensione)
        Dim Riga As DataRow = Vb_AvvioPensione.DsPensione.Pensione.Rows(0)
        Dim QuotaA = Importo(Riga, "ImpPensQuotaA"), QuotaB = Importo(Riga, "ImpPensQuotaB")
        Dim Contributivo = Importo(Riga, "ImpPensContributivo")
        Assert.True(QuotaA > 0 And QuotaB > 0 And Contributivo > 0)
        Assert.Equal(Math.Round(QuotaA + QuotaB + Contributivo, 2), Math.Round(Importo(Riga, "ImpPensioneTotaleLorda") * 12, 2))
        Assert.True(Importo(Riga, "IrpefSuPens") > 0 And Importo(Riga, "IrpefRegionale") > 0)
        Assert.Equal(Math.Round(Importo(Riga, "ImpPensioneTotaleRidotta") - Importo(Riga, "IrpefSuPens") - Importo(Riga, "IrpefRegionale"), 2), Math.Round(Importo(Riga, "ImpPensioneNetta"), 2))

        With Vb_AvvioPensione.CAV_CalcoloPensione
            ' Gross IRPEF less the deductions is the IRPEF charged.
            Assert.Equal(Math.Round(.IrpefSuPensione, 2), Math.Round(.IrpefLordo - 12 * (.DetrazLavDipendente + .DetrazConiuge + .DetrazFigli + .DetrazAltriFamiliari), 2))
            Assert.Equal(.ImpMontanteContributivo, CDec(Pensioni_2026.My.MyProject.Forms.FrmVaria.EtiMontanteContributivoCal.Text))
        End With

        Assert.NotEqual(Drawing.Color.Red, Resoconti.EtiTipoPensione.BackColor)
        Assert.Equal(Riga("TipoPensione").ToString, Resoconti.EtiTipoPensione.Text)
        Assert.Equal(CDbl(Riga("ImpPensioneNetta")).ToString("N2"), Resoconti.EtiImpPensioneNetta.Text)
        Assert.Equal(CDbl(QuotaA).ToString("N2"), Resoconti.EtiImpPensQuotaA.Text)
    End Sub

    <Fact>
    Public Sub AmountsLeftBlankCountAsZero()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        Stipendi(1993, 2026, SoloTotale:=True)

        Assert.Empty(Messaggi.Raccogli(Sub() Pensioni_2026.My.MyProject.Forms.FrmResoconti.CalcolaPensione()))
        Assert.Equal(1, Vb_AvvioPensione.FlagCalcolaPensione)
    End Sub

    <Fact>
    Public Sub PersonHiredAfter1995GetsOnlyTheContributiveShare()
        Persona(#10/10/1958#, #10/10/1996#, 2026)
        Stipendi(1996, 2026)
        Dim Errore As String = ""
        Dim Calcolato As Boolean

        Assert.Empty(Messaggi.Raccogli(Sub() Calcolato = Calcola(Errore)))

        Assert.True(Calcolato, Errore)
        Dim Riga As DataRow = Vb_AvvioPensione.DsPensione.Pensione.Rows(0)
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

        Messaggi.Raccogli(Sub() Resoconti.CalcolaPensione())

        Assert.Equal(0, Vb_AvvioPensione.FlagCalcolaPensione)
        Assert.Equal(Drawing.Color.Red, Resoconti.EtiTipoPensione.BackColor)
        Assert.Equal("Anni utili alla pensione inferiori al minimo", Resoconti.EtiErrore.Text)
        Assert.Equal("", Resoconti.EtiImpPensioneNetta.Text)
    End Sub

    <Fact>
    Public Sub WithoutMonthlySalariesTheMontanteErrorIsShownAndNoAmount()
        Persona(#10/10/1958#, #10/10/1985#, 2026)
        Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Clear()
        Vb_AvvioPensione.DsPensione.Pensione.Clear()
        Dim Errore As String = ""

        Dim Testi = Messaggi.Raccogli(Sub() Calcola(Errore))

        Assert.Contains(Testi, Function(Testo) Testo.Contains("Calcolo Montante Contributivo"))
        Dim Riga As DataRow = Vb_AvvioPensione.DsPensione.Pensione.Rows(0)
        Assert.True(IsDBNull(Riga("ImpPensQuotaA")) And IsDBNull(Riga("ImpPensQuotaB")) And IsDBNull(Riga("ImpPensContributivo")))
        Assert.Equal(0D, Importo(Riga, "ImpPensioneNetta"))
    End Sub
End Class
