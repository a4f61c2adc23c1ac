' Computes the ages, periods and percentages a pension calculation needs from a birth date and
' several target dates. ClsEta holds a birth date and three target dates. Setting any of them
' through its "P" properties triggers Calcola, which checks the dates and fills year/month/day
' fields through VBGenerali.CalcDiffDate. Setting the birth date or the sex also looks up the
' old-age pension date in T_RequisitiPensioneVecchiaia. ClsDatiCalcolati.AggiornaDati clears its
' fields and then copies values from the shared Vb_AvvioPensione.DatiAnagrafe and from a
' Cls_DatiUtili_Calcolo, deriving where the "retributivo" period ends. Fields that were not
' computed or that failed hold marker values (-1000, -2000, Short.MinValue or 01/01/1900), and
' errors are reported through VBGenerali rather than thrown to the caller.
Imports CNPensIr_26.ClsCNPensIr


Module VbClassiPensione


    ''' <summary>
    ''' Returns its result through the ByRef argument by date band: up to 31/12/1992 gives 10,
    ''' 1993-1995 gives 11, 1996-1997 gives 12, 1998-2011 gives 13, and anything after 31/12/2011
    ''' gives 14. For example, 15/06/1996 gives 12, 31/12/2011 gives 13 and 01/01/2012 gives 14.
    ''' </summary>
    Friend Sub TrovaIndiceFinale(ByRef _IndiceFine As Integer, _DataCor As Date)
        ' Set before the Select so the ByRef output holds 10 even when no Case matches the date.
        _IndiceFine = 10
        Select Case _DataCor
            Case Is <= #12/31/1992#
                _IndiceFine = 10
            Case #12/31/1992#.AddDays(1) To #12/31/1995#
                _IndiceFine = 11
            Case #12/31/1995#.AddDays(1) To #12/31/1997#, #1/1/1996#
                _IndiceFine = 12
            Case #1/1/1998# To #12/31/2011#
                _IndiceFine = 13
            Case Is > #12/31/2011#
                _IndiceFine = 14
        End Select

    End Sub


#Region " Classi Eta "
    ''' <summary>
    ''' Holds one birth date, the sex and three target dates. Each target date gets its own set of
    ''' age fields and a flag telling whether the last computation for it completed. Every computed
    ''' value is measured from _DataNascita, so the birth date must be valid before any age is
    ''' filled.
    ''' </summary>
    Public Class ClsEta
        ''' <summary>
        ''' Marker date: a date on or before 01/01/1900 counts as not set, both in the setters and
        ''' in the checks in Calcola.
        ''' </summary>
        Friend DataErrata As Date = #1/1/1900#
        ''' <summary>
        ''' Set to False each time the pension-date age is recomputed, and True only when _Calcola
        ''' finishes for it. ClsDatiCalcolati.AggiornaDati refuses to run while this is False.
        ''' </summary>
        Friend FlagCalcoloPens As Boolean = False
        Friend FlagCalcoloSucc As Boolean = False
        Friend FlagCalcoloCess As Boolean = False
        ''' <summary>
        ''' Marker for values that are not computed. It is stored into Short fields here, while the
        ''' core pension and cessation ages use Short.MinValue instead.
        ''' </summary>
        Friend ValoreErrato As Integer = -1000
        ''' <summary>
        ''' Holds the text of the last caught exception, prefixed with _DatoErrore. It is
        ''' overwritten, not appended, on each failure.
        ''' </summary>
        Friend DatoErrore As String = ""
        Private _DatoErrore_Routine As String = "Calcola Eta"
        Private _DatoErrore As String = "Calcolo Età: "

        ''' <summary>
        ''' Rows are read in table order, using the columns Anno, MesiUomoTotale and
        ''' MesiDonnaTotalePub. It must be assigned before DataNascitaP or Sesso is set, because the
        ''' old-age date is worked out only in those setters. While it is Nothing, that date stays
        ''' unset.
        ''' </summary>
        Friend T_RequisitiPensioneVecchiaia As DataTable

        ''' <summary>
        ''' Starts at DataErrata, so Calcola throws for every Tipo until a later birth date is
        ''' assigned.
        ''' </summary>
        Private _DataNascita As Date = DataErrata
        Private _DataSuccessiva As Date = DataErrata
        ''' <summary>
        ''' Nothing for a Date is 01/01/0001, which is not after DataErrata, so an unassigned
        ''' pension date fails the checks in Calcola.
        ''' </summary>
        Private _DataPensione As Date = Nothing
        Private _DataCessazione As Date = Nothing
        Private _Sesso As String = ""

        ''' <summary>
        ''' Age at the "successiva" date, filled by Calcola with Tipo "S" or "N". It starts at
        ''' ValoreErrato and is reset to it by AzzeraDati.
        ''' </summary>
        Friend Anni As Short = ValoreErrato
        Friend Mesi As Short = ValoreErrato
        Friend Giorni As Short = ValoreErrato
        Friend GiorniTotali As Short = ValoreErrato

        Friend AnniPensione As Short = Short.MinValue
        Friend MesiPensione As Short = Short.MinValue
        Friend GiorniPensione As Short = Short.MinValue
        Friend GiorniTotaliPensione As Short = Short.MinValue
        Friend AnniFineAnnoPens As Short = ValoreErrato
        Friend MesiFineAnnoPens As Short = ValoreErrato
        Friend GiorniFineAnnoPens As Short = ValoreErrato
        Friend GiorniTotaliFineAnnoPens As Short = ValoreErrato
        ''' <summary>
        ''' Days from the pension date to 31/12 of its year. AzzeraDati resets it to Short.MinValue,
        ''' not to ValoreErrato, so readers must treat both values as not computed.
        ''' </summary>
        Friend GiorniMancantiFineAnnoPens As Short = ValoreErrato

        Friend AnniCessazione As Short = Short.MinValue
        Friend MesiCessazione As Short = Short.MinValue
        Friend GiorniCessazione As Short = Short.MinValue
        Friend GiorniTotaliCessazione As Short = Short.MinValue
        Friend AnniFineAnnoCess As Short = ValoreErrato
        Friend MesiFineAnnoCess As Short = ValoreErrato
        Friend GiorniFineAnnoCess As Short = ValoreErrato
        Friend GiorniTotaliFineAnnoCess As Short = ValoreErrato
        Friend GiorniMancantiFineAnnoCess As Short = ValoreErrato
        ''' <summary>
        ''' Filled only by TrovaDataPensioneVecchiaia and read through DataPensioneVecchiaia, which
        ''' maps Nothing to DataErrata.
        ''' </summary>
        Private _DataPensioneVecchiaia As Date = Nothing

        ''' <summary>
        ''' Its setter is the only one that calls AzzeraDati, so it clears the "successiva" and
        ''' cessation results as well. It then recomputes only the pension part, and those other
        ''' results stay cleared until their own setter or a "N" recompute runs. Pass
        ''' EffettuaRicalcolo False to store the date without computing anything.
        ''' </summary>
        Public Property DataPensioneP(Optional ByVal EffettuaRicalcolo As Boolean = True) As Date
            Get
                Return _DataPensione
            End Get
            Set(ByVal value As Date)
                If value > DataErrata Then
                    _DataPensione = value
                Else
                    ' An invalid value is stored as Nothing, not DataErrata, so the getter returns
                    ' 01/01/0001 rather than the marker date.
                    _DataPensione = Nothing
                End If
                AzzeraDati()
                If EffettuaRicalcolo Then
                    Calcola("P")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike DataPensioneP, it does not clear earlier results. If Calcola throws before
        ''' reaching _Calcola, for example because the birth date is not set, Anni, Mesi, Giorni and
        ''' GiorniTotali keep their previous values while FlagCalcoloSucc becomes False.
        ''' </summary>
        Public Property DataSuccessivaP(Optional ByVal EffettuaRicalcolo As Boolean = True) As Date
            Get
                Return _DataSuccessiva
            End Get
            Set(ByVal value As Date)
                If value > DataErrata Then
                    _DataSuccessiva = value
                Else
                    _DataSuccessiva = DataErrata
                End If
                If EffettuaRicalcolo Then
                    Calcola("S")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stores the date and recomputes only the cessation ages, without clearing the other
        ''' results. An invalid value is stored as Nothing, as in DataPensioneP.
        ''' </summary>
        Public Property DataCessazioneP(Optional ByVal EffettuaRicalcolo As Boolean = True) As Date
            Get
                Return _DataCessazione
            End Get
            Set(ByVal value As Date)
                If value > DataErrata Then
                    _DataCessazione = value
                Else
                    _DataCessazione = Nothing
                End If
                If EffettuaRicalcolo Then
                    Calcola("C")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The old-age date is recomputed before Calcola("N"), so it reflects the new birth date
        ''' even if the age computation fails. "N" handles the pension, cessation and "successiva"
        ''' parts in that order. If the pension date is unset, the exception stops the run before
        ''' the other two parts are computed.
        ''' </summary>
        Public Property DataNascitaP(Optional ByVal EffettuaRicalcolo As Boolean = True) As Date
            Get
                Return _DataNascita
            End Get
            Set(ByVal value As Date)
                If value > DataErrata Then
                    _DataNascita = value
                Else
                    _DataNascita = DataErrata
                End If
                TrovaDataPensioneVecchiaia()
                If EffettuaRicalcolo Then
                    Calcola("N")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike the date setters, EffettuaRicalcolo defaults to False here, so setting the sex
        ''' normally refreshes only the old-age pension date.
        ''' </summary>
        Friend Property Sesso(Optional ByVal EffettuaRicalcolo As Boolean = False) As String
            Get
                Return _Sesso
            End Get
            Set(ByVal value As String)
                _Sesso = value
                TrovaDataPensioneVecchiaia()
                If EffettuaRicalcolo Then
                    Calcola("N")
                End If
            End Set
        End Property
        ''' <summary>
        ''' Uses Date.AddYears, so a 29/02 birth lands on 28/02 in a non-leap year; for example,
        ''' 29/02/1960 gives 28/02/2025. Without a valid birth date it returns DataErrata. The other
        ''' DataNNAnni properties follow the same rule.
        ''' </summary>
        Public ReadOnly Property Data65Anni() As Date
            Get
                If Datanascita > DataErrata Then
                    Return Datanascita.AddYears(65)
                Else
                    Return DataErrata
                End If
            End Get
        End Property
        Public ReadOnly Property Data57Anni() As Date
            Get
                If Datanascita > DataErrata Then
                    Return Datanascita.AddYears(57)
                Else
                    Return DataErrata
                End If
            End Get
        End Property
        Public ReadOnly Property Data58Anni() As Date
            Get
                If Datanascita > DataErrata Then
                    Return Datanascita.AddYears(58)
                Else
                    Return DataErrata
                End If
            End Get
        End Property

        Public ReadOnly Property Data62Anni() As Date
            Get
                If Datanascita > DataErrata Then
                    Return Datanascita.AddYears(62)
                Else
                    Return DataErrata
                End If
            End Get
        End Property

        Public ReadOnly Property Data71Anni() As Date
            Get
                If Datanascita > DataErrata Then
                    Return Datanascita.AddYears(71)
                Else
                    Return DataErrata
                End If
            End Get
        End Property

        ''' <summary>
        ''' Maps an unset field to DataErrata. That happens when the sex or birth date failed the
        ''' check or when no requirements table was assigned.
        ''' </summary>
        Public ReadOnly Property DataPensioneVecchiaia() As Date
            Get
                If _DataPensioneVecchiaia > DataErrata Then
                    Return _DataPensioneVecchiaia
                Else
                    Return DataErrata
                End If
            End Get
        End Property


        Public ReadOnly Property Data64Anni() As Date
            Get
                If Datanascita > DataErrata Then
                    Return Datanascita.AddYears(64)
                Else
                    Return DataErrata
                End If
            End Get
        End Property

        ''' <summary>
        ''' Returns the raw field, which is 01/01/0001 (not DataErrata) when the pension date was
        ''' never set or was rejected.
        ''' </summary>
        Public ReadOnly Property DataPensione() As Date
            Get
                Return _DataPensione
            End Get
        End Property

        Public ReadOnly Property DataSuccessiva() As Date
            Get
                Return _DataSuccessiva
            End Get
        End Property

        Public ReadOnly Property Datanascita() As Date
            Get
                Return _DataNascita
            End Get
        End Property

        Public ReadOnly Property DataCessazione() As Date
            Get
                Return _DataCessazione
            End Get
        End Property

        ''' <summary>
        ''' Tipo "P", "C" or "S" computes one target and "N" computes all three. The first failed
        ''' check throws, the handler logs the error and the result is False, and the blocks after
        ''' it are not run. A False returned by _Calcola does not throw, so True here only means the
        ''' checks passed. Whether each computation succeeded is shown by its flag.
        ''' </summary>
        Private Function Calcola(Optional ByVal Tipo As String = "N") As Boolean
            Try
                ' Checked for every Tipo, so nothing is computed without a birth date.
                If _DataNascita <= DataErrata Then Throw New InvalidOperationException("La data di nascita sembra errata - Impossibile calcolare l'età")

                If Tipo = "P" Or Tipo = "N" Then
                    ' Cleared before the checks, so a throw on the next lines leaves the flag
                    ' False rather than stale.
                    FlagCalcoloPens = False
                    If _DataPensione <= DataErrata Then Throw New InvalidOperationException("La data di pensionamento sembra errata - Impossibile calcolare l'età")
                    ' The test is less than or equal, so a pension date equal to the birth date is
                    ' also rejected.
                    If _DataPensione <= _DataNascita Then Throw New InvalidOperationException("La data pensionemento è anteriore a quella di nascita - Impossibile calcolare l'età")
                    FlagCalcoloPens = Me._Calcola(_DataPensione, AnniPensione, MesiPensione, GiorniPensione, GiorniTotaliPensione,
                                                  AnniFineAnnoPens, MesiFineAnnoPens, GiorniFineAnnoPens, GiorniTotaliFineAnnoPens, GiorniMancantiFineAnnoPens)
                End If

                If Tipo = "C" Or Tipo = "N" Then
                    FlagCalcoloCess = False
                    If _DataCessazione <= DataErrata Then Throw New InvalidOperationException("La data di Cessazione sembra errata - Impossibile calcolare l'età")
                    If _DataCessazione <= _DataNascita Then Throw New InvalidOperationException("La data cessazione è anteriore a quella di nascita - Impossibile calcolare l'età")
                    FlagCalcoloCess = Me._Calcola(_DataCessazione, AnniCessazione, MesiCessazione, GiorniCessazione, GiorniTotaliCessazione,
                                                  AnniFineAnnoCess, MesiFineAnnoCess, GiorniFineAnnoCess, GiorniTotaliFineAnnoCess, GiorniMancantiFineAnnoCess)
                End If

                If Tipo = "S" Or Tipo = "N" Then
                    FlagCalcoloSucc = False
                    If _DataSuccessiva <= DataErrata Then Throw New InvalidOperationException("La data successiva sembra errata - Impossibile calcolare l'età")
                    If _DataSuccessiva <= _DataNascita Then Throw New InvalidOperationException("La data successiva è anteriore a quella di nascita - Impossibile calcolare l'età")
                    ' Only the four main outputs are passed. The year-end optional ByRef
                    ' parameters fall back to their defaults, so no fields receive year-end values
                    ' for the "successiva" date.
                    FlagCalcoloSucc = Me._Calcola(_DataSuccessiva, Anni, Mesi, Giorni, GiorniTotali)
                End If

                Return True
            Catch ex As Exception
                ' ex.ToString includes the exception type and stack trace, not just the message.
                DatoErrore = _DatoErrore & ex.ToString
                VBGenerali.AggiungiDatoErrore(DatoErrore, _DatoErrore_Routine)
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Makes three CalcDiffDate calls. The first measures from birth to the day before
        ''' _DataFin, the second from birth to 31/12 of _DataFin's year, and the third from _DataFin
        ''' to that 31/12. Only the total-days output of the third call reaches the caller. For
        ''' example, an end date of 01/07/2025 gives a year end of 31/12/2025.
        ''' </summary>
        Private Function _Calcola(ByVal _DataFin As Date, ByRef _Anni As Short, ByRef _Mesi As Short, ByRef _Giorni As Short, ByRef _GiorniTotali As Integer,
Optional ByRef _AnniFineAnno As Short = Short.MinValue, Optional ByRef _MesiFineAnno As Short = Short.MinValue, Optional ByRef _GiorniFineAnno As Short = Short.MinValue, Optional ByRef _GiorniTotaliFineAnno As Short = Short.MinValue, Optional ByRef _GiorniMancantiFineAnno As Short = Short.MinValue) As Boolean
            _Anni = Short.MinValue
            _Mesi = Short.MinValue
            _Giorni = Short.MinValue
            _GiorniTotali = Short.MinValue

            Try
                ' DateSerial builds 31 December of the end date's year, the fixed end point for
                ' the second and third calls.
                Dim _dataFineAnno As Date = DateSerial(_DataFin.Year, 12, 31)

                ' The age is measured up to the day before _DataFin, so the end date itself is
                ' not counted as lived. The first four outputs were reset to Short.MinValue
                ' above, so a failure leaves them marked. The optional year-end outputs are
                ' not reset and keep their previous values on failure.
                VBGenerali.CalcDiffDate(_DataNascita, _DataFin.AddDays(-1), _Anni,
_Mesi, _Giorni, False, _GiorniTotali)
                Dim Ani As Short
                Dim Mesi As Short
                Dim Giorni As Short
                VBGenerali.CalcDiffDate(_DataNascita, _dataFineAnno, _AnniFineAnno,
_MesiFineAnno, _GiorniFineAnno, False, _GiorniTotaliFineAnno)

                ' Counts forward from the end date itself, not from the day before, to 31/12 of
                ' the same year. The years, months and days stay in local variables, and only the
                ' days total is written to _GiorniMancantiFineAnno.
                VBGenerali.CalcDiffDate(_DataFin, _dataFineAnno, Ani,
Mesi, Giorni, False, _GiorniMancantiFineAnno)

                Return True

            Catch ex As Exception
                DatoErrore = _DatoErrore & ex.ToString
                VBGenerali.AggiungiDatoErrore(DatoErrore, _DatoErrore_Routine)
            End Try
            Return False

        End Function

        ''' <summary>
        ''' Called only by the DataPensioneP setter. It resets the age outputs to their starting
        ''' markers but leaves the flags, the dates and _DataPensioneVecchiaia unchanged.
        ''' </summary>
        Private Sub AzzeraDati()
            Anni = ValoreErrato
            Mesi = ValoreErrato
            Giorni = ValoreErrato
            GiorniTotali = ValoreErrato
            AnniPensione = Short.MinValue
            MesiPensione = Short.MinValue
            GiorniPensione = Short.MinValue
            GiorniTotaliPensione = Short.MinValue
            AnniFineAnnoPens = ValoreErrato
            MesiFineAnnoPens = ValoreErrato
            GiorniFineAnnoPens = ValoreErrato
            GiorniTotaliFineAnnoPens = ValoreErrato
            GiorniMancantiFineAnnoPens = Short.MinValue

            AnniCessazione = Short.MinValue
            MesiCessazione = Short.MinValue
            GiorniCessazione = Short.MinValue
            GiorniTotaliCessazione = Short.MinValue
            AnniFineAnnoCess = ValoreErrato
            MesiFineAnnoCess = ValoreErrato
            GiorniFineAnnoCess = ValoreErrato
            GiorniTotaliFineAnnoCess = ValoreErrato
            GiorniMancantiFineAnnoCess = Short.MinValue

        End Sub

        ''' <summary>
        ''' Returns False, leaving the date unset, when the birth date or sex fails its check or no
        ''' table is assigned. Otherwise it scans rows in order and picks the first row where the
        ''' months from birth to 31/12 of Anno exceed the required months for the sex. The date is
        ''' birth plus those months. For example, birth 15/03/1960 with a row Anno 2027 and
        ''' MesiUomoTotale 804 gives 813 months, so the date becomes 15/03/2027.
        ''' </summary>
        Private Function TrovaDataPensioneVecchiaia() As Boolean
            Try
                ' Cleared first, so any early return leaves the property reporting DataErrata
                ' instead of a date for the old birth date or sex.
                _DataPensioneVecchiaia = Nothing
                'Verifico dati utili
                If ControllaDataNascita_Sesso() = False Then Return False
                ' Returns without a message, unlike the check above it.
                If IsNothing(T_RequisitiPensioneVecchiaia) Then Return False

                Dim _aaEsamina As Integer = 1900
                Dim _FlagPreso As Boolean = False
                For Each MyriCalc As DataRow In T_RequisitiPensioneVecchiaia.Rows
                    Try
                        ' A missing or non-numeric Anno raises here; the inner Catch shows it and
                        ' the loop moves to the next row.
                        _aaEsamina = MyriCalc.Item("Anno")
                        Dim data31Dicembre As Date = DateSerial(_aaEsamina, 12, 31)
                        Dim _MesiUomoTotale = CInt(MyriCalc.Item("MesiUomoTotale"))
                        Dim _MesiDonnaTotale = CInt(MyriCalc.Item("MesiDonnaTotalePub"))
                        ' DateDiff with DateInterval.Month counts calendar-month boundaries and
                        ' ignores the day. From 31/03/1960 to 31/12/2027 it gives 813, the same as
                        ' from 01/03/1960.
                        Dim MesiFra As Integer = DateDiff(DateInterval.Month, _DataNascita, data31Dicembre)
                        ' The test is strictly greater than. The sex is upper-cased as in its
                        ' check, so "m" and "f" count as "M" and "F".
                        If UCase(_Sesso) = "M" And MesiFra > _MesiUomoTotale Then
                            _DataPensioneVecchiaia = DateAdd("m", _MesiUomoTotale, _DataNascita)
                            _FlagPreso = True
                            Exit For
                        ElseIf UCase(_Sesso) = "F" And MesiFra > _MesiDonnaTotale Then
                            _DataPensioneVecchiaia = DateAdd("m", _MesiDonnaTotale, _DataNascita)
                            _FlagPreso = True
                            Exit For
                        End If

                    Catch ex As Exception
                        ' An error in one row does not stop the scan. The message shown here is
                        ' cleared by the MsgBar call after the loop.
                        VBGenerali.MsgBar(ex.ToString, 0)
                    End Try
                Next
                ' When no row qualifies, or every row raised, the date falls back to a fixed 816
                ' months after birth, and the function still returns True.
                If _FlagPreso = False Then _DataPensioneVecchiaia = DateAdd("m", 816, Me._DataNascita)
                VBGenerali.MsgBar("", 0)
                Return True
            Catch ex As Exception
                VBGenerali.ShowError("")
            End Try
            Return False

        End Function


        ''' <summary>
        ''' Shows the problem in the message bar and returns False. Any exception also gives False,
        ''' and nothing is thrown to the caller.
        ''' </summary>
        Private Function ControllaDataNascita_Sesso() As Boolean
            Try
                Dim _Errore As String
                Dim Icolore As Short
                ' The unset-birth marker DataErrata (01/01/1900) fails here, while the check lets
                ' the Date default of Nothing pass. The boundary is inclusive: 01/01/1930 is
                ' rejected and 02/01/1930 passes.
                If _DataNascita <> Nothing And _DataNascita <= #1/1/1930# Then
                    _Errore = "La data di nascita sembra errata"
                    Icolore = 0
                    VBGenerali.MsgBar(_Errore, Icolore)
                    VBGenerali.AggiungiDatoErrore(DatoErrore, _DatoErrore_Routine)
                    Return False
                End If
                ' The comparison is on the upper-cased value, so "m" and "f" are accepted. An
                ' empty or any other value stops the old-age lookup.
                If UCase(_Sesso) <> "M" And UCase(_Sesso) <> "F" Then
                    _Errore = "Non è stato specificato il sesso"
                    Icolore = 0
                    VBGenerali.MsgBar(_Errore, Icolore)
                    VBGenerali.AggiungiDatoErrore(DatoErrore, _DatoErrore_Routine)
                    Return False
                End If

                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

    End Class
