''' <summary>
''' Holds result data for a pension calculation and, in this first class, splits a period entered as
''' years, months and days across three date spans: up to 31/12/1992, from 1993 to 1995, and after
''' 1995. Callers set DataInizio and the period properties, passing True as the optional argument on
''' a setter (or calling Ricalcola) to run the split. Ricalcola reports success through
''' CalcoloEffettuato and any message through DatoErrore. Periods are counted on a 360-day year of
''' 30-day months, and Integer.MinValue or Single.MinValue marks a value not yet computed. The other
''' three classes are field containers with reset routines, and the last one adds running day totals
''' summed per span.
''' </summary>
Public Class Cls_DatiUtili_RiscattoUniversita
    Inherits Cls_DatiUtili_FunzioniCalcolo

    ''' <summary>
    ''' Ricalcola treats any date not later than this one as not entered, so DataInizio and
    ''' DataInPre must exceed it to be used.
    ''' </summary>
    Public DataErrata As Date = #01/01/1900#
    Public ValoreErrato As Integer = -2300

    ''' <summary>
    ''' Holds the Boolean returned by the last Ricalcola run started from a setter; a setter called
    ''' without True leaves it unchanged, so it can describe older inputs.
    ''' </summary>
    Friend CalcoloEffettuato As Boolean = False
    ''' <summary>
    ''' Message of the exception that made the last Ricalcola fail; it is emptied at the start of
    ''' each run.
    ''' </summary>
    Friend DatoErrore As String = ""

    Friend DataNascita As Date
    ''' <summary>
    ''' Fallback start date, used by Ricalcola only when _DataInizio is not later than DataErrata.
    ''' </summary>
    Friend DataInPre As Date
    ''' <summary>
    ''' These hold the inputs as Ricalcola clamped them, with negative or unset values turned into
    ''' 0; AnniRis, MesiRis and GiorniRis then go on to DividiGiorni and the span split.
    ''' </summary>
    Friend AnniPre As Integer
    Friend AnniRis As Integer
    Friend MesiRis As Integer
    Friend GiorniRis As Integer

    ''' <summary>
    ''' Nothing for a Date is #01/01/0001#, which is earlier than DataErrata, so an unset start
    ''' falls through to DataInPre.
    ''' </summary>
    Private _DataInizio As Date = Nothing

    ''' <summary>
    ''' Integer.MinValue marks a value never set; Ricalcola treats it, like any value not above
    ''' zero, as 0.
    ''' </summary>
    Private _AnniPrevisti As Integer = Integer.MinValue
    Private _AnniRiscattati As Integer = Integer.MinValue
    Private _MesiRiscattati As Integer = Integer.MinValue
    Private _GiorniRiscattati As Integer = Integer.MinValue

    ''' <summary>
    ''' Each setter stores the value and reruns Ricalcola only when EffettuaRicalcolo is True, so a
    ''' caller can set several values with the default False and pass True on the last one.
    ''' </summary>
    Public Property DataInizio(Optional ByVal EffettuaRicalcolo As Boolean = False) As Date
        Set(value As Date)
            _DataInizio = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
        Get
            Return _DataInizio
        End Get
    End Property

    Public Property AnniPrevisti(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Set(value As Integer)
            _AnniPrevisti = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
        Get
            Return _AnniPrevisti
        End Get
    End Property

    Public Property AnniRiscattati(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Set(value As Integer)
            _AnniRiscattati = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
        Get
            Return _AnniRiscattati
        End Get
    End Property

    Public Property MesiRiscattati(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Set(value As Integer)
            _MesiRiscattati = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
        Get
            Return _MesiRiscattati
        End Get
    End Property

    Public Property GiorniRiscattati(Optional ByVal EffettuaRicalcolo As Boolean = False) As Integer
        Set(value As Integer)
            _GiorniRiscattati = value
            If EffettuaRicalcolo = True Then
                CalcoloEffettuato = Ricalcola()
            End If
        End Set
        Get
            Return _GiorniRiscattati
        End Get
    End Property


    Friend Function Ricalcola() As Boolean

        Try

            AzzeraDati()

            DatoErrore = ""

            If _DataInizio > DataErrata Then
                ' Writes through the property with the default False, which keeps the setter from
                ' calling Ricalcola again and recursing.
                Me.DataInizio = _DataInizio
            ElseIf DataInPre > DataErrata Then
                Me.DataInizio = DataInPre
            Else
                ' Neither date is later than DataErrata, so the run stops here and the outer Catch
                ' puts the message in DatoErrore.
                Throw New _
                    System.InvalidOperationException("Necessario Inserire la data di inizio (Data Iscrizione)")
            End If

            Dim GiorniServizioPrevisti As Integer
            Dim GiorniServizioRIS As Integer

            ' Values not above zero, including the Integer.MinValue default, count as 0.
            If _AnniPrevisti > 0 Then
                AnniPre = _AnniPrevisti
            Else
                AnniPre = 0
            End If

            If _AnniRiscattati > 0 Then
                AnniRis = _AnniRiscattati
            Else
                AnniRis = 0
            End If

            If _MesiRiscattati > 0 Then
                MesiRis = _MesiRiscattati
            Else
                MesiRis = 0
            End If

            If _GiorniRiscattati > 0 Then
                GiorniRis = _GiorniRiscattati
            Else
                GiorniRis = 0
            End If

            ' Converts the period to days on a 360-day year of 30-day months: 3 years, 6 months
            ' and 10 days give 1080 + 180 + 10 = 1270.
            GiorniServizioRIS = AnniRis * 360 + MesiRis * 30 + GiorniRis

            ' Only whole years make up the expected period: 4 years give a ceiling of 1440 days,
            ' and with AnniPre at 0 any positive period fails the check below.
            GiorniServizioPrevisti = AnniPre * 360


            If GiorniServizioRIS = 0 Then
                Throw New _
                    System.InvalidOperationException("Necessario Inserire il periodo da riscattare")
            End If

            ' Only strictly greater fails, so a period equal to the expected years, such as 1440
            ' days against 4 years, passes.
            If GiorniServizioRIS > GiorniServizioPrevisti Then
                Throw New _
                    System.InvalidOperationException("Il servizio riscattato è maggiore di quello previsto")
            End If

            ' Any exception from CalcolaPeriodiDaGiornitot is shown through MostraErrore and
            ' swallowed, so the run goes on and can still return True.
            Try
                CalcolaPeriodiDaGiornitot(Me.DataInizio, AnniRis, MesiRis, GiorniRis)
            Catch ex As Exception
                MostraErrore(ex, "Ricalcola Ruolo", "")

            End Try

            ' The branches below read AnniRis, MesiRis and GiorniRis after this call and reuse the
            ' GiorniServizioRIS total.
            DividiGiorni(GiorniServizioRIS, AnniRis, MesiRis, GiorniRis, 0)


            Dim DataFineAppo As Date
            Dim DataFineAppo2 As Date

            ' The start date picks the branch: after 31/12/1995 the whole period goes to the _96
            ' fields, a start from 01/01/1993 up to 31/12/1995 splits between _9395 and _96, and
            ' an earlier start may reach all three groups. Any group the chosen branch does not
            ' fill keeps Integer.MinValue from AzzeraDati.
            If Me.DataInizio > #12/31/1995# Then
                ' Calcola solo riscatto dal 01/01/1996 al pensionamento 
                AnniRis_96 = AnniRis
                MesiRis_96 = MesiRis
                GiorniRis_96 = GiorniRis
            Else

                ' Calcolo riscatto dal 01/01/1993
                If Me.DataInizio > #12/31/1992# Then
                    'Calcola Riscatto dal 01/01/1993 se presente inserire
                    'nella colonna specifica
                    CalcDataDaDiffGiorni(Me.DataInizio, AnniRis, MesiRis, GiorniRis, DataFineAppo, False)
                    ' DataFineAppo is the end date that CalcDataDaDiffGiorni derives from the
                    ' start and the period; when it passes 31/12/1995, the period spills into the
                    ' _96 group.
                    If DataFineAppo > #12/31/1995# Then

                        CalcDiffDate(Me.DataInizio, #12/31/1995#, AnniRis_9395, MesiRis_9395, GiorniRis_9395, False, 0)

                        Dim GiorniRisTemp As Integer
                        ' The _96 part is what is left of the 360-day total after the _9395 part:
                        ' for example, a 1270-day total minus 400 days gives 870.
                        GiorniRisTemp = GiorniServizioRIS - (AnniRis_9395 * 360 + MesiRis_9395 * 30 + GiorniRis_9395)
                        DividiGiorni(GiorniRisTemp, AnniRis_96, MesiRis_96, GiorniRis_96, 0)
                    Else
                        ' The whole period ends by 31/12/1995, so all of it goes to _9395 and the
                        ' _96 fields stay at Integer.MinValue.
                        CalcDiffDate(Me.DataInizio, DataFineAppo, AnniRis_9395, MesiRis_9395, GiorniRis_9395, False, 0)
                    End If
                Else
                    CalcDataDaDiffGiorni(Me.DataInizio, AnniRis, MesiRis, GiorniRis, DataFineAppo2, False)
                    ' The comparison is strict, so an end falling exactly on 31/12/1992 takes the
                    ' Else branch and is measured with CalcDiffDate up to that date.
                    If DataFineAppo2 < #12/31/1992# Then

                        'Servizio Interamente prima del 93
                        AnniRis_92 = AnniRis
                        MesiRis_92 = MesiRis
                        GiorniRis_92 = GiorniRis
                    Else

                        'Servizio parte prima di 93 e parte dopo 93

                        CalcDiffDate(Me.DataInizio, #12/31/1992#, AnniRis_92, MesiRis_92, GiorniRis_92, False, 0)

                        If DataFineAppo2 < #12/31/1995# Then
                            Dim GiorniRisTemp As Integer
                            GiorniRisTemp = GiorniServizioRIS - (AnniRis_92 * 360 + MesiRis_92 * 30 + GiorniRis_92)

                            DividiGiorni(GiorniRisTemp, AnniRis_9395, MesiRis_9395, GiorniRis_9395, 0)
                        Else

                            ' The period covers all of 1993 to 1995, fixed here at three 360-day
                            ' years, or 1080 days.
                            AnniRis_9395 = 3
                            MesiRis_9395 = 0
                            GiorniRis_9395 = 0

                            Dim GiorniRisTemp As Integer
                            GiorniRisTemp = GiorniServizioRIS - (AnniRis_92 * 360 + MesiRis_92 * 30 + GiorniRis_92)
                            ' Worked example: a 2520-day total with 360 days in _92 leaves 2160,
                            ' and subtracting 1080 leaves 1080 days for the _96 group.
                            GiorniRisTemp = GiorniRisTemp - (AnniRis_9395 * 360 + MesiRis_9395 * 30 + GiorniRis_9395)

                            DividiGiorni(GiorniRisTemp, AnniRis_96, MesiRis_96, GiorniRis_96, 0)
                        End If

                    End If
                End If
            End If

            ' Reached only when no exception got to the outer Catch.
            Return True
        Catch ex As Exception
            ' Every failure, including the validation throws above, ends here. The message is kept
            ' in DatoErrore and the function returns False, while the per-span fields hold either
            ' the MinValue reset or whatever was written before the failure.
            DatoErrore = ex.Message
            Exit Try
        End Try
        Return False

    End Function
    ''' <summary>
    ''' Sets all nine per-span fields to Integer.MinValue, so that spans the chosen branch leaves
    ''' untouched read as not computed.
    ''' </summary>
    Private Sub AzzeraDati()

        AnniRis_92 = Integer.MinValue
        MesiRis_92 = Integer.MinValue
        GiorniRis_92 = Integer.MinValue

        AnniRis_96 = Integer.MinValue
        MesiRis_96 = Integer.MinValue
        GiorniRis_96 = Integer.MinValue

        AnniRis_9395 = Integer.MinValue
        MesiRis_9395 = Integer.MinValue
        GiorniRis_9395 = Integer.MinValue

    End Sub


    ''' <summary>
    ''' Ricalcola's _92 group, filled from the part of the period up to 31/12/1992 in years, months
    ''' and days.
    ''' </summary>
    Friend AnniRis_92 As Integer
    Friend MesiRis_92 As Integer
    Friend GiorniRis_92 As Integer

    ''' <summary>
    ''' Ricalcola's _96 group, filled from the part of the period after 31/12/1995.
    ''' </summary>
    Friend AnniRis_96 As Integer
    Friend MesiRis_96 As Integer
    Friend GiorniRis_96 As Integer

    ''' <summary>
    ''' Ricalcola's _9395 group, filled from the part of the period between 01/01/1993 and
    ''' 31/12/1995.
    ''' </summary>
    Friend AnniRis_9395 As Integer
    Friend MesiRis_9395 As Integer
    Friend GiorniRis_9395 As Integer


    Friend AnniRis_11 As Integer
    Friend MesiRis_11 As Integer
    Friend GiorniRis_11 As Integer


