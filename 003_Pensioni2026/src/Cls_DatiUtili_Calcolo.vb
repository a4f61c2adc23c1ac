''' <summary>
''' Runs the 2026 calculation of the useful data: services, part-time, measure and retirement
''' dates, and keeps the results the pension calculation reads.
''' </summary>
Public Class Cls_DatiUtili_Calcolo
    Inherits Cls_DatiUtili_Risultati_Calcolo

    Friend C_Servizi As New Cls_DatiUtili_CalcoloServizi
    Friend C_Misura As New Cls_DatiUtili_CalcoloMisura
    Friend C_Possibilita As New Cls_DatiUtili_CalcoloPossibilita
    Friend C_Eta As VbClassiPensione.ClsEta
    Friend C_Tab_Valori As Cls_DatiUtili_TabellaValori

    Friend Sesso As String = ""
    Friend NumeroFigliOpzioneDonna2023 As Integer = 0
    Friend TipoLavoro As Integer = 1
    Friend DataTermineRuolo As Date = #1/1/1900#
    Friend TabellaDatiUtili As DataTable
    Friend FlagPartTime As Boolean = False
    Friend AnniPartTime As Integer = 0
    Friend MesiPartTime As Integer = 0
    Friend CalcoloEffettuato As Boolean = False

    ''' <summary>
    ''' Hands each input on to the part that uses it, then works out the services, the kind of
    ''' calculation, the part-time, the measure and the retirement dates in this order: the
    ''' part-time runs up to the end of the earnings-based period, which the services up to 1995
    ''' decide. Returns False, with CalcoloEffettuato False, when a part fails.
    ''' </summary>
    Friend Function Ricalcola() As Boolean
        CalcoloEffettuato = False
        Try
            AzzeraValoriCalcolati()

            C_Servizi.C_Tab_Valori = C_Tab_Valori
            C_Servizi.C_Eta = C_Eta
            C_Servizi.DataFineRuolo = DataTermineRuolo

            C_Misura.C_Tab_Valori = C_Tab_Valori
            C_Misura.C_Eta = C_Eta
            C_Misura.C_TotaleGiorni = C_Servizi.C_Totale
            C_Misura.FlagPartTime = FlagPartTime
            If TabellaDatiUtili IsNot Nothing Then C_Misura.TabellaDatiUtili = TabellaDatiUtili

            C_Possibilita.C_Tab_Valori = C_Tab_Valori
            C_Possibilita.C_Eta = C_Eta
            C_Possibilita.C_TotaleGiorni = C_Servizi.C_Totale
            C_Possibilita.Sesso = Sesso
            C_Possibilita.NumeroFigliOpzioneDonna2023 = NumeroFigliOpzioneDonna2023
            C_Possibilita.FlagTipoLavoro = TipoLavoro

            If Not C_Servizi.Ricalcola() Then Return False

            TrovaTipoCalcoloPensione()

            Dim C_PartTime As New Cls_DatiUtili_PartTime With {.FlagPartTime = FlagPartTime,
                                                               .DataFineRetributivo = DataFineRetributivo}
            If Not C_PartTime.Ricalcola() Then Return False
            AnniPartTime = C_PartTime.AnniPartTime
            MesiPartTime = C_PartTime.MesiPartTime
            C_Misura.AnniPartTime = AnniPartTime
            C_Misura.MesiPartTime = MesiPartTime

            If Not C_Misura.Ricalcola() Then Return False
            If Not C_Possibilita.RicalcolaDate() Then Return False

            AggiornaRisultati()
            CalcoloEffettuato = True
        Catch ex As Exception
            MostraErrore(ex, "Calcolo Dati Utili -2026-", "Ricalcola")
            CalcoloEffettuato = False
        End Try
        Return CalcoloEffettuato
    End Function

    ''' <summary>
    ''' The kind of calculation follows the months of service up to 31/12/1995: more than 216 (18
    ''' years) is "R", earnings-based up to 2011 and contributory from 2012; 1 to 216 is "M",
    ''' earnings-based up to 1995; none is "C", contributory from the hire date. MesiDa92 is 120
    ''' for "R" and the months from 1996 to the end of the role for "M".
    ''' </summary>
    Private Sub TrovaTipoCalcoloPensione()
        Dim MesiFine95 As Integer = C_Servizi.C_Totale.GiorniTot_95 \ 30

        Select Case MesiFine95
            Case Is > 216
                CodiceTipoCalcoloPensione = "R"
                MesiDa92 = 120
                DataInizioContributivo = #1/1/2012#
                DataFineRetributivo = #12/31/2011#
                If DataTermineRuolo < DataFineRetributivo Then DataFineRetributivo = DataTermineRuolo
            Case 1 To 216
                CodiceTipoCalcoloPensione = "M"
                MesiDa92 = CInt(DateDiff("m", #12/31/1995#, DataTermineRuolo))
                DataInizioContributivo = #1/1/1996#
                DataFineRetributivo = #12/31/1995#
            Case Else
                CodiceTipoCalcoloPensione = "C"
                MesiDa92 = 0
                DataInizioContributivo = C_Tab_Valori.DataImmissioneEconomica
                DataFineRetributivo = DataInizioContributivo.AddDays(-1)
        End Select
    End Sub

    ''' <summary>
    ''' Copies the results of the parts into the fields the pension calculation reads. The
    ''' percentage at the end of the earnings-based period is that of 1995, 2011 or the end of
    ''' the role, whichever that period ends on.
    ''' </summary>
    Private Sub AggiornaRisultati()
        With C_Servizi.C_Totale
            DividiGiorni(.GiorniTot_FineRuolo, AnniPensione_DataPensione, MesiPensione_DataPensione, GiorniPensione_DataPensione)
            DividiGiorni(.GiorniTot_FineRuolo + .GiorniTot_Cumulo, AnniPensioneConCumulo_DataPensione, MesiPensioneConCumulo_DataPensione, GiorniPensioneConCumulo_DataPensione)
            DividiGiorni(.GiorniTot_FineAnno, AnniPensione_FineAnnoPensione, MesiPensione_FineAnnoPensione, GiorniPensione_FineAnnoPensione)
            GiorniTotaliPensione_DataPensione = .GiorniTot_FineRuolo
            GiorniTotaliPensioneConCumulo_DataPensione = .GiorniTot_FineRuolo + .GiorniTot_Cumulo
            GiorniTotaliPensione_FineAnno = .GiorniTot_FineAnno
        End With

        AnniUtiliPensione_DataPensione = C_Misura.DataCessazioneAnni
        MesiUtiliPensione_DataPensione = C_Misura.DataCessazioneMesi
        AnniPensione_Fine92 = C_Misura.Fine92Anni
        MesiPensione_Fine92 = C_Misura.Fine92Mesi
        AnniPensione_Fine95 = C_Misura.Fine95Anni
        MesiPensione_Fine95 = C_Misura.Fine95Mesi
        GiorniPensione_Fine95 = 0

        C_Tab_Valori.CalcoloAnniBuonuscita()
        AnniBuonuscita_DataPensione = C_Tab_Valori.AnniBuonuscita
        MesiBuonuscita_DataPensione = C_Tab_Valori.MesiBuonuscita
        GiorniBuonuscita_DataPensione = C_Tab_Valori.GiorniBuonuscita
        GiorniTotaliBuonuscita_DataPensione = C_Tab_Valori.GiorniTotaliBuonuscita_DataPensione

        PercPensRet92 = C_Misura.Fine92Perc
        PercPensRetFine2011 = C_Misura.Fine2011Perc
        PercPensTotRetFin = C_Misura.DataCessazionePerc
        Select Case DataFineRetributivo
            Case #12/31/1995#
                PercFineRetributivo = C_Misura.Fine95Perc
                AnniPensioneFineRetributivo = C_Misura.Fine95Anni
                MesiPensioneFineRetributivo = C_Misura.Fine95Mesi
            Case #12/31/2011#
                PercFineRetributivo = C_Misura.Fine2011Perc
                AnniPensioneFineRetributivo = C_Misura.Fine2011Anni
                MesiPensioneFineRetributivo = C_Misura.Fine2011Mesi
            Case Else
                PercFineRetributivo = C_Misura.DataCessazionePerc
                AnniPensioneFineRetributivo = C_Misura.DataCessazioneAnni
                MesiPensioneFineRetributivo = C_Misura.DataCessazioneMesi
        End Select
        If CodiceTipoCalcoloPensione = "C" Then PercFineRetributivo = 0
        PercPensFineRetributivo = PercFineRetributivo
        DiffPercPensFinRet_92 = PercFineRetributivo - PercPensRet92
        DiffPercPensTotRetFin_2011 = PercPensTotRetFin - PercPensRetFine2011
        PercentualeContributivo = C_Misura.PercentualeContributivo

        EtaAnniFineAnno = C_Eta.AnniFineAnnoPens
        EtaMesiFineAnno = C_Eta.MesiFineAnnoPens
        EtaAnniDataPensione = C_Eta.AnniPensione
        EtaMesiDataPensione = C_Eta.MesiPensione

        ' The retirement-date part keeps the same service figures, read from it by the summary.
        With C_Possibilita
            .AnniPensione_DataPensione = AnniPensione_DataPensione
            .MesiPensione_DataPensione = MesiPensione_DataPensione
            .GiorniPensione_DataPensione = GiorniPensione_DataPensione
            .AnniPensione_FineAnnoPensione = AnniPensione_FineAnnoPensione
            .MesiPensione_FineAnnoPensione = MesiPensione_FineAnnoPensione
            .GiorniPensione_FineAnnoPensione = GiorniPensione_FineAnnoPensione
            .AnniBuonuscita_DataPensione = AnniBuonuscita_DataPensione
            .MesiBuonuscita_DataPensione = MesiBuonuscita_DataPensione
            .GiorniBuonuscita_DataPensione = GiorniBuonuscita_DataPensione
            .CodiceTipoCalcoloPensione = CodiceTipoCalcoloPensione
            .MesiDa92 = MesiDa92
        End With
    End Sub
End Class