#End Region

#Region " Dati Calcolati da Ante 2026 "
    ''' <summary>
    ''' Holds a flat copy of the calculated pension values for one person, filled by AggiornaDati.
    ''' Its marker for not computed is -2000, which differs from ClsEta's -1000.
    ''' </summary>
    Friend Class ClsDatiCalcolati
        ''' <summary>
        ''' Captured once when the object is created. If Vb_AvvioPensione.DatiAnagrafe is replaced
        ''' later, this field keeps the old object, while the two lines of AggiornaDati that name
        ''' Vb_AvvioPensione.DatiAnagrafe read the current one.
        ''' </summary>
        Friend C_Anagrafe As ClsAnagrafe = Vb_AvvioPensione.DatiAnagrafe
        Friend DataErrata As Date = #1/1/1900#
        ''' <summary>
        ''' Formatted once at creation using the current culture's short date pattern.
        ''' </summary>
        Friend DataErrata_S As String = DataErrata.ToShortDateString
        Friend ValoreErrato As Integer = -2000
        Private _DatoErrore As String = "Dati Calcolati: "

        Friend CodiceTipoPensione As String = ""
        Friend OpzioneTuttoContributivo As Boolean = False
        Friend CodiceTipoCalcoloPensione As String = ""
        Friend DataImmissione As Date = DataErrata
        Friend DataPensione As Date = DataErrata
        Friend DataCessazione As Date = DataErrata
        Friend DataCalcoloTFS As Date = DataErrata
        Friend DataCalcoloTFS_Assegnata As Date = DataErrata
        Friend DataCalcoloTFR As Date = DataErrata
        Friend DataInizioTFR As Date = DataErrata
        ''' <summary>
        ''' Has no initializer and AzzeraDati does not reset it, so it starts at 01/01/0001 and
        ''' keeps the last value read.
        ''' </summary>
        Friend DataCalcoloTFS_Calcolata As Date
        Friend DataFineRetributivo As Date = DataErrata
        Friend DataInizioContributivo As Date = DataErrata
        Friend DataInizioUsoEmolumenti As Date = DataErrata
        Friend DataFigurativaInizioPreruolo As Date = DataErrata
        Friend DataPensioneQuota100 As Date = DataErrata
        Friend DataPensioneQuota102 As Date = DataErrata

        Friend CodiceDipende As String = ""
        Friend Sesso As String = ""
        Friend AnniDibuonuscita As Integer = ValoreErrato
        Friend AnniPensioneFineAnno As Integer = ValoreErrato
        Friend MesiPensioneFineAnno As Integer = ValoreErrato
        Friend AnniPensione As Integer = ValoreErrato
        Friend MesiPensione As Integer = ValoreErrato
        Friend AnniPensione92 As Integer = ValoreErrato
        Friend MesiPensione92 As Integer = ValoreErrato
        Friend AnniPensione94 As Integer = ValoreErrato
        Friend MesiPensione94 As Integer = ValoreErrato
        Friend Mesida92 As Integer = ValoreErrato
        Friend AnniPensione95 As Integer = ValoreErrato
        Friend MesiPensione95 As Integer = ValoreErrato

        Friend AnniPensione2011 As Integer = ValoreErrato
        Friend MesiPensione2011 As Integer = ValoreErrato

        Friend AnniPensioneInizioRuolo As Integer = ValoreErrato
        Friend MesiPensioneInizioRuolo As Integer = ValoreErrato
        Friend AnniPensioneCessazione As Integer = ValoreErrato
        Friend MesiPensioneCessazione As Integer = ValoreErrato
        Friend AnniPensioneFineretributivo As Integer = ValoreErrato
        Friend MesiPensioneFineretributivo As Integer = ValoreErrato
        Friend AnniPartTime As Integer = ValoreErrato
        Friend MesiPartTime As Integer = ValoreErrato
        Friend AnniTotaliBuonuscita As Integer = ValoreErrato
        Friend MesiTotaliBuonuscita As Integer = ValoreErrato
        Friend DataPensioneVecchiaia As Date = DataErrata
        Friend DataPensioneAnticipata As Date = DataErrata
        Friend DataCompimento65Anni As Date = DataErrata
        Friend DataPensionedufficio As Date = DataErrata
        Friend DataPensioneQuota As Date = DataErrata

        Friend Data35AnniOpzioneDonna As Date = DataErrata
        Friend DataEtaOpzioneDonna As Date = DataErrata
        Friend DataOpzioneDonna As Date = DataErrata

        Friend EtaAnnifineAnno As Integer = ValoreErrato
        Friend EtaMesifineAnno As Integer = ValoreErrato
        Friend EtaAnniPensione As Integer = ValoreErrato
        Friend EtaMesiPensione As Integer = ValoreErrato

        Friend PercPensRet92 As Single = ValoreErrato
        Friend PercPensRet95 As Single = ValoreErrato
        Friend PercPensRetFine2011 As Single = ValoreErrato
        Friend PercPensTotRetFin As Single = ValoreErrato
        Friend PercPensFineRetributivo As Single = ValoreErrato
        Friend PercPensContributivo As Single = ValoreErrato
        Friend DiffPercPensFinRet_92 As Single = ValoreErrato
        Friend DiffPercPensTotRetFin_2011 As Single = ValoreErrato


        ''' <summary>
        ''' Clears every field first, so a False return leaves the markers in place. It needs a
        ''' completed pension age in C_Anagrafe.C_Eta and a completed C_DatePensionamento. Values
        ''' come from two sources: pension-route dates from C_DatePensionamento, and service periods
        ''' and percentages from C_Anagrafe.C_DatiUtili_Calcolo.
        ''' </summary>
        Public Function AggiornaDati(ByRef C_DatePensionamento As Cls_DatiUtili_Calcolo) As Boolean
            AzzeraDati()
            If Me.C_Anagrafe.C_Eta.FlagCalcoloPens = False Then Return False
            If C_DatePensionamento.CalcoloEffettuato = False Then Return False
            With C_DatePensionamento.C_Possibilita

                Sesso = Me.C_Anagrafe.Sesso
                CodiceTipoPensione = Vb_AvvioPensione.DatiAnagrafe.CodiceTipoPensione
                OpzioneTuttoContributivo = Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo
                ' Overwrites the value read on the line above, so the option from C_Anagrafe is
                ' the one kept.
                OpzioneTuttoContributivo = C_Anagrafe.OpzioneTuttoContributivo
                DataCalcoloTFR = Me.C_Anagrafe.C_DateTFS_TFR.DataCalcoloTFR
                DataInizioTFR = Me.C_Anagrafe.C_DateTFS_TFR.DataInizioTFR
                DataCessazione = Me.C_Anagrafe.DataCessazioneLavoro
                DataPensione = Me.C_Anagrafe.DataPensione
                DataCalcoloTFS_Assegnata = Me.C_Anagrafe.DataCalcoloTFS
                ' Writes the cessation date into C_Anagrafe.C_DateTFS_TFR before reading
                ' DataCalcoloTFS from it. This order must stay, so that the TFS date read next
                ' comes after the cessation date is set.
                C_Anagrafe.C_DateTFS_TFR.DataCessazioneLavoro = Me.DataCessazione
                DataCalcoloTFS_Calcolata = Me.C_Anagrafe.C_DateTFS_TFR.DataCalcoloTFS
                DataInizioContributivo = C_Anagrafe.DataInizioContributivo

                ' For an economic hire after 2011 with an earlier pre-ruolo start, the
                ' contributory start moves back to the pre-ruolo date but not before 01/01/2013.
                ' For example, a hire on 01/09/2015 with pre-ruolo on 01/09/2010 gives 01/01/2013.
                If C_Anagrafe.DataImmissioneEconomica > #12/31/2011# And C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.DataInizioPreRuolo < C_Anagrafe.DataImmissioneEconomica Then
                    DataInizioContributivo = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.DataInizioPreRuolo
                    If DataInizioContributivo < #1/1/2013# Then DataInizioContributivo = #1/1/2013#
                End If

                ' A contributory start after the cessation ends the "retributivo" period on
                ' the cessation date. Otherwise it ends the day before the contributory start
                ' when that start is later than the economic hire. A start of 01/01/2013 gives
                ' 31/12/2012. Otherwise it ends on 31/12/2011.
                If DataInizioContributivo > DataCessazione Then
                    DataFineRetributivo = DataCessazione
                ElseIf DataInizioContributivo > Me.C_Anagrafe.DataImmissioneEconomica Then

                    DataFineRetributivo = DataInizioContributivo.AddDays(-1)
                Else
                    DataFineRetributivo = #12/31/2011#
                End If
                DataInizioUsoEmolumenti = Me.C_Anagrafe.DataInizioUsoEmolumenti

                ' Pension-route dates come from C_DatePensionamento, which need not be the same
                ' object as C_Anagrafe.C_DatiUtili_Calcolo used for the service periods below.
                DataPensioneVecchiaia = C_DatePensionamento.C_Possibilita.DataPensioneVecchiaia
                DataPensioneAnticipata = C_DatePensionamento.C_Possibilita.DataPensioneAnticipata
                DataCompimento65Anni = C_DatePensionamento.C_Eta.Data65Anni
                DataPensionedufficio = C_DatePensionamento.C_Possibilita.DataPensioneDufficio
                DataPensioneQuota100 = C_DatePensionamento.C_Possibilita.DataPensioneQuota100
                DataPensioneQuota102 = C_DatePensionamento.C_Possibilita.DataPensioneQuota102

                Data35AnniOpzioneDonna = C_DatePensionamento.C_Possibilita.Data35AnniOpzioneDonna
                DataEtaOpzioneDonna = C_DatePensionamento.C_Possibilita.DataEtaOpzioneDonna
                DataOpzioneDonna = C_DatePensionamento.C_Possibilita.DataOpzioneDonna

                DataFigurativaInizioPreruolo = Me.C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.DataInizioPreRuolo

                AnniPensione = Me.C_Anagrafe.C_DatiUtili_Calcolo.C_Possibilita.AnniPensione_DataPensione
                MesiPensione = Me.C_Anagrafe.C_DatiUtili_Calcolo.C_Possibilita.MesiPensione_DataPensione
                AnniPensione92 = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine92Anni
                MesiPensione92 = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine92Mesi
                AnniPensione94 = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine94Anni
                MesiPensione94 = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine94Mesi
                AnniPensione95 = Me.C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine95Anni
                MesiPensione95 = Me.C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine95Mesi
                AnniPensione2011 = Me.C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine2011Anni
                MesiPensione2011 = Me.C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine2011Mesi

                AnniPensioneFineAnno = C_Anagrafe.C_DatiUtili_Calcolo.C_Possibilita.AnniPensione_FineAnnoPensione
                MesiPensioneFineAnno = C_Anagrafe.C_DatiUtili_Calcolo.C_Possibilita.MesiPensione_FineAnnoPensione
                ' Always set to the marker here; this method never fills the years and months at
                ' the start of the role.
                AnniPensioneInizioRuolo = ValoreErrato
                MesiPensioneInizioRuolo = ValoreErrato

                AnniPensioneCessazione = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.DataCessazioneAnni
                MesiPensioneCessazione = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.DataCessazioneMesi

                Mesida92 = C_DatePensionamento.C_Possibilita.MesiDa92

                AnniTotaliBuonuscita = C_Anagrafe.C_DatiUtili_Calcolo.C_Possibilita.AnniBuonuscita_DataPensione
                MesiTotaliBuonuscita = C_Anagrafe.C_DatiUtili_Calcolo.C_Possibilita.MesiBuonuscita_DataPensione

                AnniPartTime = C_DatePensionamento.AnniPartTime
                MesiPartTime = C_DatePensionamento.MesiPartTime

                ' Six or more leftover months round the severance service up to a full year. For
                ' example, 20 years 7 months becomes 21 years 0 months, while 20 years 5 months is
                ' left as it is.
                If MesiTotaliBuonuscita >= 6 Then
                    AnniTotaliBuonuscita += 1
                    MesiTotaliBuonuscita = 0
                End If


                Dim AnniPensContr As Integer = C_Anagrafe.EtaAnniDataPensione
                Dim MesiPensContr As Integer = C_Anagrafe.EtaMesiDataPensione

                ' The contributory percentage is computed here from the pension date and the age
                ' at that date, and is not copied from C_Misura like the other percentages.
                PercPensContributivo = VBCalcoliPensione.ImpPercentualeContributivo(Me.DataPensione, AnniPensContr, MesiPensContr, 0)
                PercPensRet92 = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine92Perc
                PercPensRet95 = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine95Perc
                PercPensRetFine2011 = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.Fine2011Perc
                PercPensTotRetFin = C_Anagrafe.C_DatiUtili_Calcolo.C_Misura.DataCessazionePerc
                PercPensFineRetributivo = C_Anagrafe.C_DatiUtili_Calcolo.PercentualeContributivo

                ' The cases are matched in order. If DataCessazione is 31/12/2011, the 2011
                ' case takes it. The 1995 case is reached only when the contributory start is
                ' 01/01/1996 or the cessation is 31/12/1995. With no match, the "fine
                ' retributivo" years and months stay at ValoreErrato, and the percentage keeps
                ' the value from PercentualeContributivo assigned above.
                Select Case DataFineRetributivo
                    Case #12/31/1995#
                        MesiPensioneFineretributivo = MesiPensione95
                        AnniPensioneFineretributivo = AnniPensione95
                        PercPensFineRetributivo = PercPensRet95
                    Case #12/31/2011#
                        MesiPensioneFineretributivo = MesiPensione2011
                        AnniPensioneFineretributivo = AnniPensione2011
                        PercPensFineRetributivo = PercPensRetFine2011

                    Case DataCessazione
                        MesiPensioneFineretributivo = MesiPensioneCessazione
                        AnniPensioneFineretributivo = AnniPensioneCessazione
                        PercPensFineRetributivo = PercPensTotRetFin
                End Select

                ' The ages are copied only for a positive age at the pension date; otherwise all
                ' four stay at ValoreErrato.
                If C_Anagrafe.EtaAnniDataPensione > 0 Then
                    EtaAnnifineAnno = C_Anagrafe.EtaAnnifineAnnoPensione
                    EtaMesifineAnno = C_Anagrafe.EtaMesifineAnnoPensione
                    EtaAnniPensione = C_Anagrafe.EtaAnniDataPensione
                    EtaMesiPensione = C_Anagrafe.EtaMesiDataPensione
                End If
                CodiceTipoCalcoloPensione = C_Anagrafe.CodiceTipoCalcoloPensione

                Return True
            End With

        End Function

        ''' <summary>
        ''' Resets the fields it lists to "" or False, DataErrata or ValoreErrato; the Single
        ''' percentages get -2000. It does not touch DataCalcoloTFS, DataCalcoloTFS_Assegnata,
        ''' DataCalcoloTFR, DataCalcoloTFS_Calcolata, DataPensioneQuota100, DataPensioneQuota102 or
        ''' DiffPercPensTotRetFin_2011. Those keep whatever an earlier AggiornaDati or caller set.
        ''' </summary>
        Friend Sub AzzeraDati()
            CodiceTipoPensione = ""
            OpzioneTuttoContributivo = False
            DataImmissione = DataErrata
            Sesso = ""
            CodiceDipende = ""
            DataPensione = DataErrata
            DataCessazione = DataErrata
            DataFineRetributivo = DataErrata
            AnniDibuonuscita = ValoreErrato
            AnniPensioneFineAnno = ValoreErrato
            MesiPensioneFineAnno = ValoreErrato
            AnniPensione = ValoreErrato
            MesiPensione = ValoreErrato
            AnniPensione92 = ValoreErrato
            MesiPensione92 = ValoreErrato
            AnniPensione94 = ValoreErrato
            MesiPensione94 = ValoreErrato
            Mesida92 = ValoreErrato
            AnniPensione95 = ValoreErrato
            MesiPensione95 = ValoreErrato

            AnniPensione2011 = ValoreErrato
            MesiPensione2011 = ValoreErrato

            AnniPensioneInizioRuolo = ValoreErrato
            MesiPensioneInizioRuolo = ValoreErrato
            AnniPensioneCessazione = ValoreErrato
            MesiPensioneCessazione = ValoreErrato
            AnniPensioneFineretributivo = ValoreErrato
            MesiPensioneFineretributivo = ValoreErrato
            AnniPartTime = ValoreErrato
            MesiPartTime = ValoreErrato
            CodiceTipoCalcoloPensione = ""
            OpzioneTuttoContributivo = False
            DataPensioneVecchiaia = DataErrata
            DataPensioneAnticipata = DataErrata
            DataCompimento65Anni = DataErrata
            DataPensionedufficio = DataErrata
            DataPensioneQuota = DataErrata

            Data35AnniOpzioneDonna = DataErrata
            DataEtaOpzioneDonna = DataErrata
            DataOpzioneDonna = DataErrata

            EtaAnnifineAnno = ValoreErrato
            EtaMesifineAnno = ValoreErrato
            EtaAnniPensione = ValoreErrato
            EtaMesiPensione = ValoreErrato
            DataInizioTFR = DataErrata
            DataInizioContributivo = DataErrata
            DataInizioUsoEmolumenti = DataErrata
            DataFigurativaInizioPreruolo = DataErrata
            PercPensRet92 = ValoreErrato
            PercPensRet95 = ValoreErrato
            PercPensRetFine2011 = ValoreErrato
            PercPensTotRetFin = ValoreErrato
            PercPensFineRetributivo = ValoreErrato
            PercPensContributivo = ValoreErrato
            DiffPercPensFinRet_92 = ValoreErrato


        End Sub


    End Class
