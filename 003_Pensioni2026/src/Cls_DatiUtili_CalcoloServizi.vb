' Works out how much pensionable service a person has, split into date bands, starting from a
' table of service values. Ricalcola checks the role dates and then fills one evaluator each for
' role service, pre-role service, merged service, university redemption and military service. Each
' of these gets its own start date, so the five periods are placed back in time one after another.
' The calculation then adds up their per-band days, plus extra table entries, into C_Totale. The
' call order matters, because each step reads the start or end date that the previous step stored
' in this object's fields.
Imports VB = Microsoft.VisualBasic

Public Class Cls_DatiUtili_CalcoloServizi
    ''' <summary>
    ''' Cut-off date: any date on or before 1 Jan 1900 counts as missing. An unset Date field holds
    ''' 1 Jan 0001, so it also fails the check.
    ''' </summary>
    Friend DataErrata As Date = DateSerial(1900, 1, 1)
    Friend ValoreErrato As Integer = -2000
    Friend CalcoloEffettuato As Boolean = False
    Friend DatoErrore As String = ""
    Friend CodiceDipende As Integer
    Friend Tabella_Dati As DataTable
    Friend TipoServizio As String = ""
    Friend C_Tab_Valori As Cls_DatiUtili_TabellaValori
    Friend C_Eta As VbClassiPensione.ClsEta
    Friend C_Ruolo As New Cls_DatiUtili_ValutaServizio
    Friend C_PreRuolo As New Cls_DatiUtili_ValutaServizio
    Friend C_Ricongiunzione As New Cls_DatiUtili_ValutaServizio
    Friend C_RisUniv As New Cls_DatiUtili_ValutaServizio
    Friend C_ServMil As New Cls_DatiUtili_ValutaServizio
    Friend C_Totale As New Cls_DatiUtili_TotaleGiorni

    Friend DataNascita As New Date
    Friend DataInizioRuolo As New Date
    Friend DataFineRuolo As New Date
    Friend DataInizioMilitare As New Date
    Friend DataInizioPreRuolo As New Date
    Friend DataInizioUniversita As New Date
    Friend DataInizioRicongiunzione As New Date

    ''' <summary>
    ''' Stays at -32768 until Ricalcola has run. It then holds the days from the end of role service
    ''' to 31 December of that same year.
    ''' </summary>
    Friend GiorniTotFineAnno As Short = -32768

    Friend Function Ricalcola() As Boolean
        Dim Aa As Short
        Dim Gm As Short
        Dim Gg As Short

        ' The flag is reset first, so a failed or aborted run reports False and never keeps an
        ' earlier success.
        CalcoloEffettuato = False
        VBGenerali.MsgBar("", 0)

        Try
            Dim errore As Integer = 0
            If Not ControllaEsattezzadati(errore) Then
                VBGenerali.MsgBar("I dati utili a pensione sembrano errati", 0)
                Return CalcoloEffettuato
            End If

            ' Passes the role end date and 31 December of its year to CalcDiffDate.
            ' GiorniTotFineAnno is filled here and later copied into C_Totale.GiorniTot_FR_FA.
            Call VBGenerali.CalcDiffDate(DataFineRuolo, DateSerial(DataFineRuolo.Year, 12, 31), Aa, Gm, Gg, True, GiorniTotFineAnno)

            ' The order is required. Pre-role reads DataInizioRuolo, merged service reads
            ' DataInizioPreRuolo, and military service reads the university end date that is set
            ' when C_RisUniv is recalculated.
            Call Calcola_Ruolo(C_Ruolo)
            Call Calcola_Preruolo(C_PreRuolo)
            Call Calcola_Ricongiunzione(C_Ricongiunzione)
            Call Calcola_RisUniversita(C_RisUniv)
            Call Calcola_ServizioMilitare(C_ServMil)
            ' The Boolean result of the totals step is not checked here. An error inside it is
            ' shown by that method and does not reach the Catch below.
            Call CalcoloGiornitotali()

            CalcoloEffettuato = True

        Catch ex As Exception
            MostraErrore(ex, "Calcolo Dati Utili -2026-")
            CalcoloEffettuato = False
        End Try

        Return CalcoloEffettuato
    End Function

    Private Sub Calcola_Ruolo(C_Ruolo As Cls_DatiUtili_ValutaServizio)
        With C_Ruolo

            ' Stores the role start date for the later steps, even when the role has no
            ' pensionable days.
            DataInizioRuolo = C_Tab_Valori.Ruolo

            .DataInizio = C_Tab_Valori.Ruolo

            ' With zero pensionable role days, only the flag is cleared. The years, months and
            ' days from entry 1 are not copied, and the evaluator is not recalculated.
            If C_Tab_Valori.GiorniTotaliRuolo_Pens = 0 Then
                .FlagValidoPensione = False
            Else
                .Anni = C_Tab_Valori.C_Valori(1).Anni
                .Mesi = C_Tab_Valori.C_Valori(1).Mesi
                .Giorni = C_Tab_Valori.C_Valori(1).Giorni
                .Ricalcola()
            End If

        End With

    End Sub

    Private Sub Calcola_Preruolo(C_preruolo As Cls_DatiUtili_ValutaServizio)
        DataInizioPreRuolo = DataInizioRuolo
        Dim Aa As Integer
        Dim Mm As Integer
        Dim Gg As Integer

        ' When there is no pre-role time, DataInizioPreRuolo stays equal to the role start. Merged
        ' service is then placed directly before the role.
        If C_Tab_Valori.GiorniTotaliPreruolo_Pens <= 0 Then
            C_preruolo.FlagValidoPensione = False
        Else
            ' Table entries 2 to 6 are pre-role periods. Only the ones valid for pension are
            ' added, field by field, so Mm can go above 11 and Gg above 30.
            For t As Integer = 2 To 6
                If Not C_Tab_Valori.C_Valori(t).ValidoPensione Then
                    Continue For
                End If

                Aa += C_Tab_Valori.C_Valori(t).Anni
                Mm += C_Tab_Valori.C_Valori(t).Mesi
                Gg += C_Tab_Valori.C_Valori(t).Giorni

            Next

            ' Moves back from the role start by the whole years and months plus one extra month,
            ' ignoring days. For example, Aa=2 and Mm=5 gives 2*12+5+1 = 30 months before the role
            ' start.
            DataInizioPreRuolo = DataInizioRuolo.AddMonths(-(Aa * 12 + Mm + 1))

            With C_preruolo
                .DataInizio = DataInizioPreRuolo
                .Anni = Aa
                .Mesi = Mm
                .Giorni = Gg
                .Ricalcola()
            End With
        End If
    End Sub

    Private Sub Calcola_Ricongiunzione(C_Ricon As Cls_DatiUtili_ValutaServizio)
        DataInizioRicongiunzione = DataInizioPreRuolo
        If C_Tab_Valori.GiorniTotaliRicongiunzione_Pens <= 0 Then
            C_Ricon.FlagValidoPensione = False
        Else
            ' Counts 30-day months using integer division, plus one. For example, 400 days gives
            ' 400\30 = 13, plus 1, so the start is 14 months before the pre-role start.
            DataInizioRicongiunzione = DataInizioPreRuolo.AddMonths(-(((C_Tab_Valori.GiorniTotaliRicongiunzione_Pens \ 30) + 1)))

            With C_Ricon
                .DataInizio = DataInizioRicongiunzione
                .Anni = C_Tab_Valori.C_Valori(7).Anni
                .Mesi = C_Tab_Valori.C_Valori(7).Mesi
                .Giorni = C_Tab_Valori.C_Valori(7).Giorni
                .Ricalcola()
            End With

        End If
    End Sub

    Private Sub Calcola_RisUniversita(C_RisUniv As Cls_DatiUtili_ValutaServizio)
        Dim Aa As Integer

        ' University is assumed to start on 1 November of the year the person turns 19. For
        ' example, someone born in 1960 starts on 1 Nov 1979.
        Aa = C_Eta.Datanascita.Year + 19
        DataInizioUniversita = DateSerial(Aa, 11, 1)
        C_RisUniv.DataInizio = DataInizioUniversita

        If C_Tab_Valori.C_Valori(8).ValidoPensione = True Then
            ' Expected years are the redeemed years plus one. When entry 8 is not valid,
            ' everything is set to zero but the evaluator is still recalculated, so its DataFine
            ' is still refreshed for the military step.
            C_RisUniv.AnniPrevisti = C_Tab_Valori.C_Valori(8).Anni + 1
            C_RisUniv.Anni = C_Tab_Valori.C_Valori(8).Anni
            C_RisUniv.Mesi = C_Tab_Valori.C_Valori(8).Mesi
            C_RisUniv.Giorni = C_Tab_Valori.C_Valori(8).Giorni
        Else
            C_RisUniv.FlagValidoPensione = False
            C_RisUniv.AnniPrevisti = 0
            C_RisUniv.Anni = 0
            C_RisUniv.Mesi = 0
            C_RisUniv.Giorni = 0
        End If

        C_RisUniv.Ricalcola()

    End Sub

    Private Sub Calcola_ServizioMilitare(C_Mil As Cls_DatiUtili_ValutaServizio)

        ' Military service is placed one year after the university end date, so it relies on
        ' C_RisUniv.Ricalcola having already run.
        DataInizioMilitare = C_RisUniv.DataFine.AddYears(1)
        C_Mil.DataInizio = DataInizioMilitare

        If C_Tab_Valori.C_Valori(9).ValidoPensione = True Then
            C_Mil.Anni = C_Tab_Valori.C_Valori(9).Anni
            C_Mil.Mesi = C_Tab_Valori.C_Valori(9).Mesi
            C_Mil.Giorni = C_Tab_Valori.C_Valori(9).Giorni
        Else
            C_Mil.FlagValidoPensione = False
            C_Mil.Anni = 0
            C_Mil.Mesi = 0
            C_Mil.Giorni = 0
        End If

        C_Mil.Ricalcola()

    End Sub

    Private Function CalcoloGiornitotali() As Boolean
        Try


            ' Each date band total is the sum of that band across the five evaluators.
            C_Totale.GiorniTot_IN_92 = C_Ruolo.GiorniTot_IN_92 + C_PreRuolo.GiorniTot_IN_92 + C_Ricongiunzione.GiorniTot_IN_92 +
                C_RisUniv.GiorniTot_IN_92 + C_ServMil.GiorniTot_IN_92

            C_Totale.GiorniTot_93_94 = C_Ruolo.GiorniTot_93_94 + C_PreRuolo.GiorniTot_93_94 + C_Ricongiunzione.GiorniTot_93_94 +
                C_RisUniv.GiorniTot_93_94 + C_ServMil.GiorniTot_93_94

            C_Totale.GiorniTot_95_95 = C_Ruolo.GiorniTot_95_95 + C_PreRuolo.GiorniTot_95_95 + C_Ricongiunzione.GiorniTot_95_95 +
                C_RisUniv.GiorniTot_95_95 + C_ServMil.GiorniTot_95_95

            C_Totale.GiorniTot_96_97 = C_Ruolo.GiorniTot_96_97 + C_PreRuolo.GiorniTot_96_97 + C_Ricongiunzione.GiorniTot_96_97 +
                C_RisUniv.GiorniTot_96_97 + C_ServMil.GiorniTot_96_97

            C_Totale.GiorniTot_98_11 = C_Ruolo.GiorniTot_98_11 + C_PreRuolo.GiorniTot_98_11 + C_Ricongiunzione.GiorniTot_98_11 +
                C_RisUniv.GiorniTot_98_11 + C_ServMil.GiorniTot_98_11

            C_Totale.GiorniTot_12_FI = C_Ruolo.GiorniTot_12_FI + C_PreRuolo.GiorniTot_12_FI + C_Ricongiunzione.GiorniTot_12_FI +
                C_RisUniv.GiorniTot_12_FI + C_ServMil.GiorniTot_12_FI

            ' The 1993–95 band is the sum of its two sub-bands, taken before the adjustments
            ' below. Entry 11 is then added only to this combined band, not to GiorniTot_93_94 or
            ' GiorniTot_95_95.
            C_Totale.GiorniTot_93_95 = C_Totale.GiorniTot_93_94 + C_Totale.GiorniTot_95_95

            ' Table entries 10 to 14 are days that belong straight to one band each, added only
            ' when they are valid for pension.
            If C_Tab_Valori.C_Valori(10).ValidoPensione Then
                C_Totale.GiorniTot_IN_92 += C_Tab_Valori.C_Valori(10).GiorniTotaliPensione
            End If

            If C_Tab_Valori.C_Valori(11).ValidoPensione Then
                C_Totale.GiorniTot_93_95 += C_Tab_Valori.C_Valori(11).GiorniTotaliPensione
            End If

            If C_Tab_Valori.C_Valori(12).ValidoPensione Then
                C_Totale.GiorniTot_96_97 += C_Tab_Valori.C_Valori(12).GiorniTotaliPensione
            End If
            If C_Tab_Valori.C_Valori(13).ValidoPensione Then
                C_Totale.GiorniTot_98_11 += C_Tab_Valori.C_Valori(13).GiorniTotaliPensione
            End If

            If C_Tab_Valori.C_Valori(14).ValidoPensione Then
                C_Totale.GiorniTot_12_FI += C_Tab_Valori.C_Valori(14).GiorniTotaliPensione
            End If

            C_Totale.GiorniTot_FR_FA = GiorniTotFineAnno
            ' Entry 0 supplies the combined total as it is, without any check on whether it is
            ' valid for pension.
            C_Totale.GiorniTot_Cumulo = C_Tab_Valori.C_Valori(0).GiorniTotaliPensione

            Return True
        Catch ex As Exception
            MostraErrore(ex, "CalcoloGiornitotali")
        End Try

        Return False
    End Function

    Private Sub CalcoloDatiInizioRuolo(_DataCor As Date)

        C_Totale.GiorniTot_InizRuolo = 0
        ' If TrovaIndiceFinale leaves Tipo at -32768, the loop below does not run and the total
        ' stays 0.
        Dim Tipo As Short = -32768

        Call VbClassiPensione.TrovaIndiceFinale(Tipo, DataInizioRuolo)

        For t As Short = 0 To Tipo
            ' Index 1 is skipped, leaving out role service. Every other index up to Tipo adds its
            ' pensionable days.
            If t = 1 Then
                Continue For
            End If
            C_Totale.GiorniTot_InizRuolo += C_Tab_Valori.GiorniTotaliPensione(t)
        Next

    End Sub

    Private Function ControllaEsattezzadati(ByRef Errore As Integer) As Boolean

        ' Error 1 means a date is missing, meaning on or before the cut-off. Error 2 means the
        ' role starts after it ends. Ricalcola only uses the Boolean result.
        If C_Tab_Valori.Ruolo <= DataErrata Or DataFineRuolo <= DataErrata Then
            Errore = 1
            Return False
        ElseIf C_Tab_Valori.Ruolo > DataFineRuolo Then
            Errore = 2
            Return False
        End If

        Return True

    End Function

End Class
