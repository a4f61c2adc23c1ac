''' <summary>
''' Computes an Italian pension for the employee loaded in the shared Vb_AvvioPensione state and
''' keeps every intermediate and final figure in Friend fields, which start at the sentinels
''' DataErrata and ValoreErrato. Calcolo_Pensione_Normale drives each run: it resets the fields,
''' checks the dates and the minimum service, and labels the pension type through
''' ControllaPossibileAndarePensione and Perc_Rid. It then builds the retributive quota A from the
''' final salary and quota B from a revalued average salary, the contributive share from the
''' contributory montante, and a disability montante for type InT. The average-salary and
''' figurative-montante helpers read the monthly pay table in DsRiepilogoStipendi and the ISTAT
''' coefficients in DsIstat, and they append working rows to DsPensione. The gross total then passes
''' through the legge 95 reduction, the orphan and survivor adjustments and the shared tax object,
''' before monthly figures are derived and one summary row is written to DsPensione.Pensione.
''' </summary>
Public Class ClsCalcolo_Pensione

    ' Risultati calcolo pensione

    ' Diamo i valori di errore di partenza

    Friend CalcoloEffettuato As Boolean
    ''' <summary>
    ''' Sentinel date meaning "not set". DataPensione starts here, and
    ''' ControllaPossibileAndarePensione treats any C_Possibilita quota date that is not later than
    ''' this value as unset, so a quota date left at the sentinel cannot enable that quota route.
    ''' </summary>
    Friend DataErrata As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Text form of the sentinel date, built with the current culture's short-date pattern when the
    ''' instance is created.
    ''' </summary>
    Friend DataErrata_S As String = DataErrata.ToShortDateString
    ''' <summary>
    ''' Numeric sentinel meaning "not computed". Every amount, percentage and count below starts at
    ''' it, and AzzeraValoriCalcolati puts them back to it. The monthly step divides a value by 12
    ''' only when it is above -2000, so a sentinel cannot turn into a fake monthly amount.
    ''' </summary>
    Friend ValoreErrato As Integer = -2000

    ''' <summary>
    ''' Class-level message prefix. Inside Calcolo_Pensione_Normale the ByRef parameter with the
    ''' same name hides it, so every error text set there goes to the caller's string and not to
    ''' this field.
    ''' </summary>
    Private _DatoErrore As String = "Calcolo Pensione: "   ' stringa di riferimento nel chiamare MsgBar

    Friend DatoErrore As String = "Errore nel calcolo Pensione"

    Friend TabStipendiMensili As New DataTable

    Friend TabellaMansione As DataTable

    ''' <summary>
    ''' Pension date of the last run, copied from DatiAnagrafe after the pre-1993 check. It also
    ''' supplies the year used for the quota 103 cap and is written to the summary row.
    ''' </summary>
    Friend DataPensione As Date = DataErrata
    ''' <summary>
    ''' Pension-type label. ControllaPossibileAndarePensione writes it through a ByRef argument, and
    ''' Perc_Rid, Possibilita37 and the disability checks write it later, so the final text comes
    ''' from the last of these steps that runs.
    ''' </summary>
    Friend NomeTipoPensione As String = ""
    ''' <summary>
    ''' Calculation-method label. It is cleared at the start of Calcolo_Pensione_Normale, receives
    ''' an error text on the disability failure paths, and otherwise gets its value from
    ''' Scegli_TipoCalcolo.
    ''' </summary>
    Friend NomeTipoCalcoloPensione As String = ""
    ''' <summary>
    ''' Set by ControllaPossibileAndarePensione to say whether the requirements are met. A False
    ''' value does not stop the calculation: the amounts are still computed and only the labels
    ''' report the outcome.
    ''' </summary>
    Friend PossibilitaPensione As Boolean = False

    Friend AnniPensione As Integer = ValoreErrato
    Friend MesiPensione As Integer = ValoreErrato
    Friend MesiMancantiPensione As Integer = ValoreErrato
    ''' <summary>
    ''' Retributive percentages. Quota A is the end-1992 percentage clamped to 0..80, quota B is the
    ''' capped total minus quota A, and PercentualeTotale is that capped total. For example, 30 and
    ''' 45 give 30, 15 and 45.
    ''' </summary>
    Friend PercentualeQuotaA As Single = ValoreErrato
    Friend PercentualeQuotaB As Single = ValoreErrato
    Friend PercentualeTotale As Single = ValoreErrato
    ''' <summary>
    ''' Yearly rate applied to the contributory montante, copied from C_DatiUtili_Calcolo after the
    ''' montante is finished.
    ''' </summary>
    Friend PercentualeContributivo As Single = ValoreErrato
    Friend PercentualeOrfani As Single = ValoreErrato
    Friend PercentualeRiduzioneLegge95 As Single = ValoreErrato
    Friend RapportoOreGiorni As Single = ValoreErrato

    ''' <summary>
    ''' Annual final salary for quota A, filled through a ByRef argument of ImpPensQuotaA_0: twelve
    ''' times the cessation month's Totale raised by 18%, plus twelve months of contingency. It is
    ''' converted from lire when the role ended before 2002.
    ''' </summary>
    Friend StipFinaleQuotaA As Decimal = ValoreErrato
    ''' <summary>
    ''' Revalued average salary for quota B. ImpPensQuotaB_0 receives it ByRef and passes it on to
    ''' ImpStipendioMedio_0, so the average lands here directly. The monthly step treats it as an
    ''' annual figure.
    ''' </summary>
    Friend StipMedioQuotaB As Decimal = ValoreErrato

    Friend StipFinaleQuotaB As Decimal = ValoreErrato
    Friend StipFinaleQuotaBMensile As Decimal = ValoreErrato

    Friend ImpIIS As Decimal = ValoreErrato
    Friend ImpPensIIS As Decimal = ValoreErrato

    ''' <summary>
    ''' Annual quota A and quota B pensions. A negative percentage makes ImpPensQuotaA_0 return
    ''' -1000 and ImpPensQuotaB_0 return the sentinel. The total adds each quota only when it is not
    ''' negative, so these markers drop out of the sum.
    ''' </summary>
    Friend ImpPensQuotaA As Decimal = ValoreErrato
    Friend ImpPensQuotaB As Decimal = ValoreErrato
    ''' <summary>
    ''' Contributory montante after the lire conversion, with the disability montante added.
    ''' </summary>
    Friend ImpMontanteContributivo As Decimal = ValoreErrato

    ''' <summary>
    ''' Quota B amount computed on the post-2011 percentage difference. The total uses it only when
    ''' retributive service runs past 2011 and it is positive and lower than the contributive share.
    ''' </summary>
    Friend ImpPensQuotaB1 As Decimal = ValoreErrato

    ' Somma dell'importo di pensione della quota A  e Quota B 

    Friend ImpTotRetributivo As Decimal = ValoreErrato

    ' Pensione contributiva se esiste la gestione fine servizio  differenziata
    Friend ImpMedInabContributivo As Decimal = ValoreErrato
    ''' <summary>
    ''' Annual contributive share: the montante times PercentualeContributivo over 100, scaled by
    ''' 12/13 when FlagContributivo12_13 is set.
    ''' </summary>
    Friend ImpPensContributivo As Decimal = ValoreErrato

    ''' <summary>
    ''' Annual total of quota A, quota B and the contributive or quota B1 share. For pensions
    ''' granted under quota 103 it is capped at five times the year's minimum pension.
    ''' </summary>
    Friend ImpPensioneTotale As Decimal = ValoreErrato

    ' Importo pensione dopo le maggiorazioni sociali
    Friend ImpPensioneTotaleLorda As Decimal = ValoreErrato

    ''' <summary>
    ''' Disability montante copied from CalcolaPensione_InabilitaTotale on a successful InT run. It
    ''' stays 0 when service up to 1995 reached 18 years, because that branch does not touch the
    ''' montante.
    ''' </summary>
    Friend ImpMontanteContributivoInabilita As Decimal = ValoreErrato

    ' Risultati calcolo PRIVILEGIATE

    Friend ImpBasePensionabile As Decimal = ValoreErrato
    Friend ImpPensionePrivilegiata As Decimal = ValoreErrato

    Friend ImpBasePartTime As Decimal = ValoreErrato

    Friend ImpDetrazPartTime As Decimal = ValoreErrato

    ''' <summary>
    ''' Orphan supplement. The base and the addition are monthly values (annual amounts divided by
    ''' 12), and PercentualeOrfani holds the 7.5 applied in Calcolo_Pensione_Normale.
    ''' </summary>
    Friend ImpBaseOrfani As Decimal = ValoreErrato

    Friend ImpAggiuntaOrfani As Decimal = ValoreErrato

    ''' <summary>
    ''' Receives "Reversibilità - " followed by the beneficiaries text when a survivor pension is
    ''' computed.
    ''' </summary>
    Friend TipoDetrazioni As String = ""
    Friend ImpBaseDetrazioni As Decimal = ValoreErrato

    ''' <summary>
    ''' Legge 95 reduction. The base and the amount removed are both stored as monthly values.
    ''' </summary>
    Friend ImpBaseLegge95 As Decimal = ValoreErrato

    Friend ImpDetrazLegge95 As Decimal = ValoreErrato

    ' Pensione a seguito di Riduzione legge 95

    Friend ImpPensioneTotaleRidotta As Decimal = ValoreErrato

    ' Pensione del dipendente
    Friend StipMedioFinale As Decimal = ValoreErrato
    Friend PercStipTotale As Single = ValoreErrato

    Friend PensioneConQuota103 As Boolean = False

    ' Per contributivi
    Friend MontanteContributiviFigurativo95 As Decimal = ValoreErrato
    ''' <summary>
    ''' Figurative-period details published by ImpMontanteContributivoFigurativo95_Riepilogo through
    ''' Vb_AvvioPensione.CAV_CalcoloPensione: days credited before 1996, the average contribution
    ''' per figurative day, days of service up to 1992, the two average rates and the total days
    ''' counted in the yearly loop.
    ''' </summary>
    Friend Giornifigurativi9395 As Integer = ValoreErrato
    Friend ContribuzioneMediaFigurativa95 As Single = ValoreErrato
    Friend GiorniServizioFine92 As Integer = ValoreErrato
    Friend AliquotaMedia92 As Single = ValoreErrato
    Friend GiorniTotaliFigurativi As Integer = ValoreErrato
    Friend AliquotaMediaFinale As Single = ValoreErrato

    ' Per detrazioni e IRPEF
    Friend StipendioBase As Decimal = ValoreErrato
    ''' <summary>
    ''' Salary components of the cessation month, each multiplied by 12. ImpPensQuotaA_0 writes them
    ''' through Vb_AvvioPensione.CAV_CalcoloPensione, and Stipendio_18 is 18% of the annual Totale.
    ''' </summary>
    Friend ContigenzaBase As Decimal = ValoreErrato
    Friend AumentoBase As Decimal = ValoreErrato

    Friend VacanzaBase As Decimal = ValoreErrato
    Friend AdPersoneBase As Decimal = ValoreErrato

    Friend Stipendio_18 As Decimal = ValoreErrato

    ''' <summary>
    ''' Deductions read from the tax object and divided by 12 in Calcolo_Pensione_Normale, so they
    ''' hold monthly values.
    ''' </summary>
    Friend DetrazLavDipendente As Decimal = ValoreErrato
    Friend DetrazConiuge As Decimal = ValoreErrato
    Friend DetrazFigli As Decimal = ValoreErrato
    Friend DetrazAltriFamiliari As Decimal = ValoreErrato
    Friend DetrazTotale As Decimal = ValoreErrato

    Friend DeduzBase As Decimal = ValoreErrato
    Friend DeduzFamiliari As Decimal = ValoreErrato

    ''' <summary>
    ''' IrpefSuPensione is the annual net IRPEF from the tax object. IrpefRegionaleMensile is the
    ''' regional tax spread over 11 months, and it stays 0 when the calculation month is January or
    ''' December.
    ''' </summary>
    Friend IrpefSuPensione As Decimal = ValoreErrato
    Friend IrpefRegionale As Decimal = ValoreErrato
    Friend IrpefRegionaleMensile As Decimal = ValoreErrato

    Friend IrpefLordo As Decimal = ValoreErrato

    ''' <summary>
    ''' Net pension. The monthly value is the monthly gross after reduction and adjustments, minus
    ''' monthly IRPEF and regional tax, each subtracted only when it is not negative.
    ''' </summary>
    Friend ImpPensioneNetta As Decimal = ValoreErrato
    Friend ImpPensioneNettaMensile As Decimal = ValoreErrato
    Friend ImpMontanteContributivoMensile As Decimal = ValoreErrato

    Private _CodiceMansione As Integer = ValoreErrato

    Private _MesiEconomici As Integer = 0
    Private _AnniEconomici As Integer = 0
    Private _MesiGiuridici As Integer = 0
    Private _AnniGiuridici As Integer = 0

    Private _AnniFunzione As Integer = 0
    Private _MesiFunzione As Integer = 0

    ''' <summary>
    ''' Monthly versions of the annual amounts. Each is a twelfth of its source, computed only when
    ''' the source is above the sentinel.
    ''' </summary>
    Friend ImpPensQuotaAMensile As Decimal = ValoreErrato
    Friend StipFinaleQuotaAMensile As Decimal = ValoreErrato

    Friend ImpPensQuotaBMensile As Decimal = ValoreErrato
    Friend StipMedioQuotaBMensile As Decimal = ValoreErrato

    Friend ImpPensContributivoMensile As Decimal = ValoreErrato
    Friend ImpPensioneTotaleMensile As Decimal = ValoreErrato

    Friend ImpPensioneTotaleLordaMensile As Decimal = ValoreErrato

    Friend IrpefSuPensioneMensile As Decimal = ValoreErrato

    ' Per CAV_CalcoloPensione_Inabilita
    Friend EtaRiferimento_Inabilita As String = "", EtaPensione_Inabilita As String = ""
    ''' <summary>
    ''' Disability results: the reference age 60 as text, the age at the pension date as
    ''' years/months, the months still missing to 60, the average salary and the montante.
    ''' </summary>
    Friend Mesifigurativi_Inabilita As Integer = 0
    Friend MontanteContributivo_Inabilita As Decimal = ValoreErrato

    ''' <summary>
    ''' Returns True only when every step completes. Failures return False and, on most paths, leave
    ''' a message in _DatoErrore. The result fields are then partly filled or still at the sentinel.
    ''' </summary>
    Friend Function Calcolo_Pensione_Normale(Optional ByRef _DatoErrore As String = "") As Boolean

        Dim _DataPensione As Date
        Dim _DataTermineRuolo As Date

        Dim _AnniMinimiPensione As Integer
        Dim _FlagTFR As Integer

        Dim _DataImmissioneEconomica As Date

        ' Reset comes first, so a run that stops early leaves sentinels rather than the previous
        ' run's amounts.
        AzzeraValoriCalcolati()

        Try

            NomeTipoCalcoloPensione = ""

            ' Every input is read from the shared Vb_AvvioPensione.DatiAnagrafe. That object has
            ' to hold the current employee, including the C_DatiUtili_Calcolo figures, before this
            ' method is called.
            _DataPensione = Vb_AvvioPensione.DatiAnagrafe.DataPensione
            _DataTermineRuolo = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.DataTermineRuolo

            ' Pension dates before 31 Dec 1992 are rejected with a status-bar message only;
            ' _DatoErrore is not set on this path.
            If _DataPensione < New Date(1992, 12, 31) Then
                MsgBar("ERRORE: La data di pensionamento sembra errata", 0)
                Return False
            End If

            ' The employee code is copied to Vb_AvvioPensione.CodiceDipende, because the
            ' average-salary rows written later are tagged with that value.
            Vb_AvvioPensione.CodiceDipende = Vb_AvvioPensione.DatiAnagrafe.CodiceDipende
            AggiornaFormatoStampa(_DataTermineRuolo)

            _AnniMinimiPensione = ValoreErrato

            ' _FlagTFR stays 0 and is passed as the last argument to both montante routines.
            _FlagTFR = 0

            _DataImmissioneEconomica = Vb_AvvioPensione.DatiAnagrafe.DataImmissioneEconomica

            DataPensione = _DataPensione

            ' Setting this flag makes the contributive share further down be multiplied by 12/13.
            Vb_AvvioPensione.FlagContributivo12_13 = True

            ' Dati Anagrafe
            Dim _CodiceTipoPensione As String

            Dim _OpzioneTuttoContributivo As Boolean
            Dim _OpzioneQuota103 As Boolean


            Dim _DataInizioContributivo As Date
            Dim _DataFineRetributivo As Date


            Dim _Fine92PercAreaC As Single
            Dim _Fine95Perc As Single
            Dim _Fine2011Perc As Single


            Dim _PercFineRetributivoAreaC As Single

            Dim _DiffPercPensFinRet_92 As Single
            Dim _DiffPercPensionePensionabile As Single
            Dim _DiffPercPensTotRetFin_2011 As Single

            Dim _PercentualeContributivo As Single

            Dim _EtaAnniAnnoPensione As Integer
            Dim _EtaAnniData As Integer
            Dim _EtaMesiData As Integer

            Dim _DataCalcolo As Date
            Dim _CodiceTipoCalcoloPensione As String

            ' The pension type code is compared case-sensitively in this method (InM, InT, Pr1,
            ' Pr2), while ControllaPossibileAndarePensione upper-cases it before comparing.
            _CodiceTipoPensione = Vb_AvvioPensione.DatiAnagrafe.CodiceTipoPensione

            ' These are local copies. The quota 103 rule below can switch the all-contributive
            ' option on for this run without writing it back to DatiAnagrafe.
            _OpzioneTuttoContributivo = Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo
            _OpzioneQuota103 = Vb_AvvioPensione.DatiAnagrafe.OpzioneQuota103

            _DataInizioContributivo = Vb_AvvioPensione.DatiAnagrafe.DataInizioContributivo
            _DataFineRetributivo = Vb_AvvioPensione.DatiAnagrafe.DataFineRetributivo


            ' Retributive percentages reached at the end of 1992, 1995 and 2011. The 1992 value
            ' becomes the quota A percentage and is clamped further down.
            _Fine92PercAreaC = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.Fine92Perc
            _Fine95Perc = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.Fine95Perc
            _Fine2011Perc = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.Fine2011Perc

            _PercFineRetributivoAreaC = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.PercFineRetributivo


            _DiffPercPensFinRet_92 = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.DiffPercPensFinRet_92
            ' Points between the end-of-retributive percentage and the end-1992 percentage.
            ' ImpPensQuotaB_0 uses this difference for the quota B amount at the pension date.
            _DiffPercPensionePensionabile = _PercFineRetributivoAreaC - _Fine92PercAreaC
            _DiffPercPensTotRetFin_2011 = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.DiffPercPensTotRetFin_2011


            _PercentualeContributivo = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.PercentualeContributivo

            ' Two kinds of age. Perc_Rid and the InT age check use whole years at the end of the
            ' pension year; the disability months use years plus months at the pension date.
            _EtaAnniAnnoPensione = Vb_AvvioPensione.DatiAnagrafe.EtaAnnifineAnnoPensione
            _EtaAnniData = Vb_AvvioPensione.DatiAnagrafe.EtaAnniDataPensione
            _EtaMesiData = Vb_AvvioPensione.DatiAnagrafe.EtaMesiDataPensione

            ' The calculation date only decides the month test for the regional tax. The pension
            ' date drives the other date rules.
            _DataCalcolo = Vb_AvvioPensione.DatiAnagrafe.DataCalcolo
            _CodiceTipoCalcoloPensione = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.CodiceTipoCalcoloPensione

            ' A pre-role start on or before 1 Jan 1960 is treated as bad input and stops the run.
            If Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Servizi.DataInizioPreRuolo <= New Date(1960, 1, 1) Then

                _DatoErrore = "I dati Utili a pensione sembrano errati"
                Return False

            End If

            If _DataImmissioneEconomica <= DataErrata And _DataImmissioneEconomica < New Date(1992, 12, 31) Then

                _AnniMinimiPensione = 15

            Else

                _AnniMinimiPensione = AnzianitaMinimaPensione(_DataPensione)

            End If


            ' Unless NoMinimo is set, the minimum service is chosen in this order: InM needs 15
            ' years, an economic hire date after the sentinel but before 31 Dec 1992 needs 15, Pr1
            ' and Pr2 need 0, InT needs 5, and everything else uses AnzianitaMinimaPensione for
            ' the pension year.
            If Vb_AvvioPensione.DatiAnagrafe.NoMinimo = False Then
                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Verifica anzianità minima per la pensione
                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                If _CodiceTipoPensione = "InM" Then

                    _AnniMinimiPensione = 15

                ElseIf _DataImmissioneEconomica > DataErrata And _DataImmissioneEconomica < New Date(1992, 12, 31) Then
                    _AnniMinimiPensione = 15
                ElseIf _CodiceTipoPensione = "Pr1" Or _CodiceTipoPensione = "Pr2" Then
                    _AnniMinimiPensione = 0
                ElseIf _CodiceTipoPensione = "InT" Then
                    _AnniMinimiPensione = 5
                ElseIf Vb_AvvioPensione.DatiAnagrafe.NoMinimo = True Then
                    _AnniMinimiPensione = 0
                Else

                    _AnniMinimiPensione = AnzianitaMinimaPensione(_DataPensione)

                End If

                ' Too little service turns the report label red, re-sorts the career view by date
                ' and fails with the message in _DatoErrore.
                If Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.AnniPensione_DataPensione < _AnniMinimiPensione Then

                    FrmResoconti.EtiTipoPensione.BackColor = Color.Red

                    NomeTipoPensione = "Anni utili alla pensione inferiori al minimo"

                    ' Same date sort as at the end of a successful run, applied before leaving.
                    Vb_AvvioPensione.DsCarriera.DatiCarriera.DefaultView.Sort = "DataCorrente"

                    _DatoErrore = "Anni utili alla pensione inferiori al minimo"

                    Return False

                End If
            Else
                ' With NoMinimo set the minimum is 0. The eligibility check that follows writes
                ' the labels, and it stops the run only for an unknown type code at an age over
                ' 30.
                _AnniMinimiPensione = 0
            End If

            'Verifico se posso andare in pensione per anzianità - e sono maturati gli anni di anzianità

            If Not ControllaPossibileAndarePensione(_DataPensione, _CodiceTipoPensione, NomeTipoPensione, PossibilitaPensione, PensioneConQuota103) Then Return False


            Dim _AnniRetributivi As Integer

            Dim _AnniPensione As Integer

            Dim _MesiTotaliPensione As Integer
            Dim _MesiTotaliPensione92 As Integer
            Dim _MesiTotaliPensione95 As Integer

            Dim _ContingenzaFinaleQuotaA As Decimal
            Dim _MontanteInabilita As Decimal

            ' Years of service at the end of 1995. They are used only in the method label.
            _AnniRetributivi = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.AnniPensione_Fine95

            _AnniPensione = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.AnniPensione_DataPensione
            ' Total service in months. For example, 35 years 7 months gives 35*12+7 = 427, and
            ' Perc_Rid splits it back into years and months.
            _MesiTotaliPensione = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.AnniPensione_DataPensione * 12 + Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.MesiPensione_DataPensione

            ' Service up to the end of 1992 and 1995, each turned into months the same way.
            _MesiTotaliPensione92 = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.Fine92Anni * 12 + Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.Fine92Mesi
            _MesiTotaliPensione95 = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.Fine95Anni * 12 + Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.Fine95Mesi


            ' Both start at 0, so the later sums work when quota A or the disability step is
            ' skipped.
            _ContingenzaFinaleQuotaA = 0
            _MontanteInabilita = 0

            ' Con l'opzione quota 103 il calcolo è tutto contributivo

            If _OpzioneQuota103 And _DataPensione >= New Date(2024, 9, 1) Then
                ' From 1 Sep 2024 the quota 103 option forces the all-contributive path. That path
                ' skips the retributive quotas and, unless the method code is C, builds the
                ' figurative montante.
                _OpzioneTuttoContributivo = True
            End If


            ' Calcolo pensione inabilita
            If _CodiceTipoPensione = "InT" Then

                ' Disability (InT) path. It needs an age of at least 20 in the pension year and at
                ' least 5 years of service, then adds a montante for the months missing to age 60
                ' when service up to 1995 is under 18 years.
                Dim _MesiMancantiPensione As Integer
                Dim _ImpMedInabContributivo As Decimal
                Dim _AnniRiferimento_Eta As Integer

                ' This failure sets PossibilitaPensione and the method label but not _DatoErrore.
                If _EtaAnniAnnoPensione < 20 Then

                    PossibilitaPensione = False
                    NomeTipoCalcoloPensione = " Pensione di inabilità - Età troppo bassa"
                    Return False
                End If

                _MesiMancantiPensione = 0
                _ImpMedInabContributivo = 0


                If _AnniPensione < 5 Then


                    FrmResoconti.EtiTipoPensione.BackColor = Color.Red
                    NomeTipoCalcoloPensione = "Anni utili alla pensione inferiori al minimo, è necessario avere almeno 5 Anni utili pensione"

                    Vb_AvvioPensione.DsCarriera.DatiCarriera.DefaultView.Sort = "DataCorrente"

                    _DatoErrore = "Anni utili alla pensione inferiori al minimo, è necessario avere almeno 5 Anni utili pensione"
                    Return False

                End If

                _AnniRiferimento_Eta = 0

                Dim _MesiEta As Integer
                ' Age at the pension date in months. For example, 52 years 4 months gives 628, and
                ' CalcolaPensione_InabilitaTotale subtracts it from 720 to get the missing months.
                _MesiEta = _EtaAnniData * 12 + _EtaMesiData
                If Not CalcolaPensione_InabilitaTotale(_MontanteInabilita, _DataPensione, _MesiEta, _MesiTotaliPensione, _MesiTotaliPensione95, _AnniRiferimento_Eta, _MesiMancantiPensione, _ImpMedInabContributivo) Then

                    NomeTipoCalcoloPensione = "Pensione di inidoneità totale non calcolata"
                    _DatoErrore = "Pensione di inidoneità totale non calcolata"
                    Return False
                Else
                    ' On success the disability figures are published. The montante also joins the
                    ' ordinary contributory montante further down.
                    ImpMontanteContributivoInabilita = _MontanteInabilita
                    EtaRiferimento_Inabilita = _AnniRiferimento_Eta.ToString
                    EtaPensione_Inabilita = _EtaAnniData.ToString & "/" & _EtaMesiData.ToString
                    Mesifigurativi_Inabilita = _MesiMancantiPensione
                    ImpMedInabContributivo = _ImpMedInabContributivo
                    MontanteContributivo_Inabilita = _MontanteInabilita

                End If

            End If

            ' _NumeroMesiDetrazioni stays 0 and reaches Perc_Rid as FlagTipoCalcolo, which selects
            ' the post-2008 age and quota rules there.
            Dim _NumeroMesiDetrazioni As Integer = 0
            Dim _PercentualeRiduzione As Integer = 0

            ' Legge 95 reduction percentage by pension date: Perc_Rid computes it for dates before
            ' 31 Dec 2008 and after 31 Dec 2011, and it is 0 for dates strictly between the two.
            If _DataPensione < DateSerial(2008, 12, 31) Then

                _PercentualeRiduzione = Perc_Rid(_MesiTotaliPensione, _EtaAnniAnnoPensione, _DataPensione, _NumeroMesiDetrazioni)

            ElseIf _DataPensione > DateSerial(2008, 12, 31) And _DataPensione < DateSerial(2011, 12, 31) Then

                _PercentualeRiduzione = 0

            ElseIf _DataPensione > DateSerial(2011, 12, 31) And _DataPensione < DateSerial(2017, 12, 31) Then

                _PercentualeRiduzione = Perc_Rid(_MesiTotaliPensione, _EtaAnniAnnoPensione, _DataPensione, _NumeroMesiDetrazioni)

            ElseIf _DataPensione >= DateSerial(2017, 12, 31) Then    ' Successivo 2018

                _PercentualeRiduzione = Perc_Rid(_MesiTotaliPensione, _EtaAnniAnnoPensione, _DataPensione, _NumeroMesiDetrazioni)

            End If


            ' ================================================
            '  Definisco il Tipo di Calcolo da effettuare
            ' ================================================

            Dim _TipoCalcolo As Integer = ValoreErrato
            Dim _FlagTipoCalcolo As Byte

            ' With _TipoCalcolo still at ValoreErrato, the method code maps R to 1, M to 2, C to 3
            ' and T to 4. Any other code leaves the Byte at its default 0.
            Select Case UCase(_CodiceTipoCalcoloPensione)

                Case "R"
                    If _TipoCalcolo = 2 Then
                        _FlagTipoCalcolo = 3
                    Else
                        _FlagTipoCalcolo = 1
                    End If
                Case "M"
                    If _TipoCalcolo = 2 Then
                        _FlagTipoCalcolo = 3
                    Else
                        _FlagTipoCalcolo = 2
                    End If
                Case "C"
                    _FlagTipoCalcolo = 3
                Case "T"
                    _FlagTipoCalcolo = 4

            End Select

            If NomeTipoCalcoloPensione = "" Then NomeTipoCalcoloPensione = Scegli_TipoCalcolo(_TipoCalcolo, _OpzioneTuttoContributivo, _FlagTipoCalcolo, _AnniRetributivi, _OpzioneQuota103)

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' Calcolo della quota A
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Dim _PercentualeQuotaAFine2011 As Single = 0
            Dim _PercentualeQuotaB As Single = 0

            ' Calcolo la pensione  Quota B

            Dim _ImpPensQuotaB1 As Decimal
            ' These three are filled through ByRef by ImpPensQuotaB_0 only when the retributive
            ' period ends after 1995. Otherwise they keep the Decimal default 0, which makes the
            ' post-2011 comparison fall back to the contributive share.
            Dim _ImpPensQuotaBDatapens As Decimal
            Dim _ImpPensQuotaBFine2011 As Decimal

            ' Calcolo parte Retributiva
            If Not _OpzioneTuttoContributivo Then

                ' Retributive quotas are built only for method codes R and M. For C, T and the
                ' all-contributive option, quota A and quota B stay at the sentinel, which the
                ' total then leaves out.
                If _CodiceTipoCalcoloPensione = "R" Or _CodiceTipoCalcoloPensione = "M" Then

                    ' Passed down ByRef. ImpStipendioMedio_0 overwrites it with the start date it
                    ' computes for the average.
                    Dim _DataInizialeMedio As Date = DataErrata

                    ' Months since 1992. ImpStipendioMedio_0 caps its own copy at 120 for code R,
                    ' so the R average covers at most the last ten years before cessation.
                    Dim _MesiPensione992 As Integer = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.MesiDa92

                    If _CodiceTipoCalcoloPensione = "R" Or _CodiceTipoCalcoloPensione = "M" Then


                        If _CodiceTipoCalcoloPensione = "R" And _OpzioneTuttoContributivo = False Then

                            ' For R the total percentage is the end-of-retributive value when the
                            ' pension date is before 31 Dec 2011, and the end-2011 value
                            ' otherwise. M uses the end-1995 value.
                            If _DataPensione < DateSerial(2011, 12, 31) Then
                                _PercentualeQuotaAFine2011 = _PercFineRetributivoAreaC
                            Else
                                _PercentualeQuotaAFine2011 = _Fine2011Perc
                            End If

                        ElseIf _CodiceTipoCalcoloPensione = "R" And _OpzioneTuttoContributivo = True Then

                            _PercentualeQuotaAFine2011 = _Fine95Perc

                        ElseIf _CodiceTipoCalcoloPensione = "M" Then

                            _PercentualeQuotaAFine2011 = _Fine95Perc

                        End If


                        '***************************************************************************************************
                        ' Limita al 80% la pensione 
                        '**************************************************************************************************
                        If _Fine92PercAreaC > 80 Then
                            ' The quota A percentage is clamped to 0..80 and the total to at most
                            ' 80. A total below quota A fails, since quota B would be negative.
                            ' For example, 30 and 45 leave quota B at 15.
                            _Fine92PercAreaC = 80
                        ElseIf _Fine92PercAreaC < 0 Then
                            _Fine92PercAreaC = 0
                        End If

                        If _PercentualeQuotaAFine2011 > 80 Then
                            _PercentualeQuotaAFine2011 = 80
                        ElseIf _PercentualeQuotaAFine2011 < _Fine92PercAreaC Then
                            ' The same text goes to the status bar and to _DatoErrore.
                            MsgBar("Impossibile calcolare la pensione: le percentuali retributivo sono errate ", 0)
                            _DatoErrore = "Impossibile calcolare la pensione: le percentuali retributivo sono errate "
                            Return False
                        End If

                        _PercentualeQuotaB = _PercentualeQuotaAFine2011 - _Fine92PercAreaC

                        PercentualeQuotaA = _Fine92PercAreaC
                        PercentualeQuotaB = _PercentualeQuotaB
                        PercentualeTotale = _PercentualeQuotaAFine2011


                        ' --------------------------------------------
                        ' Calcolo la pensione pensionabile Quota A
                        ' --------------------------------------------

                        ImpPensQuotaA = ImpPensQuotaA_0(_DataTermineRuolo, _Fine92PercAreaC, StipFinaleQuotaA, _ContingenzaFinaleQuotaA)

                        ' Importi in lire prima del 2002
                        If _DataTermineRuolo < New Date(2001, 12, 31) Then

                            ' Role ends before 2002 are in lire and are divided by the fixed rate
                            ' of 1936.27 lire to the euro. StipFinaleQuotaA came back ByRef from
                            ' ImpPensQuotaA_0, so it is converted together with the pension.
                            ImpPensQuotaA = ImpPensQuotaA / 1936.27
                            StipFinaleQuotaA = StipFinaleQuotaA / 1936.27

                        End If

                        ' --------------------------------------------
                        ' Calcolo la pensione pensionabile Quota  B
                        ' --------------------------------------------
                        PercentualeQuotaB = _PercentualeQuotaB
                        ' Quota B from the averaged salary. StipMedioQuotaB and the three side
                        ' amounts come back through ByRef arguments, and the average has already
                        ' been converted from lire inside ImpPensQuotaB_0.
                        ImpPensQuotaB = ImpPensQuotaB_0(_DataInizialeMedio, _DataTermineRuolo, _DataFineRetributivo, _CodiceTipoCalcoloPensione, _PercentualeQuotaB, _DiffPercPensFinRet_92, _DiffPercPensionePensionabile, _DiffPercPensTotRetFin_2011, _ImpPensQuotaBFine2011, _ImpPensQuotaBDatapens, _ImpPensQuotaB1, _MesiPensione992, StipMedioQuotaB)
                        ImpPensQuotaB1 = _ImpPensQuotaB1

                    End If

                End If

            End If

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' Calcolo la pensione  contributiva
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Dim _ImpPensContributivo As Decimal = 0

            Dim _MontanteContributivoFigurativo95 As Decimal = 0
            ' The value 2 selects the mixed span in ImpMontanteContributivoFigurativo95_Riepilogo:
            ' 18 months before 1996 with at least 15 years of service by 1992, or 36 months with
            ' fewer.
            Dim _FlagTipoFigurativo As Integer = 2


            If _OpzioneTuttoContributivo = True And _CodiceTipoCalcoloPensione <> "C" Then

                ' --------------------------------------------
                ' Pensione Contributiva
                ' Calcola il Montante contributivo figurativo
                ' --------------------------------------------
                Dim _DataInizioOpzione As Date = Vb_AvvioPensione.DatiAnagrafe.DataInizioContributivo

                ' The figurative montante for service up to 1995 is built only when the
                ' all-contributive option is active and the method code is not already C. It
                ' starts from the contributive start date.
                _MontanteContributivoFigurativo95 = ImpMontanteContributivoFigurativo95_Riepilogo(_FlagTipoFigurativo, _MesiTotaliPensione92, _MesiTotaliPensione95, _DataInizioOpzione, _DataImmissioneEconomica, _FlagTFR)

                ' A result of 0 or less, including the -1 returned when salaries start too late,
                ' stops the run with a dialog.
                If _MontanteContributivoFigurativo95 <= 0 Then

                    MsgBox("Data Inizio Stipendi troppo recente - Non è stato calcolato il montante figurativo", vbExclamation, "Attenzione")
                    _DatoErrore = "Data Inizio Stipendi troppo recente - Non è stato calcolato il montante figurativo"
                    Return False

                End If

            End If

            Dim _MontanteContributivo As Decimal

            ' The figurative montante, which is 0 when it was not built, goes into the
            ' contributory montante together with the contributive start date and the role end
            ' date.
            _MontanteContributivo = ImpMontanteContributivo_Riepilogo(_DataInizioContributivo, _DataTermineRuolo, _MontanteContributivoFigurativo95, _FlagTFR)


            ' The raw montante is shown before any lire conversion or disability addition.
            FrmVaria.EtiMontanteContributivoCal.Text = CStr(_MontanteContributivo)
            Dim _TotaleMontanteContributivo As Decimal

            _TotaleMontanteContributivo = _MontanteContributivo + _MontanteInabilita

            ' The disability montante is added after the division. CalcolaPensione_InabilitaTotale
            ' converts its own average salary from lire.
            If _DataTermineRuolo < New Date(2001, 12, 31) Then
                _TotaleMontanteContributivo = _MontanteContributivo / 1936.27 + _MontanteInabilita
            End If

            If _EtaAnniData < 57 And _CodiceTipoPensione = "InM" Then

                _EtaAnniAnnoPensione = 57

            End If

            ' For example, a montante of 200000 at 5% gives 10000 a year, which the 12/13 scaling
            ' turns into 9230.77.
            _ImpPensContributivo = _PercentualeContributivo * _TotaleMontanteContributivo / 100
            If Vb_AvvioPensione.FlagContributivo12_13 Then _ImpPensContributivo = _ImpPensContributivo * (12 / 13)

            ' The rate and the montante are published after the lire conversion and the disability
            ' addition.
            PercentualeContributivo = _PercentualeContributivo
            ImpMontanteContributivo = _TotaleMontanteContributivo

            ImpPensContributivo = _ImpPensContributivo


            Dim _ImpMediaPensioneRetributiva As Decimal

            _ImpMediaPensioneRetributiva = 0

            ' Negative quota values (the -2000 sentinel, or -1000 from a negative percentage) are
            ' left out of the sum.
            If ImpPensQuotaA >= 0 Then _ImpMediaPensioneRetributiva = _ImpMediaPensioneRetributiva + ImpPensQuotaA

            If ImpPensQuotaB >= 0 Then _ImpMediaPensioneRetributiva = _ImpMediaPensioneRetributiva + ImpPensQuotaB

            ' When retributive service extends past 2011, the post-2011 part is the smaller of
            ' quota B1 and the contributive share. For example, B1 3000 against a contributive
            ' share of 3500 adds 3000, and a B1 of 0 adds the contributive share.
            If _DataFineRetributivo > New Date(2011, 12, 31) Then ' Retributivo anche dopo il 2011: trovo il minore

                If _ImpPensQuotaB1 > 0 And _ImpPensContributivo > _ImpPensQuotaB1 Then

                    _ImpMediaPensioneRetributiva = _ImpMediaPensioneRetributiva + _ImpPensQuotaB1

                Else
                    _ImpMediaPensioneRetributiva = _ImpMediaPensioneRetributiva + _ImpPensContributivo

                End If

            Else
                _ImpMediaPensioneRetributiva = _ImpMediaPensioneRetributiva + _ImpPensContributivo

            End If

            ImpPensioneTotale = _ImpMediaPensioneRetributiva

            ' Limite della pensione con quota 103
            Dim _ImpFranchigia95 As Decimal
            ' Quota 103 pensions are capped at five times the value ImpMinimoPensione returns for
            ' the pension year. The cap changes ImpPensioneTotale only.
            _ImpFranchigia95 = ImpMinimoPensione(DataPensione.Year)
            _ImpFranchigia95 = _ImpFranchigia95 * 5
            If PensioneConQuota103 = True Then
                If ImpPensioneTotale > _ImpFranchigia95 Then ImpPensioneTotale = _ImpFranchigia95
            End If

            Dim _ImpDetrazioneLegge95 As Decimal

            Dim _ImpTotalePensioneRidotto As Decimal

            ' The reduction, orphan and survivor steps start from _ImpMediaPensioneRetributiva,
            ' not from ImpPensioneTotale.
            _ImpTotalePensioneRidotto = _ImpMediaPensioneRetributiva

            ' Riduzione Legge 95

            If _PercentualeRiduzione > 0 Then

                ' For example, 20000 a year at 5% gives a reduction of 1000. Base and reduction
                ' are stored monthly as 1666.67 and 83.33, and the reduced amount becomes 19000.
                _ImpDetrazioneLegge95 = _ImpMediaPensioneRetributiva * _PercentualeRiduzione / 100

                ImpBaseLegge95 = _ImpMediaPensioneRetributiva / 12
                PercentualeRiduzioneLegge95 = _PercentualeRiduzione

                ImpDetrazLegge95 = _ImpDetrazioneLegge95 / 12

                _ImpTotalePensioneRidotto = _ImpTotalePensioneRidotto - _ImpDetrazioneLegge95

            End If

            If Vb_AvvioPensione.DatiAnagrafe.OrfanoGuerra Then

                Dim _ImpPensionitaOrfani As Decimal
                Dim _PercAumentoOrfani As Single

                ' War orphans get 7.5% added on the reduced amount. For example, 19000 gives 1425
                ' (118.75 a month), for a new amount of 20425.
                _PercAumentoOrfani = 7.5

                _ImpPensionitaOrfani = _PercAumentoOrfani * _ImpTotalePensioneRidotto / 100

                ImpBaseOrfani = _ImpTotalePensioneRidotto / 12
                PercentualeOrfani = _PercAumentoOrfani
                ImpAggiuntaOrfani = _ImpPensionitaOrfani / 12

                _ImpTotalePensioneRidotto = _ImpTotalePensioneRidotto + _ImpPensionitaOrfani

            End If


            If Vb_AvvioPensione.DatiAnagrafe.FlagPensioneReversibilita Then

                ' Survivor pension: the amount is multiplied by PercentualeReversibilita percent.
                ' For example, 60 turns 20425 into 12255.
                _ImpTotalePensioneRidotto = _ImpTotalePensioneRidotto * CDbl(Vb_AvvioPensione.DatiAnagrafe.PercentualeReversibilita) / 100
                ' TipoDetrazioni receives the survivor label followed by the beneficiaries text.
                TipoDetrazioni = "Reversibilità - " & Vb_AvvioPensione.DatiAnagrafe.BeneficiariReversibilita

            End If


            ImpPensioneTotaleLorda = _ImpTotalePensioneRidotto


            ' CALCOLO IRPEF E DETRAZIONI
            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.DataCalcolo = _DataPensione
            ' Tax runs through the shared CAV_CalcoloTasse_Dll object on the annual sum taken
            ' before the quota 103 cap, the legge 95 reduction and the orphan and survivor steps.
            ' Family counts for the deductions come straight from DatiAnagrafe.
            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.ImponibileLordo = _ImpMediaPensioneRetributiva

            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.DatoConiuge = Vb_AvvioPensione.DatiAnagrafe.DatoConiuge
            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.NumeroFigliMin3 = Vb_AvvioPensione.DatiAnagrafe.NumeroFigliMin3
            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.NumeroFigliMag3 = Vb_AvvioPensione.DatiAnagrafe.NumeroFigliMag3
            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.NumeroAltriFam = Vb_AvvioPensione.DatiAnagrafe.NumeroAltriFam

            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.CodiceTipoLavoro = "Pens"

            ' Called after all inputs are assigned; the outputs are read only afterwards.
            Vb_AvvioPensione.CAV_CalcoloTasse_Dll.Ricalcola()

            ' IrpefLordo and IrpefSuPensione stay annual here. Only the deductions are turned into
            ' monthly values now; IrpefSuPensione is divided by 12 later with the other monthly
            ' figures.
            IrpefLordo = Vb_AvvioPensione.CAV_CalcoloTasse_Dll.ImpIrpefLordo

            IrpefSuPensione = Vb_AvvioPensione.CAV_CalcoloTasse_Dll.ImpIrpefNetto
            DetrazLavDipendente = Vb_AvvioPensione.CAV_CalcoloTasse_Dll.DetLavDip_Pens / 12
            DetrazConiuge = Vb_AvvioPensione.CAV_CalcoloTasse_Dll.DetMoglie / 12
            DetrazFigli = Vb_AvvioPensione.CAV_CalcoloTasse_Dll.DetFigli / 12
            DetrazAltriFamiliari = Vb_AvvioPensione.CAV_CalcoloTasse_Dll.DetFam / 12

            IrpefRegionaleMensile = 0

            ' Regional tax is computed only when the calculation date falls in February to
            ' November, and it is spread over 11 months. January and December keep the 0 set just
            ' above.
            Select Case _DataCalcolo.Month
                Case 2 To 11
                    IrpefRegionaleMensile = Vb_AvvioPensione.CAV_CalcoloTasse_Dll.CalcoloIrpefRegionale(Vb_AvvioPensione.CodiceRegione.ToString, _ImpMediaPensioneRetributiva, _DataCalcolo)
                    IrpefRegionaleMensile = IrpefRegionaleMensile / 11
            End Select

            ' Calcola Importi mensili 

            If StipFinaleQuotaA > ValoreErrato Then StipFinaleQuotaAMensile = StipFinaleQuotaA / 12
            ' Monthly figures are a twelfth of the annual ones and are derived only from values
            ' above the sentinel. Anything still at -2000 leaves its monthly field at the sentinel
            ' set by AzzeraValoriCalcolati.
            If ImpPensQuotaA > ValoreErrato Then ImpPensQuotaAMensile = ImpPensQuotaA / 12
            If StipMedioQuotaB > ValoreErrato Then StipMedioQuotaBMensile = StipMedioQuotaB / 12
            If ImpPensQuotaB > ValoreErrato Then ImpPensQuotaBMensile = ImpPensQuotaB / 12

            If ImpMontanteContributivo > ValoreErrato Then ImpMontanteContributivoMensile = ImpMontanteContributivo / 12


            If ImpPensContributivo > ValoreErrato Then ImpPensContributivoMensile = ImpPensContributivo / 12
            If ImpPensioneTotale > ValoreErrato Then ImpPensioneTotaleMensile = ImpPensioneTotale / 12

            If ImpPensioneTotaleLorda > ValoreErrato Then ImpPensioneTotaleLordaMensile = ImpPensioneTotaleLorda / 12

            If IrpefSuPensione > ValoreErrato Then IrpefSuPensioneMensile = IrpefSuPensione / 12

            ' Net monthly pension is the gross monthly amount after reduction and adjustments,
            ' minus monthly IRPEF and regional tax. A tax value below 0 is not subtracted.
            ImpPensioneNettaMensile = ImpPensioneTotaleLordaMensile

            If IrpefSuPensioneMensile >= 0 Then ImpPensioneNettaMensile = ImpPensioneNettaMensile - IrpefSuPensioneMensile
            If IrpefRegionaleMensile >= 0 Then ImpPensioneNettaMensile = ImpPensioneNettaMensile - IrpefRegionaleMensile

            ' The summary row is written from the fields filled above, then FlagCalcolaPensione is
            ' set to 1 and the career view is sorted by date.
            AggiungiRigaDsPensione()

            Vb_AvvioPensione.FlagCalcolaPensione = 1
            Vb_AvvioPensione.DsCarriera.DatiCarriera.DefaultView.Sort = "DataCorrente"

            Return True

        Catch ex As Exception
            ' An exception puts the full exception text in _DatoErrore, is shown through
            ' MostraErrore and falls through to False.
            _DatoErrore = ex.ToString

            MostraErrore(ex, "00", "CalcoloPensione_Normale")
        End Try

        Return False
    End Function


    ''' <summary>
    ''' Puts the result fields back to the empty label, False or the sentinel before a run, so the
    ''' field checks elsewhere can tell computed values from missing ones.
    ''' </summary>
    Friend Sub AzzeraValoriCalcolati()

        NomeTipoPensione = ""
        NomeTipoCalcoloPensione = ""
        PossibilitaPensione = False

        ' Numbers go back to ValoreErrato, not to 0. The "> ValoreErrato" tests in the monthly
        ' step and the ">= 0" or "> 0" tests in the totals and the summary row then treat them as
        ' missing.
        AnniPensione = ValoreErrato
        MesiPensione = ValoreErrato
        MesiMancantiPensione = ValoreErrato
        PercentualeQuotaA = ValoreErrato
        PercentualeQuotaB = ValoreErrato
        PercentualeTotale = ValoreErrato
        PercentualeContributivo = ValoreErrato
        PercentualeOrfani = ValoreErrato
        PercentualeRiduzioneLegge95 = ValoreErrato
        RapportoOreGiorni = ValoreErrato

        StipFinaleQuotaA = ValoreErrato
        StipMedioQuotaB = ValoreErrato

        StipFinaleQuotaB = ValoreErrato
        StipFinaleQuotaBMensile = ValoreErrato

        ImpIIS = ValoreErrato
        ImpPensIIS = ValoreErrato

        ImpPensQuotaA = ValoreErrato
        ImpPensQuotaB = ValoreErrato
        ImpMontanteContributivo = ValoreErrato

        ImpPensQuotaB1 = ValoreErrato

        ImpTotRetributivo = ValoreErrato
        ImpMedInabContributivo = ValoreErrato
        ImpPensContributivo = ValoreErrato

        ImpPensioneTotale = ValoreErrato
        ImpPensioneTotaleLorda = ValoreErrato

        ImpMontanteContributivoInabilita = ValoreErrato

        ImpBasePensionabile = ValoreErrato
        ImpPensionePrivilegiata = ValoreErrato

        ImpBasePartTime = ValoreErrato
        ImpDetrazPartTime = ValoreErrato

        ImpBaseOrfani = ValoreErrato
        ImpAggiuntaOrfani = ValoreErrato

        TipoDetrazioni = ""
        ImpBaseDetrazioni = ValoreErrato

        ImpBaseLegge95 = ValoreErrato
        ImpDetrazLegge95 = ValoreErrato

        ImpPensioneTotaleRidotta = ValoreErrato

        StipMedioFinale = ValoreErrato
        PercStipTotale = ValoreErrato

        MontanteContributiviFigurativo95 = ValoreErrato
        Giornifigurativi9395 = ValoreErrato
        ContribuzioneMediaFigurativa95 = ValoreErrato
        GiorniServizioFine92 = ValoreErrato
        AliquotaMedia92 = ValoreErrato
        GiorniTotaliFigurativi = ValoreErrato
        AliquotaMediaFinale = ValoreErrato

        StipendioBase = ValoreErrato
        ContigenzaBase = ValoreErrato
        AumentoBase = ValoreErrato

        VacanzaBase = ValoreErrato
        AdPersoneBase = ValoreErrato

        Stipendio_18 = ValoreErrato

        DetrazLavDipendente = ValoreErrato
        DetrazConiuge = ValoreErrato
        DetrazFigli = ValoreErrato
        DetrazAltriFamiliari = ValoreErrato
        DetrazTotale = ValoreErrato

        DeduzBase = ValoreErrato
        DeduzFamiliari = ValoreErrato

        IrpefSuPensione = ValoreErrato
        IrpefRegionale = ValoreErrato
        IrpefRegionaleMensile = ValoreErrato

        IrpefLordo = ValoreErrato

        ImpPensioneNetta = ValoreErrato
        ImpPensioneNettaMensile = ValoreErrato
        ImpMontanteContributivoMensile = ValoreErrato

        ImpPensQuotaAMensile = ValoreErrato
        StipFinaleQuotaAMensile = ValoreErrato

        ImpPensQuotaBMensile = ValoreErrato
        StipMedioQuotaBMensile = ValoreErrato

        ImpPensContributivoMensile = ValoreErrato
        ImpPensioneTotaleMensile = ValoreErrato

        ImpPensioneTotaleLordaMensile = ValoreErrato

        IrpefSuPensioneMensile = ValoreErrato

    End Sub

    ''' <summary>
    ''' Builds the method label. A _FlagContributivo of -1, which is how a True option arrives in an
    ''' Integer, names the all-contributive option, with a QUOTA 103 prefix when that flag is set.
    ''' Otherwise, unless _FlagCalcolo matches Case 1 and forces the retributive text, _FlagTipo 1,
    ''' 2 or 3 picks the retributive, mixed or contributive text followed by the years of service at
    ''' 1995, and any other value gives an empty label.
    ''' </summary>
    Private Function Scegli_TipoCalcolo(ByVal _FlagCalcolo As Boolean, ByVal _FlagContributivo As Integer,
                                        ByVal _FlagTipo As Integer, ByVal _Anni95 As Integer, Optional _Flagquota103 As Boolean = False) As String

        ' Calcolo della pensione
        ' FlagTipo = 1 Completamente retributivo
        ' FlagTipo = 2 Misto
        ' FlagTipo = 3 Tutto contributivo
        ' FlagTipo = 4 INVALIDITA' TOTALE

        If _FlagContributivo = -1 Then
            If _Flagquota103 Then
                Return "QUOTA 103 - Calcolo fatto con l'opzione TUTTO Contributivo "
            Else
                Return " Calcolo fatto con l'opzione TUTTO Contributivo "
            End If
        Else

            Select Case _FlagCalcolo
                Case 1
                    Return "Calcolo effettuato con il metodo Retributivo -Imposto- Anni utili alla pensione nel 95 = " & Trim(CStr(_Anni95))
                Case Else

                    Select Case _FlagTipo
                        Case 1
                            Return "Calcolo effettuato con il metodo Retributivo - Anni utili alla pensione nel 95 = " & Trim(CStr(_Anni95))
                        Case 2
                            Return "Calcolo effettuato in modo Misto - Anni utili alla pensione nel 95 =  " & Trim(CStr(_Anni95))
                        Case 3
                            Return "Calcolo effettuato con il metodo Contributivo - Anni utili alla pensione nel 95 = " & Trim(CStr(_Anni95))
                        Case Else
                            Return ""
                    End Select
            End Select
        End If

    End Function

    ''' <summary>
    ''' Builds the figurative contributory montante for service up to the end of 1995. It walks the
    ''' years from a start date to 1995, revalues the running montante by each year's PIL index and
    ''' adds that year's contribution, and appends one row per year to DsPensione. The total is then
    ''' turned into an average per figurative day and rescaled to the days credited before 1996 plus
    ''' the days up to 1992, the latter weighted by the ratio of two average contribution rates.
    ''' </summary>
    Private Function ImpMontanteContributivoFigurativo95_Riepilogo(ByVal FlagTipo As Integer,
                                                         ByVal MesiPensione92 As Integer,
                                                         ByVal MesiPensione95 As Integer,
                                                         ByVal DataOpzione As Date,
                                                         ByVal DataInizioCarriera As Date,
                                                         ByVal Stato As Integer) As Decimal

        ' Calcola il montante contributivo figurativo fino al 1995
        ' FlagTipo = 1 solo contributivo, altrimenti pensione mista

        On Error GoTo Errore

        ' Whole years of service by 1992; for example, 185 months gives 15.
        Dim _AnniPensione92 As Integer = MesiPensione92 \ 12

        ' The figures published on Vb_AvvioPensione.CAV_CalcoloPensione are reset first, so a run
        ' that returns -1 leaves sentinels there.
        Vb_AvvioPensione.CAV_CalcoloPensione.MontanteContributiviFigurativo95 = Vb_AvvioPensione.CAV_CalcoloPensione.ValoreErrato
        Vb_AvvioPensione.CAV_CalcoloPensione.Giornifigurativi9395 = Vb_AvvioPensione.CAV_CalcoloPensione.ValoreErrato
        Vb_AvvioPensione.CAV_CalcoloPensione.ContribuzioneMediaFigurativa95 = Vb_AvvioPensione.CAV_CalcoloPensione.ValoreErrato

        Vb_AvvioPensione.CAV_CalcoloPensione.GiorniServizioFine92 = Vb_AvvioPensione.CAV_CalcoloPensione.ValoreErrato
        Vb_AvvioPensione.CAV_CalcoloPensione.AliquotaMedia92 = Vb_AvvioPensione.CAV_CalcoloPensione.ValoreErrato
        Vb_AvvioPensione.CAV_CalcoloPensione.GiorniTotaliFigurativi = Vb_AvvioPensione.CAV_CalcoloPensione.ValoreErrato
        Vb_AvvioPensione.CAV_CalcoloPensione.AliquotaMediaFinale = Vb_AvvioPensione.CAV_CalcoloPensione.ValoreErrato

        Dim _MesiMisto As Integer

        ' Months credited before 1996: 120 for FlagTipo 1; otherwise 18 with at least 15 years of
        ' service by 1992 and 36 with fewer.
        If FlagTipo = 1 Then

            _MesiMisto = 10 * 12

        Else
            If _AnniPensione92 >= 15 Then
                _MesiMisto = 1 * 12 + 6
            Else
                _MesiMisto = 3 * 12
            End If
        End If

        ' Primo giorno di riferimento per contributivo figurativo 

        Dim _DataInizioFiguarativo As Date = DateAdd("m", (-_MesiMisto), New Date(1995, 12, 31).AddDays(1))

        ' The start is 1 Jan 1996 minus those months: 18 gives 1 Jul 1994, 36 gives 1 Jan 1993 and
        ' 120 gives 1 Jan 1986. If the first recorded salary month is on or after that date, the
        ' function returns -1 after a dialog, and Calcolo_Pensione_Normale treats that as failure.
        If _DataInizioFiguarativo <= DateSerial(CInt(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows(0)("Anno")), CInt(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows(0)("Mese")), 1) Then

            MsgBox("Data Inizio Stipendi troppo recente - Non è stato calcolato il montante figurativo", vbCritical, "Calcolo montante contributivo")
            Return -1

        End If

        Dim _AnnoInzioF As Integer = Year(_DataInizioFiguarativo)
        Dim _MeseInizioF As Integer = Month(_DataInizioFiguarativo)

        ' _MeseRif starts at the start month and is set to 1 after the first year, so only the
        ' first year is counted from mid-year.
        Dim _AnnoRif As Integer = _AnnoInzioF
        Dim _MeseRif As Integer = _MeseInizioF

        ' The running montante written to each yearly row. After the loop the same variable first
        ' holds the average per day and then the final montante.
        Dim _MontanteContributivo95 As Decimal = 0

        Dim _MontanteCompRivalutato As Decimal = 0

        Dim _GiorniFigurativiMontante As Integer

        Dim _AnnoDataOpzione As Integer
        Dim _Contatore As Integer

        Dim _SommaAliquoteContributive As Single
        Dim _AliquotaMedia95 As Single

        Dim _AnnoFine92 As Integer
        Dim _AliquotaMedia92 As Single

        Dim _GiorniServizio95 As Integer
        Dim _GiorniServizioFine92 As Integer

        Dim _ContributiMediaFigurativa As Decimal

        While _AnnoRif <= New Date(1995, 12, 31).Year


            Dim _DataInizioAnno As Date
            Dim _DataFineAnno As Date

            Dim _SelectAnno As String

            _DataInizioAnno = DateSerial(_AnnoRif, 1, 1)
            _DataFineAnno = DateSerial(_AnnoRif, 12, 31)

            _SelectAnno = "Anno = " & CStr(_AnnoRif) & ""


            ' The first year filters from the start month, 1995 filters up to December, and the
            ' years between take every month.
            If _AnnoRif = _DataInizioFiguarativo.Year Then
                _DataInizioAnno = _DataInizioFiguarativo
                _SelectAnno = "Anno = " & CStr(_AnnoRif) & " and mese >= " & CStr(_DataInizioAnno.Month) & ""
            ElseIf _AnnoRif = New Date(1995, 12, 31).Year Then
                _DataFineAnno = New Date(1995, 12, 31)
                _SelectAnno = "Anno = " & CStr(_AnnoRif) & "  and Mese <= " & CStr(_DataFineAnno.Month) & ""
            ElseIf _AnnoRif > New Date(1995, 12, 31).Year Then

                Exit While

            End If

            Dim _MontanteRivalutato95 As Decimal = 0

            ' Each year adds a row recording the year's pay, the days, the PIL index, the rate,
            ' and the montante before and after. Rows are only added here; none are removed.
            Dim _RowPensione As DataRow = Vb_AvvioPensione.DsPensione.MontanteContriButivoFigurativo95.NewRow

            ' Year pay is the sum of Totale plus the sum of Contingenza over the filtered monthly
            ' rows.
            Dim _ImpRetributivoAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Totale)", _SelectAnno))
            Dim _ImpContingenzaAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Contingenza)", _SelectAnno))

            _ImpRetributivoAnnoCorrente = _ImpRetributivoAnnoCorrente + _ImpContingenzaAnnoCorrente

            _RowPensione("Anno") = _AnnoRif
            _RowPensione("ImpRetrAnnoCorrente") = _ImpRetributivoAnnoCorrente

            ' Days from the first of _MeseRif to 1 Jan of the next year (day 32 of December rolls
            ' over), cut to whole 30-day months. From 1 Jul 1994 that is 184 days, kept as 180; a
            ' full year of 365 or 366 days gives 360.
            Dim _GiorniAnno As Integer = CInt(DateDiff("d", DateSerial(_AnnoRif, _MeseRif, 1), DateSerial(_AnnoRif, 12, 32)))

            If _GiorniAnno < 0 Then
                _GiorniAnno = 0
            Else
                _GiorniAnno = (_GiorniAnno \ 30) * 30
                _MeseInizioF = 1
                _AnnoInzioF = _AnnoRif + 1
            End If

            _RowPensione("NumeroGiorni") = _GiorniAnno

            Dim _ValorePilAnno As Single

            Dim _ValoreAliquotaContribuzione As Single

            Dim _ImpContributoAnnoCorrente As Decimal

            _ValorePilAnno = PILIndice(_AnnoRif)
            _ValoreAliquotaContribuzione = AliquotaContribuzione(_AnnoRif, "LavDip_Statali", -1)

            _RowPensione("PIL") = _ValorePilAnno
            _RowPensione("AliquotaContribuzione") = _ValoreAliquotaContribuzione
            _RowPensione("MontanteAnniPrecedenti") = _MontanteCompRivalutato

            ' The previous montante is multiplied by the year's PIL index, or carried unchanged
            ' when the index is 0, before the year's contribution is added.
            If _ValorePilAnno <> 0 Then
                _MontanteRivalutato95 = _MontanteContributivo95 * _ValorePilAnno
            Else
                _MontanteRivalutato95 = _MontanteContributivo95
            End If

            _RowPensione("MontanteContrRivalutato") = _MontanteRivalutato95

            ' Year contribution = days × year pay × rate / 100. For example, 360 × 30000 × 30 /
            ' 100 = 3240000.
            _ImpContributoAnnoCorrente = _GiorniAnno * _ImpRetributivoAnnoCorrente * _ValoreAliquotaContribuzione / 100

            _RowPensione("MontanteContrAnnoCorrente") = _ImpContributoAnnoCorrente

            _MontanteCompRivalutato = _ImpContributoAnnoCorrente + _MontanteRivalutato95

            _RowPensione("MontanteCompRivalutato") = _MontanteCompRivalutato

            _MontanteContributivo95 = _MontanteCompRivalutato

            ' Days accumulate across the years and become the divisor for the average per day.
            _GiorniFigurativiMontante = _GiorniFigurativiMontante + _GiorniAnno

            Vb_AvvioPensione.DsPensione.MontanteContriButivoFigurativo95.Rows.Add(_RowPensione)

            _AnnoRif = _AnnoRif + 1
            _MeseRif = 1

            If _AnnoRif > 1995 Then
                Exit While
            End If

        End While

        ' The running montante becomes an amount per figurative day.
        _MontanteCompRivalutato = _MontanteCompRivalutato / _GiorniFigurativiMontante

        _AnnoDataOpzione = Year(DataOpzione)

        ' The average rate covers the ten years ending with the option year; for example, 2015
        ' averages 2006 to 2015, and the sum is divided by 10.
        _AnnoInzioF = _AnnoDataOpzione - 9

        ' Recupera anche il valore delle contribuzioni

        _SommaAliquoteContributive = 0

        For _Contatore = _AnnoInzioF To _AnnoDataOpzione

            Dim _Valore As Single
            _Valore = AliquotaContribuzione(_Contatore, "LavDip_Statali", -1)

            _SommaAliquoteContributive = _SommaAliquoteContributive + _Valore

        Next _Contatore

        _AliquotaMedia95 = _SommaAliquoteContributive / 10

        ' Sommo le aliquote degli anni di servizio fino al 1992

        _AnnoInzioF = 1993 - _AnniPensione92
        ' The second average covers the years of service before 1993. With 15 years, 1978 to 1992
        ' are summed and divided by 15.
        _AnnoFine92 = 1992

        _SommaAliquoteContributive = 0

        For _Contatore = _AnnoInzioF To _AnnoFine92

            Dim _Valore As Single = AliquotaContribuzione(_Contatore, "LavDip_Statali", -1)

            _SommaAliquoteContributive = _SommaAliquoteContributive + _Valore

        Next _Contatore

        _AliquotaMedia92 = _SommaAliquoteContributive / (1 + _AnnoFine92 - _AnnoInzioF)

        ' Months count as 30 days each: 18 months gives 540 days, and 185 months up to 1992 gives
        ' 5550.
        _GiorniServizio95 = _MesiMisto * 30
        _GiorniServizioFine92 = MesiPensione92 * 30

        ' The per-day value is kept for display before being rescaled: montante = per-day × (days
        ' before 1996 + days to 1992 × AliquotaMedia92 / AliquotaMedia95) / 360. For example, 100,
        ' 540, 5550, 24 and 32 give 100 × (540 + 4162.5) / 360 = 1306.25.
        _ContributiMediaFigurativa = _MontanteCompRivalutato

        ' Media delle aliquote per il calcolo della contribuzione media    

        _MontanteCompRivalutato = _MontanteCompRivalutato * (_GiorniServizio95 + _AliquotaMedia92 / _AliquotaMedia95 * _GiorniServizioFine92) / 360

        Vb_AvvioPensione.CAV_CalcoloPensione.MontanteContributiviFigurativo95 = _MontanteCompRivalutato
        Vb_AvvioPensione.CAV_CalcoloPensione.Giornifigurativi9395 = _GiorniServizio95
        Vb_AvvioPensione.CAV_CalcoloPensione.ContribuzioneMediaFigurativa95 = CSng(_ContributiMediaFigurativa)
        Vb_AvvioPensione.CAV_CalcoloPensione.GiorniServizioFine92 = _GiorniServizioFine92
        Vb_AvvioPensione.CAV_CalcoloPensione.AliquotaMedia92 = _AliquotaMedia92
        Vb_AvvioPensione.CAV_CalcoloPensione.GiorniTotaliFigurativi = _GiorniFigurativiMontante
        Vb_AvvioPensione.CAV_CalcoloPensione.AliquotaMediaFinale = _AliquotaMedia95

        ImpMontanteContributivoFigurativo95_Riepilogo = _MontanteCompRivalutato
        Exit Function

' Any error calls ShowError, and Resume Next continues at the statement after the failing one, so
' the function can still return a value built from partial data.
Errore:
        ShowError("")
        Resume Next

    End Function

    ''' <summary>
    ''' Returns the percentage cut for a seniority pension and writes the NomeTipoPensione label for
    ''' the path taken. Types InT, Vec, InM, Pr1 and Pr2 return 0 at once, an age under 30 uses the
    ''' 35-year table, and 40 or more full years return 0. The other cases compare age and years
    ''' with per-year limits. The Single percentage is stored in the Integer result.
    ''' </summary>
    Private Function Perc_Rid(ByVal MesiPensione As Integer, ByVal Etautente As Integer, ByVal DataPensionamento As Date, ByVal FlagTipoCalcolo As Integer) As Integer

        ' Calcolo delle riduzioni da effettuare alla pensione di anzianità

        ' FlagTipoCalcolo = 0 Calcolo anzianità per la domanda 
        ' FlagTipoCalcolo = 1 Calcolo anzianità per il calcolo del numero di mesi

        Dim _PercRidotta As Single

        Dim _AnnoPensione As Integer
        Dim _AnnoPens As Integer

        _AnnoPensione = DataPensionamento.Year
        _AnnoPens = _AnnoPensione

        Dim _AnniPensionePrima92 As Integer

        ' Years of service at the end of 1992; only the _AnniIniz rule in the pre-1998 path uses
        ' them.
        _AnniPensionePrima92 = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.AnniPensione_Fine92
        Dim _Anni As Integer

        ' Years and leftover months; for example, 427 months gives 35 and 7.
        _Anni = MesiPensione \ 12
        Dim _Mesi As Integer
        _Mesi = MesiPensione Mod 12

        Dim _CodiceTipoPensione As String
        _CodiceTipoPensione = Vb_AvvioPensione.DatiAnagrafe.CodiceTipoPensione

        If _CodiceTipoPensione = "InT" Then
            NomeTipoPensione = " Pensione di invalidità totale "
            Perc_Rid = 0
            Exit Function

        ElseIf _CodiceTipoPensione = "Vec" Then

            NomeTipoPensione = " Pensione di vecchiaia "
            Perc_Rid = 0
            Exit Function

        ElseIf _CodiceTipoPensione = "InM" Then

            NomeTipoPensione = " Pensione di inidoneità alla mansione"
            Perc_Rid = 0
            Exit Function

        ElseIf _CodiceTipoPensione = "Pr1" Then

            NomeTipoPensione = " Pensione privilegiata di I categoria"
            Perc_Rid = 0
            Exit Function

        ElseIf _CodiceTipoPensione = "Pr2" Then
            NomeTipoPensione = " Pensione privilegiata di II categoria"
            Perc_Rid = 0
            Exit Function

        ElseIf Etautente < 30 Then
            ' An age under 30 is treated as unreliable, so the cut comes from the years alone
            ' through VecchiaPossibilita.
            NomeTipoPensione = "Età incerta - Calcolo fatto per anzianità con riduzioni a 35 "
            VecchiaPossibilita(_Anni, _PercRidotta)
            Perc_Rid = _PercRidotta

            Exit Function
        ElseIf _Anni >= 40 Then
            NomeTipoPensione = "Calcolo fatto per anzianità"
            Perc_Rid = 0
            Exit Function

        End If

        Dim _AnniLimiteAnzianita As Integer
        Dim _AnniLimiteEta As Integer
        Dim _AnniIniz As Integer

        ' FlagTipoCalcolo 0, which is what Calcolo_Pensione_Normale passes, sends pensions from
        ' 2008 to the age/quota rules. Before 2010: age 58 with 35 years. From 2010 to 1 Jan 2011:
        ' age 59 with age plus years at least 95. Then through 2012: 60 and 96. From 2013: 61 and
        ' 97. Missing them applies the 35-year table, for example 1% for 34 years.
        If FlagTipoCalcolo = 0 And DataPensionamento >= DateSerial(2008, 1, 1) Then

            '*******************************************************************************************
            ' Pensionamento dal 2008: verifica dei limiti di età e quota senza riduzioni
            '*******************************************************************************************

            Dim _StoriaEta As Date

            _StoriaEta = DataPensionamento

            If _StoriaEta < DateSerial(2010, 1, 1) Then

                If Etautente >= 58 And _Anni >= 35 Then
                    NomeTipoPensione = "Calcolo fatto per anzianità senza riduzioni"
                    Perc_Rid = 0
                    Exit Function
                End If

            ElseIf _StoriaEta >= DateSerial(2010, 1, 1) And
                    _StoriaEta <= DateSerial(2011, 1, 1) Then
                ' A date of exactly 1 Jan 2011 meets this range first, so it gets the 59/95 rule.
                If Etautente >= 59 And Etautente + _Anni >= 95 Then
                    NomeTipoPensione = "Calcolo fatto per anzianità senza riduzioni"
                    Perc_Rid = 0
                    Exit Function
                End If

            ElseIf _StoriaEta >= DateSerial(2011, 1, 1) And
                   _StoriaEta <= DateSerial(2013, 1, 1).AddDays(-1) Then

                If Etautente >= 60 And Etautente + _Anni >= 96 Then
                    NomeTipoPensione = "Calcolo fatto per anzianità senza riduzioni"
                    Perc_Rid = 0
                    Exit Function
                End If

            ElseIf _StoriaEta >= DateSerial(2013, 1, 1) Then

                If Etautente >= 61 And Etautente + _Anni >= 97 Then
                    NomeTipoPensione = "Calcolo fatto per anzianità senza riduzioni"
                    Perc_Rid = 0
                    Exit Function
                End If

            End If
            ' No threshold met: the cut comes from the 35-year table using the unrounded years.
            NomeTipoPensione = "Non si può andare - Calcolo fatto per anzianità"

            Dim __PercVecchiaPossibilita As Single = 0
            VecchiaPossibilita(_Anni, __PercVecchiaPossibilita)

            Perc_Rid = __PercVecchiaPossibilita

        Else
            If DataPensionamento < DateSerial(2008, 1, 1) Then
            End If

            ' Cerco se ha potuto anticipare (riduzioni)

            If _AnnoPensione >= 1998 And _CodiceTipoPensione <> "Con" Then

                If _Mesi > 7 Then
                    ' From 1998, and for any code other than Con, more than 7 leftover months
                    ' count as a full year; for example, 34 years 8 months becomes 35. From
                    ' Calcolo_Pensione_Normale this path is reached only for dates before 2008.
                    _Anni = _Anni + 1
                End If

                ' Per-year limits. There is no cut with an age of at least _AnniLimiteEta and 35
                ' years, or with at least _AnniLimiteAnzianita years at any age. For example, in
                ' 2005 that means age 56 with 35 years, or 38 years.
                Select Case _AnnoPensione

                    Case 1998
                        _AnniLimiteEta = 53
                        _AnniLimiteAnzianita = 36
                    Case 1999
                        _AnniLimiteEta = 53
                        _AnniLimiteAnzianita = 37

                    Case 2000
                        _AnniLimiteEta = 54
                        _AnniLimiteAnzianita = 37

                    Case 2001
                        _AnniLimiteEta = 55
                        _AnniLimiteAnzianita = 37
                    Case 2002
                        _AnniLimiteEta = 55
                        _AnniLimiteAnzianita = 37
                    Case 2003
                        _AnniLimiteEta = 56
                        _AnniLimiteAnzianita = 37
                    Case 2004
                        _AnniLimiteEta = 56
                        _AnniLimiteAnzianita = 38
                    Case 2005
                        _AnniLimiteEta = 56
                        _AnniLimiteAnzianita = 38
                    Case 2006
                        _AnniLimiteEta = 57
                        _AnniLimiteAnzianita = 39
                    Case 2007
                        _AnniLimiteEta = 57
                        _AnniLimiteAnzianita = 39
                    Case 2008
                        _AnniLimiteEta = 57
                        _AnniLimiteAnzianita = 40
                    Case 2009
                        _AnniLimiteEta = 60
                        _AnniLimiteAnzianita = 40
                    Case 2010, 2011, 2012, 2013
                        _AnniLimiteEta = 61
                        _AnniLimiteAnzianita = 40
                    Case Else
                        _AnniLimiteEta = 62
                        _AnniLimiteAnzianita = 40

                End Select

                If Etautente >= _AnniLimiteEta And _Anni >= 35 Then
                    NomeTipoPensione = "Calcolo fatto per anzianità senza riduzioni"
                    Perc_Rid = 0
                ElseIf _Anni >= _AnniLimiteAnzianita Then
                    NomeTipoPensione = "Calcolo fatto per anzianità senza riduzioni"
                    Perc_Rid = 0
                Else
                    NomeTipoPensione = "Non si può andare - Calcolo fatto per anzianità con riduzioni"
                    Dim __PercVecchiaPossibilita As Single = 0
                    VecchiaPossibilita(_Anni, __PercVecchiaPossibilita)
                    Perc_Rid = __PercVecchiaPossibilita
                End If

            Else


                If _Mesi > 5 Then
                    ' Before 1998, or for code Con, more than 5 leftover months round the years
                    ' up.
                    _Anni = _Anni + 1
                End If

                ' The age limit grows by one year every two years from 52: 1996 and 1997 give 52,
                ' 1998 gives 53 and 2000 gives 54. Reaching it with 35 years means no cut.
                _AnniLimiteEta = Int((_AnnoPens - 1996) / 2 + 0.1) + 52

                If Etautente >= _AnniLimiteEta And _Anni >= 35 Then

                    NomeTipoPensione = "Calcolo fatto per anzianità, età > 52 + anzianita >35 e < 40 1p"
                    Perc_Rid = 0

                Else

                    ' Otherwise enough years alone avoid the cut: 36 for 1996 to 1998, 37 for 1999
                    ' to 2003, 38 for 2004 and 2005, 39 for 2006 and 2007, and 40 from 2008.
                    Select Case _AnnoPens
                        Case 1996 To 1998
                            _AnniLimiteEta = 36
                        Case 1999 To 2003
                            _AnniLimiteEta = 37
                        Case 2004, 2005
                            _AnniLimiteEta = 38
                        Case 2006, 2007
                            _AnniLimiteEta = 39
                        Case Is >= 2008
                            _AnniLimiteEta = 40
                    End Select

                    If _Anni >= _AnniLimiteEta Then

                        NomeTipoPensione = "In pensione per anzianità, prescindendo da età 2p"
                        Perc_Rid = 0

                    Else

                        ' Still short: a second age table and the minimum service _AnniIniz decide
                        ' whether the 35-year table applies. Otherwise the 37-year table is tried.
                        Select Case _AnnoPens
                            Case 1996
                                _AnniLimiteEta = 52
                            Case 1997
                                _AnniLimiteEta = 52
                            Case 1998
                                _AnniLimiteEta = 53
                            Case 1999
                                _AnniLimiteEta = 53
                            Case 2000
                                _AnniLimiteEta = 54
                            Case 2001
                                _AnniLimiteEta = 54
                            Case 2002
                                _AnniLimiteEta = 55
                            Case 2003
                                _AnniLimiteEta = 55
                            Case 2004
                                _AnniLimiteEta = 56
                            Case 2005
                                _AnniLimiteEta = 56
                            Case 2006
                                _AnniLimiteEta = 57
                            Case 2007
                                _AnniLimiteEta = 57
                            Case 2008
                                _AnniLimiteEta = 58
                            Case 2009
                                _AnniLimiteEta = 60
                            Case 2010 To 2013
                                _AnniLimiteEta = 61
                            Case Is > 2013
                                _AnniLimiteEta = 62
                        End Select

                        ' _AnniIniz adds 2.25 years for each year short of 20 at the end of 1992,
                        ' with a floor of 20. For example, 10 years gives 10 + CInt(22.48) = 32,
                        ' and 20 or more years gives 20.
                        _AnniIniz = _AnniPensionePrima92 + CInt((20 - _AnniPensionePrima92) * 2.25 - 0.02)
                        If _AnniIniz < 20 Then _AnniIniz = 20

                        ' With an age at or above the table value and at least _AnniIniz years,
                        ' the 35-year table applies; for example, 33 years gives 3%.
                        If _AnniLimiteEta <= Etautente And _Anni >= _AnniIniz Then

                            Dim __PercVecchiaPossibilita As Single = 0
                            VecchiaPossibilita(_Anni, __PercVecchiaPossibilita)
                            NomeTipoPensione = "Calcolo fatto per anzianità, riduzione per anzianità < 35 3p"
                            Perc_Rid = __PercVecchiaPossibilita

                        Else

                            Dim _PercRid37 As Single = 0

                            ' Last resort: the 37-year table in Possibilita37 when its year and
                            ' service window fits, otherwise the 35-year table.
                            If Possibilita37(_AnnoPens, _Anni, _PercRid37) Then
                                Perc_Rid = _PercRid37
                            Else

                                NomeTipoPensione = "Non si può andare - Calcolo fatto per anzianità con riduzioni"
                                ' The function's own return variable is passed ByRef, so
                                ' VecchiaPossibilita writes the percentage straight into the
                                ' result.
                                VecchiaPossibilita(_Anni, Perc_Rid)

                            End If

                        End If

                    End If

                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Decides whether the chosen type can be granted at DataPensione and writes the label, the
    ''' possibility flag and the quota 103 flag through ByRef arguments. It returns False only for
    ''' an unknown code at an age over 30. Every other path returns True even when the possibility
    ''' flag is False, so the calculation continues and only the labels report the outcome.
    ''' </summary>
    Private Function ControllaPossibileAndarePensione(ByVal DataPensione As Date, ByVal _CodiceTipoPensione As String,
                    ByRef _NometipoPensione As String, ByRef _PossibilitaPensione As Boolean,
                    ByRef _PensioneConQuota103 As Boolean) As Boolean


        Dim _EtaAnni As Integer

        ' DateDiff with "yyyy" counts calendar-year boundaries, not birthdays: someone born in
        ' December 1960 and retiring in January 2021 counts as 61.
        _EtaAnni = DateDiff("yyyy", Vb_AvvioPensione.DatiAnagrafe.DataNascita, DataPensione)

        ' Defaults: possible and not quota 103. Only the branches below change them.
        _PossibilitaPensione = True
        _PensioneConQuota103 = False

        ' An age up to 30 is taken as unreliable: the run is labelled as anticipated, stays
        ' possible, and no type check runs.
        If _EtaAnni <= 30 Then

            _NometipoPensione = "Età incerta - Calcolo fatto per anzianità - Anticipata "

        Else

            Select Case UCase(_CodiceTipoPensione)

                Case "ANZ", "ANT"

                    ' For ANZ and ANT the C_Possibilita dates are tried in this order: old-age or
                    ' ex officio, anticipated, then the all-contributive option (women only), then
                    ' quota 100, 102 and 103 when each date is set and reached.
                    If DataPensione >= Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneVecchiaia _
                                                            Or DataPensione >= Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneDufficio Then

                        _NometipoPensione = " Pensione di vecchiaia  "

                    ElseIf DataPensione >= Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneAnticipata Then

                        _NometipoPensione = "Calcolo fatto per anzianità nessuna riduzione "

                    Else

                        If Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo Then
                            If Not UCase(Vb_AvvioPensione.DatiAnagrafe.Sesso) = "F" Then
                                ' La pensione tutto contributiva è prevista solo per le donne
                                _PossibilitaPensione = False
                                _NometipoPensione = "La pensione tutto contributivo è prevista solo per le donne "
                            Else    ' è donna

                                ' Women who have not passed DataOpzioneDonna are marked not
                                ' possible, but the calculation still runs.
                                If DataPensione <= Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataOpzioneDonna Then
                                    _PossibilitaPensione = False
                                    _NometipoPensione = "Opzione donna non maturata - Calcolo comunque effettuato "
                                End If

                            End If

                        ElseIf Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota100 > DataErrata _
                                                           And DataPensione >= Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota100 Then

                            _NometipoPensione = "Calcolo fatto per anzianità con quota 100 "
                        ElseIf Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota102 > DataErrata _
                                                          And DataPensione >= Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota102 Then

                            _NometipoPensione = "Calcolo fatto per anzianità con quota 102 "

                        ElseIf Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota103 > DataErrata _
                                                          And DataPensione >= Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota103 Then

                            _NometipoPensione = "Calcolo fatto per anzianità con quota 103 "
                            _PensioneConQuota103 = True


                        ElseIf Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota103_Contributivo > DataErrata Then

                            ' The quota 103 all-contributive route counts from 1 Jan of its year,
                            ' and only when the employee chose the quota 103 option.
                            If DataPensione >= DateSerial(Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Possibilita.DataPensioneQuota103_Contributivo.Year, 1, 1) Then

                                If Vb_AvvioPensione.DatiAnagrafe.OpzioneQuota103 Then

                                    _NometipoPensione = "Calcolo fatto per anzianità con quota 103 - Tutto Contributivo "
                                    _PensioneConQuota103 = True
                                End If

                            End If
                        Else
                            ' No route reached: the run is marked not possible, but the function
                            ' still returns True.
                            _PossibilitaPensione = False
                            _NometipoPensione = "Non si può andare - Calcolo fatto per anzianità"
                        End If

                    End If

                ' The other known types only receive their label here. Their minimum service is
                ' checked in Calcolo_Pensione_Normale, and Perc_Rid gives them 0.
                Case "INT"             ' INVALIDITA' TOTALE
                    _NometipoPensione = " Pensione di invalidità totale "
                Case "VEC"
                    _NometipoPensione = " Pensione di vecchiaia - Scelta"
                Case "INM"
                    _NometipoPensione = " Pensione di inidoneità alla mansione totale "
                Case "PR1"
                    _NometipoPensione = " Pensione privilegiata di I categoria"
                Case "PR2"
                    _NometipoPensione = " Pensione privilegiata di II categoria"
                Case Else

                    _PossibilitaPensione = False
                    _NometipoPensione = "Non si può andare - Nessun calcolo "

                    ControllaPossibileAndarePensione = False
                    Exit Function

            End Select

        End If


        ControllaPossibileAndarePensione = True

    End Function

    ''' <summary>
    ''' Annual quota A pension from the cessation month's pay. It returns -1000 for a negative
    ''' percentage or when no row exists for that month, and 0 for a zero percentage. The final
    ''' salary is 12 × Totale raised by 18%, plus 12 × Contingenza, rounded to cents. For example,
    ''' 2000 and 100 give 28320 + 1200 = 29520, and 30% of that is 8856.
    ''' </summary>
    Private Function ImpPensQuotaA_0(ByVal _DataCessazione As Date, ByVal _PercQuotaA As Single,
                                     ByRef _Stipendio_QuotaA As Decimal,
                                     ByRef _ContingenzaFinale As Decimal) As Decimal

        If _PercQuotaA < 0 Then

            ImpPensQuotaA_0 = -1000
            Exit Function

        ElseIf _PercQuotaA = 0 Then

            ImpPensQuotaA_0 = 0
            Exit Function

        End If

        ' -----------------------------------------------------------------
        ' Imposto la query di filtro
        ' -----------------------------------------------------------------
        Dim _Condizione As String

        ' The filter picks the cessation year and month; only the first matching row is used.
        _Condizione = "Anno = " & _DataCessazione.Year & " and mese =" & _DataCessazione.Month & ""

        Dim _RecordRiepilogo() As DataRow = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Select(_Condizione)

        If _RecordRiepilogo.Length = 0 Then

            ImpPensQuotaA_0 = -1000
            Exit Function

        End If

        Dim _StipendioQuotaA As Decimal = _RecordRiepilogo(0).Item("Totale") * 12
        _ContingenzaFinale = _RecordRiepilogo(0).Item("Contingenza") * 12

        _Stipendio_QuotaA = Math.Round(_StipendioQuotaA * 1.18 + _ContingenzaFinale, 2)


        Vb_AvvioPensione.CAV_CalcoloPensione.StipendioBase = _RecordRiepilogo(0).Item("Stipendio") * 12
        Vb_AvvioPensione.CAV_CalcoloPensione.ContigenzaBase = _ContingenzaFinale
        Vb_AvvioPensione.CAV_CalcoloPensione.AumentoBase = _RecordRiepilogo(0).Item("Aumento") * 12

        Vb_AvvioPensione.CAV_CalcoloPensione.VacanzaBase = _RecordRiepilogo(0).Item("Vacanza") * 12
        Vb_AvvioPensione.CAV_CalcoloPensione.AdPersoneBase = _RecordRiepilogo(0).Item("AdPersonam") * 12
        Vb_AvvioPensione.CAV_CalcoloPensione.Stipendio_18 = _StipendioQuotaA * 0.18

        If _RecordRiepilogo(0).Item("AdPersonam") > ValoreErrato Then Vb_AvvioPensione.CAV_CalcoloPensione.AdPersoneBase = _RecordRiepilogo(0).Item("AdPersonam") * 12


        ' The salary is converted to Single before multiplying, so the product carries Single
        ' precision before being rounded to 2 decimals.
        ImpPensQuotaA_0 = Math.Round(CSng(_Stipendio_QuotaA) * _PercQuotaA / 100, 2)

    End Function

    ''' <summary>
    ''' Annual quota B pension: the average salary from ImpStipendioMedio_0 times the quota B
    ''' percentage, rounded to cents; for example, an average of 30000 at 15% gives 4500. A negative
    ''' percentage returns the sentinel and zero returns 0, both without computing the average.
    ''' </summary>
    Private Function ImpPensQuotaB_0(ByVal _DataInizialeMedio As Date, ByVal _DataCessazione As Date, ByVal _DataFineRetributivo As Date,
                                     ByVal _TipoCalcoloPensione As String, ByVal _PercQuotaB As Single,
                                     ByVal _DiffPercPensFinRet_92 As Single, ByVal _DiffPercDataPens As Single, ByVal _DiffPercPensTotRetFin_2011 As Single,
                                     ByRef _ImportoPensQuotaBFine2011 As Decimal, ByRef _ImportoPensQuotaBDatapens As Decimal, ByRef _ImportoPensQuotaB1 As Decimal,
                                     ByVal _MesiDal92 As Integer, ByRef _ImportoMedio As Decimal) As Decimal

        If _PercQuotaB < 0 Then

            ImpPensQuotaB_0 = ValoreErrato
            Exit Function

        ElseIf _PercQuotaB = 0 Then

            ImpPensQuotaB_0 = 0
            Exit Function

        End If

        Dim _ContingenzaFinale As Decimal = 0
        Dim _Stato As Integer = 0

        ' _ImportoMedio is the caller's StipMedioQuotaB passed ByRef, so the average is stored
        ' there as soon as it is computed.
        _ImportoMedio = ImpStipendioMedio_0(_DataCessazione, _TipoCalcoloPensione, _MesiDal92, _DataInizialeMedio, _ContingenzaFinale, _Stato)

        If _DataCessazione < New Date(2001, 12, 31) Then _ImportoMedio = _ImportoMedio / 1936.27

        If _DataFineRetributivo > New Date(1995, 12, 31) Then

            ' When the retributive period ends after 1995, one amount is computed for each
            ' percentage difference passed in, each rounded to cents. The one on the 2011
            ' difference comes back as quota B1.
            _ImportoPensQuotaBFine2011 = Math.Round(_ImportoMedio * 1.0 * _DiffPercPensFinRet_92 / 100, 2)

            _ImportoPensQuotaBDatapens = Math.Round(_ImportoMedio * 1.0 * _DiffPercDataPens / 100, 2)

            _ImportoPensQuotaB1 = Math.Round(_ImportoMedio * 1.0 * _DiffPercPensTotRetFin_2011 / 100, 2)

        End If


        ImpPensQuotaB_0 = Math.Round(_ImportoMedio * 1.0 * _PercQuotaB / 100, 2)

    End Function

    ''' <summary>
    ''' Revalued average salary for quota B. It picks a start date from the method code and fills
    ''' the ISTAT coefficients for the span. For each year it sums Totale, Maggiore and Contingenza,
    ''' revalues the sum by the year's coefficient and the ratio to the final index, and weights it
    ''' by the number of monthly rows. The grand total is divided by all the rows counted. It writes
    ''' one row per year to ImportiStipendiMedi and a summary row to StipendioMedio.
    ''' </summary>
    Private Function ImpStipendioMedio_0(ByRef _DataCessazione As Date, ByVal _TipoCalcoloPensione As String,
                                         ByRef _MesiDal92 As Integer, ByRef _DataIniziale As Date, ByRef _ContingenzaFinale As Decimal, Optional ByVal Stato As Integer = 0) As Decimal
        ' Serve per calcolare lo stipendio medio necessario alle QUOTE B
        ' Usa gli stipendi calcolati per le carriere

        On Error GoTo Errore

        MsgBar("Calcolo stipendio medio", 1)

        If Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows.Count = 0 Then
            MsgBar("Impossibile calcolare stipendio medio: mancano stipendi mensili ", 0)
            Return -1
        End If

        ' ************************************************************************
        ' VERIFICO SULLA BASE DI _MesiDal92 LA DATA INIZIALE 
        ' ************************************************************************

        Dim _TipoCalcoloMedia As String = "N"
        Dim _DataInizialeAutentico As Date

        If _TipoCalcoloPensione = "R" Then

            ' R averages at most 120 months, starting the day after the point that many months
            ' before cessation; for example, cessation on 30 Jun 2020 gives 1 Jul 2010. _MesiDal92
            ' is ByRef, so the capped value is written back to the argument.
            If _MesiDal92 > 120 Then _MesiDal92 = 120

            _DataInizialeAutentico = _DataCessazione.AddMonths(-_MesiDal92)
            _DataInizialeAutentico = _DataInizialeAutentico.AddDays(1)    ' Il giorno dopo

        ElseIf _TipoCalcoloPensione = "I" Then

            _TipoCalcoloMedia = "F"

            If _MesiDal92 > 5 * 12 Then _MesiDal92 = 5 * 12

            _DataInizialeAutentico = _DataCessazione.AddMonths(-_MesiDal92)
            _DataInizialeAutentico = _DataInizialeAutentico.AddDays(1)    ' Il giorno dopo

        ElseIf _TipoCalcoloPensione = "M" Then

            _DataInizialeAutentico = DateSerial(1993, 1, 1)

        Else

            MsgBar("Importo Medio non calcolato", 0)

            ImpStipendioMedio_0 = 0
            Exit Function

        End If

        _DataIniziale = _DataInizialeAutentico

        ' Calcola_Coef_QuotaB is called to fill DsIstat's Tab_Coef_QuotaB for the span's years.
        ' The table is read right after, and its first row gives the final ISTAT index.
        Calcola_Coef_QuotaB(_DataIniziale.Year, _DataCessazione.Year, False, False)


        Dim _TabCoeff As DataTable = DsIstat.Tables("Tab_Coef_QuotaB")

        Dim _AnnoPrimoStipendio As Integer
        Dim _MesePrimoStipendio As Integer
        Dim _DataVerifica As Date

        _AnnoPrimoStipendio = CInt(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows(0)("Anno"))
        _MesePrimoStipendio = CInt(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows(0)("Mese"))

        _DataVerifica = DateSerial(_AnnoPrimoStipendio, _MesePrimoStipendio, 1)

        ' If salaries start later than the computed date, the loop starts at the first salary
        ' year. The month filter for the first year still uses the computed start.
        If _DataVerifica > _DataIniziale Then _DataIniziale = _DataVerifica

        ' The final index is the same for every year. Each year's ratio divides it by that year's
        ' own index.
        Dim _ValoreIstatFinale As Single = _TabCoeff.Rows(0)("IstatFinale")

        Dim _NumeroMesiSomma As Integer = 0
        Dim _ImpRetributivoPerContributoTotale As Decimal = 0

        Dim _DataFine As Date = _DataCessazione

        Dim _Anno As Integer = _DataIniziale.Year

        Dim _ImpRetributivoCompleto As Decimal

        Dim _StipendioPiatto As Decimal
        Dim _StipendioPiattoTotale As Decimal

        '***********************************************
        ' calcolo riga per riga e per anno
        '***********************************************

        While _Anno <= _DataFine.Year

            Dim _DataInizioAnno As Date
            Dim _DataFineAnno As Date

            _DataInizioAnno = DateSerial(_Anno, 1, 1)
            _DataFineAnno = DateSerial(_Anno, 12, 31)

            Dim _FiltroMensilita As String
            Dim _EsclusioneMedio As Integer

            _FiltroMensilita = "Anno = " & CStr(_Anno)
            ' The NumeroMesi column records the row count minus one, except in the cessation year,
            ' which records the full count. The returned average uses the full row counts instead.
            _EsclusioneMedio = -1


            If _Anno = _DataInizialeAutentico.Year Then

                _DataInizioAnno = _DataInizialeAutentico
                _FiltroMensilita = "Anno = " & CStr(_Anno) & " and mese >= " & CStr(_DataInizioAnno.Month)

            ElseIf _Anno = _DataFine.Year Then

                _DataFineAnno = _DataFine
                _FiltroMensilita = "Anno = " & CStr(_Anno) & "  and Mese <= " & CStr(_DataFineAnno.Month) & ""
                _EsclusioneMedio = 0

            ElseIf _Anno > _DataFine.Year Then

                Exit While

            End If

            ' Cerco lo stipendio riferito ai mesi prestati
            Dim _RowRiepilogoAnnoCorrente() As DataRow = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Select(_FiltroMensilita)
            Dim _NumeroRowRiepilogoAnnoCorrente As Decimal = _RowRiepilogoAnnoCorrente.Length + _EsclusioneMedio

            Dim _RowPensione As DataRow = Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.NewRow

            Dim _ImpRetributivoAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(StipendioBase)", _FiltroMensilita))
            Dim _ImpRetributivoAnnoCorrenteComplessivo As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Stipendio)", _FiltroMensilita))

            Dim _ImpTotaleComplessivoAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Totale)", _FiltroMensilita))

            Dim _ImpContingenzaAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Contingenza)", _FiltroMensilita))
            Dim _ImpCompensoAggiuntivo As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(CompensoAggiuntivo)", _FiltroMensilita))
            Dim _ImpMaggiore As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Maggiore)", _FiltroMensilita))

            ' Year pay used for the average: the Totale, Maggiore and Contingenza sums added
            ' together.
            _ImpRetributivoCompleto = _ImpTotaleComplessivoAnnoCorrente + _ImpMaggiore + _ImpContingenzaAnnoCorrente


            ' The rows keep the filtered sums for reporting. TipoCalcoloMedia holds the method
            ' code so that the totals below can filter on it.
            _RowPensione("CodiceDipende") = Vb_AvvioPensione.CodiceDipende
            _RowPensione("TipoCalcolo") = _TipoCalcoloMedia
            _RowPensione("Anno") = _Anno
            _RowPensione("TipoCalcoloMedia") = _TipoCalcoloPensione
            _RowPensione("NumeroMesi") = _NumeroRowRiepilogoAnnoCorrente
            _RowPensione("StipendioAnno") = _ImpTotaleComplessivoAnnoCorrente
            _RowPensione("Imp18") = _ImpMaggiore
            _RowPensione("StipendioCon18") = _ImpTotaleComplessivoAnnoCorrente + _ImpMaggiore
            _RowPensione("IIS") = _ImpContingenzaAnnoCorrente

            _RowPensione("TotaleAnnoCon18") = _ImpRetributivoCompleto

            ' Indici Istat dell'anno
            Dim _TabRowIstatAnno As DataRow = _TabCoeff.Rows.Find(_Anno)

            If IsNothing(_TabRowIstatAnno) Then

                MsgBox("Indici Istat - Anno non trovato Calcolo Pensione non effettuato", vbCritical, "Attenzione")
                ImpStipendioMedio_0 = 0
                Exit Function

            End If

            Dim _ValoreIstatAnno As Single = _TabRowIstatAnno("IstatAnno")
            Dim _CoeffInizialeAnno As Single = _TabRowIstatAnno("CoeffAnno")

            Dim _Rivalutazione As Single
            _Rivalutazione = _TabRowIstatAnno("RapportoIstat")

            Dim _rapportoISTAT As Single
            ' Revaluation ratio rounded to 4 decimals; for example, a final index of 110 over a
            ' year index of 100 gives 1.1.
            _rapportoISTAT = Math.Round(_ValoreIstatFinale / _ValoreIstatAnno, 4)

            _RowPensione("IndiceIstatAnno") = _ValoreIstatAnno
            _RowPensione("IndiceIstatIniziale") = _ValoreIstatFinale

            _RowPensione("CoefRivalutazione") = _rapportoISTAT

            _RowPensione("PuntoPerAnni") = _CoeffInizialeAnno
            ' Revalued pay = year pay × CoeffAnno × ratio, then multiplied by the row count. For
            ' example, a 12-month year of 36000 with coefficient 1 and ratio 1.1 gives 39600, then
            ' 475200; if that is the only year, the average is 475200 / 12 = 39600.
            _StipendioPiatto = _ImpRetributivoCompleto * _CoeffInizialeAnno * _rapportoISTAT

            _RowPensione("StipendioRivalutato") = _StipendioPiatto

            _StipendioPiattoTotale = _StipendioPiatto * _RowRiepilogoAnnoCorrente.Length
            _RowPensione("StipendioTecnico") = _StipendioPiattoTotale
            _ImpRetributivoPerContributoTotale = _ImpRetributivoPerContributoTotale + _StipendioPiattoTotale

            _NumeroMesiSomma = _NumeroMesiSomma + _RowRiepilogoAnnoCorrente.Length

            Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.Rows.Add(_RowPensione)

            _Anno = _Anno + 1

        End While

        Dim _FiltroAnno As String
        _FiltroAnno = "TipoCalcoloMedia = '" & _TipoCalcoloPensione & "'"

        Dim _ContributoTotale As Decimal
        Dim _NumeroMesiTotali As Decimal

        ' These totals are filtered only by method code, so they include every row with that code
        ' present in ImportiStipendiMedi. They feed the summary row, while the returned average
        ' comes from the loop's own sums.
        _ContributoTotale = CDec(Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.Compute("Sum(StipendioTecnico)", _FiltroAnno))
        _NumeroMesiTotali = CDec(Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.Compute("Sum(Numeromesi)", _FiltroAnno))

        Dim _AnnoFin As Integer = _DataCessazione.Year
        Dim _Mesefin As Integer = _DataCessazione.Month

        Dim _FiltroMese As String

        _FiltroMese = "anno = " & CStr(_AnnoFin) & " and mese = " & CStr(_Mesefin) & ""

        Dim _RowRiepilogoAnnoCorrente0() As DataRow = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Select(_FiltroMese)

        ' Contingency of the cessation month times 12, returned ByRef. A missing month row raises
        ' error 9, which the handler ends with ShowError.
        _ContingenzaFinale = _RowRiepilogoAnnoCorrente0(0).Item("Contingenza") * 12

        Dim _MediaImporto As Decimal
        _MediaImporto = _ImpRetributivoPerContributoTotale / _NumeroMesiSomma


        Dim _NewRowStipendio As DataRow
        _NewRowStipendio = Vb_AvvioPensione.DsPensione.StipendioMedio.NewRow

        _NewRowStipendio("CodiceDipende") = Vb_AvvioPensione.CodiceDipende
        _NewRowStipendio("TipoCalcolo") = _TipoCalcoloMedia
        _NewRowStipendio("MesiComplessivi") = _NumeroMesiTotali
        _NewRowStipendio("ImportoComplessivoTecnico") = _ContributoTotale
        _NewRowStipendio("Contingenza") = _ContingenzaFinale
        _NewRowStipendio("ImportoMedio") = _MediaImporto
        Vb_AvvioPensione.DsPensione.StipendioMedio.Rows.Add(_NewRowStipendio)

        Return _MediaImporto

' Error 9 (subscript out of range) shows the error and leaves with the default 0. Any other error
' is shown, and execution resumes after the failing statement.
Errore:
        Select Case Err.Number
            Case 9
                ShowError("")
                Exit Function
        End Select
        ShowError("")
        Resume Next

    End Function


    ''' <summary>
    ''' Same averaging as ImpStipendioMedio_0, used for the disability montante. The differences are
    ''' these: the start moves to the first salary month before the coefficient table is filled, the
    ''' coefficient table is filled from that adjusted year, and the ISTAT ratio is not rounded.
    ''' </summary>
    Private Function ImpStipendioMedio_Inabilita(ByRef _DataCessazione As Date, ByVal _TipoCalcoloPensione As String,
                                         ByRef _MesiDal92 As Integer, ByRef _DataIniziale As Date, ByRef _ContingenzaFinale As Decimal, Optional ByVal Stato As Integer = 0) As Decimal
        ' Stipendio medio utilizzato per la inabilità totale

        On Error GoTo Errore

        MsgBar("Calcolo stipendio medio", 1)

        If Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows.Count = 0 Then
            MsgBar("Impossibile calcolare stipendio medio: mancano stipendi mensili ", 0)
            Return -1
        End If

        ' ************************************************************************
        ' VERIFICO SULLA BASE DI _MesiDal92 LA DATA INIZIALE 
        ' ************************************************************************

        Dim _TipoCalcoloMedia As String = "N"
        Dim _DataInizialeAutentico As Date

        If _TipoCalcoloPensione = "R" Then

            If _MesiDal92 > 120 Then _MesiDal92 = 120

            _DataInizialeAutentico = _DataCessazione.AddMonths(-_MesiDal92)
            _DataInizialeAutentico = _DataInizialeAutentico.AddDays(1)    ' Il giorno dopo

        ElseIf _TipoCalcoloPensione = "I" Then

            _TipoCalcoloMedia = "F"

            If _MesiDal92 > 5 * 12 Then _MesiDal92 = 5 * 12

            _DataInizialeAutentico = _DataCessazione.AddMonths(-_MesiDal92)
            _DataInizialeAutentico = _DataInizialeAutentico.AddDays(1)    ' Il giorno dopo

        ElseIf _TipoCalcoloPensione = "M" Then

            _DataInizialeAutentico = DateSerial(1993, 1, 1)

        Else

            MsgBar("Importo Medio non calcolato", 0)

            ImpStipendioMedio_Inabilita = 0
            Exit Function

        End If


        _DataIniziale = _DataInizialeAutentico

        Dim _AnnoInizio As Integer
        Dim _MeseInizioAnno As Integer

        Dim _DataPrimoStipendio As Date

        _AnnoInizio = CInt(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows(0).Item("Anno"))
        _MeseInizioAnno = CInt(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Rows(0).Item("Mese"))

        _DataPrimoStipendio = DateSerial(_AnnoInizio, _MeseInizioAnno, 1)

        If _DataPrimoStipendio > _DataIniziale Then _DataIniziale = _DataPrimoStipendio

        Dim _NumeroMesiSomma As Integer = 0
        Dim _ImpRetributivoPerContributoTotale As Decimal = 0

        Dim _DataFine As Date = _DataCessazione

        Dim _Anno As Integer = _DataIniziale.Year

        Calcola_Coef_QuotaB(_DataIniziale.Year, _DataFine.Year, False, False)

        Dim _TabCoeff As DataTable = DsIstat.Tables("Tab_Coef_QuotaB")

        Dim _ValoreIstatFinale As Single = _TabCoeff.Rows(0)("IstatFinale")

        Dim _ImpRetributivoCompleto As Decimal

        Dim _StipendioPiatto As Decimal
        Dim _StipendioPiattoTotale As Decimal

        ' ciclo dalla data Iniziale sino a data Cessazione

        While _Anno <= _DataFine.Year

            Dim _TabRowIstatAnno As DataRow = _TabCoeff.Rows.Find(_Anno)

            Dim _ValoreIstatAnno As Single = _TabRowIstatAnno("IstatAnno")
            Dim _Rivalutazione As Single = _TabRowIstatAnno("RapportoIstat")
            Dim _CoeffInizialeAnno As Single = _TabRowIstatAnno("CoeffAnno")
            Dim _CoefficienteB As Single = _TabRowIstatAnno("CoefficienteB")

            Dim _DataInizioAnno As Date
            Dim _DataFineAnno As Date

            _DataInizioAnno = DateSerial(_Anno, 1, 1)
            _DataFineAnno = DateSerial(_Anno, 12, 31)

            Dim _FiltroMensilita As String
            Dim _EsclusioneMedio As Integer

            _FiltroMensilita = "Anno = " & CStr(_Anno)
            _EsclusioneMedio = -1

            If _Anno = _DataInizialeAutentico.Year Then

                _DataInizioAnno = _DataInizialeAutentico
                _FiltroMensilita = "Anno = " & CStr(_Anno) & " and mese >= " & CStr(_DataInizioAnno.Month)

            ElseIf _Anno = _DataFine.Year Then

                _DataFineAnno = _DataFine
                _FiltroMensilita = "Anno = " & CStr(_Anno) & "  and Mese <= " & CStr(_DataFineAnno.Month) & ""
                _EsclusioneMedio = 0

            ElseIf _Anno > _DataFine.Year Then

                Exit While

            End If


            ' Cerco lo stipendio riferito ai mesi prestati
            Dim _RowRiepilogoAnnoCorrente() As DataRow = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Select(_FiltroMensilita)
            Dim _NumeroRowRiepilogoAnnoCorrente As Decimal = _RowRiepilogoAnnoCorrente.Length + _EsclusioneMedio

            Dim _RowPensione As DataRow = Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.NewRow

            Dim _ImpRetributivoAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(StipendioBase)", _FiltroMensilita))
            Dim _ImpRetributivoAnnoCorrenteComplessivo As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Stipendio)", _FiltroMensilita))

            Dim _ImpTotaleComplessivoAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Totale)", _FiltroMensilita))

            Dim _ImpContingenzaAnnoCorrente As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Contingenza)", _FiltroMensilita))
            Dim _ImpCompensoAggiuntivo As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(CompensoAggiuntivo)", _FiltroMensilita))
            Dim _ImpMaggiore As Decimal = CDec(Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(Maggiore)", _FiltroMensilita))

            _ImpRetributivoCompleto = _ImpTotaleComplessivoAnnoCorrente + _ImpMaggiore + _ImpContingenzaAnnoCorrente


            _RowPensione("CodiceDipende") = Vb_AvvioPensione.CodiceDipende
            _RowPensione("TipoCalcolo") = _TipoCalcoloMedia
            _RowPensione("Anno") = _Anno
            _RowPensione("TipoCalcoloMedia") = _TipoCalcoloPensione
            _RowPensione("NumeroMesi") = _NumeroRowRiepilogoAnnoCorrente
            _RowPensione("StipendioAnno") = _ImpTotaleComplessivoAnnoCorrente
            _RowPensione("Imp18") = _ImpMaggiore
            _RowPensione("StipendioCon18") = _ImpTotaleComplessivoAnnoCorrente + _ImpMaggiore
            _RowPensione("IIS") = _ImpContingenzaAnnoCorrente
            _RowPensione("TotaleAnnoCon18") = _ImpRetributivoCompleto

            Dim _rapportoISTAT As Single = _ValoreIstatFinale / _ValoreIstatAnno

            _RowPensione("IndiceIstatAnno") = _ValoreIstatAnno
            _RowPensione("IndiceIstatIniziale") = _ValoreIstatFinale

            _RowPensione("CoefRivalutazione") = _rapportoISTAT

            _RowPensione("PuntoPerAnni") = _CoeffInizialeAnno
            _StipendioPiatto = _ImpRetributivoCompleto * _CoeffInizialeAnno * _rapportoISTAT

            _RowPensione("StipendioRivalutato") = _StipendioPiatto
            _StipendioPiattoTotale = _StipendioPiatto * _RowRiepilogoAnnoCorrente.Length

            _RowPensione("StipendioTecnico") = _StipendioPiattoTotale

            _ImpRetributivoPerContributoTotale = _ImpRetributivoPerContributoTotale + _StipendioPiattoTotale

            _NumeroMesiSomma = _NumeroMesiSomma + _RowRiepilogoAnnoCorrente.Length

            Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.Rows.Add(_RowPensione)

            _Anno = _Anno + 1

        End While

        Dim _FiltroAnno As String
        _FiltroAnno = "TipoCalcoloMedia = '" & _TipoCalcoloPensione & "'"

        Dim _ContributoTotale As Decimal
        Dim _NumeroMesiTotali As Decimal

        _ContributoTotale = CDec(Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.Compute("Sum(StipendioTecnico)", _FiltroAnno))
        _NumeroMesiTotali = CDec(Vb_AvvioPensione.DsPensione.ImportiStipendiMedi.Compute("Sum(Numeromesi)", _FiltroAnno))


        Dim _AnnoFin As Integer = _DataCessazione.Year
        Dim _Mesefin As Integer = _DataCessazione.Month

        Dim _FiltroMese As String

        _FiltroMese = "anno = " & CStr(_AnnoFin) & " and mese = " & CStr(_Mesefin) & ""

        Dim _RowRiepilogoAnnoCorrente0() As DataRow = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Select(_FiltroMese)

        _ContingenzaFinale = _RowRiepilogoAnnoCorrente0(0).Item("Contingenza") * 12

        Dim _MediaImporto As Decimal
        ' As in ImpStipendioMedio_0, the divisor is the full row count over all years of the span.
        _MediaImporto = _ImpRetributivoPerContributoTotale / _NumeroMesiSomma


        Dim _NewRowStipendio As DataRow
        _NewRowStipendio = Vb_AvvioPensione.DsPensione.StipendioMedio.NewRow

        _NewRowStipendio("CodiceDipende") = Vb_AvvioPensione.CodiceDipende
        _NewRowStipendio("TipoCalcolo") = _TipoCalcoloMedia
        _NewRowStipendio("MesiComplessivi") = _NumeroMesiTotali
        _NewRowStipendio("ImportoComplessivoTecnico") = _ContributoTotale
        _NewRowStipendio("Contingenza") = _ContingenzaFinale
        _NewRowStipendio("ImportoMedio") = _MediaImporto
        Vb_AvvioPensione.DsPensione.StipendioMedio.Rows.Add(_NewRowStipendio)

        Return _MediaImporto

Errore:
        Select Case Err.Number
            Case 9
                ShowError("")
                Exit Function
        End Select

        ShowError("")
        Resume Next

    End Function
    ''' <summary>
    ''' Replaces the content of DsPensione.Pensione with one summary row for the run. Optional
    ''' amounts are written only when positive, and percentages only when not negative, so the
    ''' columns for sentinel values keep their defaults. Several columns take monthly values:
    ''' ImpPensioneTotaleLorda and ImponibileIrpef receive ImpPensioneTotaleMensile, and
    ''' ImpPensioneTotaleRidotta receives the monthly gross after adjustments.
    ''' </summary>
    Private Sub AggiungiRigaDsPensione()

        Try

            ' Clearing first means the table holds only this run's row afterwards.
            Vb_AvvioPensione.DsPensione.Pensione.Clear()

            ' Rows.Add with no values creates the row and attaches it at once, so the assignments
            ' below edit a row that is already in the table.
            Dim _NewRowPensione As DataRow = Vb_AvvioPensione.DsPensione.Pensione.Rows.Add
            _NewRowPensione("CodiceDipende") = Vb_AvvioPensione.DatiAnagrafe.CodiceDipende

            _NewRowPensione("DataPensione") = DataPensione
            _NewRowPensione("DataCessazione") = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.DataTermineRuolo

            _NewRowPensione("AnniPensione") = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.DataCessazioneAnni
            _NewRowPensione("MesiPensione") = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.C_Misura.DataCessazioneMesi

            _NewRowPensione("DataInizioContributivo") = Vb_AvvioPensione.DatiAnagrafe.C_DatiUtili_Calcolo.DataInizioContributivo

            _NewRowPensione("TipoPensione") = NomeTipoPensione

            _NewRowPensione("OpzioneTuttoContributivo") = Vb_AvvioPensione.DatiAnagrafe.OpzioneTuttoContributivo

            _NewRowPensione("DataCalcolo") = Vb_AvvioPensione.DatiAnagrafe.DataCalcolo


            If StipFinaleQuotaA > 0 Then _NewRowPensione("StipendioFinaleQuotaA") = StipFinaleQuotaA
            If PercentualeQuotaA >= 0 Then _NewRowPensione("PercentualeQuotaA") = PercentualeQuotaA
            If ImpPensQuotaA > 0 Then _NewRowPensione("ImpPensQuotaA") = ImpPensQuotaA


            If StipMedioQuotaB > 0 Then _NewRowPensione("StipendioMedioQuotaB") = StipMedioQuotaB
            If PercentualeQuotaB >= 0 Then _NewRowPensione("PercentualeQuotaB") = PercentualeQuotaB
            If StipMedioQuotaB > 0 Then _NewRowPensione("ImpPensQuotaB") = ImpPensQuotaB

            ' PercIIS, the employee deduction, the IRPEF and the net amount are written without a
            ' test, so they can carry the sentinel.
            _NewRowPensione("PercIIS") = PercentualeTotale

            If PercentualeContributivo > 0 Then _NewRowPensione("PercentualeContributivo") = PercentualeContributivo
            If ImpMontanteContributivo > 0 Then _NewRowPensione("ImpMontanteContributivo") = ImpMontanteContributivo

            ' Verifica se ci sono dati relativi all'inabilita
            If MontanteContributivo_Inabilita > 0 Then _NewRowPensione("ImpMontanteContributivoInabilita") = MontanteContributivo_Inabilita

            If ImpPensContributivo > 0 Then _NewRowPensione("ImpPensContributivo") = ImpPensContributivo
            If ImpPensioneTotaleMensile > 0 Then _NewRowPensione("ImpPensioneTotaleLorda") = ImpPensioneTotaleMensile

            If ImpBaseOrfani > 0 Then _NewRowPensione("ImpBaseOrfani") = ImpBaseOrfani
            If PercentualeOrfani > 0 Then _NewRowPensione("PercentualeOrfani") = PercentualeOrfani
            If ImpAggiuntaOrfani > 0 Then _NewRowPensione("ImpAggiuntaOrfani") = ImpAggiuntaOrfani


            If ImpPensioneTotaleMensile > 0 Then _NewRowPensione("ImponibileIrpef") = ImpPensioneTotaleMensile

            If IrpefRegionaleMensile > 0 Then _NewRowPensione("IrpefRegionale") = IrpefRegionaleMensile

            _NewRowPensione("TipoCalcolo") = NomeTipoCalcoloPensione
            _NewRowPensione("ImpPensioneTotaleRidotta") = ImpPensioneTotaleLordaMensile

            _NewRowPensione("detlavdip") = DetrazLavDipendente

            If DetrazConiuge > 0 Then _NewRowPensione("detconiuge") = DetrazConiuge
            If DetrazFigli > 0 Then _NewRowPensione("detfigli") = DetrazFigli
            If DetrazAltriFamiliari > 0 Then _NewRowPensione("DetAltriFam") = DetrazAltriFamiliari

            _NewRowPensione("IrpefSuPens") = IrpefSuPensioneMensile

            _NewRowPensione("ImpPensioneNetta") = ImpPensioneNettaMensile

        Catch ex As Exception
            ' The row has already been added, so an error here leaves it partly filled.
            VBGenerali.MostraErrore(ex, "00", "CalcoloPensione_Normale")

        End Try

    End Sub

    ''' <summary>
    ''' Cut for years short of 35. Being n = 1 to 8 years short gives 1 + 2*(n-1), so 1 gives 1 and
    ''' 8 gives 15. Being 9 to 35 short gives 3n - 10, so 9 gives 17 and 35 gives 95. More than 35
    ''' short gives 100, and 35 or more years gives 0.
    ''' </summary>
    Private Function VecchiaPossibilita(ByVal AnniPens As Integer, ByRef PercRid As Single) As Boolean
        ' Calcola la percentuale di riduzione per gli anni mancanti ai 35

        Dim aa As Integer

        aa = 35 - AnniPens
        Select Case aa
            Case 1 To 8

                PercRid = 1 + 2 * (aa - 1)

                VecchiaPossibilita = True


            Case 9 To 35
                PercRid = 3 * aa - 10
                VecchiaPossibilita = True
            Case Is > 35
                PercRid = 100
                VecchiaPossibilita = True
            Case Is < 1
                PercRid = 0
                VecchiaPossibilita = True
            Case Else
                VecchiaPossibilita = False
        End Select

    End Function

    ''' <summary>
    ''' Thirty-seven-year table: 2 × (37 - years) - 1, so 34 years gives 5 and 31 gives 11. The
    ''' accepted window depends on the year: 31 to 36 in 1996, 30 to 37 in 1997 to 2000, 31 to 37 in
    ''' 2001 to 2005, and 32 to 37 in 2006 to 2009; outside it the function returns False. The label
    ''' is written even then, and Perc_Rid replaces it.
    ''' </summary>
    Private Function Possibilita37(ByVal AnnoInCorso As Integer, ByVal AnniPens As Integer, ByRef PercRid As Single) As Boolean

        NomeTipoPensione = "Anzianità - Detrazioni fatte con riferimento a 37 anni 4p"
        If AnnoInCorso = 1996 And (AnniPens > 30 And AnniPens <= 36) Then
            PercRid = 2 * (37 - AnniPens) - 1
            Possibilita37 = True
        ElseIf AnnoInCorso >= 1997 And AnnoInCorso <= 2000 And AnniPens >= 30 And AnniPens <= 37 Then
            PercRid = 2 * (37 - AnniPens) - 1
            Possibilita37 = True
        ElseIf AnnoInCorso >= 2001 And AnnoInCorso <= 2005 And AnniPens >= 31 And AnniPens <= 37 Then
            PercRid = 2 * (37 - AnniPens) - 1
            Possibilita37 = True
        ElseIf AnnoInCorso >= 2006 And AnnoInCorso <= 2009 And AnniPens >= 32 And AnniPens <= 37 Then
            PercRid = 2 * (37 - AnniPens) - 1
            Possibilita37 = True
        Else
            Possibilita37 = False
        End If

    End Function

    ''' <summary>
    ''' Disability step. It needs at least 5 years of service and computes the months missing to age
    ''' 60, never below 0. When service up to 1995 is under 18 years, it builds a montante of 33% of
    ''' the disability average salary for each missing year; for example, 30000 with 92 missing
    ''' months gives 30000 × 0.33 × 92/12 = 75900. At 18 or more years the montante is left as
    ''' passed.
    ''' </summary>
    Private Function CalcolaPensione_InabilitaTotale(ByRef _MontanteContributivoInabilita As Decimal, ByVal DataPensione As Date, ByVal MesiEta As Integer,
                                                    ByVal _MesiTotaliPensione As Integer, ByVal _MesiTotaliPensione95 As Integer, ByRef _AnniRiferimento_Eta As Integer,
                                                    ByRef _MesiMancantiPensione As Integer,
                                                    ByRef _ImpMedInabContributivo As Decimal) As Boolean

        ' Inabilita totale

        Dim _AnniPensione As Integer = _MesiTotaliPensione \ 12

        If _AnniPensione < 5 Then
            PossibilitaPensione = False
            NomeTipoPensione = "Anni utili alla pensione inferiori al minimo"

            Return False

        End If

        Dim _AnniPensione95 As Integer = _MesiTotaliPensione95 \ 12

        Dim _AnniPensione_Eta As Integer
        Dim _MesiPensione_Eta As Integer

        Dim _AnniRequisito As Integer
        Dim _MesiRequisito As Integer

        Dim _AnniRequisito_Contributivo As Integer

        ' ************************************************************************
        ' CALCOLA GLI ANNI NECESSARI PER LA PENSIONE DI INABILITA TOTALE
        ' ************************************************************************

        _AnniPensione_Eta = MesiEta \ 12
        _MesiPensione_Eta = MesiEta Mod 12

        ' The required age of 60, that is 720 months, and the 40 years of contributions are fixed
        ' here.
        _AnniRequisito = 60            ' Età necessaria per il pensionamento 
        _MesiRequisito = _AnniRequisito * 12

        ' Anzianità contributiva richiesta
        _AnniRequisito_Contributivo = 40

        ' For example, an age of 52 years 4 months leaves 720 - 628 = 92 months missing.
        _MesiMancantiPensione = _MesiRequisito - (_AnniPensione_Eta * 12 + _MesiPensione_Eta)

        If _MesiMancantiPensione < 0 Then _MesiMancantiPensione = 0

        ' Eighteen years of service by 1995 is the split between extending the years of service
        ' and adding a montante.
        Select Case _AnniPensione95
            Case Is >= 18

                If UCase(Vb_AvvioPensione.DatiAnagrafe.Sesso) = "F" Then

                    _AnniPensione = _AnniRequisito_Contributivo - _AnniPensione_Eta + _AnniPensione

                Else

                    _AnniPensione = _AnniRequisito_Contributivo - _AnniPensione_Eta + _AnniPensione

                End If

                If _AnniPensione > 40 Then _AnniPensione = 40

            Case Is < 18

                ' calcola il montante contributivo 

                Dim _DataInizialeInabilita As Date = DataErrata
                Dim _ContingenzaFinale As Decimal = 0

                ' The average uses method I, so it covers at most 60 months before
                ' DataCessazioneLavoro, and it is converted from lire for cessations before 31 Dec
                ' 2001.
                _ImpMedInabContributivo = ImpStipendioMedio_Inabilita(Vb_AvvioPensione.DatiAnagrafe.DataCessazioneLavoro, "I", 60, _DataInizialeInabilita, _ContingenzaFinale, 0)

                If Vb_AvvioPensione.DatiAnagrafe.DataCessazioneLavoro < New Date(2001, 12, 31) Then _ImpMedInabContributivo = _ImpMedInabContributivo / 1936.27

                _ContingenzaFinale = 0

                _MontanteContributivoInabilita = (_ImpMedInabContributivo * 0.33) * (_MesiMancantiPensione / 12)

                ' The reference age reported is the 60-year requirement.
                _AnniRiferimento_Eta = _AnniRequisito

        End Select
        _MesiTotaliPensione = _AnniPensione * 12

        CalcolaPensione_InabilitaTotale = True

    End Function

    ''' <summary>
    ''' Minimum years of service by the year of the given date: 15 before 1995, 17 in 1995 and 1996,
    ''' 18 in 1997 and 1998, 19 in 1999 and 2000, and 20 from 2001.
    ''' </summary>
    Friend Function AnzianitaMinimaPensione(ByVal DataCalcolo As Date) As Integer
        Select Case Year(DataCalcolo)
            Case Is < 1995
                AnzianitaMinimaPensione = 15
            Case 1995 To 1996
                AnzianitaMinimaPensione = 17
            Case 1997 To 1998
                AnzianitaMinimaPensione = 18
            Case 1999 To 2000
                AnzianitaMinimaPensione = 19
            Case Is >= 2001
                AnzianitaMinimaPensione = 20
            Case Else
                AnzianitaMinimaPensione = 20
        End Select
    End Function

End Class
