''' <summary>
''' Annual IRPEF on an income: the gross tax by the brackets, the deductions for work or pension,
''' spouse, children and other family members, the net tax, and the regional surcharge. It reads
''' the tables that the first ClsTabelleIRPEF registered in DsArchiviIrpef.
''' </summary>
Public Class ClsCalcoloIrpef
    Public MessaggioErrore As String = ""
    Private ValoreErrato As Integer = -1
    Public DataCalcolo As Date
    Public ImponibileLordo As Decimal
    Public DatoConiuge As Integer
    Public NumeroFigliMin3 As Integer
    Public NumeroFigliMag3 As Integer
    Public NumeroAltriFam As Integer
    ''' <summary>"Pens" for a pensioner, anything else for an employee.</summary>
    Public CodiceTipoLavoro As String = "Pens"
    Private PercMax As Single
    Public ImpIrpefLordo As Decimal
    Public ImpIrpefNetto As Decimal
    Public DetLavDip_Pens As Decimal
    Public DetMoglie As Decimal
    Public DetFigli As Decimal
    Public DetFam As Decimal
    Private TassaRegione As New ClsTassaRegione

    ''' <summary>
    ''' Computes the results from the inputs; the net tax is the gross less the deductions, never
    ''' below 0.
    ''' </summary>
    Public Sub Ricalcola()
        Try
            ImpIrpefLordo = Importo_Irpef(DataCalcolo, ImponibileLordo, DsArchiviIrpef.Tables("TabDateIrpef"), DsArchiviIrpef.Tables("TabAliquoteIrpef"), PercMax, MessaggioErrore, ValoreErrato)
            DetLavDip_Pens = DetrazioneLavoro(DsArchiviIrpef.Tables(If(CodiceTipoLavoro = "Pens", "TabDetrazioniLavoroPensionato", "TabDetrazioniLavoroDipendente")))
            DetMoglie = 0
            If DatoConiuge > 0 Then DetMoglie = DetrazioneConiuge(DsArchiviIrpef.Tables("TabDetrazioniConiuge"))
            DetFigli = DetrazionePerPersona(DsArchiviIrpef.Tables("TabDetrazioniFigli")) * (NumeroFigliMin3 + NumeroFigliMag3)
            DetFam = DetrazionePerPersona(DsArchiviIrpef.Tables("TabDetrazioniAltriFam")) * NumeroAltriFam
            ImpIrpefNetto = Math.Max(0, ImpIrpefLordo - DetLavDip_Pens - DetMoglie - DetFigli - DetFam)
        Catch ex As Exception
            MostraErrore_Tasse(ex, "ClsCalcoloIrpef", "Ricalcola")
        End Try
    End Sub

    ''' <summary>
    ''' The rows of Tabella whose period holds DataCalcolo, from the lowest band up.
    ''' </summary>
    Private Function RighePeriodo(Tabella As DataTable) As List(Of DataRow)
        Dim Righe As New List(Of DataRow)
        For Each Riga As DataRow In Tabella.Rows
            If Riga.Item("DataInizio") <= DataCalcolo AndAlso Riga.Item("DataFine") >= DataCalcolo Then Righe.Add(Riga)
        Next
        Return Righe
    End Function

    ''' <summary>
    ''' The band of the period that holds ImponibileLordo (the lower one on a shared boundary), or
    ''' Nothing; Sopra receives the number of the period's bands above it.
    ''' </summary>
    Private Function Banda(Tabella As DataTable, ByRef Sopra As Integer) As DataRow
        Dim Righe As List(Of DataRow) = RighePeriodo(Tabella)
        For K As Integer = 0 To Righe.Count - 1
            If Righe(K).Item("ImportoIniziale") <= ImponibileLordo AndAlso Righe(K).Item("ImportoFinale") >= ImponibileLordo Then
                Sopra = Righe.Count - 1 - K
                Return Righe(K)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Work or pension deduction, by the law's shape: flat bands (ImportoDetrazione, never below
    ''' DetrazioneMinima), then a band falling from Minima + Detrazione to Minima (2022 pensioner
    ''' 8,500-28,000: 700 + 1255 x (28000 - R) / 19500), then one falling from Minima to 0, then
    ''' the last band, 0.
    ''' </summary>
    Private Function DetrazioneLavoro(Tabella As DataTable) As Decimal
        Dim Sopra As Integer
        Dim Riga As DataRow = Banda(Tabella, Sopra)
        If Riga Is Nothing Then Return 0
        Dim Quota As Decimal = (Riga.Item("ImportoFinale") - ImponibileLordo) / (Riga.Item("ImportoFinale") - Riga.Item("ImportoIniziale"))
        Select Case Sopra
            Case 1
                Return Riga.Item("DetrazioneMinima") * Quota
            Case 2
                Return Riga.Item("DetrazioneMinima") + Riga.Item("ImportoDetrazione") * Quota
            Case Else
                Return Math.Max(Riga.Item("ImportoDetrazione"), Riga.Item("DetrazioneMinima"))
        End Select
    End Function

    ''' <summary>
    ''' Spouse deduction: DetrazioneMinima -1 marks the band falling from ImportoDetrazione to 0
    ''' (690 x (80000 - R) / 40000); a band with both amounts falls from Minima by Detrazione
    ''' (800 - 110 x R / 15000); any other band is flat, the amount it holds.
    ''' </summary>
    Private Function DetrazioneConiuge(Tabella As DataTable) As Decimal
        Dim Sopra As Integer
        Dim Riga As DataRow = Banda(Tabella, Sopra)
        If Riga Is Nothing Then Return 0
        Dim Detrazione As Decimal = Riga.Item("ImportoDetrazione")
        Dim Minima As Decimal = Riga.Item("DetrazioneMinima")
        Dim Inizio As Decimal = Riga.Item("ImportoIniziale")
        Dim Fine As Decimal = Riga.Item("ImportoFinale")
        If Minima = -1 Then Return Detrazione * (Fine - ImponibileLordo) / (Fine - Inizio)
        If Detrazione > 0 AndAlso Minima > 0 Then Return Minima - Detrazione * (ImponibileLordo - Inizio) / (Fine - Inizio)
        Return Detrazione + Minima
    End Function

    ''' <summary>
    ''' Deduction for each child or family member, by period alone: the child rows hold no income
    ''' range (0 to 0), as those years' deduction was the same at any income.
    ''' </summary>
    Private Function DetrazionePerPersona(Tabella As DataTable) As Decimal
        Dim Righe As List(Of DataRow) = RighePeriodo(Tabella)
        If Righe.Count = 0 Then Return 0
        Return Righe(0).Item("ImportoDetrazione")
    End Function

    ''' <summary>
    ''' Annual regional surcharge on Imponibile: the rate of the region's latest period starting
    ''' on or before Data. An unknown region or an earlier date gives 0 and MessaggioErrore.
    ''' </summary>
    Public Function CalcoloIrpefRegionale(CodiceRegione As String, Imponibile As Decimal, Data As Date) As Decimal
        Try
            Dim Trovata As DataRow = Nothing
            For Each Riga As DataRow In TassaRegione.TabAliquoteRegione.Rows
                If Riga.Item("CodiceRegione") = CodiceRegione AndAlso Riga.Item("DataInizio") <= Data Then
                    If Trovata Is Nothing OrElse Riga.Item("DataInizio") > Trovata.Item("DataInizio") Then Trovata = Riga
                End If
            Next
            If Trovata Is Nothing Then
                MessaggioErrore = "Nessuna aliquota regionale per la regione " & CodiceRegione & " alla data " & Data.ToShortDateString
                Return 0
            End If
            Return Imponibile * CDec(Trovata.Item("Percentuale")) / 100
        Catch ex As Exception
            MostraErrore_Tasse(ex, "ClsCalcoloIrpef", "CalcoloIrpefRegionale")
            Return 0
        End Try
    End Function
End Class
