''' <summary>
''' Rates of the regional IRPEF surcharge (addizionale regionale) by region code and start date.
''' Each region carries the national base rate of each period (0.5% from 1998, 0.9% from 2000,
''' 1.23% from 2011); a region's own rates are its one line of Aliquote.
''' </summary>
Public Class ClsTassaRegione
    Public TabAliquoteRegione As New DataTable("TabAliquoteRegione")

    Sub New()
        With TabAliquoteRegione
            .Columns.Add("CodiceRegione", Type.GetType("System.String"))
            .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
            .Columns.Add("Percentuale", Type.GetType("System.Single"))
        End With
        Dim DataInizio() As DateTime = {#1/1/1998#, #1/1/2000#, #1/1/2011#}
        ' ISTAT region codes, as the program's Integer CodiceRegione gives them.
        Dim Aliquote(,) As Single = {{0.5, 0.9, 1.23}, ' 1 Piemonte
                                     {0.5, 0.9, 1.23}, ' 2 Valle d'Aosta
                                     {0.5, 0.9, 1.23}, ' 3 Lombardia
                                     {0.5, 0.9, 1.23}, ' 4 Trentino-Alto Adige
                                     {0.5, 0.9, 1.23}, ' 5 Veneto
                                     {0.5, 0.9, 1.23}, ' 6 Friuli-Venezia Giulia
                                     {0.5, 0.9, 1.23}, ' 7 Liguria
                                     {0.5, 0.9, 1.23}, ' 8 Emilia-Romagna
                                     {0.5, 0.9, 1.23}, ' 9 Toscana
                                     {0.5, 0.9, 1.23}, ' 10 Umbria
                                     {0.5, 0.9, 1.23}, ' 11 Marche
                                     {0.5, 0.9, 1.23}, ' 12 Lazio
                                     {0.5, 0.9, 1.23}, ' 13 Abruzzo
                                     {0.5, 0.9, 1.23}, ' 14 Molise
                                     {0.5, 0.9, 1.23}, ' 15 Campania
                                     {0.5, 0.9, 1.23}, ' 16 Puglia
                                     {0.5, 0.9, 1.23}, ' 17 Basilicata
                                     {0.5, 0.9, 1.23}, ' 18 Calabria
                                     {0.5, 0.9, 1.23}, ' 19 Sicilia
                                     {0.5, 0.9, 1.23}} ' 20 Sardegna
        For Regione As Integer = 0 To Aliquote.GetUpperBound(0)
            For I As Integer = 0 To DataInizio.Count - 1
                Dim Riga As DataRow = TabAliquoteRegione.NewRow()
                With Riga
                    .Item("CodiceRegione") = (Regione + 1).ToString
                    .Item("DataInizio") = DataInizio(I)
                    .Item("Percentuale") = Aliquote(Regione, I)
                    TabAliquoteRegione.Rows.Add(Riga)
                End With
            Next
        Next
    End Sub
End Class
