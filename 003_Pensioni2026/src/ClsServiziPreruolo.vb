' Totals a worker's pre-role service periods and checks them for overlaps. CalcolaTotali walks the
' rows of a given table and measures each period with CalcDiffDate on a 360-day year. It files the
' days into slots by type code and weights the hours of typed rows by their days to get a
' part-time share. CalcolaAccaVallamenti runs on its own: it reads the ServiziPreRuolo table of
' DsArcPensDip filtered by CodiceDipende, so that field must be set before it runs.
Imports Pensioni_2026.VbClassiPensione

Public Class ClsServiziPreruolo

    Friend TabellaCarriera As New DataTable()
    Private _DatoErrore As String = "Preruolo"

    Friend Messaggio As String = ""
    Friend TabServizi As DataTable
    ''' <summary>
    ''' Used as the worker key in the CalcolaAccaVallamenti filter; left at the default, only rows
    ''' whose codicelavoratore matches NESSUNO are checked.
    ''' </summary>
    Friend CodiceDipende As String = "NESSUNO"
    Friend CalcoloServiziEffettuato As Boolean = False
    Private FlagInquadramenti As Integer = 0
    Private Anni As Integer
    Private Mesi As Integer
    Private Giorni As Integer
    Private _CKRuolo As Boolean = False
    Private _DataCalcoloRicostruzione As Date = DataErrata

    Public Sub CalcolaTotali(ByVal DataCor As DataTable)
        Dim Gg_Verif As Integer
        Dim DataInizio, DataFine As Date
        ' Slot 0 holds the days of LE29 and unrecognised codes, slots 1 to 5 hold one type class
        ' each, and slot 6 is the running sum of slots 1 to 5.
        Dim ArrGiorni(6) As Integer
        Dim row As DataRow
        Dim Dummy As Integer
        Dim Dummy2 As Integer
        Dim Dummy3 As Integer
        Dim Tipopreruolo As String
        Dim OrarioSvolto, OreMansione, ascendente As Integer
        Dim AnniServRicham, MesiServRicham, GiorniServRicham As Integer
        Dim AnniServizio, MesiServizio, GiorniServizio As Integer

        If DataCor.Rows.Count > 0 Then
            Dim OrarioTeorico As Integer = 0
            Dim OrarioLavoro As Integer = 0
            Dim ClasseRow As Integer = 0
            For Each row In DataCor.Rows
                Try
                    DataInizio = row("datainizio")
                    DataFine = row("datafine")
                    Tipopreruolo = row("codicetipopreruolo")

                    OrarioSvolto = row("OrarioSvolto")
                    OreMansione = row("OreMansione")

                    AnniServizio = 0
                    MesiServizio = 0
                    GiorniServizio = 0
                    CalcDiffDate(DataInizio, DataFine, AnniServizio, MesiServizio, GiorniServizio, True, 0)
                    ' Puts the difference on a 360-day year of 30-day months: 1 year, 2 months and
                    ' 5 days give 360 + 60 + 5 = 425.
                    Gg_Verif = AnniServizio * 360 + MesiServizio * 30 + GiorniServizio

                    ' Unknown codes fall to class 0 like LE29, so their days are counted in slot 0
                    ' but never enter the hour weighting.
                    Select Case Tipopreruolo
                        Case "EXSE"
                            ClasseRow = 1
                            Exit Select
                        Case "SERL"
                            ClasseRow = 5
                            Exit Select
                        Case "SERI"
                            ClasseRow = 3
                            Exit Select
                        Case "SERR"
                            ClasseRow = 2
                            Exit Select
                        Case "SERT"
                            ClasseRow = 4
                            Exit Select
                        Case "LE29"
                            ClasseRow = 0
                            Exit Select
                        Case Else
                            ClasseRow = 0
                    End Select

                    Select Case ClasseRow
                        Case 0
                            ArrGiorni(0) += Gg_Verif
                        ' A SERI row of 100 days adds 100 to slot 3 and to slot 6, and adds its
                        ' hours times 100 to the two hour sums, so longer periods weigh more in
                        ' the share.
                        Case 1 To 5
                            ArrGiorni(ClasseRow) += Gg_Verif
                            ArrGiorni(6) += Gg_Verif
                            OrarioTeorico += OrarioSvolto * Gg_Verif
                            OrarioLavoro += OreMansione * Gg_Verif
                    End Select

                Catch ex As Exception
                    ' A row that fails to read or convert is reported and skipped before anything
                    ' is added, and the rows after it are still summed.
                    MostraErrore(ex, "Errore nel calolo dei mesi del periodo", "")
                End Try
            Next

            ' Each class slot and the slot 6 total is split into years, months and days; the
            ' counters are zeroed before every call so no class starts from the previous result.
            For ascendente = 1 To 6
                AnniServRicham = 0
                MesiServRicham = 0
                GiorniServRicham = 0
                DividiGiorni(ArrGiorni(ascendente), AnniServRicham, MesiServRicham, GiorniServRicham, -1)
            Next

            Dummy = 0
            Dummy2 = 0
            Dummy3 = 0
            DividiGiorni(ArrGiorni(0), Dummy, Dummy2, Dummy3, -1)

            Dim PercPart As Single = 0
            Try
                ' This is a ratio of day-weighted sums. For example, 18 hours done against 36 over
                ' the same days give 1 - 0.5 = 0.5. The Decimal division throws when no hours
                ' were summed, so the Catch takes the full share.
                PercPart = 1 - CDec(OrarioTeorico) / OrarioLavoro
            Catch ex As Exception
                PercPart = 1
            End Try

            ' Assigning the Single product to an Integer rounds it, and VB rounds halves to the
            ' even number, so 725 days at 0.5 give 362.
            Dim GiorniTemp As Integer = ArrGiorni(6) * PercPart

            ' Splits on 30 and adds one when the remainder passes 15: 376 gives 12 with remainder
            ' 16, so AnniTemp becomes 13, while 375 stays at 12.
            Dim AnniTemp As Integer = GiorniTemp \ 30
            Dim MesiTemp As Integer = GiorniTemp Mod 30
            If MesiTemp > 15 Then
                AnniTemp += 1
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True when a problem was found (an overlap, an end before its start, or an exception)
    ''' and False when the periods are in order or the worker has none.
    ''' </summary>
    Private Function CalcolaAccaVallamenti() As Boolean
        Try
            Dim Filtro As String
            ' Single quotes in the code are doubled so the value cannot close the string literal
            ' in the RowFilter expression.
            Filtro = "codicelavoratore like '" + Replace(CodiceDipende, "'", "''") + "'"

            Dim MyView As New DataView(DsArcPensDip.Tables("ServiziPreRuolo"))

            MyView.RowFilter = Nothing
            MyView.RowFilter = Filtro

            If MyView.Count <= 0 Then Return False

            ' With the periods sorted by start, comparing each start with the end of the period
            ' before is enough to find the first overlap, since the method stops there.
            MyView.Sort = "DataInizio ASC"
            Dim Inizio As Date = MyView(0).Item("DataInizio")
            Dim Fine As Date = MyView(0).Item("DataFine")
            ' The first period is checked here because the loop starts at index 1.
            If Fine < Inizio Then
                MsgBox("La data finale è precedente alla data inizio")
                Return True
            End If
            Dim ascend As Integer
            For ascend = 1 To MyView.Count - 1
                Dim InizioTmp As Date = MyView(ascend).Item("DataInizio")
                Dim FineTmp As Date = MyView(ascend).Item("DataFine")
                ' A start on the same day as the previous end counts as an overlap: a period
                ' ending on day D followed by one starting on D is flagged, while one starting on
                ' D+1 passes.
                If InizioTmp <= Fine Then
                    MsgBox("Trovato accavallamaneto periodi " + InizioTmp.ToShortDateString + "   " + Inizio.ToShortDateString, MsgBoxStyle.Critical, "Attenzione")
                    Return True
                Else
                    Inizio = InizioTmp
                    Fine = FineTmp
                    If Fine < Inizio Then
                        MsgBox("La data finale è precedente alla data inizio")
                        Return True
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
            MostraErrore(ex, "Controlla Accallamenti", "")
            Return True
        End Try

    End Function

End Class