#End Region

    ''' <summary>
    ''' Holds the service periods, ages, pension dates and percentages of one calculation.
    ''' AzzeraValoriCalcolati resets them to markers.
    ''' </summary>
    Public Class ClsCalcolati_DatiUtili
        ''' <summary>
        ''' The personal data the calculation reads: the program's one DatiAnagrafe.
        ''' </summary>
        Friend ReadOnly Property DatiAnagrafe As ClsAnagrafe
            Get
                Return Vb_AvvioPensione.DatiAnagrafe
            End Get
        End Property
        ''' <summary>
        ''' Created empty with the object; no columns or rows are added here.
        ''' </summary>
        Friend TabellaDatiUtili As New DataTable
        Private RigaDatiUtiliPensione As DataRow
        Friend TipoCalcoloPensione As String = ""
        Friend PercentualeContributivo As Single = 0
        Friend MesiConvenzionaliBuon As Integer = 0
        Friend Spiega As String = ""
        ''' <summary>
        ''' Marker date used by AzzeraValoriCalcolati for the pension dates.
        ''' </summary>
        Friend DataErrata As Date = #1/1/1900#
        Friend ValoreErrato As Integer = -1000

        ''' <summary>
        ''' With no initializer, these dates are 01/01/0001 until AzzeraValoriCalcolati sets them to
        ''' DataErrata. Callers must treat both values as not set.
        ''' </summary>
        Friend DataPensioneVecchiaia As Date
        Friend DataPensioneAnzianita As Date
        Friend DataPensioneAnticipata_Fornero As Date ' Per ora di Vecchiaia
        Friend DataPensioneQuota100 As Date
        Friend DataPensioneQuota102 As Date
        Friend DataPensioneAnticipata As Date
        ''' <summary>
        ''' Not reset by AzzeraValoriCalcolati, so it keeps its last value across resets.
        ''' </summary>
        Friend DataPensioneAnticipata_Q100 As Date
        Friend DataCompimento65Anni As Date = DataErrata

        ''' <summary>
        ''' These Integer fields start at 0 and become -1000 only after AzzeraValoriCalcolati.
        ''' Before the first reset, 0 cannot be told apart from a real zero.
        ''' </summary>
        Friend AnniRuoloPensione As Integer
        Friend MesiRuoloPensione As Integer
        Friend GiorniRuoloPensione As Integer
        Friend AnniTotaliPensione As Integer
        Friend MesiTotaliPensione As Integer
        Friend GiorniTotaliPensione As Integer
        Friend AnniTotalizzazione As Integer
        Friend MesiTotalizzazione As Integer
        Friend GiorniTotalizzazione As Integer
        Friend AnniTotaliBuonuscita As Integer
        Friend MesiTotaliBuonuscita As Integer
        Friend GiorniTotaliBuonuscita As Integer
        ''' <summary>
        ''' Not reset by AzzeraValoriCalcolati, unlike the other severance fields.
        ''' </summary>
        Friend AnniUtiliBuonuscita As Integer

        Friend EtaAnniFineAnno As Integer
        Friend EtaMesiFineAnno As Integer
        Friend EtaAnniPensionamento As Integer
        Friend EtaMesiPensionamento As Integer

        Friend TotaleUtileAnni As Integer
        Friend TotaleUtileMesi As Integer
        Friend PartTimeAnni As Integer
        Friend PartTimeMesi As Integer

        Friend FinaleAnni As Integer
        Friend FinaleMesi As Integer

        '92
        Friend InizioRuoloAnni As Integer
        ''' <summary>
        ''' Each group below holds years, months and a percentage for one cut-off point.
        ''' ClsDatiCalcolati.AggiornaDati reads these fields through C_Misura.
        ''' </summary>
        Friend InizioRuoloMesi As Integer
        Friend InizioRuoloPerc As Single
        '2
        Friend Fine92Anni As Integer
        Friend Fine92Mesi As Integer
        Friend Fine92Perc As Single
        '3
        Friend Fine94Anni As Integer
        Friend Fine94Mesi As Integer
        Friend Fine94Perc As Single
        '4
        Friend Fine95Anni As Integer
        Friend Fine95Mesi As Integer
        Friend Fine95Perc As Single
        '5
        Friend Fine97Anni As Integer
        Friend Fine97Mesi As Integer
        Friend Fine97Perc As Single
        '6
        Friend Fine2011Anni As Integer
        Friend Fine2011Mesi As Integer
        Friend Fine2011Perc As Single


        ''' <summary>
        ''' The cessation group is what AggiornaDati uses when the "retributivo" period ends on the
        ''' cessation date.
        ''' </summary>
        Friend DataCessazioneAnni As Integer
        Friend DataCessazioneMesi As Integer
        Friend DataCessazionePerc As Single
        Friend DataPensioneAnni As Integer
        Friend DataPensioneMesi As Integer
        Friend DataPensionePerc As Single
        ''' <summary>
        ''' Not reset by AzzeraValoriCalcolati; it keeps its value until something assigns it.
        ''' </summary>
        Friend MesiDa92 As Integer
        ''' <summary>
        ''' Sets the dates to DataErrata and the counts and percentages to -1000.
        ''' TipoCalcoloPensione and Spiega become empty, and PercentualeContributivo and
        ''' MesiConvenzionaliBuon become 0, so a zero in those two cannot be told from a real zero.
        ''' DataCompimento65Anni, DataPensioneAnticipata_Q100, AnniUtiliBuonuscita and MesiDa92 are
        ''' left unchanged.
        ''' </summary>
        Friend Sub AzzeraValoriCalcolati()
            TipoCalcoloPensione = ""
            PercentualeContributivo = 0
            MesiConvenzionaliBuon = 0
            Spiega = ""
            DataPensioneVecchiaia = DataErrata
            DataPensioneAnzianita = DataErrata
            DataPensioneAnticipata = DataErrata
            DataPensioneQuota100 = DataErrata
            DataPensioneQuota102 = DataErrata
            DataPensioneAnticipata_Fornero = DataErrata
            AnniRuoloPensione = ValoreErrato
            MesiRuoloPensione = ValoreErrato
            GiorniRuoloPensione = ValoreErrato
            AnniTotaliPensione = ValoreErrato
            MesiTotaliPensione = ValoreErrato
            GiorniTotaliPensione = ValoreErrato
            AnniTotalizzazione = ValoreErrato
            MesiTotalizzazione = ValoreErrato
            GiorniTotalizzazione = ValoreErrato
            AnniTotaliBuonuscita = ValoreErrato
            MesiTotaliBuonuscita = ValoreErrato
            GiorniTotaliBuonuscita = ValoreErrato
            EtaAnniFineAnno = ValoreErrato
            EtaMesiFineAnno = ValoreErrato
            EtaAnniPensionamento = ValoreErrato
            EtaMesiPensionamento = ValoreErrato

            TotaleUtileAnni = ValoreErrato
            TotaleUtileMesi = ValoreErrato
            PartTimeAnni = ValoreErrato
            PartTimeMesi = ValoreErrato

            FinaleAnni = ValoreErrato
            FinaleMesi = ValoreErrato

            '92
            InizioRuoloAnni = ValoreErrato
            InizioRuoloMesi = ValoreErrato
            ' The Single percentages get -1000 converted to -1000.0, so readers should test for
            ' that value, not for 0.
            InizioRuoloPerc = ValoreErrato
            '2
            Fine92Anni = ValoreErrato
            Fine92Mesi = ValoreErrato
            Fine92Perc = ValoreErrato
            '3
            Fine94Anni = ValoreErrato
            Fine94Mesi = ValoreErrato
            Fine94Perc = ValoreErrato
            '4
            Fine95Anni = ValoreErrato
            Fine95Mesi = ValoreErrato
            Fine95Perc = ValoreErrato
            '5
            Fine97Anni = ValoreErrato
            Fine97Mesi = ValoreErrato
            Fine97Perc = ValoreErrato
            '6
            Fine2011Anni = ValoreErrato
            Fine2011Mesi = ValoreErrato
            Fine2011Perc = ValoreErrato


            DataCessazioneAnni = ValoreErrato
            DataCessazioneMesi = ValoreErrato
            DataCessazionePerc = ValoreErrato


            DataPensioneAnni = ValoreErrato
            DataPensioneMesi = ValoreErrato
            ' The DataPensione group is reset last; after this call every group in the list reads
            ' -1000 until it is recomputed.
            DataPensionePerc = ValoreErrato
        End Sub

    End Class

End Module
