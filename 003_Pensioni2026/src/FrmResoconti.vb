Public Class FrmResoconti

    ''' <summary>
    ''' Run by MdiFrmBase's menu on the default instance. The dati utili are recomputed from the
    ''' anagrafe data, then Calcolo_Pensione_Normale runs on Vb_AvvioPensione.CAV_CalcoloPensione,
    ''' which writes its intermediate results into that instance and EtiTipoPensione of this default
    ''' instance. The form then opens as an MDI child with the row of DsPensione.Pensione, or with
    ''' the error when the calculation fails.
    ''' </summary>
    Friend Sub CalcolaPensione()
        Try
            ' The calculation sets its ByRef argument only on some failures; the class's own text
            ' is shown on the others.
            Dim _DatoErrore As String = Vb_AvvioPensione.CAV_CalcoloPensione.DatoErrore
            Dim _Calcolato As Boolean = False

            If Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.Ricalcola() Then
                _Calcolato = Vb_AvvioPensione.CAV_CalcoloPensione.Calcolo_Pensione_Normale(_DatoErrore)
            Else
                _DatoErrore = Vb_AvvioPensione.DatiAnagrafe.DatoErrore
            End If

            MostraRisultati(_Calcolato, _DatoErrore)

            Me.MdiParent = MdiFrmBase
            Me.Show()
            Me.BringToFront()

        Catch ex As Exception
            MostraErrore(ex, "Resoconti", "CalcolaPensione")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the labels from the single row of DsPensione.Pensione. On failure that row may belong
    ''' to an earlier calculation, so the figures are cleared, EtiTipoPensione turns red and the
    ''' error is shown.
    ''' </summary>
    Friend Sub MostraRisultati(ByVal Calcolato As Boolean, ByVal DatoErrore As String)
        Try
            Dim _Riga As DataRow = Nothing

            If Calcolato Then
                _Riga = Vb_AvvioPensione.DsPensione.Pensione.Rows(0)
                EtiTipoPensione.ResetBackColor()
                AggiornaEtichetta(_Riga("TipoPensione").ToString, EtiTipoPensione)
                AggiornaEtichetta("", EtiErrore)
            Else
                EtiTipoPensione.BackColor = Color.Red
                AggiornaEtichetta(Vb_AvvioPensione.CAV_CalcoloPensione.NomeTipoPensione, EtiTipoPensione)
                AggiornaEtichetta(DatoErrore, EtiErrore)
            End If

            ScriviDato(_Riga, "DataPensione", EtiDataPensione)
            ScriviDato(_Riga, "DataCessazione", EtiDataCessazione)
            ScriviDato(_Riga, "DataInizioContributivo", EtiDataInizioContributivo)
            ScriviDato(_Riga, "DataCalcolo", EtiDataCalcolo)
            ScriviDato(_Riga, "AnniPensione", EtiAnniPensione)
            ScriviDato(_Riga, "MesiPensione", EtiMesiPensione)

            ScriviDato(_Riga, "StipendioFinaleQuotaA", EtiStipendioFinaleQuotaA)
            ScriviDato(_Riga, "PercentualeQuotaA", EtiPercentualeQuotaA)
            ScriviDato(_Riga, "ImpPensQuotaA", EtiImpPensQuotaA)
            ScriviDato(_Riga, "StipendioMedioQuotaB", EtiStipendioMedioQuotaB)
            ScriviDato(_Riga, "PercentualeQuotaB", EtiPercentualeQuotaB)
            ScriviDato(_Riga, "ImpPensQuotaB", EtiImpPensQuotaB)

            ScriviDato(_Riga, "PercentualeContributivo", EtiPercentualeContributivo)
            ScriviDato(_Riga, "ImpMontanteContributivo", EtiImpMontanteContributivo)
            ScriviDato(_Riga, "ImpPensContributivo", EtiImpPensContributivo)
            ScriviDato(_Riga, "ImpPensioneTotaleLorda", EtiImpPensioneTotaleLorda)
            ScriviDato(_Riga, "ImpPensioneTotaleRidotta", EtiImpPensioneTotaleRidotta)

            ScriviDato(_Riga, "detlavdip", EtiDetLavDip)
            ScriviDato(_Riga, "detconiuge", EtiDetConiuge)
            ScriviDato(_Riga, "detfigli", EtiDetFigli)
            ScriviDato(_Riga, "DetAltriFam", EtiDetAltriFam)
            ScriviDato(_Riga, "IrpefSuPens", EtiIrpefSuPens)
            ScriviDato(_Riga, "IrpefRegionale", EtiIrpefRegionale)
            ScriviDato(_Riga, "ImpPensioneNetta", EtiImpPensioneNetta)

        Catch ex As Exception
            MostraErrore(ex, "Resoconti", "MostraRisultati")
        End Try
    End Sub

    ''' <summary>
    ''' AggiungiRigaDsPensione leaves uncomputed amounts empty (DBNull), which AggiornaEtichetta
    ''' cannot convert, so they and a missing row give an empty label.
    ''' </summary>
    Private Sub ScriviDato(ByVal _Riga As DataRow, ByVal Colonna As String, ByVal Etichetta As Label)
        If _Riga Is Nothing OrElse IsDBNull(_Riga(Colonna)) Then
            AggiornaEtichetta("", Etichetta)
        Else
            AggiornaEtichetta(_Riga(Colonna), Etichetta, 2)
        End If
    End Sub

End Class
