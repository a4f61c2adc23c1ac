''' <summary>
''' The constructor builds the column layout of the ImportiPosizioniEconomiche table: start and end
''' dates, level, year, amount, last date and a Recuperata flag. These are the same columns the
''' amount lookups filter on. Because ClsLegge_Importi inherits this class, each of its instances
''' gets this table, empty, since no rows are added here.
''' </summary>
Public Class ClsTabelleStipendi
  Friend ImportiPosizioniEconomiche As New DataTable("ImportiPosizioniEconomiche")

  Public Sub New()
    CreaTabelle()
  End Sub

  ''' <summary>
  ''' If a column definition fails, a message box reports it instead of the error being thrown, so
  ''' construction still completes with the columns added so far.
  ''' </summary>
  Private Sub CreaTabelle()
    Dim NomeTabella As String = ""
    Try
      NomeTabella = "Importi Posizioni Economiche"
      With ImportiPosizioniEconomiche
        Dim DataInizio As New DataColumn("DataInizio")
        DataInizio.DataType = System.Type.GetType("System.DateTime")
        .Columns.Add(DataInizio)
        Dim DataFine As New DataColumn("DataFine")
        DataFine.DataType = System.Type.GetType("System.DateTime")
        .Columns.Add(DataFine)
        Dim Livello As New DataColumn("Livello")
        Livello.DataType = System.Type.GetType("System.Int16")
        .Columns.Add(Livello)
        Dim Anno As New DataColumn("Anno")
        Anno.DataType = System.Type.GetType("System.Int16")
        .Columns.Add(Anno)
        Dim Importo As New DataColumn("Importo")
        Importo.DataType = System.Type.GetType("System.Decimal")
        .Columns.Add(Importo)
        Dim DataUltima As New DataColumn("DataUltima")
        DataUltima.DataType = System.Type.GetType("System.DateTime")
        .Columns.Add(DataUltima)
        Dim Recuperata As New DataColumn("Recuperata")
        Recuperata.DataType = System.Type.GetType("System.Boolean")
        .Columns.Add(Recuperata)

      End With
    Catch ex As Exception
      MsgBox(NomeTabella & ex.Message & vbCrLf & "Crea Tabella", MsgBoxStyle.Critical, "Importi Posizioni Economiche")
    End Try
  End Sub

End Class
