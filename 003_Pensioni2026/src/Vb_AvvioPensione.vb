''' <summary>
''' The program's global state and its start: Sub Main loads the data sets and the reference tables,
''' then runs MdiFrmBase as the main window.
''' </summary>
Module Vb_AvvioPensione

    Friend RegApplicazione As String = "Pensioni 2026"
    ''' <summary>Folder of the program's files, under the user's home; set at the start.</summary>
    Friend CartellaArchivi As String = ""

    Friend CodiceDipende As String = ""
    ''' <summary>ISTAT code of the region (1 Piemonte to 20 Sardegna), as in TabRegione.</summary>
    Friend CodiceRegione As Integer = 0
    Friend FlagContributivo12_13 As Boolean = False
    Friend FlagCalcolaPensione As Integer = 0
    Friend FlagSettoreLavoro As String = ""
    Friend FlagImportiInEuro As Integer = 0
    ''' <summary>Character codes of the decimal separator and of the other one; set by Separatore_Decimale.</summary>
    Friend Sep As Integer
    Friend SepC As Integer
    Friend DatoFormat As String = "###,###,###.#0"
    ''' <summary>
    ''' Only the OleDb variants use it; the program reads the tables in memory. Left unset:
    ''' Mono has no OleDb, and its constructor throws there.
    ''' </summary>
    Friend CnStipendi As OleDb.OleDbConnection

    Friend TabRegione As New DataTable("TabRegione")

    Friend DatiAnagrafe As ClsAnagrafe
    Friend CAV_CalcoloPensione As ClsCalcolo_Pensione
    Friend CAV_CalcoloTasse_Dll As CNPensIr_26.ClsCalcoloIrpef

    Friend DsCalcoli As New ClsDsCalcoli
    Friend DsRiepilogoStipendi As New ClsDsRiepilogoStipendi
    Friend DsPensione As New ClsDsPensione
    Friend DsCarriera As New ClsDsCarriera
    Friend DsArcPensDip As New ClsDsArcPensDip
    Friend DsArchivi As New ClsDsArchivi
    Friend DsStipendi As New ClsDsStipendi
    Friend DsResoconti As New ClsDsResoconti

    Friend Sub Main()
        CaricaDatiAvvio()
        Application.Run(MdiFrmBase)
    End Sub

    ''' <summary>
    ''' Loads everything the program reads before its first window opens. It must run once:
    ''' Crea_DsISTAT and the table builders add tables and columns that a second call finds
    ''' already there.
    ''' </summary>
    Friend Sub CaricaDatiAvvio()
        Try
            CartellaArchivi = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), RegApplicazione)
            IO.Directory.CreateDirectory(CartellaArchivi)

            Separatore_Decimale()
            Vb_Istat.Crea_DsISTAT()
            Vb_Istat.CaricaTabellaContributiva()
            Dim C_TabelleIrpef As New CNPensIr_26.ClsTabelleIRPEF

            Dim CreaTab As New ClsCreaTabelle
            CreaTab.CreaTabellaRegione()
            CreaTab.CreaTabellaInquadro96()

            CaricaTabellaRegione()
            CaricaTabMansione()
            CaricaTabMotivazione()
            CaricaRequisitiPensione()
            CaricaAliquotaContributiva()
            CaricaPensioneMinima()
            CaricaAnniScolastici()

            CAV_CalcoloTasse_Dll = New CNPensIr_26.ClsCalcoloIrpef
            NuovaAnagrafe()
            CAV_CalcoloPensione = New ClsCalcolo_Pensione
        Catch ex As Exception
            MostraErrore(ex, "Avvio del programma", "CaricaDatiAvvio")
        End Try
    End Sub

    ''' <summary>
    ''' A new employee with the initial data; the old-age requirements go in first, as DatiIniziali
    ''' hands them on to the age calculation.
    ''' </summary>
    Friend Sub NuovaAnagrafe()
        DatiAnagrafe = New ClsAnagrafe
        DatiAnagrafe.TabRequisitiPensioneVecchiaia = DsArchivi.RequisitiPensioneVecchiaia
        DatiAnagrafe.DatiIniziali()
    End Sub

