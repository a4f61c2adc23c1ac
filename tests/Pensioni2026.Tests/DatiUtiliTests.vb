Imports Pensioni_2026

''' <summary>
''' The service and age calculations, through DatiAnagrafe filled as the anagrafe form fills it: a
''' man born on 15/03/1960, hired on 01/09/1985, retiring in September 2026.
''' </summary>
Public Class DatiUtiliTests

    ''' <summary>
    ''' Fills the shared DatiAnagrafe through the same string setters the anagrafe form uses.
    ''' Programma.Avvia first resets it to a new employee with no salaries. The optional dates let a
    ''' test change the birth or hire date, even to one that is not a real date.
    ''' </summary>
    Private Shared Function Compila(Optional DataNascita As String = "15/03/1960", Optional Assunzione As String = "01/09/1985") As ClsAnagrafe
        Programma.Avvia()
        ' This is read only after Avvia, whose NuovaAnagrafe call starts the employee afresh for
        ' each test.
        Dim D As ClsAnagrafe = Vb_AvvioPensione.DatiAnagrafe
        D.Sesso = "M"
        D.DataNascitaP = DataNascita
        D.DataImmissioneGiuridicaP = Assunzione
        D.DataImmissioneEconomicaP = Assunzione
        ' With no cessation date supplied, it is derived from the pension year and month set
        ' below: September 2026 gives 31/08/2026.
        D.FlagDataCessazioneFornita = False
        D.AnnoPensione = "2026"
        D.MesePensione = "9"
        D.CkPartTimeP = False
        Return D
    End Function

    <Fact>
    Public Sub RicalcolaGivesTheAgeTheServiceByBandAndTheKindOfCalculation()
        Dim D = Compila()
        Dim Calcolo = D.C_DatiUtili_Calcolo
        Assert.True(Calcolo.Ricalcola())

        Assert.Equal(#8/31/2026#, D.DataCessazioneLavoro)
        ' Age is counted to the cessation date: 15/03/1960 plus 66 years is 15/03/2026, plus 5
        ' months is 15/08/2026, plus 16 days is 31/08/2026.
        Assert.Equal({66, 5, 16}, {D.EtaAnniDataPensione, D.EtaMesiDataPensione, D.EtaGiorniDataPensione})

        ' 360-day years: 01/09/1985 to 31/12/1992 is 7 years 4 months, then each band in full.
        With Calcolo.C_Servizi.C_Totale
            ' Each band is months times 30: 88 months to 1992 give 2640, and 01/01/2012 to
            ' 31/08/2026 is 176 months, or 5280. The six bands add to 14760 days, the 41 years
            ' checked next.
            Assert.Equal({2640, 720, 360, 720, 5040, 5280}, {.GiorniTot_IN_92, .GiorniTot_93_94, .GiorniTot_95_95, .GiorniTot_96_97, .GiorniTot_98_11, .GiorniTot_12_FI})
        End With
        Assert.Equal({41, 0, 0}, {Calcolo.AnniPensione_DataPensione, Calcolo.MesiPensione_DataPensione, Calcolo.GiorniPensione_DataPensione})
        With Calcolo.C_Misura
            ' Each end-of-band figure adds whole bands to the 7 years 4 months by 1992: 3 more
            ' years give 10/4 by 1995, and 16 more give 26/4 by 2011.
            Assert.Equal({7, 4, 10, 4, 26, 4}, {.Fine92Anni, .Fine92Mesi, .Fine95Anni, .Fine95Mesi, .Fine2011Anni, .Fine2011Mesi})
        End With

        ' Fewer than 18 years by 1995: mixed, contributory from 1996.
        Assert.Equal("M", Calcolo.CodiceTipoCalcoloPensione)
        ' 368 months are 30 years 8 months, the span from 01/01/1996 to 31/08/2026.
        Assert.Equal(368, Calcolo.MesiDa92)
        Assert.Equal(#1/1/1996#, Calcolo.DataInizioContributivo)
        ' The earnings-based part ends the day before the contributory part starts.
        Assert.Equal(#12/31/1995#, Calcolo.DataFineRetributivo)
        ' 88 months by 1992 at 7/36; by 1995 the 12 months of 1995 at 1/6 more.
        Assert.Equal(17.1111, CDbl(Calcolo.PercPensRet92), 3)
        Assert.Equal(23.7778, CDbl(Calcolo.PercFineRetributivo), 3)
        ' 67 years and 1 month in 2027.
        Assert.Equal(#4/15/2027#, Calcolo.C_Possibilita.DataPensioneVecchiaia)
        ' Past 2011 the 480 months of the 80% ceiling grow to the 528 of 2026: 80 + 48 / 6.
        Assert.Equal(88.0F, D.TrovaPercentualeMassimaRetributivo())
    End Sub

    <Fact>
    Public Sub PartTimeYearsOfTheRoleReduceTheEarningsBasedService()
        Dim D = Compila()
        ' The code matches the first column of the service rows below, tying them to this
        ' employee.
        D.CodiceDipende = "PROVA"
        D.CkPartTimeP = True
        ' Two of the role's years at half the hours, before 1995.
        With Vb_AvvioPensione.DsArcPensDip.ServiziRuolo
            ' The table is cleared first so that only these three rows describe the role.
            .Clear()
            .Rows.Add("PROVA", 101, #9/1/1985#, 8, 18, 18, 0, 0)
            .Rows.Add("PROVA", 1, #9/1/1990#, 8, 18, 9, 0, 0)
            ' The third row returns to 18 hours, so the reduced span is 01/09/1990 to 31/08/1992.
            ' Those two years at half hours count as the single part-time year checked below.
            .Rows.Add("PROVA", 1, #9/1/1992#, 8, 18, 18, 0, 0)
        End With
        Dim Calcolo = D.C_DatiUtili_Calcolo
        Try
            Assert.True(Calcolo.Ricalcola())
            Assert.Equal({1, 0}, {Calcolo.AnniPartTime, Calcolo.MesiPartTime})
            ' The measure loses that year by 2011 and at the end of work: 26/4 and 41/0 without it.
            Assert.Equal({25, 4, 40, 0}, {Calcolo.C_Misura.Fine2011Anni, Calcolo.C_Misura.Fine2011Mesi, Calcolo.C_Misura.DataCessazioneAnni, Calcolo.C_Misura.DataCessazioneMesi})
        Finally
            ' The rows live in the shared dataset, so they are cleared even when an assertion
            ' fails, keeping them out of later tests.
            Vb_AvvioPensione.DsArcPensDip.ServiziRuolo.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub APreRoleSlotAddsToTheServiceBeforeTheRole()
        Dim D = Compila()
        ' Adds 2 years 3 months in slot 2: the total goes from 41/0 to 43/3 and the 1992 figure
        ' from 7/4 to 9/7, so the slot counts wholly before 1992.
        D.C_TabValori.Anni(2) = 2
        D.C_TabValori.Mesi(2) = 3
        Dim Calcolo = D.C_DatiUtili_Calcolo
        Assert.True(Calcolo.Ricalcola())
        Assert.Equal({43, 3}, {Calcolo.AnniPensione_DataPensione, Calcolo.MesiPensione_DataPensione})
        Assert.Equal({9, 7}, {Calcolo.C_Misura.Fine92Anni, Calcolo.C_Misura.Fine92Mesi})
    End Sub

    <Fact>
    Public Sub AnInvalidBirthDateStopsTheCalculation()
        ' There is no 31 February: the setter stores DataErrata instead of a date, and Ricalcola
        ' then returns False.
        Dim D = Compila("31/02/1960")
        Assert.Equal(D.DataErrata, D.DataNascita)
        Assert.False(D.C_DatiUtili_Calcolo.Ricalcola())
    End Sub

    <Fact>
    Public Sub APeriodIsSplitIntoTheLegalBands()
        Dim Periodo As New Cls_DatiUtili_FunzioniCalcolo
        Dim Anni As Integer = 10, Mesi As Integer = 0, Giorni As Integer = 0
        ' From 01/09/1990, 10 years of 360 days split as follows: 28 months to 1992 give 840, and
        ' the three middle bands are full. The 32 months from 1998 to 31/08/2000 give 960, leaving
        ' nothing for 2012 onward; the total is 3600.
        Periodo.CalcolaPeriodiDaGiornitot(#9/1/1990#, Anni, Mesi, Giorni)
        With Periodo
            Assert.Equal({840, 720, 360, 720, 960, 0}, {.GiorniTot_IN_92, .GiorniTot_93_94, .GiorniTot_95_95, .GiorniTot_96_97, .GiorniTot_98_11, .GiorniTot_12_FI})
        End With
    End Sub

    <Fact>
    Public Sub TheHireDateIsTheStartOfTheRole()
        Dim D = Compila()
        ' Compila gives both hire dates the same string, and all three dates of TabValori follow
        ' it.
        Assert.Equal(#9/1/1985#, D.C_TabValori.Ruolo)
        Assert.Equal(#9/1/1985#, D.C_TabValori.DataInizioRuolo)
        Assert.Equal(#9/1/1985#, D.C_TabValori.DataImmissioneEconomica)
    End Sub

    <Fact>
    Public Sub SeveranceDatesFollowTheHireYear()
        Dim D = Compila(Assunzione:="15/09/2003")
        ' The cessation date is copied in before the TFR and TFS dates are read, since their
        ' calculation date is the cessation date.
        D.C_DateTFS_TFR.DataCessazioneLavoro = D.DataCessazioneLavoro
        Assert.Equal(#9/15/2003#, D.C_DateTFS_TFR.DataInizioTFR)
        Assert.Equal(#8/31/2026#, D.C_DateTFS_TFR.DataCalcoloTFR)

        D = Compila()
        D.C_DateTFS_TFR.DataCessazioneLavoro = D.DataCessazioneLavoro
        ' For the 1985 hire the TFR start is 01/01/1900 rather than the hire date, while the TFS
        ' calculation date is still the cessation date.
        Assert.Equal(#1/1/1900#, D.C_DateTFS_TFR.DataInizioTFR)
        Assert.Equal(#8/31/2026#, D.C_DateTFS_TFR.DataCalcoloTFS)
    End Sub

    <Fact>
    Public Sub AnAgeAtALaterDateNeedsNoCessationDate()
        Dim Eta As New VbClassiPensione.ClsEta
        Eta.DataNascitaP(False) = #3/15/1960#
        Eta.DataSuccessivaP = #3/16/2030#
        Assert.True(Eta.FlagCalcoloSucc)
        Assert.Equal({70, 0, 0}, {CInt(Eta.Anni), CInt(Eta.Mesi), CInt(Eta.Giorni)})
        ' GiorniTotali counts 360-day years: 70 × 360 = 25200 days.
        Assert.Equal(70 * 360, CInt(Eta.GiorniTotali))
    End Sub

    <Fact>
    Public Sub AnInvalidPensionDateDropsTheOldCessationDate()
        Dim D = Compila()
        Assert.Equal(#8/31/2026#, D.DataCessazioneCalcolata)
        ' 1980 is before the birth and hire dates. The pension date becomes DataErrata, and so do
        ' both cessation dates computed earlier, instead of keeping 31/08/2026.
        D.AnnoPensione = "1980"
        Assert.Equal(D.DataErrata, D.DataPensione)
        Assert.Equal(D.DataErrata, D.DataCessazioneCalcolata)
        Assert.Equal(D.DataErrata, D.DataCessazioneLavoro)
    End Sub

    <Fact>
    Public Sub ALowerCaseSexFindsTheOldAgeDate()
        Dim D = Compila()
        ' This is the same person as the first test but with a lower-case sex code. Both objects
        ' must give the date obtained with "M".
        D.Sesso = "m"
        Assert.True(D.C_DatiUtili_Calcolo.Ricalcola())
        Assert.Equal(#4/15/2027#, D.C_Eta.DataPensioneVecchiaia)
        Assert.Equal(#4/15/2027#, D.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneVecchiaia)
    End Sub

    <Fact>
    Public Sub AWomansOptionIsTheLaterOfItsAgeAndServiceDates()
        Dim D = Compila(Assunzione:="01/09/1980")
        D.Sesso = "F"
        Assert.True(D.C_DatiUtili_Calcolo.Ricalcola())
        With D.C_DatiUtili_Calcolo.C_Possibilita
            ' 35 years in 2015, 57 years of age in 2017.
            Assert.Equal(#8/31/2015#, .Data35AnniOpzioneDonna)
            ' The option date is the later of the two: 15/03/2017, the 57th birthday, over
            ' 31/08/2015.
            Assert.Equal(#3/15/2017#, .DataOpzioneDonna)
        End With
    End Sub

    <Fact>
    Public Sub PreRoleTotalsWithoutHoursOfTheRoleTakeTheFullShare()
        Dim Periodi As New DataTable
        Periodi.Columns.Add("datainizio", GetType(Date))
        Periodi.Columns.Add("datafine", GetType(Date))
        Periodi.Columns.Add("codicetipopreruolo", GetType(String))
        Periodi.Columns.Add("OrarioSvolto", GetType(Integer))
        Periodi.Columns.Add("OreMansione", GetType(Integer))
        ' One pre-role period of two years, 01/09/1980 to 31/08/1982, with OreMansione 0, the case
        ' with no hours of the role.
        Periodi.Rows.Add(#9/1/1980#, #8/31/1982#, "SERL", 18, 0)
        Programma.Avvia()
        ' Raccogli closes and records any message box, so an empty list means the totals were
        ' computed without showing one.
        Assert.Empty(Messaggi.Raccogli(Sub() Call New ClsServiziPreruolo().CalcolaTotali(Periodi)))
    End Sub
End Class
