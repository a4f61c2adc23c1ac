' Turns the day totals held in C_TotaleGiorni into years and months at a series of cut-offs,
' derives percentages from them and copies the results into the single row of the
' DatiUtiliPensione table of DsCalcoli. Ricalcola drives the calculation, and C_TotaleGiorni,
' C_Eta and the part-time fields must be set before it runs. SuddividiInPeriodi writes the Fine
' and DataCessazione year and month members that CalcolaPercentualiPensione then reads.
' Aggiorna_RigaDatiUtiliPensione copies those results, together with DatiAnagrafe data, into the
' row.
Imports Pensioni_2026.VbClassiPensione

Partial Public Class Cls_DatiUtili_CalcoloMisura
    Inherits Cls_DatiUtili_RisultatiMisura

    ''' <summary>
    ''' Sentinel for an unset date: ControllaEsattezzadati treats any role date on or before it as
    ''' missing.
    ''' </summary>
    Friend DataErrata As Date = DateSerial(1900, 1, 1)
    Friend ValoreErrato As Integer = -2000
    Friend CalcoloEffettuato As Boolean = False
    Friend DatoErrore As String = "Calcolo Misura: "
    Private _DatoErrore As String = ""
    Friend CodiceDipende As String
    Friend TipoServizio As String = ""
    Private Spiega As String
    Friend C_Tab_Valori As Cls_DatiUtili_TabellaValori
    Friend C_Eta As ClsEta
    Friend C_TotaleGiorni As Cls_DatiUtili_TotaleGiorni
    Friend C_Totale As New Cls_DatiUtili_RisultatiMisura

    ''' <summary>
    ''' The field starts at Short.MinValue, but the constructor sets both part-time counts to 0 with
    ''' the flag off, so a new instance has no part-time deduction.
    ''' </summary>
    Friend AnniPartTime As Short = Short.MinValue
    Friend MesiPartTime As Short = Short.MinValue
    Friend FlagPartTime As Boolean

    Friend DataNascita As Date = Date.MinValue
    Friend DataInizioRuolo As Date = Date.MinValue
    Friend DataFineRuolo As Date = Date.MinValue
    Friend DataInizioMilitare As Date = Date.MinValue
    Friend DataInizioPreRuolo As Date = Date.MinValue
    Friend DataInizioUniversita As Date = Date.MinValue
    Friend DataInizioRicongiunzione As Date = Date.MinValue

    Private RigaDatiUtiliPensione As DataRow

    Public Sub New()
        MyBase.New()

        AnniPartTime = 0
        MesiPartTime = 0
        FlagPartTime = False

        ' Binds to the shared DsCalcoli table, and Aggiorna_RigaDatiUtiliPensione always uses its
        ' first row, so every instance writes to that same row.
        TabellaDatiUtili = DsCalcoli.Tables("DatiUtiliPensione")

    End Sub

    ''' <summary>
    ''' The order matters because the percentages read the years and months that SuddividiInPeriodi
    ''' writes. CalcoloEffettuato is True only when both parts finish without an error.
    ''' </summary>
    Friend Function Ricalcola() As Boolean
        ' Cleared first so that a caller reading the flag after a failed or thrown run never sees
        ' a previous success.
        CalcoloEffettuato = False

        MsgBar("", 0)


        Try
            If Not SuddividiInPeriodi() Then Return False
            If Not CalcolaPercentualiPensione() Then Return False
            CalcoloEffettuato = True

        Catch c1 As InvalidOperationException
            ' This handler must stay before the general Catch, since VB takes the first matching
            ' clause; it replaces the DatoErrore prefix with the exception text and also shows it
            ' in the message bar.
            DatoErrore = c1.ToString()

            MsgBar(DatoErrore, 0)
            MostraErrore(c1, "Calcolo Dati Utili -2026-", "")
            CalcoloEffettuato = False

        Catch exA As Exception
            MostraErrore(exA, "Calcolo Dati Utili -2026-", "")
            CalcoloEffettuato = False

        End Try

        Return CalcoloEffettuato
    End Function

    Private Function SuddividiInPeriodi() As Boolean
        ' Scratch for leftover days, shared by all the splits below; ApprossimaAnni zeroes it
        ' after each use.
        Dim Gg As Integer
        Try
            Dim PartTimeGG As Integer = 0

            If FlagPartTime Then
                ' Part-time is counted in 30-day months: 2 years and 3 months give (24 + 3) * 30 =
                ' 810 days, which are subtracted only from the 2011 and cessation totals.
                PartTimeGG = ((AnniPartTime * 12) + MesiPartTime) * 30
            End If

            With C_TotaleGiorni
                DividiGiorni(.GiorniTot_IN_92, Fine92Anni, Fine92Mesi, Gg, 0)
                ApprossimaAnni(Fine92Anni, Fine92Mesi, Gg)

                ' Each cut-off adds the later period totals to the earlier ones, so every figure
                ' is cumulative from the start of service.
                DividiGiorni(.GiorniTot_IN_92 + .GiorniTot_93_94, Fine94Anni, Fine94Mesi, Gg, 0)
                ApprossimaAnni(Fine94Anni, Fine94Mesi, Gg)

                DividiGiorni(.GiorniTot_IN_92 + .GiorniTot_93_95, Fine95Anni, Fine95Mesi, Gg, 0)
                ApprossimaAnni(Fine95Anni, Fine95Mesi, Gg)

                ' The 1997 figure is not passed to ApprossimaAnni, so its months are not rounded
                ' up for leftover days.
                DividiGiorni(.GiorniTot_IN_92 + .GiorniTot_93_95 + .GiorniTot_96_97, Fine97Anni, Fine97Mesi, Gg, 0)

                DividiGiorni(.GiorniTot_IN_92 + .GiorniTot_93_95 + .GiorniTot_96_97 + .GiorniTot_98_11 - PartTimeGG, Fine2011Anni, Fine2011Mesi, Gg, 0)
                ApprossimaAnni(Fine2011Anni, Fine2011Mesi, Gg)

                DividiGiorni(.GiorniTot_FineRuolo - PartTimeGG, DataCessazioneAnni, DataCessazioneMesi, Gg, 0)
                ApprossimaAnni(DataCessazioneAnni, DataCessazioneMesi, Gg)

                ' The end-of-year total gets no part-time deduction.
                DividiGiorni(.GiorniTot_FineAnno, DataFineAnnoAnni, DataFineAnnoMesi, Gg, 0)
                ApprossimaAnni(DataFineAnnoAnni, DataFineAnnoMesi, Gg)


            End With
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Suddivide in periodi", "")
        End Try
        Return False
    End Function

    Public Function CalcolaPercentualiPensione() As Boolean
        Try
            Dim Mesi95, Mesi94, Mesi92, Mesi97, Mesi2011, Mesi_ADMinATT As Integer
            ' Brings each cut-off to whole months, so 15 years and 7 months give 187; a negative
            ' result, such as one from a negative year count, is clamped to 0.
            Mesi95 = Fine95Anni * 12 + Fine95Mesi
            If Mesi95 < 0 Then Mesi95 = 0
            Mesi94 = Fine94Anni * 12 + Fine94Mesi
            If Mesi94 < 0 Then Mesi94 = 0
            Mesi92 = (Fine92Anni * 12 + Fine92Mesi)
            If Mesi92 < 0 Then Mesi92 = 0
            Mesi97 = (Fine97Anni * 12 + Fine97Mesi)
            If Mesi97 < 0 Then Mesi97 = 0
            Mesi2011 = (Fine2011Anni * 12 + Fine2011Mesi)
            If Mesi2011 < 0 Then Mesi2011 = 0

            Mesi_ADMinATT = (DataCessazioneAnni * 12 + DataCessazioneMesi)
            If Mesi_ADMinATT < 0 Then Mesi_ADMinATT = 0

            Dim Coeff As Single = Single.MinValue

            ' Every percentage call takes the 1994 months as its first argument, along with its
            ' own cut-off months and the matching Perc member.
            CalcolaPercentualeRetributivo(Mesi94, Mesi92, Fine92Perc)
            CalcolaPercentualeRetributivo(Mesi94, Mesi95, Fine95Perc)
            CalcolaPercentualeRetributivo(Mesi94, Mesi97, Fine97Perc)
            CalcolaPercentualeRetributivo(Mesi94, Mesi2011, Fine2011Perc)
            CalcolaPercentualeRetributivo(Mesi94, Mesi_ADMinATT, DataCessazionePerc)


            If Coeff > 0 Then
                If Fine2011Perc > Coeff Then Fine2011Perc = Coeff
                If DataCessazionePerc > Coeff Then DataCessazionePerc = Coeff
            End If

            Dim DataPensTemp As Date
            Dim AnniPensTemp As Integer
            Dim MesiPensTemp As Integer
            Dim GiorniPensTemp As Integer

            ' Copies the age at the pension date into locals, so the rounding below leaves C_Eta
            ' unchanged.
            DataPensTemp = C_Eta.DataPensione
            AnniPensTemp = C_Eta.AnniPensione
            MesiPensTemp = C_Eta.MesiPensione
            GiorniPensTemp = C_Eta.GiorniPensione

            ' More than 14 leftover days add a month, so 64 years, 5 months and 15 days become 64
            ' years and 6 months before the contributory percentage is looked up.
            If GiorniPensTemp > 14 Then
                MesiPensTemp += 1
                If MesiPensTemp > 12 Then
                    AnniPensTemp += 1
                    MesiPensTemp -= 12
                End If
            End If

            PercentualeContributivo = ImpPercentualeContributivo(DataPensTemp, AnniPensTemp, MesiPensTemp, 0)
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Calcola Percentuali Pensione", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' More than 20 leftover days add a month, carrying into years, so 29 years, 11 months and 25
    ''' days become 30 years and 0 months; 20 days or fewer are dropped, and the days are always
    ''' zeroed.
    ''' </summary>
    Private Sub ApprossimaAnni(ByRef _Anni As Integer, ByRef _Mesi As Integer, ByRef _Giorni As Integer)
        If _Giorni > 20 Then
            _Mesi += 1
            _Anni += _Mesi \ 12
            _Mesi = _Mesi Mod 12
        End If
        _Giorni = 0
    End Sub

    ''' <summary>
    ''' Returns False with Errore 1 when either role date is on or before DataErrata, and with
    ''' Errore 2 when the start is after the end; on success Errore is left as passed. Or evaluates
    ''' both date reads even when the first test already fails.
    ''' </summary>
    Private Function ControllaEsattezzadati(ByRef Errore As Integer) As Boolean

        If C_Tab_Valori.DataInizioRuolo(True) <= DataErrata Or C_Tab_Valori.DataTermineRuolo(True) <= DataErrata Then
            Errore = 1
            Return False
        End If

        If C_Tab_Valori.DataInizioRuolo(True) > C_Tab_Valori.DataTermineRuolo(True) Then
            Errore = 2
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' On an empty table it adds the row and fills the identity, age and part-time columns once;
    ''' later calls reuse row 0 and rewrite only the period and percentage columns. It returns False
    ''' after reporting any exception.
    ''' </summary>
    Private Function Aggiorna_RigaDatiUtiliPensione() As Boolean

        Try
            If TabellaDatiUtili.Rows.Count = 0 Then

                RigaDatiUtiliPensione = TabellaDatiUtili.Rows.Add()

                RigaDatiUtiliPensione("CodiceDipende") = DatiAnagrafe.CodiceDipende
                RigaDatiUtiliPensione("DataPensione") = DatiAnagrafe.DataPensione
                RigaDatiUtiliPensione("TipoPensione") = DatiAnagrafe.NomeTipoPensione
                RigaDatiUtiliPensione("TipoCalcoloPensione") = DatiAnagrafe.NomeTipoCalcoloPensione
                RigaDatiUtiliPensione("CKOrfanodiGuerra") = DatiAnagrafe.OrfanoGuerra
                RigaDatiUtiliPensione("MesiConvenzionaliBuon") = DatiAnagrafe.MesiConvenzionaliBuon

                RigaDatiUtiliPensione("EtaAnniFineAnnoPensione") = C_Eta.AnniFineAnnoPens
                RigaDatiUtiliPensione("EtaMesiFineAnnoPensione") = C_Eta.MesiFineAnnoPens
                RigaDatiUtiliPensione("EtaAnniDataPensione") = C_Eta.AnniPensione
                RigaDatiUtiliPensione("EtaMesiDataPensione") = C_Eta.MesiPensione
                RigaDatiUtiliPensione("PartTimeCK") = FlagPartTime
                RigaDatiUtiliPensione("PartTimeAnni") = AnniPartTime
                RigaDatiUtiliPensione("PartTimeMesi") = MesiPartTime

            Else
                RigaDatiUtiliPensione = TabellaDatiUtili.Rows(0)

            End If

            RigaDatiUtiliPensione("Fine92Anni") = Fine92Anni
            RigaDatiUtiliPensione("Fine92Mesi") = Fine92Mesi
            RigaDatiUtiliPensione("Fine92Perc") = Fine92Perc
            RigaDatiUtiliPensione("Fine95Anni") = Fine95Anni
            RigaDatiUtiliPensione("Fine95Mesi") = Fine95Mesi
            RigaDatiUtiliPensione("Fine95Perc") = Fine95Perc
            RigaDatiUtiliPensione("Fine97Anni") = Fine97Anni
            RigaDatiUtiliPensione("Fine97mesi") = Fine97Mesi
            RigaDatiUtiliPensione("Fine97Perc") = Fine97Perc
            RigaDatiUtiliPensione("Fine2011Anni") = Fine2011Anni
            RigaDatiUtiliPensione("Fine2011Mesi") = Fine2011Mesi
            RigaDatiUtiliPensione("Fine2011Perc") = Fine2011Perc
            RigaDatiUtiliPensione("DataPensioneAnni") = DataCessazioneAnni
            RigaDatiUtiliPensione("DataPensioneMesi") = DataCessazioneMesi
            RigaDatiUtiliPensione("DataPensionePerc") = DataCessazionePerc
            RigaDatiUtiliPensione("PercentualeContributivo") = PercentualeContributivo

            RigaDatiUtiliPensione("Spiega") = Spiega

        Catch ex As Exception
            MostraErrore(ex, "Aggiorna riga Dati utili" + ex.StackTrace, "")
            Return False
        End Try

        Return True
    End Function

End Class