#Region "Tabelle di riferimento"

    Private Sub CaricaTabellaRegione()
        ' Codici ISTAT delle regioni
        Dim Sigla() As String = {"PIE", "VDA", "LOM", "TAA", "VEN", "FVG", "LIG", "EMR", "TOS", "UMB", "MAR", "LAZ", "ABR", "MOL", "CAM", "PUG", "BAS", "CAL", "SIC", "SAR"}
        Dim Nome() As String = {"Piemonte", "Valle d'Aosta", "Lombardia", "Trentino-Alto Adige", "Veneto", "Friuli-Venezia Giulia", "Liguria",
                                "Emilia-Romagna", "Toscana", "Umbria", "Marche", "Lazio", "Abruzzo", "Molise", "Campania", "Puglia",
                                "Basilicata", "Calabria", "Sicilia", "Sardegna"}
        For K As Integer = 0 To Sigla.Count - 1
            TabRegione.Rows.Add(K + 1, Sigla(K), Nome(K))
        Next
    End Sub

    Private Sub CaricaTabMansione()
        ' Codes as ClsLegge_Importi names them; weekly hours of service or teaching; salary level
        ' (qualifica funzionale), 0 for work outside the school.
        Dim Codice() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 16, 17, 18, 19, 20, 21, 23, 24, 25, 26, 27, 28, 30, 31, 32}
        Dim Nome() As String = {"Ausiliario", "Assistente amministrativo", "Responsabile amministrativo", "Docente scuola materna",
                                "Docente scuola elementare", "Docente diplomato scuola superiore", "Docente scuola media",
                                "Docente laureato scuola superiore", "Docente di conservatorio", "Direttore didattico", "Preside",
                                "Direttore dei servizi generali e amministrativi", "Dirigente scolastico", "Altra amministrazione",
                                "Ente locale", "Assistente tecnico", "Guardarobiere", "Aiutante cuoco", "Infermiere", "Cuoco",
                                "Collaboratore scolastico", "Coordinatore amministrativo", "Docente di religione scuola media",
                                "Docente di religione scuola elementare", "Docente di religione scuola materna",
                                "Docente di religione scuola superiore", "Settore pubblico", "Settore privato", "Lavoro autonomo"}
        Dim Ore() As Integer = {36, 36, 36, 25, 24, 18, 18, 18, 12, 36, 36, 36, 36, 36, 36, 36, 36, 36, 36, 36, 36, 36, 18, 24, 25, 18, 36, 40, 40}
        Dim Livello() As Integer = {3, 4, 7, 6, 6, 6, 7, 7, 7, 8, 8, 7, 9, 0, 0, 4, 3, 3, 5, 4, 3, 5, 7, 6, 6, 7, 0, 0, 0}
        For K As Integer = 0 To Codice.Count - 1
            DsArcPensDip.TabMansione.Rows.Add(Codice(K), Nome(K), Ore(K), Livello(K))
        Next
    End Sub

    Private Sub CaricaTabMotivazione()
        ' 101 and 27 mark the rows that the part-time calculation adds at the start of the role and
        ' at the end of the earnings-based period; 49 ends its segments.
        Dim Codice() As Integer = {27, 49, 101}
        Dim Nome() As String = {"Fine periodo retributivo", "Cessazione dal servizio", "Immissione in ruolo"}
        For K As Integer = 0 To Codice.Count - 1
            DsArchivi.TabMotivazione.Rows.Add(Codice(K), Nome(K))
        Next
    End Sub

    Private Sub CaricaRequisitiPensione()
        ' Age in months for the old-age pension (men; women of the public sector) and months of
        ' contributions for the early pension (men; women), by year: D.L. 201/2011 and the
        ' life-expectancy updates, frozen by D.L. 4/2019 for the early pension until 2026; the
        ' three months of 2027 come in as one month in 2027 and three from 2028 (L. 199/2025).
        ' Later years keep the last figures set by law.
        For Anno As Integer = 2012 To 2040
            Dim MesiVecchiaia As Integer
            Dim MesiAnticipataUomo As Integer
            Select Case Anno
                Case 2012
                    MesiVecchiaia = 792 : MesiAnticipataUomo = 505
                Case 2013
                    MesiVecchiaia = 795 : MesiAnticipataUomo = 509
                Case 2014, 2015
                    MesiVecchiaia = 795 : MesiAnticipataUomo = 510
                Case 2016 To 2018
                    MesiVecchiaia = 799 : MesiAnticipataUomo = 514
                Case 2019 To 2026
                    MesiVecchiaia = 804 : MesiAnticipataUomo = 514
                Case 2027
                    MesiVecchiaia = 805 : MesiAnticipataUomo = 515
                Case Else
                    MesiVecchiaia = 807 : MesiAnticipataUomo = 517
            End Select
            ' Women need twelve months of contributions less for the early pension.
            DsArchivi.RequisitiPensioneVecchiaia.Rows.Add(Anno, MesiVecchiaia, MesiVecchiaia)
            DsArchivi.RequisitiPensioneAnticipata.Rows.Add(Anno, MesiAnticipataUomo, MesiAnticipataUomo - 12)
        Next
    End Sub

    Private Sub CaricaAliquotaContributiva()
        ' Aliquota di computo dei dipendenti statali (CTPS): 32.70 (24.20 + 8.50) from 1996, 33.00
        ' from 2007 (L. 296/2006, c. 769).
        Dim Anni() As Integer = {1996, 1997, 1998, 1999, 2000, 2001, 2002, 2003, 2004, 2005, 2006, 2007, 2008, 2009, 2010, 2011,
                                 2012, 2013, 2014, 2015, 2016, 2017, 2018, 2019, 2020, 2021, 2022, 2023, 2024, 2025, 2026}
        For K As Integer = 0 To Anni.Count - 1
            DsStipendi.AliquotaContributiva.Rows.Add(Anni(K), If(Anni(K) < 2007, 32.7F, 33.0F))
        Next
    End Sub

    Private Sub CaricaPensioneMinima()
        ' Trattamento minimo INPS, monthly amount, paid for 13 months.
        Dim Anni() As Integer = {2012, 2013, 2014, 2015, 2016, 2017, 2018, 2019, 2020, 2021, 2022, 2023, 2024, 2025, 2026}
        Dim ImportoMensile() As Decimal = {480.53D, 495.43D, 500.88D, 502.38D, 501.89D, 501.89D, 507.42D, 513.01D, 515.07D, 515.58D,
                                           523.83D, 563.74D, 598.61D, 603.4D, 611.85D}
        For K As Integer = 0 To Anni.Count - 1
            DsStipendi.PensioneMinima.Rows.Add(Anni(K), ImportoMensile(K), ImportoMensile(K) * 13)
        Next
    End Sub

    Private Sub CaricaAnniScolastici()
        ' A school year runs from 1 September to 31 August; its code is the year it starts.
        For Anno As Integer = 1950 To 2050
            DsStipendi.AnniScolastici.Rows.Add(DateSerial(Anno, 9, 1), DateSerial(Anno + 1, 8, 31), Anno, Anno & "/" & (Anno + 1))
        Next
    End Sub

#End Region

End Module
