''' <summary>
''' Computes pay amounts for a role code and a calculation date: base salary, cost-of-living
''' allowance, contract increases, fixed amounts and step amounts. Most table-based methods turn the
''' role code into a pay level through LivelloStipendio and filter a named table of Ds_Stipendi by
''' year, level and start date. They then take the last row of an ascending DataInizio sort, which
''' is the row that took effect most recently. Some older amounts are hard-coded per role and apply
''' only up to DataFine95. Failures either set MessaggioErrore and return 0, or show a message box
''' through ShowError or MostraErrore. Nothing here fills Ds_Stipendi, so its tables, including
''' TabMansione with a primary key on the role code, must be loaded before any lookup.
''' </summary>
Public Class ClsLegge_Importi
  Inherits ClsTabelleStipendi

  Friend ValoreErrato As Integer
  ''' <summary>
  ''' Holds the tables read by name below (Stipendi, Contingenza, VacaAumenti, Vacanza_Contratto,
  ''' ElementoPerequativo, CompensoAggiuntivo, Funzione, TabMansione).
  ''' </summary>
  Public Ds_Stipendi As New DataSet
  Public RegApplicazione As String = "LeggeImporti"
  ''' <summary>
  ''' Set when a lookup fails. Only VacanzAumento and ImpVacanza_Contratto clear it on entry, so a
  ''' message from an earlier call can remain after a later successful one.
  ''' </summary>
  Public MessaggioErrore As String = ""

  Public DataErrata As Date = #1/1/1900#

  ''' <summary>
  ''' Role codes compared with CodiceMansione.
  ''' </summary>
  Const Ausil As Integer = 1
  Const AssAm As Integer = 2
  Const RespAm As Integer = 3
  Const Mater As Integer = 4
  Const Eleme As Integer = 5
  Const Diplo As Integer = 6
  Const Media As Integer = 7
  Const Secon As Integer = 8
  Const Conse As Integer = 9
  Const Diret As Integer = 10
  Const Presi As Integer = 11
  Const DSGA As Integer = 12
  Const DirigSco As Integer = 13
  Const AltraAmm As Integer = 14
  Const EnteLoc As Integer = 16
  Const AssTe As Integer = 17
  Const GuardaRob As Integer = 18
  Const AiutCuoco As Integer = 19
  Const Inferm As Integer = 20
  Const Cuoc As Integer = 21
  Const ColServ As Integer = 23
  Const CoordAm As Integer = 24
  Friend Const DocRelMed As Integer = 25
  Friend Const DocRelELe As Integer = 26
  Friend Const DocRelMat As Integer = 27
  Friend Const DocRelSup As Integer = 28
  Const SetPub As Integer = 30
  Const SetPri As Integer = 31
  Const SetAut As Integer = 32



  ''' <summary>
  ''' Cut-off dates: the hard-coded amounts apply only up to DataFine95, and school-head salaries
  ''' are looked up only up to DataFine2001.
  ''' </summary>
  Friend Shared ReadOnly DataFine95 As Date = #12/31/1995#
  Friend Shared ReadOnly DataFine2001 As Date = #12/31/2001#

  ''' <summary>
  ''' Returns the Importo of the Stipendi row that has exactly this Anno and the role's level and
  ''' whose DataInizio is the latest one not after DataCalcolo. With rows starting on 1/1/2019 and
  ''' 1/1/2022 and DataCalcolo 6/1/2021, only the 2019 row passes the filter, so its amount is
  ''' returned.
  ''' </summary>
  Public Function ImpStipendi(ByVal Anno As Integer, ByVal CodiceMansione As Integer, ByVal DataCalcolo As Date) As Decimal
    ' A runtime error shows a message box through ShowError, then Resume Next continues with the
    ' statement after the failing one.
    On Error GoTo L0
    Dim LivelloStip As Integer
    ImpStipendi = 0
    If Anno < 0 Then
      MessaggioErrore = "Errore nella ricerca degli stipendi"
      Return 0
    End If
    If CodiceMansione = DirigSco And DataCalcolo > DataFine2001 Then
      MessaggioErrore = "Stipendi dirigenti non presenti"
      Return 0
    End If
    LivelloStip = LivelloStipendio(CodiceMansione)
    ' DataTable filter expressions read #...# date literals as month/day/year, so the date is
    ' formatted that way whatever the current culture.
    Dim Condizione As String = "anno = " & Anno & " and livello =" & LivelloStip & " and datainizio <=#" & DataCalcolo.ToString("M/dd/yyyy") & "#"
    Dim sort As String = "DataInizio ASC"
    Dim result() As DataRow

    ' Use the Select method to find all rows matching the filter.
    result = Ds_Stipendi.Tables("Stipendi").Select(Condizione, sort)

    If result.Length > 0 Then
      ' Ascending order puts the row with the most recent start date last.
      Return CDec(result.Last()("Importo"))
    Else
      Return 0
    End If
L0:
    ShowError()
    Resume Next
  End Function

  ''' <summary>
  ''' Returns the yearly cost-of-living amount. Rows are always filtered with anno = 0. Stato is set
  ''' to -1 only when the role's pay level is 0; otherwise it keeps the value passed in.
  ''' </summary>
  Public Function ImpContingenza(ByVal CodiceMansione As Integer, ByVal DataCalcolo As Date, Optional ByRef Stato As Integer = 0) As Decimal
    Dim LivelloStip As Integer
    LivelloStip = LivelloStipendio(CodiceMansione)
    If LivelloStip = 0 Then
      Stato = -1
      Return 0
    End If
    Dim anno As Integer = 0
    Dim vista As New DataView(Ds_Stipendi.Tables("Contingenza"))
    Dim Condizione As String = "anno = " & anno & " and livello =" & LivelloStip & " and datainizio <=#" & DataCalcolo.ToString("M/dd/yyyy") & "#"
    vista.RowFilter = Condizione
    If vista.Count > 0 Then
      ' Sorting after filtering orders only the matching rows, so the last index holds the latest
      ' start date not after DataCalcolo.
      vista.Sort = "DataInizio"
      ' The table amount is multiplied by 12: a row of 1,000 gives 12,000.
      Return CDec(vista(vista.Count - 1)("Importo") * 12)
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' Returns the yearly amount (table Importo × 12) of an increase or vacancy allowance and reports
  ''' its kind through the two ByRef strings. A row must be valid on DataCalcolo (DataInizio ≤ date
  ''' &lt; DataFine) and have anno ≤ Classe. Rows are sorted by start date, then Anno, and the last
  ''' row wins, so among rows starting on the same day the highest anno not above Classe is used.
  ''' </summary>
  Public Function VacanzAumento(ByVal DataCalcolo As Date, ByVal Classe As Integer, ByVal Mansione As Integer, ByRef CodiceTipoAumento As String, ByRef TipoAumento As String) As Decimal
    On Error GoTo L5

    Dim importo As Decimal
    Dim LivelloStip As Integer
    MessaggioErrore = ""
    LivelloStip = LivelloStipendio(Mansione)
    ' Before 1 September 1995 only rows with anno ≤ 0 can match, whatever Classe was passed.
    If DataCalcolo < DateSerial(1995, 9, 1) Then
      Classe = 0
    End If
    Dim Condizione As String = "anno <= " & Classe & " and livello = " & LivelloStip & " and datainizio <= #" & DataCalcolo.ToString("M/dd/yyyy") & "# and dataFine >#" & DataCalcolo.ToString("M/dd/yyyy") & "#"
    Dim result() As DataRow

    ' Use the Select method to find all rows matching the filter.
    result = Ds_Stipendi.Tables("VacaAumenti").Select(Condizione, "DataInizio,Anno ASC")

    If result.Length > 0 Then
      Dim TipoAumentoLetto As String = CStr(result.Last()("TipoAumento"))
      importo = CDec(result.Last()("Importo") * 12)
      CodiceTipoAumento = TipoAumentoLetto
      ' 'Au' and 'Va' get a description. 'AuNo' still returns the amount but clears both outputs.
      ' Any other code returns 0 and leaves CodiceTipoAumento holding the code that was read.
      Select Case TipoAumentoLetto
        Case "Au"
          TipoAumento = "Aumento"
        Case "Va"
          TipoAumento = "Vacanza Contr."
        Case "AuNo"
          CodiceTipoAumento = ""
          TipoAumento = ""
        Case Else
          TipoAumento = ""
          Return 0
      End Select
    Else
      MessaggioErrore = "Nessuna data trovata in compenso aggiuntivo"
      CodiceTipoAumento = ""
      TipoAumento = ""
      Return 0
    End If
    Return importo

L5:
    ShowError()
    Resume Next
  End Function

  ''' <summary>
  ''' Same lookup as VacanzAumento, but on Vacanza_Contratto and skipping rows already marked
  ''' Recuperata. _CodiceTipo is written only when a row matches; otherwise it is left unchanged.
  ''' </summary>
  Public Function ImpVacanza_Contratto(ByVal DataCalcolo As Date, ByVal Classe As Integer, ByVal Mansione As Integer, ByRef _CodiceTipo As String) As Decimal
    On Error GoTo L1

    Dim LivelloStip As Integer
    MessaggioErrore = ""
    LivelloStip = LivelloStipendio(Mansione)
    If DataCalcolo < DateSerial(1995, 9, 1) Then
      Classe = 0
    End If
    Dim Condizione As String = "anno <= " & Classe & " and livello = " & LivelloStip & " and datainizio <= #" & DataCalcolo.ToString("M/dd/yyyy") & "# and dataFine >#" & DataCalcolo.ToString("M/dd/yyyy") & "# and Recuperata = false"
    Dim result() As DataRow

    ' Use the Select method to find all rows matching the filter.
    result = Ds_Stipendi.Tables("Vacanza_Contratto").Select(Condizione, "DataInizio,Anno ASC")
    If result.Length > 0 Then
      _CodiceTipo = CStr(result.Last()("TipoAumento"))
      Return CDec(result.Last()("Importo") * 12)
    Else
      MessaggioErrore = "Nessuna data trovata in vacanza contratto"
      Return 0
    End If
    _CodiceTipo = ""
    Return 0
L1:
    ShowError()
    Resume Next
  End Function

  ''' <summary>
  ''' Returns a hard-coded yearly amount per role multiplied by Conta. The result is 0 after
  ''' DataFine95, when Conta is 0, or for a role not listed. Example: Media with Conta 3 gives 48000
  ''' × 3 = 144000.
  ''' </summary>
  Public Function ImpAumentiFunz(ByVal DataCalcolo As Date, ByVal Mansione As Integer, Conta As Byte) As Decimal
    If DataCalcolo > DataFine95 Then
      Return 0
    End If
    If Conta = 0 Then
      Return 0
    End If
    Dim importo As Long
    Select Case Mansione
      Case Ausil, ColServ
        importo = 12000
      Case AssAm, AssTe
        importo = 24000
      Case RespAm
        importo = 36000
      Case Mater, Eleme, DocRelELe
        importo = 36000
      Case Diplo
        importo = 36000
      Case Media
        importo = 48000
      Case Secon, DocRelMed, DocRelSup
        importo = 48000
      Case Conse
        importo = 60000
      Case Diret, Presi
        importo = 132000
      Case Else
        Return 0
    End Select
    Return CDec(importo * Conta)
  End Function

  ''' <summary>
  ''' Returns a hard-coded yearly amount per role times Conta, up to DataFine95. A role not listed
  ''' leaves importo at 0, so the result is 0; Conta 0 also gives 0 without a separate check.
  ''' </summary>
  Public Function ImpAumentiStip(ByVal DataCalcolo As Date, ByVal Mansione As Integer, Conta As Byte, Optional ByVal chiamante As Integer = 0) As Decimal

    If DataCalcolo > DataFine95 Then Return 0
    Dim importo As Long
    Select Case Mansione
      Case Ausil, ColServ
        importo = 216000
      Case AssAm, AssTe
        importo = 264000
      Case RespAm
        importo = 324000
      Case Mater, Eleme
        importo = 324000
      Case Diplo
        importo = 324000
      Case Media
        importo = 324000
      Case Secon
        importo = 384000
      Case Conse
        importo = 528000
      Case Diret, Presi, DirigSco
        importo = 600000
    End Select
    Return CDec(importo * Conta)
  End Function

  ''' <summary>
  ''' Returns 0 for DirigSco and AltraAmm. Any other role gets 240000 from 19/9/1992 to DataFine95,
  ''' and the To range includes both ends; outside that range the result is 0.
  ''' </summary>
  Public Function ImportiFissi(ByVal Mansione As Integer, ByVal DataCalcolo As Date) As Decimal
    ' This test must stay before the other checks, because DSGA otherwise falls into the date
    ' range below.
    If Mansione = DSGA And DataCalcolo >= DateSerial(2002, 12, 31) Then
      Return 647.79
    End If
    Select Case Mansione
      Case DirigSco, AltraAmm
        Return 0
    End Select
    Select Case DataCalcolo
      Case DateSerial(1992, 9, 19) To DataFine95
        Return 240000
      Case Else
        Return 0
    End Select
  End Function

  ''' <summary>
  ''' Returns the table amount as stored, without the ×12 used by VacanzAumento. The result is 0
  ''' before 1/4/2018 and for DirigSco. Otherwise it comes from the ElementoPerequativo row valid on
  ''' DataCalcolo with anno ≤ Anno, choosing the latest start date and then the highest anno.
  ''' </summary>
  Public Function ImpElementoPerequativo(ByVal DataCalcolo As Date, ByVal Anno As Integer, ByVal Mansione As Integer, Optional ByVal _AnnoRif As Integer = 0) As Decimal
    On Error GoTo L2

    'Data provvisoria
    If DataCalcolo < #4/1/2018# Then Return 0
    If Mansione = DirigSco Then Return 0
    Dim LivelloStip As Integer = LivelloStipendio(Mansione)
    Dim Condizione As String = "anno <= " & Anno & " and livello = " & LivelloStip & " and datainizio <= #" & DataCalcolo.ToString("M/dd/yyyy") & "# and dataFine >#" & DataCalcolo.ToString("M/dd/yyyy") & "#"
    Dim ordine As String = "DataInizio,Anno ASC"
    Dim result As DataRow() = Ds_Stipendi.Tables("ElementoPerequativo").Select(Condizione, ordine)
    If result.Length > 0 Then
      Return CDec(result.Last()("Importo"))
    Else
      Return 0
    End If
    Return 0
L2:
    ShowError()
    Resume Next
  End Function

  ''' <summary>
  ''' Same rule as ImpElementoPerequativo, applied to CompensoAggiuntivo from 1/7/1999.
  ''' </summary>
  Public Function ImpCompAggiuntivo(ByVal DataCalcolo As Date, ByVal Anno As Integer, ByVal Mansione As Integer, Optional ByVal _AnnoRif As Integer = 0) As Decimal
    On Error GoTo L2

    'Data provvisoria
    If DataCalcolo < #7/1/1999# Then Return 0
    If Mansione = DirigSco Then Return 0
    Dim LivelloStip As Integer = LivelloStipendio(Mansione)
    Dim Condizione As String = "anno <= " & Anno & " and livello = " & LivelloStip & " and datainizio <= #" & DataCalcolo.ToString("M/dd/yyyy") & "# and dataFine >#" & DataCalcolo.ToString("M/dd/yyyy") & "#"
    Dim ordine As String = "DataInizio,Anno ASC"
    Dim result As DataRow() = Ds_Stipendi.Tables("CompensoAggiuntivo").Select(Condizione, ordine)
    If result.Length > 0 Then
      Return CDec(result.Last()("Importo"))
    Else
      Return 0
    End If
    Return 0
L2:
    ShowError()
    Resume Next
  End Function

  ''' <summary>
  ''' Returns 2.5% of the base salary per step, rounded to two decimals. The salary is always read
  ''' with anno 0, whatever Anno is passed. Example: a salary of 30000 with 4 steps gives 30000 × 4
  ''' × 2.5 / 100 = 3000.
  ''' </summary>
  Friend Function ImpScattiStip(ByVal Anno As Integer, ByVal CodiceMansione As Integer, ByVal DataCalcolo As Date, Optional ByVal NumeroScatti As Integer = 0) As Decimal
    Dim importo As Decimal = 0
    If NumeroScatti = 0 Then
      Return 0
    Else
      Try
        Dim Stipend As Decimal
        Stipend = ImpStipendi(0, CodiceMansione, DataCalcolo)
        importo = Stipend * NumeroScatti * 2.5 / 100
        importo = Math.Round(importo, 2)
      Catch ex As Exception
        ' An exception is shown in a message box, and -1 tells the caller the calculation failed.
        MostraErrore(ex, "Calcolo Scatti_Tutti")
        Return -1
      End Try
      Return importo
    End If
  End Function

  ''' <summary>
  ''' Looks up like ImpStipendi, but on the Funzione table and only for dates from 1/1/1989 to
  ''' DataFine95. Its error handler has no Resume, so after ShowError the function ends and returns
  ''' 0.
  ''' </summary>
  Public Function ImpFunzione(ByVal Anno As Integer, ByVal CodiceMansione As Integer, ByVal DataCalcolo As Date) As Decimal
    On Error GoTo L0

    If Anno < 0 Then
      Return 0
    End If
    If DataCalcolo > DataFine95 Then
      Return 0
    End If
    If DataCalcolo < #1/1/1989# Then
      Return 0
    End If
    Dim LivelloStip As Integer = LivelloStipendio(CodiceMansione)
    Dim Condizione As String = "anno = " & Anno & " and livello =" & LivelloStip & " and datainizio <=#" & DataCalcolo.ToString("M/dd/yyyy") & "#"
    Dim sort As String = "DataInizio ASC"
    Dim result() As DataRow
    result = Ds_Stipendi.Tables("Funzione").Select(Condizione, sort)
    If result.Length > 0 Then
      Return CDec(result.Last()("Importo"))
    End If
    Return 0
L0:
    ShowError()
  End Function

  Friend Function ImpAumenti_2025(ByVal _Vacanza As Decimal, ByVal _DataCalcolo As Date) As Decimal

    Return 0

  End Function
  ''' <summary>
  ''' Finds the role code through TabMansione's primary key and reads its LivelloStipendio. An
  ''' unknown code sets MessaggioErrore and returns -1.
  ''' </summary>
  Public Function LivelloStipendio(ByVal CodiceMansione As Integer) As Integer
    If (Ds_Stipendi.Tables("TabMansione").Rows.Find(CodiceMansione) IsNot Nothing) Then
      Return CInt(Ds_Stipendi.Tables("TabMansione").Rows.Find(CodiceMansione).Item("LivelloStipendio"))
    Else
      MessaggioErrore = "Errore nel codice della Mansione"
      Return -1
    End If
  End Function

  ''' <summary>
  ''' Used by the On Error handlers: builds a message from the current Err object and shows it in a
  ''' modal box. The error text is added only when the error number is positive.
  ''' </summary>
  Private Sub ShowError()
    Dim Mess As String
    Mess = "Si è verificato il seguente errore:" & vbTab & vbCr & vbCr
    If Err.Number > 0 Then
      Mess &= ErrorToString() & vbCr
    End If
    Mess &= "Numero: " & Err.Number
    MsgBox(Mess)
  End Sub

  ''' <summary>
  ''' Shows a caught exception in a critical message box titled with RegApplicazione; an empty
  ''' Posizione is replaced by a generic prefix.
  ''' </summary>
  Public Sub MostraErrore(ByVal ex As Exception, ByVal Posizione As String, Optional ByVal NomeFunzione As String = "")
    Dim mess As String = ""
    If Posizione = "" Then
      mess = "Errore Generico "
    Else
      mess = Posizione & vbCrLf & _
        "ERRORE: "
    End If
    MsgBox(mess & ex.Message & vbCrLf & NomeFunzione, MsgBoxStyle.Critical, RegApplicazione)
  End Sub

End Class
