''' <summary>
''' Shared state and functions of the IRPEF library: the dataset that ClsTabelleIRPEF fills, the
''' bracket calculation and the error report.
''' </summary>
Public Module ClsCNPensIr
    ''' <summary>
    ''' Holds the reduction tables that CaricatabellaRiduzione fills; ClsTabelleIRPEF adds its
    ''' own tables on first use.
    ''' </summary>
    Public DsArchiviIrpef As DataSet = CreaDsArchiviIrpef()

    Private Function CreaDsArchiviIrpef() As DataSet
        Dim Ds As New DataSet("DsArchiviIrpef")
        With Ds.Tables.Add("TipoRiduzione").Columns
            .Add("CodiceRiduzione", GetType(String))
            .Add("NomeRiduzione", GetType(String))
        End With
        Ds.Tables.Add("DateRiduzioni").Columns.Add("DataInizio", GetType(Date))
        With Ds.Tables.Add("Riduzioni").Columns
            .Add("DataInizio", GetType(Date))
            .Add("CodiceRiduzione", GetType(String))
            .Add("PercStipendio", GetType(Single))
            .Add("PercSuStipendio", GetType(Int16))
            .Add("PercContingenza", GetType(Single))
            .Add("PercSuContingenza", GetType(Int16))
        End With
        Return Ds
    End Function

    ''' <summary>
    ''' Tax on Importo at DataCalcolo: the period is the latest DataInizio of TabDate not after the
    ''' date, the bracket that period's row with the greatest ImportoIniziale not above the amount.
    ''' PercMax receives the bracket's rate. On failure MessaggioErrore is set and ValoreErrato
    ''' returned.
    ''' </summary>
    Public Function Importo_Irpef(DataCalcolo As Date, Importo As Decimal, TabDate As DataTable, TabAliquote As DataTable, ByRef PercMax As Single, ByRef MessaggioErrore As String, ByRef ValoreErrato As Integer) As Decimal
        Try
            Dim Periodi() As DataRow = TabDate.Select("DataInizio <= #" & DataCalcolo.ToString("MM/dd/yyyy") & "#", "DataInizio DESC")
            If Periodi.Length = 0 Then
                MessaggioErrore = "Nessuna aliquota IRPEF alla data " & DataCalcolo.ToShortDateString
                Return ValoreErrato
            End If
            Dim Inizio As Date = Periodi(0).Item("DataInizio")
            Dim Scaglioni() As DataRow = TabAliquote.Select("DataInizio = #" & Inizio.ToString("MM/dd/yyyy") & "# and ImportoIniziale <= " & Importo.ToString(Globalization.CultureInfo.InvariantCulture), "ImportoIniziale DESC")
            If Scaglioni.Length = 0 Then
                MessaggioErrore = "Nessuno scaglione IRPEF per l'importo " & Importo
                Return ValoreErrato
            End If
            Dim Scaglione As DataRow = Scaglioni(0)
            PercMax = Scaglione.Item("Percentuale")
            Return Scaglione.Item("ImpostaMassima") + (Importo - Scaglione.Item("ImportoIniziale")) * CDec(Scaglione.Item("Percentuale")) / 100
        Catch ex As Exception
            MessaggioErrore = ex.Message
            Return ValoreErrato
        End Try
    End Function

    ''' <summary>
    ''' Puts into PercMax the marginal rate of Importo at DataCalcolo.
    ''' </summary>
    Public Sub PercMaxsuIrpef(DataCalcolo As Date, Importo As Decimal, TabDate As DataTable, TabAliquote As DataTable, ByRef PercMax As Single, ByRef MessaggioErrore As String, ByRef ValoreErrato As Integer)
        Importo_Irpef(DataCalcolo, Importo, TabDate, TabAliquote, PercMax, MessaggioErrore, ValoreErrato)
    End Sub

    ''' <summary>
    ''' Shows the error to the user; it never rethrows.
    ''' </summary>
    Public Sub MostraErrore_Tasse(ex As Exception, Posizione As String, Optional NomeFunzione As String = "")
        Dim mess As String = If(Posizione = "", "Errore Generico ", Posizione & vbCrLf & "ERRORE: ")
        MsgBox(mess & ex.Message & vbCrLf & NomeFunzione, MsgBoxStyle.Critical, "Classi_Tasse")
    End Sub
End Module
