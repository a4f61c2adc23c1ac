''' <summary>
''' Works out one person's pension dates (old-age, early, ex officio, women's option, quota 100, 102
''' and 103) and stores them in the inherited result properties. RicalcolaDate is the entry point.
''' It loads the requirement tables from DsArchivi and reads the economic-entry date from
''' C_Tab_Valori. It then clears earlier results, checks the birth and entry dates, and runs each
''' Trova routine in a fixed order. C_Eta, C_Tab_Valori and C_TotaleGiorni must be assigned first,
''' because every routine reads birth-based dates or day totals from them. Setting Sesso,
''' NumeroFigliOpzioneDonna2023 or FlagTipoLavoro with EffettuaRicalcolo True reruns the whole
''' calculation.
''' </summary>
Public Class Cls_DatiUtili_CalcoloPossibilita
    Inherits Cls_DatiUtili_RisultatiPossibilita
    Friend T_RequisitiPensioneVecchiaia As DataTable
    Friend T_RequisitiPensioneAnticipata As DataTable
    Friend C_TotaleGiorni As Cls_DatiUtili_TotaleGiorni
    ''' <summary>
    ''' Sentinel for a date that could not be computed (1 Jan 1900). Routines that give up store it
    ''' instead of Nothing, and TrovaDataPensioneDufficio treats any date on or before it as
    ''' missing.
    ''' </summary>
    Friend DataErrata As Date = DateSerial(1900, 1, 1)
    ''' <summary>
    ''' Sentinel age stored in EtaOpzioneDonna when no women's-option age applies.
    ''' </summary>
    Friend ValoreErrato As Integer = -2000
    ''' <summary>
    ''' True only after RicalcolaDate has finished every step without an exception. The property
    ''' setters overwrite it with the result of each recalculation.
    ''' </summary>
    Friend CalcoloEffettuato As Boolean = False
    ''' <summary>
    ''' Prefix joined to the exception text in _DatoErrore before it is logged with
    ''' DatoErrore_Routine.
    ''' </summary>
    Friend DatoErrore As String = "Calcolo Misura: "
    Private _DatoErrore As String = ""
    Private DatoErrore_Routine As String = "Calcolo Date Pensione"
    Friend CodiceDipende As String
    Friend TipoServizio As String = ""

    Private Spiega As String

    Friend EtaOpzioneDonna As Int16 = -32768
    Private _DataOpzioneDonna As Date = Nothing
    Private GiorniTot_FINe_Anno As Int16 = -32768
    Friend C_Tab_Valori As Cls_DatiUtili_TabellaValori
    Friend C_Eta As ClsEta
    Private _Sesso As String = ""
    Private _DataImmissioneEconomica As Date = Nothing
    Private _NumeroFigliOpzioneDonna2023 As Integer = 0
    ''' <summary>
    ''' Defaults to 1, one of the two values (1 or 2) for which TrovaDataOpzioneDonna computes a
    ''' date.
    ''' </summary>
    Private _FlagTipoLavoro As Integer = 1
    ''' <summary>
    ''' The optional index lets a caller write Sesso(True) = "F" to store the value and rerun
    ''' RicalcolaDate at once; a plain assignment only stores it. Only "M" or "F", in any case, pass
    ''' the checks in the Trova routines.
    ''' </summary>
    Friend Property Sesso(Optional EffettuaRicalcolo As Boolean = False) As String
        Get
            Return Me._Sesso
        End Get
        Set(value As String)
            Me._Sesso = value
            If EffettuaRicalcolo Then
                CalcoloEffettuato = RicalcolaDate()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Subtracted from the women's-option age in the 2022 and 2023–2024 bands, so 2 children turn
    ''' 61 into 59.
    ''' </summary>
    Friend Property NumeroFigliOpzioneDonna2023(Optional EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Return Me._NumeroFigliOpzioneDonna2023
        End Get
        Set(value As Integer)
            Me._NumeroFigliOpzioneDonna2023 = value
            If EffettuaRicalcolo Then
                CalcoloEffettuato = RicalcolaDate()
            End If

        End Set
    End Property
    ''' <summary>
    ''' Only 1 and 2 yield a women's-option date; any other value leaves it at DataErrata, yet
    ''' TrovaDataOpzioneDonna still returns True.
    ''' </summary>
    Friend Property FlagTipoLavoro(Optional EffettuaRicalcolo As Boolean = False) As Integer
        Get
            Return Me._FlagTipoLavoro
        End Get
        Set(value As Integer)
            Me._FlagTipoLavoro = value
            If EffettuaRicalcolo Then
                CalcoloEffettuato = RicalcolaDate()
            End If

        End Set
    End Property
    ''' <summary>
    ''' Returns CalcoloEffettuato. An InvalidOperationException from the validation is logged
    ''' through AggiungiDatoErrore, and any other exception goes to MostraErrore. In both cases the
    ''' function returns False.
    ''' </summary>
    Friend Function RicalcolaDate() As Boolean
        Try
            ' Reset first, so that a failure partway through leaves the flag False.
            CalcoloEffettuato = False

            T_RequisitiPensioneVecchiaia = DsArchivi.RequisitiPensioneVecchiaia
            T_RequisitiPensioneAnticipata = DsArchivi.RequisitiPensioneAnticipata
            _DataImmissioneEconomica = C_Tab_Valori.DataImmissioneEconomica(True)
            ' Clears DsResoconti.DatePensione and all result dates, so no stale value from an
            ' earlier run survives a failed check.
            AzzeraDati()
            ' A birth date on or before 1 Jan 1930, or an entry date on or before 1 Jan 1950,
            ' stops the calculation before any date is computed.
            If C_Eta.Datanascita <= DateSerial(1930, 1, 1) Then
                Throw New InvalidOperationException("La data di nascita sembra errata -PAN")
            End If
            If _DataImmissioneEconomica <= DateSerial(1950, 1, 1) Then
                Throw New InvalidOperationException("La immissione economica sembra errata -PAN")
            End If
            ' The old-age date comes straight from C_Eta, not from TrovaDataPensioneVecchiaia.
            DataPensioneVecchiaia = C_Eta.DataPensioneVecchiaia
            TrovaDataPensioneAnticipata()
            ' Must run after the old-age and early dates are set, because it compares both.
            TrovaDataPensioneDufficio()
            TrovaDataOpzioneDonna()
            TrovaDataPensioneQuota100()
            TrovaDataPensioneQuota102()
            TrovaDataPensioneQuota103()

            CalcoloEffettuato = True
        Catch ex_genera As InvalidOperationException
            _DatoErrore = DatoErrore & ex_genera.ToString
            AggiungiDatoErrore(_DatoErrore, DatoErrore_Routine)
        Catch ex As Exception
            MostraErrore(ex, "Ricalcola Date Pensione", "")
        End Try
        Return CalcoloEffettuato
    End Function
    ''' <summary>
    ''' Scans the requirement rows and takes the first year in which the months from birth to 31 Dec
    ''' exceed the months required for the sex; the date is birth plus the required months. For
    ''' example, someone born 15 Mar 1960 with a 2027 row requiring 804 months has DateDiff 813 &gt;
    ''' 804, giving 15 Mar 2027.
    ''' </summary>
    Private Function TrovaDataPensioneVecchiaia() As Boolean
        Try
            DataPensioneVecchiaia = Nothing
            If ControllaDataNascita_Sesso() = False Then
                Return False
            End If
            Dim DataNascita As Date = C_Eta.Datanascita
            Dim AnnoRif As Integer = 1900
            Dim Value_FOUND As Boolean = False
            ' The first matching row wins, so the order of the rows decides the result.
            For Each DrTmp As DataRow In T_RequisitiPensioneVecchiaia.Rows
                Try
                    AnnoRif = DrTmp.Item("Anno")
                    Dim DataFineAnnoRif As Date = DateSerial(AnnoRif, 12, 31)

                    Dim MesiUomoTotale As Integer = DrTmp.Item("MesiUomoTotale")
                    Dim MesiDonnaTotale As Integer = DrTmp.Item("MesiDonnaTotalePub")
                    Dim TotMesi As Integer = DateDiff(DateInterval.Month, DataNascita, DataFineAnnoRif)
                    If UCase(Me.Sesso) = "M" And TotMesi > MesiUomoTotale Then
                        DataPensioneVecchiaia = DateAdd("m", MesiUomoTotale, DataNascita)
                        Value_FOUND = True
                        Exit For
                    ElseIf UCase(Me.Sesso) = "F" And TotMesi > MesiDonnaTotale Then
                        DataPensioneVecchiaia = DateAdd("m", MesiDonnaTotale, DataNascita)
                        Value_FOUND = True
                        Exit For
                    End If
                Catch ex As Exception
                    MsgBar(ex.ToString, 0)
                End Try
            Next
            ' When no row matches, the fallback is 816 months after birth.
            If Value_FOUND = False Then
                DataPensioneVecchiaia = DateAdd("m", 816, DataNascita)

            End If
            MsgBar("", 0)

            Return True
        Catch ex As Exception
            ShowError("")
        End Try

        Return False
    End Function
    ''' <summary>
    ''' Turns cumulative days at year end into 30-day months, rounding up when more than 16 days
    ''' remain. It then moves a year at a time from DataFineAnno until the accrued months lie
    ''' between the required months and 12 above them, and backs off the excess. For example, 12317
    ''' days gives 410 months rest 17, so 411; with 502 months required, eight years give 507, and
    ''' the date is DataFineAnno plus 8 years minus 5 months.
    ''' </summary>
    Private Function TrovaDataPensioneAnticipata() As Boolean

        If UCase(_Sesso) <> "M" And UCase(_Sesso) <> "F" Then
            MsgBar("Non è stato specificato il sesso", 0)
            AggiungiDatoErrore(DatoErrore, DatoErrore_Routine)
            Return False
        ElseIf _DataImmissioneEconomica = DataErrata Then
            MsgBar("Data Inizio Calcolo errata", 0)
            AggiungiDatoErrore(DatoErrore, DatoErrore_Routine)
            Return False
        End If
        ' Preset to the sentinel, so the date stays DataErrata if the loop stops at its guard. The
        ' function returns True even then.
        DataPensioneAnticipata = DataErrata
        Dim DataFineAnno As Date = C_Tab_Valori.DataFineAnno
        Dim TotGG As Integer = C_TotaleGiorni.GiorniTot_FineAnno_Cumulo
        Dim MesiMaturati As Integer = TotGG \ 30
        If (TotGG Mod 30) > 16 Then
            MesiMaturati += 1
        End If
        Dim CountError As Integer = 0
        Dim DataTmp As Date = DataFineAnno

        Do
            ' A -1000 error result makes each pass step back a year, so the guard ends the loop
            ' and the date stays DataErrata.
            Dim MesiRichiestiTmp As Integer = MesiRichiestiPensioneAnticipata_Tabella(DataTmp, _Sesso)

            If MesiMaturati < MesiRichiestiTmp Then
                DataTmp = DataTmp.AddYears(1)
                MesiMaturati += 1 * 12
            ElseIf (MesiMaturati - MesiRichiestiTmp) > 12 Then
                DataTmp = DataTmp.AddYears(-1)
                MesiMaturati += (-1) * 12
            Else
                DataPensioneAnticipata = DataTmp.AddMonths(MesiRichiestiTmp - MesiMaturati)
                Exit Do
            End If
            CountError += 1
            ' Caps the walk at 101 iterations.
            If CountError > 100 Then
                Exit Do
            End If
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Returns False and sets Nothing when any input is on or before DataErrata; an unset Date, 1
    ''' Jan 0001, also counts. Otherwise the old-age date wins if the early date is not earlier than
    ''' it or the 65th birthday falls on or after it. Next, the 65th birthday is used when the early
    ''' date is on or before it. Failing both, the early date is used. For example, a 65th birthday
    ''' of 1 May 2030, early 2028 and old-age 2032 give 1 May 2030.
    ''' </summary>
    Private Function TrovaDataPensioneDufficio() As Boolean
        If DataPensioneAnticipata <= DataErrata Or DataPensioneVecchiaia <= DataErrata Or C_Eta.Datanascita <= DataErrata Then
            DataPensioneDufficio = Nothing
            Return False
        End If
        If DataPensioneAnticipata >= DataPensioneVecchiaia Or C_Eta.Data65Anni >= DataPensioneVecchiaia Then
            DataPensioneDufficio = DataPensioneVecchiaia
        ElseIf DataPensioneAnticipata <= C_Eta.Data65Anni Then
            DataPensioneDufficio = C_Eta.Data65Anni
        Else
            DataPensioneDufficio = DataPensioneAnticipata
        End If
        Return True
    End Function

    ''' <summary>
    ''' Works out the days still missing to 38 years of 360 days from the total at role end. It
    ''' projects that gap forward from DataFineRuolo through CalcDataDaGiorniTot, which fills the
    ''' ByRef date, and takes the later of that date and the 62nd birthday.
    ''' </summary>
    Private Function TrovaDataPensioneQuota100() As Boolean
        Try
            Me.DataPensioneQuota100 = DataErrata
            Dim DataFineRuolo As Date = C_Tab_Valori.DataTermineRuolo(True)
            Dim GiorniTot_FineRuolo As Integer = C_TotaleGiorni.GiorniTot_FineRuolo
            Dim giorniperpensione As Integer = 38 * 360 - GiorniTot_FineRuolo
            Dim PensioneQuota100Tmp As Date = Nothing
            CalcDataDaGiorniTot(DataFineRuolo, giorniperpensione, PensioneQuota100Tmp, False)
            If PensioneQuota100Tmp > C_Eta.Data62Anni Then
                Me.DataPensioneQuota100 = PensioneQuota100Tmp
            Else
                Me.DataPensioneQuota100 = C_Eta.Data62Anni
            End If
            ' Clamped to the window: a date before 2019 becomes 1 Jan 2019, and one after 2021
            ' becomes DataErrata.
            If Me.DataPensioneQuota100 < DateSerial(2019, 1, 1) Then
                Me.DataPensioneQuota100 = DateSerial(2019, 1, 1)
            ElseIf Me.DataPensioneQuota100 > DateSerial(2021, 12, 31) Then
                Me.DataPensioneQuota100 = DataErrata
            End If

            Return True
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Quota 100", "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Same projection as quota 100, but with the 64th birthday, and the window is the single year
    ''' 2022.
    ''' </summary>
    Private Function TrovaDataPensioneQuota102() As Boolean
        Try
            Me.DataPensioneQuota102 = DataErrata
            Dim DataFineRuolo As Date = C_Tab_Valori.DataTermineRuolo(True)
            Dim GiorniTot_FineRuolo As Integer = C_TotaleGiorni.GiorniTot_FineRuolo
            Dim giorniperpensione As Integer = 38 * 360 - GiorniTot_FineRuolo
            Dim PensioneQuota102Tmp As Date = Nothing
            CalcDataDaGiorniTot(DataFineRuolo, giorniperpensione, PensioneQuota102Tmp, False)
            If PensioneQuota102Tmp > C_Eta.Data64Anni Then
                Me.DataPensioneQuota102 = PensioneQuota102Tmp
            Else
                Me.DataPensioneQuota102 = C_Eta.Data64Anni
            End If
            If Me.DataPensioneQuota102 < DateSerial(2022, 1, 1) Then
                Me.DataPensioneQuota102 = DateSerial(2022, 1, 1)
            ElseIf Me.DataPensioneQuota102 > DateSerial(2022, 12, 31) Then
                Me.DataPensioneQuota102 = DataErrata
            End If

            Return True
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Quota 102", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Uses 41 years of 360 days and the 62nd birthday. Both fields start from the same date; the
    ''' ordinary one is kept only up to 31 Dec 2023 and the contributory one only from that day on,
    ''' so a date of exactly 31 Dec 2023 keeps both.
    ''' </summary>
    Private Function TrovaDataPensioneQuota103() As Boolean
        Try
            Me.DataPensioneQuota103 = DataErrata
            Me.DataPensioneQuota103_Contributivo = DataErrata
            Dim DataFineRuolo As Date = C_Tab_Valori.DataTermineRuolo(True)
            Dim GiorniTot_FineRuolo As Integer = C_TotaleGiorni.GiorniTot_FineRuolo
            Dim giorniperpensione As Integer = 41 * 360 - GiorniTot_FineRuolo '  quota 62 e 41 anni
            Dim PensioneQuota103Tmp As Date = Nothing
            CalcDataDaGiorniTot(DataFineRuolo, giorniperpensione, PensioneQuota103Tmp, False)
            If PensioneQuota103Tmp > C_Eta.Data62Anni Then
                Me.DataPensioneQuota103 = PensioneQuota103Tmp
            Else
                Me.DataPensioneQuota103 = C_Eta.Data62Anni
            End If
            Me.DataPensioneQuota103_Contributivo = DataPensioneQuota103
            If Me.DataPensioneQuota103 > DateSerial(2023, 12, 31) Then
                Me.DataPensioneQuota103 = DataErrata

            End If
            '# PENSIONE CONTRIBUTIVA #
            If Me.DataPensioneQuota103_Contributivo < DateSerial(2023, 12, 31) Then
                Me.DataPensioneQuota103_Contributivo = DataErrata
            End If
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Trova Data Quota 103", "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Applies to women only. It projects the date on which 35 years of 360 days are reached after
    ''' role end, picks a minimum age from the band that date falls in, and takes the later of the
    ''' two dates. For example, 35 years reached on 10 Jun 2022 with 2 children gives age 58, so the
    ''' age date is birth plus 58 years.
    ''' </summary>
    Private Function TrovaDataOpzioneDonna() As Boolean
        DataOpzioneDonna = DataErrata
        Data35AnniOpzioneDonna = DataErrata
        DataEtaOpzioneDonna = Nothing
        EtaOpzioneDonna = ValoreErrato
        Try
            If ControllaDataNascita_Sesso() = False Then
                Return False
            End If
            If UCase(Me.Sesso) = "M" Then
                Return False
            End If
            Dim DataFineRuolo As Date = C_Tab_Valori.DataTermineRuolo(True)
            Dim GiorniTot_FineRuolo As Integer = C_TotaleGiorni.GiorniTot_FineRuolo
            Dim giorniperpensione As Integer = 35 * 360 - GiorniTot_FineRuolo
            CalcDataDaGiorniTot(DataFineRuolo, giorniperpensione, Data35AnniOpzioneDonna, False)
            Dim FlagTipoLavoro As Integer = Me.FlagTipoLavoro
            Dim DataNascita As Date = C_Eta.Datanascita
            If FlagTipoLavoro = 1 Or FlagTipoLavoro = 2 Then
                Select Case Data35AnniOpzioneDonna
                    Case Is <= DateSerial(2017, 12, 31)
                        Me.EtaOpzioneDonna = 57
                        DataEtaOpzioneDonna = DataNascita.AddYears(57)
                    Case Is <= DateSerial(2021, 12, 31)
                        Me.EtaOpzioneDonna = 58
                        DataEtaOpzioneDonna = DataNascita.AddYears(58)
                    Case Is <= DateSerial(2022, 12, 31)
                        Me.EtaOpzioneDonna = 60 - _NumeroFigliOpzioneDonna2023
                        DataEtaOpzioneDonna = DataNascita.AddYears(Me.EtaOpzioneDonna)
                    Case Is <= DateSerial(2024, 12, 31)
                        Me.EtaOpzioneDonna = 61 - _NumeroFigliOpzioneDonna2023
                        DataEtaOpzioneDonna = DataNascita.AddYears(Me.EtaOpzioneDonna)

                    ' Past 2024 it returns False, with the age fields left at their sentinels but
                    ' Data35AnniOpzioneDonna already filled.
                    Case Else ' NON E' GESTITO LA DIPENDENTE 61 anni 6 mesi ed 35 anni
                        Return False
                End Select
                ' When the age date is the later one it becomes the result; otherwise the 35-year
                ' date is used.
                If Data35AnniOpzioneDonna < DataEtaOpzioneDonna Then
                    DataOpzioneDonna = DataEtaOpzioneDonna
                ElseIf Data35AnniOpzioneDonna >= Data35AnniOpzioneDonna Then
                    DataOpzioneDonna = Data35AnniOpzioneDonna
                Else
                    Return False
                End If

            End If
            Return True
        Catch ex As Exception
            MostraErrore(ex, "", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Starts from a role end of 31 Dec 2015 and a fixed day target, moving a year forward while
    ''' the target exceeds the day total. It then steps back whole 360-day years, splits the rest
    ''' into years, months and days with DividiGiorni, and passes them to CalcDataDaDiffGiorni from
    ''' the year before. It returns False with DataErrata when a Cls_DatiUtili_CalcoloServizi run
    ''' fails.
    ''' </summary>
    Private Function TrovaData35AnniOpzioneDonna(ByRef _Data35Anni As Date) As Boolean
        Dim _DataRuolo As Date = DateSerial(2015, 12, 31)
        Dim _ServiziTotGGSopp As Integer = 12586
        Dim Data35Anni As Date = DataErrata
        Do
            Dim tmpGG As Integer = 0
            Dim tmpAA As Integer = 0
            Dim tmpMM As Integer = 0
            Dim tmpGG_Diff As Integer = 0
            Dim _CalcServizi As New Cls_DatiUtili_CalcoloServizi
            _CalcServizi.DataFineRuolo = _DataRuolo
            _CalcServizi.Ricalcola()
            If _CalcServizi.CalcoloEffettuato = False Then
                _Data35Anni = DataErrata
                Return False

            End If
            Dim DiffGG_FineRuolo As Integer = GiorniTot_FINe_Anno
            If _ServiziTotGGSopp > DiffGG_FineRuolo Then
                _DataRuolo = _DataRuolo.AddYears(1)
                Continue Do
            End If
            tmpGG_Diff = DiffGG_FineRuolo - _ServiziTotGGSopp
            tmpAA = tmpGG_Diff \ 360
            _CalcServizi.DataFineRuolo = _DataRuolo.AddYears(-tmpAA)
            _CalcServizi.Ricalcola()
            DiffGG_FineRuolo = GiorniTot_FINe_Anno
            Dim tmpGG_Rimanenti As Integer
            tmpGG_Rimanenti = 360 - (DiffGG_FineRuolo - _ServiziTotGGSopp)
            DividiGiorni(tmpGG_Rimanenti, tmpAA, tmpMM, tmpGG, 0)

            CalcDataDaDiffGiorni(_DataRuolo.AddYears(-1), tmpAA, tmpMM, tmpGG, Data35Anni, False)
            Exit Do
        Loop

        _Data35Anni = Data35Anni
        Return True
    End Function
    ''' <summary>
    ''' Also empties the shared DsResoconti.DatePensione table, not just this object's fields.
    ''' </summary>
    Private Sub AzzeraDati()
        DsResoconti.DatePensione.Clear()
        DataPensioneVecchiaia = Nothing
        DataPensioneAnticipata = Nothing
        DataPensioneQuota100 = Nothing
        DataPensioneQuota102 = Nothing
        DataPensioneQuota103 = Nothing
        DataPensioneQuota103_Contributivo = Nothing
        DataPensioneDufficio = Nothing
        Data35AnniOpzioneDonna = Nothing
        DataOpzioneDonna = Nothing
    End Sub
    ''' <summary>
    ''' Unlike RicalcolaDate, this check lets an unset birth date (Nothing) pass; only a set date on
    ''' or before 1 Jan 1930 fails.
    ''' </summary>
    Private Function ControllaDataNascita_Sesso() As Boolean
        If C_Eta.Datanascita <> Nothing And C_Eta.Datanascita <= DateSerial(1930, 1, 1) Then
            MsgBar("La data di nascita sembra errata", 0)
            AggiungiDatoErrore(DatoErrore, DatoErrore_Routine)
            Return False
        End If
        If UCase(Me.Sesso) <> "M" And UCase(Me.Sesso) <> "F" Then
            MsgBar("Non è stato specificato il sesso", 0)
            AggiungiDatoErrore(DatoErrore, DatoErrore_Routine)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Looks up the required months for the year of DataPensione, limited to 2012–2040, so a 2045
    ''' date uses the 2040 row. When several rows match, the last one is used. It returns -1000 for
    ''' an invalid sex, an empty table or any exception, and 0 when no row matches the year.
    ''' TipoRichiesta is never read, and DataPensione is not changed.
    ''' </summary>
    Private Function MesiRichiestiPensioneAnticipata_Tabella(ByRef DataPensione As Date, Sesso As String, Optional ByRef TipoRichiesta As String = "Q100") As Integer
        If UCase(Sesso) <> "M" And UCase(Sesso) <> "F" Then
            MsgBar("Non è stato specificato il sesso -PAN", 0)
            Return -1000
        ElseIf DsArchivi.Tables("RequisitiPensioneAnticipata").Rows.Count <= 0 Then
            MsgBar("Manca archivio date pensione anticipata - PAN", 0)
            Return -1000
        End If
        Dim result As Integer
        Dim AnnoRif As Integer = DataPensione.Year
        If AnnoRif < 2012 Then
            AnnoRif = 2012
        ElseIf AnnoRif > 2040 Then
            AnnoRif = 2040
        End If

        Try


            ' The year is matched as a quoted string inside the DataTable.Select filter
            ' expression.
            Dim StrFiltro As String = "Anno= '" & AnnoRif & "'"
            Dim OrderBy As String = "Anno ASC"
            Dim DrRows() As DataRow = DsArchivi.Tables("RequisitiPensioneAnticipata").Select(StrFiltro, OrderBy)
            If DrRows.Length > 0 Then
                If UCase(Sesso) = "M" Then
                    Dim DrRows_index As Integer = DrRows.Length - 1

                    result = DrRows(DrRows_index).Item("MesiUomoTotale_A")

                ElseIf UCase(Sesso) = "F" Then
                    Dim DrRows_index As Integer = DrRows.Length - 1

                    result = DrRows(DrRows_index).Item("MesiDonnaTotale_A")


                Else
                    MsgBox("Manca il sesso - Impossibile trovare data pensione", vbExclamation, "Attenzione")
                    Return 0
                End If
            End If
        Catch ex As Exception
            Return -1000
        End Try
        Return result
    End Function

End Class