End Class


''' <summary>
''' Holds pension dates and service counts for one simulation; its dates start either at
''' VbStampaFunzioni.DataErrata or at #01/01/0001#.
''' </summary>
Public Class Cls_DatiUtili_RisultatiPossibilita
    Inherits Cls_DatiUtili_FunzioniCalcolo

    ' Pensione Attuale Retr. Tot. DataPensione Simulazione 
    Friend AnniPensione_DataPensione As Integer
    Friend MesiPensione_DataPensione As Integer
    Friend GiorniPensione_DataPensione As Integer

    Friend AnniUtiliPensione_DataPensione As Integer
    Friend MesiUtiliPensione_DataPensione As Integer

    ' Pensione Attuale Retr. Tot. DataPensione Simulazione 
    Friend AnniPensioneConCumulo_DataPensione As Integer
    Friend MesiPensioneConCumulo_DataPensione As Integer
    Friend GiorniPensioneConCumulo_DataPensione As Integer

    Friend AnniUtiliPensioneConCumulo_DataPensione As Integer
    Friend MesiUtiliPensioneConCumulo_DataPensione As Integer


    ' Pensione Attuale Retr. a Fine Anno Pensione Simulazione 
    Friend AnniPensione_FineAnnoPensione As Integer
    Friend MesiPensione_FineAnnoPensione As Integer
    Friend GiorniPensione_FineAnnoPensione As Integer


    ' Buonuscita Attuale Retr. Tot. DataPensione Simulazione 
    Friend AnniBuonuscita_DataPensione As Integer
    Friend MesiBuonuscita_DataPensione As Integer
    Friend GiorniBuonuscita_DataPensione As Integer
    Friend AnniUtiliBuonuscita_DataPensione As Integer

    ''' <summary>
    ''' Nothing for a Date is #01/01/0001#, the same value AzzeraDati writes, and not the DataErrata
    ''' used by the fields below it.
    ''' </summary>
    Friend DataPensioneVecchiaia As Date = Nothing
    Friend DataPensioneAnticipata_Fornero As Date = VbStampaFunzioni.DataErrata
    Friend DataPensioneQuota100 As Date = VbStampaFunzioni.DataErrata
    Friend DataPensioneQuota102 As Date = VbStampaFunzioni.DataErrata
    Friend DataPensioneQuota103 As Date = VbStampaFunzioni.DataErrata
    Friend DataPensioneAnticipata As Date = VbStampaFunzioni.DataErrata
    Friend DataPensioneAnticipata_Q100 As Date = VbStampaFunzioni.DataErrata
    Friend DataCompimento65Anni As Date = VbStampaFunzioni.DataErrata
    Friend DataCompimento62Anni As Date = VbStampaFunzioni.DataErrata
    Friend DataPensioneQuota103_Contributivo As Date = #01/01/0001#

    Friend DataPensioneDufficio As Date = #01/01/0001#


    Friend TipoCalcoloPensione As String
    Friend CodiceTipoCalcoloPensione As String = ""
    Friend MesiDa92 As Integer = 0
    Friend EtaAnniFineAnno As Integer
    Friend EtaMesiFineAnno As Integer

    Friend EtaAnniPensionamento As Integer
    Friend EtaMesiPensionamento As Integer


    Friend Data35AnniOpzioneDonna As Date = #01/01/0001#
    Friend DataOpzioneDonna As Date = #01/01/0001#
    Friend DataEtaOpzioneDonna As Date = #01/01/0001#


    ''' <summary>
    ''' Clears the DatePensione table reached through Vb_AvvioPensione.DsResoconti, then sets the
    ''' listed dates to #01/01/0001#. DataPensioneAnticipata_Fornero, DataPensioneAnticipata_Q100,
    ''' the two DataCompimento dates and DataEtaOpzioneDonna keep their values.
    ''' </summary>
    Private Sub AzzeraDati()
        ' INSERITO 24/01/2019

        Vb_AvvioPensione.DsResoconti.DatePensione.Clear()

        DataPensioneVecchiaia = #01/01/0001#
        DataPensioneAnticipata = #01/01/0001#

        DataPensioneQuota100 = #01/01/0001#
        DataPensioneQuota102 = #01/01/0001#
        DataPensioneQuota103 = #01/01/0001#

        DataPensioneQuota103_Contributivo = #01/01/0001#
        DataPensioneDufficio = #01/01/0001#

        Data35AnniOpzioneDonna = #01/01/0001#
        DataOpzioneDonna = #01/01/0001#

    End Sub

End Class

''' <summary>
''' Field container for one calculation's results, kept per reference point such as end of 1992, end
''' of 1995 and the pension date; AzzeraValoriCalcolati marks the derived values as not computed.
''' </summary>
Public Class Cls_DatiUtili_Risultati_Calcolo

    Friend TipoCalcoloPensione As String
    Friend CodiceTipoCalcoloPensione As String = ""
    Friend MesiDa92 As Integer = 0


    Friend PercentualeContributivo As Single = 0


    Friend DiffPercPensFinRet_92 As Single
    Friend PercPensFineRetributivo As Single
    Friend PercPensRet92 As Single

    Friend DiffPercPensTotRetFin_2011 As Single
    Friend PercPensTotRetFin As Single
    Friend PercPensRetFine2011 As Single


    Friend DataInizioContributivo As Date
    Friend DataFineRetributivo As Date
    Friend PercFineRetributivo As Single
    Friend AnniPensioneFineRetributivo As Integer
    Friend MesiPensioneFineRetributivo As Integer

    Friend EtaAnniFineAnno As Integer
    Friend EtaMesiFineAnno As Integer
    Friend EtaAnniDataPensione As Integer
    Friend EtaMesiDataPensione As Integer


    ' Pensione Attuale Retr. Tot. DataPensione Simulazione 
    Friend GiorniTotaliPensione_DataPensione As Integer = 0
    ' Pensione Attuale Retr. Tot. DataPensione Simulazione con Cumulo 
    Friend GiorniTotaliPensioneConCumulo_DataPensione As Integer = 0
    ' Pensione Attuale Retr. a Fine Anno Pensione Simulazione 
    Friend GiorniTotaliPensione_FineAnno As Integer = 0
    ' Buonuscita Attuale Retr. Tot. DataPensione Simulazione 
    Friend GiorniTotaliBuonuscita_DataPensione As Integer = 0


    ' PENSIONE 

    ' Pensione Attuale Retr. Tot. alla Fine 1992
    Friend AnniPensione_Fine92 As Integer
    Friend MesiPensione_Fine92 As Integer
    ' Pensione Attuale Retr. Tot. alla Fine 1995 
    Friend AnniPensione_Fine95 As Integer
    Friend MesiPensione_Fine95 As Integer
    Friend GiorniPensione_Fine95 As Integer
    ' Pensione Attuale Retr. Tot. DataPensione Simulazione 
    Friend AnniPensione_DataPensione As Integer
    Friend MesiPensione_DataPensione As Integer
    Friend GiorniPensione_DataPensione As Integer
    ' Pensione Attuale Retr. Tot. DataPensione Simulazione con Cumulo 
    Friend AnniPensioneConCumulo_DataPensione As Integer
    Friend MesiPensioneConCumulo_DataPensione As Integer
    Friend GiorniPensioneConCumulo_DataPensione As Integer
    ' Pensione Attuale Retr. Tot. Dal Nuovo Inizio del Ruolo a Data Pensione Simulazione 
    Friend AnniPensione_InizioRuolo As Integer
    Friend MesiPensione_InizioRuolo As Integer
    Friend GiorniPensione_InizioRuolo As Integer
    ' Pensione Attuale Retr. a Fine Anno Pensione Simulazione 
    Friend AnniPensione_FineAnnoPensione As Integer
    Friend MesiPensione_FineAnnoPensione As Integer
    Friend GiorniPensione_FineAnnoPensione As Integer
    ' Buonuscita Attuale Retr. Tot. DataPensione Simulazione 
    Friend AnniBuonuscita_DataPensione As Integer
    Friend MesiBuonuscita_DataPensione As Integer
    Friend GiorniBuonuscita_DataPensione As Integer
    Friend AnniUtiliBuonuscita_DataPensione As Integer
    ' Pensione su periodo di servizio utile complessivo a 3 mesi

    Friend AnniUtiliPensione_DataPensione As Integer
    Friend MesiUtiliPensione_DataPensione As Integer
    Friend AnniUtiliPensioneConCumulo_DataPensione As Integer
    Friend MesiUtiliPensioneConCumulo_DataPensione As Integer
    ' MESI Convenzionali di Buonuscita (Cessazione)
    Friend MesiConvenzionaliBuon As Integer = 0

    Friend Spiega As String = ""


    ''' <summary>
    ''' Uses Integer.MinValue and Single.MinValue as not-computed markers, -2000 for the end-of-year
    ''' age, Nothing (#01/01/0001#) for dates, and 0 or an empty string for the rest, so readers
    ''' must test for these sentinels rather than for zero. Fields not listed here, such as the
    ''' pension-date counts and day totals, keep their values.
    ''' </summary>
    Friend Sub AzzeraValoriCalcolati()

        AnniPensione_Fine92 = Integer.MinValue
        MesiPensione_Fine92 = Integer.MinValue
        DiffPercPensFinRet_92 = Single.MinValue
        PercPensFineRetributivo = Single.MinValue
        PercPensRet92 = Single.MinValue

        DiffPercPensTotRetFin_2011 = Single.MinValue
        PercPensTotRetFin = Single.MinValue
        PercPensRetFine2011 = Single.MinValue

        AnniPensioneFineRetributivo = Integer.MinValue
        MesiPensioneFineRetributivo = Integer.MinValue
        PercFineRetributivo = Single.MinValue

        DataInizioContributivo = Nothing
        DataFineRetributivo = Nothing
        ' These two go back to 0 rather than to a MinValue marker, so after a reset a zero here
        ' cannot be told apart from a computed zero.
        PercentualeContributivo = 0
        MesiConvenzionaliBuon = 0
        Spiega = ""
        EtaAnniFineAnno = -2000
        EtaMesiFineAnno = -2000

        AnniPensione_Fine95 = Integer.MinValue
        MesiPensione_Fine95 = Integer.MinValue
        GiorniPensione_Fine95 = Integer.MinValue
        ' MesiDa92 starts at 0 on construction but is reset to Integer.MinValue here.
        MesiDa92 = Integer.MinValue

    End Sub


End Class

''' <summary>
''' Holds service day counts per span and their year, month and day splits; the read-only GiorniTot_
''' properties add the separate spans into running totals.
''' </summary>
Public Class Cls_DatiUtili_RisultatiMisura

    Friend TabellaDatiUtili As New DataTable
    Private RigaDatiUtiliPensione As DataRow

    Friend Fine92Anni As Integer
    Friend Fine92Mesi As Integer
    Friend Fine92Perc As Single

    Friend Fine94Anni As Integer
    Friend Fine94Mesi As Integer
    Friend Fine94Perc As Single

    Friend Fine95Anni As Integer
    Friend Fine95Mesi As Integer
    Friend Fine95Perc As Single

    Friend Fine97Anni As Integer
    Friend Fine97Mesi As Integer
    Friend Fine97Perc As Single

    Friend Fine2011Anni As Integer
    Friend Fine2011Mesi As Integer
    Friend Fine2011Perc As Single

    Friend DataCessazioneAnni As Integer
    Friend DataCessazioneMesi As Integer
    Friend DataCessazionePerc As Single

    Friend DataFineAnnoAnni As Integer
    Friend DataFineAnnoMesi As Integer


    Friend PercentualeContributivo As Single


    ''' <summary>
    ''' Day counts for separate spans, each added once into the running totals below, except
    ''' GiorniTot_93_95, which none of the properties reads.
    ''' </summary>
    Friend GiorniTot_IN_92 As Integer = 0
    Friend GiorniTot_93_94 As Integer = 0
    Friend GiorniTot_93_95 As Integer = 0
    Friend GiorniTot_95_95 As Integer = 0
    Friend GiorniTot_96_97 As Integer = 0
    Friend GiorniTot_98_11 As Integer = 0
    Friend GiorniTot_12_FI As Integer = 0


    ''' <summary>
    ''' Each getter assigns to the property name, which VB returns as the value, and recomputes the
    ''' sum on every read, so the result always reflects the current span fields.
    ''' </summary>
    Friend ReadOnly Property GiorniTot_92() As Integer
        Get
            GiorniTot_92 = GiorniTot_IN_92
        End Get
    End Property
    Friend ReadOnly Property GiorniTot_94() As Integer
        Get
            GiorniTot_94 = GiorniTot_IN_92 + GiorniTot_93_94
        End Get
    End Property
    Friend ReadOnly Property GiorniTot_95() As Integer
        Get
            ' Worked example: 5000 in GiorniTot_IN_92, 720 in GiorniTot_93_94 and 360 in
            ' GiorniTot_95_95 give 6080.
            GiorniTot_95 = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95
        End Get
    End Property
    Friend ReadOnly Property GiorniTot_97() As Integer
        Get
            GiorniTot_97 = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97
        End Get
    End Property
    Friend ReadOnly Property GiorniTot_2011() As Integer
        Get
            GiorniTot_2011 = GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97 + GiorniTot_98_11
        End Get
    End Property
    Friend ReadOnly Property GiorniTot_FINeRuolo() As Integer
        Get
            ' Equals the GiorniTot_2011 sum plus GiorniTot_12_FI.
            GiorniTot_FINeRuolo =
            GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97 + GiorniTot_98_11 _
                + GiorniTot_12_FI
        End Get
    End Property
    ''' <summary>
    ''' This is the GiorniTot_FINeRuolo sum plus the days from the end of the role to the end of the
    ''' year, GiorniTot_FR_FA. For example, 12000 and 120 give 12120.
    ''' </summary>
    Friend ReadOnly Property GiorniTot_FINe_Anno() As Integer
        Get
            GiorniTot_FINe_Anno =
            GiorniTot_IN_92 + GiorniTot_93_94 + GiorniTot_95_95 + GiorniTot_96_97 + GiorniTot_98_11 _
                + GiorniTot_12_FI + GiorniTot_FR_FA
        End Get
    End Property

    ''' <summary>
    ''' Only GiorniTot_FINe_Anno reads this field; none of the other totals includes it.
    ''' </summary>
    Friend GiorniTot_FR_FA As Integer = 0

    ' Servizio Utile Retr. DataPensione Simulazione 

    Friend Anni_IN92 As Integer = 0
    Friend Mesi_IN92 As Integer = 0
    Friend Giorni_IN92 As Integer = 0
    Friend Anni_9394 As Integer = 0
    Friend Mesi_9394 As Integer = 0
    Friend Giorni_9394 As Integer = 0
    Friend Anni_9595 As Integer = 0
    Friend Mesi_9595 As Integer = 0
    Friend Giorni_9595 As Integer = 0
    Friend Anni_9697 As Integer = 0
    Friend Mesi_9697 As Integer = 0
    Friend Giorni_9697 As Integer = 0

    ''' <summary>
    ''' This group sits beside the _9394 and _9595 groups in the same way that GiorniTot_93_95 sits
    ''' beside GiorniTot_93_94 and GiorniTot_95_95.
    ''' </summary>
    Friend Anni_9395 As Integer = 0
    Friend Mesi_9395 As Integer = 0
    Friend Giorni_9395 As Integer = 0

    Friend Anni_9811 As Integer = 0
    Friend Mesi_9811 As Integer = 0
    Friend Giorni_9811 As Integer = 0
    Friend Anni_12FI As Integer = 0
    Friend Mesi_12FI As Integer = 0
    Friend Giorni_12FI As Integer = 0

End Class
