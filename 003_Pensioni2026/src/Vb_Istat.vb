''' <summary>
''' Builds and queries in-memory reference tables for pension calculations: monthly and annual Istat
''' indices from 1960 to 2025, base-change linking coefficients, INPS indices, PIL indices and a
''' contributive percentage table. Crea_DsISTAT must run first. It creates the tables in the shared
''' DsIstat, fills them from literal arrays, and then derives TabIstatRivalutato by multiplying each
''' year by the compound linking coefficient of its base period, so values from different bases
''' share one chained scale. The lookup functions read these tables by year with Rows.Find, clamp
''' years past the last loaded one and return negative or neutral sentinels for missing years.
''' Calcola_Coef_QuotaB builds on those lookups to fill Tab_Coef_QuotaB, while
''' CaricaTabellaContributiva separately fills tables in DsArchivi and DsStipendi.
''' </summary>
Module Vb_Istat

    ''' <summary>
    ''' Every routine here shares this data set, and it stays empty until Crea_DsISTAT runs; a
    ''' second run would throw, because Tables.Add rejects a table name that already exists in the
    ''' set.
    ''' </summary>
    Friend DsIstat As New DataSet

#Region "Indici Istat"

    ''' <summary>
    ''' The order is required: all tables are created before any load, and CaricaDatiTabelle must
    ''' fill TabellaRaccordi before RivalutaIstat looks up each year's range there.
    ''' </summary>
    Friend Sub Crea_DsISTAT()
        Dim CreaTab As New ClsCreaTabelle
        ' NEW
        CreaTab.CreaTabellaIndiciIstat(DsIstat.Tables.Add("TabIndiciIstat"))
        ' Shares the TabIndiciIstat layout, so RivalutaIstat can copy values into it by ordinal
        ' position.
        CreaTab.CreaTabellaIndiciIstat(DsIstat.Tables.Add("TabIstatRivalutato"))

        'OLD
        CreaTab.CreaTabellaRaccordi(DsIstat.Tables.Add("TabellaRaccordi"))
        ' Each table is added and handed straight to its ClsCreaTabelle method; the loaders below
        ' refer to the tables only by these exact names.
        CreaTab.CreaTabellaIndicePIL(DsIstat.Tables.Add("TabIndicePIL"))
        CreaTab.CreaTabellaIndiceINPS(DsIstat.Tables.Add("TabIndiciINPS"))
        CreaTab.CreaTab_Coef_QuotaB(DsIstat.Tables.Add("Tab_Coef_QuotaB"))

        'New
        CaricaDatiIndiciIstat(DsIstat.Tables("TabIndiciIstat"))
        ' Writes to TabellaRaccordi, TabIndiciINPS and TabIndicePIL directly through DsIstat
        ' rather than through parameters.
        CaricaDatiTabelle()

        ' If TabellaRaccordi were empty here, the first Select would match nothing and the
        ' rivalued table would stay empty.
        RivalutaIstat(DsIstat.Tables("TabIndiciIstat"), DsIstat.Tables("TabIstatRivalutato"))
    End Sub

    ''' <summary>
    ''' Loads the years in four separate Try blocks. An error in one block, such as an array shorter
    ''' than its year list, stops only that block, keeps the rows it already added, and lets the
    ''' later blocks run.
    ''' </summary>
    Private Sub CaricaDatiIndiciIstat(ByVal _Tabella As DataTable)
        Try
            ' Valore Mensile degli Indici Istat
            Dim AnniIni() As Integer = {1960, 1961, 1962, 1963, 1964, 1965, 1966, 1967, 1968, 1969, 1970, 1971, 1972, 1973, 1974, 1975, 1976, 1977, 1978, 1979}
            Dim Indice_Gennaio() As Single = {68.3, 69.6, 102.7, 109.6, 116.8, 123.4, 126.7, 101.2, 103, 104.3, 109.1, 102.8, 107.7, 116.4, 130.8, 163.6, 181.5, 110, 125.9, 142.2}
            Dim Indice_Febbraio() As Single = {68.1, 69.6, 102.8, 111.6, 117.1, 123.6, 126.7, 101.1, 102.9, 104.3, 109.9, 103.1, 108.3, 117.5, 133, 165.5, 184.5, 112.5, 127.2, 144.3}
            Dim Indice_Marzo() As Single = {67.8, 69.7, 103.4, 112.1, 117.6, 123.9, 126.8, 101.3, 103, 104.7, 110.2, 103.6, 108.6, 118.5, 136.9, 165.7, 188.4, 114.2, 128.5, 146.1}
            Dim Indice_Aprile() As Single = {67.9, 70.1, 104.1, 112.7, 118.1, 124.2, 127.2, 101.5, 103.2, 105.2, 110.7, 103.9, 108.9, 119.9, 136.8, 168, 194, 115.4, 129.9, 148.5}
            Dim Indice_Maggio() As Single = {68.2, 70.3, 104.7, 112.7, 118.6, 124.6, 127.5, 101.7, 103.3, 106.4, 111.1, 104.5, 109.6, 121.6, 140.6, 169.1, 197.3, 116.9, 131.3, 150.4}
            Dim Indice_Giugno() As Single = {68.5, 70.4, 105.2, 112.7, 119.7, 124.9, 127.4, 101.9, 103.2, 105.8, 111.3, 104.8, 110.2, 122.4, 143.6, 170.8, 198.2, 118, 132.4, 151.9}
            Dim Indice_Luglio() As Single = {68.7, 70.4, 105.6, 112.6, 120.4, 125.3, 127.5, 102.1, 103.1, 106.5, 111.5, 105.2, 110.7, 123, 146.8, 171.8, 199.4, 118.9, 133.4, 153.3}
            Dim Indice_Agosto() As Single = {68.6, 70.5, 105.4, 112.8, 120.6, 125.4, 127.4, 102.3, 103.2, 106.8, 111.8, 105.5, 111.3, 123.6, 149.8, 172.7, 201.1, 119.7, 134, 154.8}
            Dim Indice_Settembre() As Single = {68.5, 70.7, 105.9, 113.9, 121.1, 125.6, 127.4, 102.7, 103.4, 107.1, 112.7, 106.1, 112.4, 124.2, 154.7, 174.3, 204.7, 121, 135.8, 158.6}
            Dim Indice_Ottobre() As Single = {68.5, 70.8, 106.3, 115, 121.8, 125.7, 127.8, 102.6, 103.5, 107.6, 113.2, 106.6, 113.9, 125.6, 157.9, 175.6, 211.6, 122.3, 137.3, 162.3}
            Dim Indice_Novembre() As Single = {68.8, 71.3, 106.7, 115, 122.3, 125.8, 128.2, 102.6, 103.6, 108, 113.8, 106.9, 114.7, 127, 160.3, 178, 216.1, 124.1, 138.5, 164.4}
            Dim Indice_Dicembre() As Single = {69, 71.7, 107.8, 115.7, 122.8, 126.3, 128.6, 102.6, 104, 108.5, 114.3, 107.1, 115, 129.1, 161.7, 179.7, 218.8, 124.7, 139.5, 167.1}
            Dim Indice_Media() As Single = {68.4, 70.4, 105.1, 113, 119.7, 124.9, 127.4, 102, 103.3, 106.2, 111.6, 106, 110.9, 122.4, 146.1, 171.2, 199.6, 118.1, 132.8, 153.7}
            Dim Inflazione() As Single = {2.7, 2.9, 5.1, 7.5, 5.9, 4.3, 2, 2, 1.3, 2.8, 5.1, 5, 5.6, 10.4, 19.4, 17.2, 16.5, 18.1, 12.4, 15.7}
            ' RivalutaIstat takes its scaling factor from TabellaRaccordi, not from this per-year
            ' column.
            Dim CoeffRaccordo() As Single = {1, 1, 1, 1, 1, 1, 1, 1.274, 1.274, 1.274, 1.274, 1.116, 1.116, 1.116, 1.116, 1.116, 1.116, 1.996, 1.996, 1.996}
            For K As Integer = 0 To AnniIni.Count - 1
                ' NewRow only builds a detached row; it joins the table at Rows.Add, where the
                ' table's constraints are checked.
                Dim RigaAvvioArray As DataRow = _Tabella.NewRow
                With RigaAvvioArray
                    .Item("Anno") = AnniIni(K)
                    .Item("Gennaio") = Indice_Gennaio(K)
                    .Item("Febbraio") = Indice_Febbraio(K)
                    .Item("Marzo") = Indice_Marzo(K)
                    .Item("Aprile") = Indice_Aprile(K)
                    .Item("Maggio") = Indice_Maggio(K)
                    .Item("Giugno") = Indice_Giugno(K)
                    .Item("Luglio") = Indice_Luglio(K)
                    .Item("Agosto") = Indice_Agosto(K)
                    .Item("Settembre") = Indice_Settembre(K)
                    .Item("Ottobre") = Indice_Ottobre(K)
                    .Item("Novembre") = Indice_Novembre(K)
                    .Item("Dicembre") = Indice_Dicembre(K)
                    .Item("Media") = Indice_Media(K)
                    .Item("Inflazione") = Inflazione(K)
                    .Item("CoeffRaccordo") = CoeffRaccordo(K)
                End With
                _Tabella.Rows.Add(RigaAvvioArray)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Carica Indici Istat", "")
        End Try

        Try
            ' Valore Mensile degli Indici Istat
            Dim AnniIni() As Integer = {1980, 1981, 1982, 1983, 1984, 1985, 1986, 1987, 1988, 1989, 1990, 1991, 1992}
            Dim Indice_Gennaio() As Single = {172.6, 110.1, 129.1, 150.3, 169.1, 183.7, 104, 108.7, 114.1, 120.6, 103.3, 110, 116.7}
            Dim Indice_Febbraio() As Single = {175.6, 112.1, 130.8, 152.2, 170.9, 185.6, 104.7, 109.1, 114.4, 121.6, 104, 111, 116.9}
            Dim Indice_Marzo() As Single = {177.2, 113.7, 132, 153.7, 172.1, 186.9, 105.1, 109.5, 114.9, 122.2, 104.4, 111.3, 117.4}
            Dim Indice_Aprile() As Single = {180, 115.3, 133.2, 155.3, 173.3, 188.5, 105.4, 109.8, 115.3, 123, 104.8, 111.8, 117.9}
            Dim Indice_Maggio() As Single = {181.6, 116.9, 134.7, 156.8, 174.3, 189.6, 105.8, 110.2, 115.6, 123.5, 105.1, 112.2, 118.5}
            Dim Indice_Giugno() As Single = {183.3, 118.1, 136, 157.7, 175.3, 190.6, 106.2, 110.6, 116, 124.1, 105.5, 112.8, 118.9}
            Dim Indice_Luglio() As Single = {186.4, 119.1, 138, 159.2, 175.9, 191.2, 106.2, 110.9, 116.3, 124.4, 105.9, 113, 119.1}
            Dim Indice_Agosto() As Single = {188.3, 119.9, 140.5, 159.8, 176.4, 191.6, 106.4, 111.2, 116.8, 124.6, 106.6, 113.3, 119.2}
            Dim Indice_Settembre() As Single = {192.3, 121.6, 142.5, 161.9, 177.7, 192.4, 106.7, 112, 117.4, 125.2, 107.2, 113.8, 119.6}
            Dim Indice_Ottobre() As Single = {195.6, 124, 145.3, 164.6, 179.5, 194.7, 107.3, 113, 118.3, 126.4, 108.1, 114.7, 120.3}
            Dim Indice_Novembre() As Single = {199.7, 126.1, 147.2, 166.3, 180.6, 196.1, 107.7, 113.3, 119.3, 126.9, 108.8, 115.5, 121}
            Dim Indice_Dicembre() As Single = {202.3, 127.4, 148.2, 167.1, 181.8, 197.4, 108, 113.5, 119.7, 127.5, 109.2, 115.8, 121.2}
            Dim Indice_Media() As Single = {186.2, 118.7, 138.1, 158.7, 175.6, 190.7, 106.1, 111, 116.5, 124.2, 106.1, 112.9, 118.9}
            Dim Inflazione() As Single = {21.1, 18.7, 16.3, 15, 10.6, 8.6, 6.1, 4.6, 5, 6.6, 6.1, 6.4, 5.4}
            Dim CoeffRaccordo() As Single = {1.996, 1.862, 1.862, 1.862, 1.862, 1.862, 1.907, 1.907, 1.907, 1.907, 1.242, 1.242, 1.242}
            For K As Integer = 0 To AnniIni.Count - 1
                Dim RigaAvvioArray As DataRow = _Tabella.NewRow
                With RigaAvvioArray
                    .Item("Anno") = AnniIni(K)
                    .Item("Gennaio") = Indice_Gennaio(K)
                    .Item("Febbraio") = Indice_Febbraio(K)
                    .Item("Marzo") = Indice_Marzo(K)
                    .Item("Aprile") = Indice_Aprile(K)
                    .Item("Maggio") = Indice_Maggio(K)
                    .Item("Giugno") = Indice_Giugno(K)
                    .Item("Luglio") = Indice_Luglio(K)
                    .Item("Agosto") = Indice_Agosto(K)
                    .Item("Settembre") = Indice_Settembre(K)
                    .Item("Ottobre") = Indice_Ottobre(K)
                    .Item("Novembre") = Indice_Novembre(K)
                    .Item("Dicembre") = Indice_Dicembre(K)
                    .Item("Media") = Indice_Media(K)
                    .Item("Inflazione") = Inflazione(K)
                    .Item("CoeffRaccordo") = CoeffRaccordo(K)
                End With
                _Tabella.Rows.Add(RigaAvvioArray)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Carica Indici Istat", "")
        End Try

        Try
            ' Valore Mensile degli Indici Istat
            Dim AnniIni() As Integer = {1993, 1994, 1995, 1996, 1997, 1998, 1999, 2000, 2001, 2002, 2003, 2004, 2005, 2006, 2007, 2008, 2009}
            Dim Indice_Gennaio() As Single = {102.3, 106.6, 110.7, 102.4, 105.1, 106.8, 108.2, 110.5, 113.9, 116.5, 119.6, 122, 123.9, 126.6, 128.5, 132.2, 134.2}
            Dim Indice_Febbraio() As Single = {102.7, 107, 111.6, 102.7, 105.2, 107.1, 108.4, 111, 114.3, 116.9, 119.8, 122.4, 124.3, 126.9, 128.8, 132.5, 134.5}
            Dim Indice_Marzo() As Single = {102.9, 107.2, 112.5, 103, 105.3, 107.1, 108.6, 111.3, 114.8, 117.2, 120.2, 122.5, 124.5, 127.1, 129, 133.2, 134.5}
            Dim Indice_Aprile() As Single = {103.3, 107.5, 113.1, 103.6, 105.4, 107.3, 109, 111.4, 114.8, 117.5, 120.4, 122.8, 124.9, 127.4, 129.2, 133.5, 134.8}
            Dim Indice_Maggio() As Single = {103.7, 107.9, 113.8, 104, 105.7, 107.5, 109.2, 111.7, 115.1, 117.7, 120.5, 123, 125.1, 127.8, 129.6, 134.2, 135.1}
            Dim Indice_Giugno() As Single = {104.2, 108.1, 114.4, 104.2, 105.7, 107.6, 109.2, 112.1, 115.3, 117.9, 120.6, 123.3, 125.3, 127.9, 129.9, 134.8, 135.5}
            Dim Indice_Luglio() As Single = {104.6, 108.4, 114.5, 104, 105.7, 107.6, 109.4, 112.3, 115.3, 118, 120.9, 123.4, 125.6, 128.2, 130.2, 135.4, 135.3}
            Dim Indice_Agosto() As Single = {104.7, 108.6, 114.9, 104.1, 105.7, 107.7, 109.4, 112.3, 115.3, 118.2, 121.1, 123.6, 125.8, 128.4, 130.4, 135.5, 135.8}
            Dim Indice_Settembre() As Single = {104.8, 108.9, 115.2, 104.4, 105.9, 107.8, 109.7, 112.5, 115.4, 118.4, 121.4, 123.6, 125.9, 128.4, 130.4, 135.2, 135.4}
            Dim Indice_Ottobre() As Single = {105.5, 109.5, 115.8, 104.5, 106.2, 108, 109.9, 112.8, 115.7, 118.7, 121.5, 123.6, 126.1, 128.2, 130.8, 135.2, 135.5}
            Dim Indice_Novembre() As Single = {106, 109.9, 116.5, 104.8, 106.5, 108.1, 110.3, 113.3, 115.9, 119, 121.8, 123.9, 126.1, 128.3, 131.3, 134.7, 135.6}
            Dim Indice_Dicembre() As Single = {106, 110.3, 116.7, 104.9, 106.5, 108.1, 110.4, 113.4, 116, 119.1, 121.8, 123.9, 126.3, 128.8, 131.8, 134.5, 135.8}
            Dim Indice_Media() As Single = {104.2, 108.3, 114.1, 103.9, 105.7, 107.6, 109.3, 112.1, 115.1, 117.9, 120.8, 123.2, 125.3, 127.8, 130, 134.2, 135.2}
            Dim Inflazione() As Single = {4.2, 3.9, 5.4, 3.9, 1.7, 1.8, 1.6, 2.6, 2.7, 2.8, 2.5, 2, 1.7, 2, 0, 3.2, 0.7}
            Dim CoeffRaccordo() As Single = {1.189, 1.189, 1.189, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141, 1.141}
            For K As Integer = 0 To AnniIni.Count - 1
                Dim RigaAvvioArray As DataRow = _Tabella.NewRow
                With RigaAvvioArray
                    .Item("Anno") = AnniIni(K)
                    .Item("Gennaio") = Indice_Gennaio(K)
                    .Item("Febbraio") = Indice_Febbraio(K)
                    .Item("Marzo") = Indice_Marzo(K)
                    .Item("Aprile") = Indice_Aprile(K)
                    .Item("Maggio") = Indice_Maggio(K)
                    .Item("Giugno") = Indice_Giugno(K)
                    .Item("Luglio") = Indice_Luglio(K)
                    .Item("Agosto") = Indice_Agosto(K)
                    .Item("Settembre") = Indice_Settembre(K)
                    .Item("Ottobre") = Indice_Ottobre(K)
                    .Item("Novembre") = Indice_Novembre(K)
                    .Item("Dicembre") = Indice_Dicembre(K)
                    .Item("Media") = Indice_Media(K)
                    .Item("Inflazione") = Inflazione(K)
                    .Item("CoeffRaccordo") = CoeffRaccordo(K)
                End With
                _Tabella.Rows.Add(RigaAvvioArray)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Carica Indici Istat", "")
        End Try

        Try
            ' Valore Mensile degli Indici Istat
            Dim AnniIni() As Integer = {2010, 2011, 2012, 2013, 2014, 2015, 2016, 2017, 2018, 2019, 2020, 2021, 2022, 2023, 2024, 2025}
            Dim Indice_Gennaio() As Single = {136, 101.2, 104.4, 106.7, 107.3, 106.5, 99.7, 100.6, 101.5, 102.2, 102.7, 102.9, 107.7, 118.3, 119.3, 120.9}
            Dim Indice_Febbraio() As Single = {136.2, 101.5, 104.8, 106.7, 107.2, 106.8, 99.5, 101, 101.5, 102.3, 102.5, 103, 108.8, 118.5, 119.3, 121.1}
            Dim Indice_Marzo() As Single = {136.5, 101.9, 105.2, 106.9, 107.2, 107, 99.6, 101, 101.7, 102.5, 102.6, 103.3, 109.9, 118, 119.4, 121.4}
            Dim Indice_Aprile() As Single = {137, 102.4, 105.7, 106.9, 107.2, 107.1, 99.6, 101.3, 101.7, 102.6, 102.5, 103.7, 109.7, 118.4, 119.3, 121.3}
            Dim Indice_Maggio() As Single = {137.1, 102.5, 105.6, 106.9, 107.4, 107.2, 99.7, 101.1, 102, 102.7, 102.3, 103.6, 110.6, 118.6, 119.5, 121.2}
            Dim Indice_Giugno() As Single = {137.1, 102.6, 105.8, 107.1, 107.3, 107.3, 99.9, 101, 102.2, 102.7, 102.4, 103.8, 111.9, 118.6, 119.5, 121.3}
            Dim Indice_Luglio() As Single = {137.6, 102.9, 105.9, 107.2, 107.4, 107.2, 100, 101, 102.5, 102.7, 102.3, 104.2, 112.3, 118.7, 120, 121.8}
            Dim Indice_Agosto() As Single = {137.9, 103.2, 106.4, 107.6, 107.3, 107.4, 100.2, 101.4, 102.9, 103.2, 102.5, 104.7, 113.2, 119.1, 120.1, 121.8}
            Dim Indice_Settembre() As Single = {137.5, 103.2, 106.4, 107.2, 107.5, 107, 100, 101.1, 102.4, 102.5, 101.9, 104.5, 113.5, 119.3, 120, 121.7}
            Dim Indice_Ottobre() As Single = {137.8, 103.6, 106.4, 107.1, 107.1, 107.2, 100, 100.9, 102.4, 102.4, 102, 105.1, 117.2, 119.2, 120.1, 121.4}
            Dim Indice_Novembre() As Single = {137.9, 103.7, 106.2, 106.8, 107.2, 107, 100, 100.8, 102.2, 102.3, 102, 105.7, 117.9, 118.7, 120.1, 121.5}
            Dim Indice_Dicembre() As Single = {138.4, 104, 106.5, 107.1, 107, 107.1, 100.3, 101.1, 102.1, 102.5, 102.3, 106.2, 118.2, 118.9, 120.2, 121.5}
            Dim Indice_Media() As Single = {137.3, 102.7, 105.8, 107, 107.2, 107.1, 99.9, 101, 102.1, 102.6, 102.3, 104.2, 112.6, 118.7, 119.7, 121.4}
            Dim Inflazione() As Single = {1.6, 2.7, 3, 1.1, 0.4, 0, -0.1, 1.1, 0, 0, 0, 0, 0, 0, 0, 0}
            Dim CoeffRaccordo() As Single = {1.141, 1.373, 1.373, 1.373, 1.373, 1.373, 1.07, 1.07, 1.07, 1.07, 1.07, 1.07, 1.07, 1.07, 1.07, 1.07}
            For K As Integer = 0 To AnniIni.Count - 1
                Dim RigaAvvioArray As DataRow = _Tabella.NewRow
                With RigaAvvioArray
                    .Item("Anno") = AnniIni(K)
                    .Item("Gennaio") = Indice_Gennaio(K)
                    .Item("Febbraio") = Indice_Febbraio(K)
                    .Item("Marzo") = Indice_Marzo(K)
                    .Item("Aprile") = Indice_Aprile(K)
                    .Item("Maggio") = Indice_Maggio(K)
                    .Item("Giugno") = Indice_Giugno(K)
                    .Item("Luglio") = Indice_Luglio(K)
                    .Item("Agosto") = Indice_Agosto(K)
                    .Item("Settembre") = Indice_Settembre(K)
                    .Item("Ottobre") = Indice_Ottobre(K)
                    .Item("Novembre") = Indice_Novembre(K)
                    .Item("Dicembre") = Indice_Dicembre(K)
                    .Item("Media") = Indice_Media(K)
                    .Item("Inflazione") = Inflazione(K)
                    .Item("CoeffRaccordo") = CoeffRaccordo(K)
                End With
                _Tabella.Rows.Add(RigaAvvioArray)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Carica Indici Istat", "")
        End Try

    End Sub

    ''' <summary>
    ''' Three independent Try blocks fill the linking, INPS and PIL tables; a failure in one is
    ''' passed to MostraErrore and the others still load.
    ''' </summary>
    Private Sub CaricaDatiTabelle()
        'TabellaRaccordi
        Try
            ' Anni di Base
            Dim Anno_Base() As Integer = {1960, 1966, 1970, 1976, 1980, 1985, 1989, 1992, 1995, 2010, 2015, 2025}

            ' Anno Iniziale
            Dim AnnoIni() As Integer = {1947, 1967, 1971, 1977, 1981, 1986, 1990, 1993, 1996, 2011, 2016, 2026}

            ' Anno Finale
            Dim AnnoFin() As Integer = {1966, 1970, 1976, 1980, 1985, 1989, 1992, 1995, 2010, 2015, 2025, 2100}

            ' Coefficenti di Raccordo
            Dim Coefficiente() As Single = {1, 1.274, 1.116, 1.996, 1.862, 1.907, 1.242, 1.189, 1.141, 1.373, 1.07, 1.214}

            ' Coefficiente Raccordo
            Dim Racc_Composto As Single = 1.0
            ' The ranges run from 1947 to 2100 with no gaps or overlaps: 1966 ends where 1967
            ' starts, and so on. RivalutaIstat depends on this, because it needs exactly one
            ' matching range per year.
            For K As Integer = 0 To Anno_Base.Count - 1

                ' This keeps a running product of the coefficients up to and including this row:
                ' 1, then 1.274, then 1.274 × 1.116 ≈ 1.4218, then × 1.996 ≈ 2.8379. The arrays
                ' must therefore stay in chronological order for the chain to be right.
                Racc_Composto *= Coefficiente(K)

                Dim RigaAvvioArray As DataRow = DsIstat.Tables("TabellaRaccordi").NewRow
                With RigaAvvioArray
                    .Item("AnnoBase") = Anno_Base(K)
                    .Item("AnnoIniziale") = AnnoIni(K)
                    .Item("AnnoFinale") = AnnoFin(K)
                    .Item("CoefficienteRaccordo") = Coefficiente(K)
                    ' The product is stored as Single, so single-precision rounding of the chain
                    ' reaches every rivalued value.
                    .Item("CoeffRacc_Comp") = Racc_Composto
                End With
                DsIstat.Tables("TabellaRaccordi").Rows.Add(RigaAvvioArray)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Carica Coefficienti di raccordo", "")
        End Try

        'Indice INPS
        Try
            ' INPS index by year from 1993 to 2024; Indice_INPS clamps later years to 2024 and
            ' returns Single.MinValue before 1993.
            Dim AnnoBase() As Integer = {1993, 1994, 1995, 1996, 1997, 1998, 1999, 2000, 2001, 2002, 2003, 2004, 2005, 2006, 2007, 2008, 2009, 2010, 2011, 2012, 2013, 2014, 2015, 2016, 2017, 2018, 2019, 2020, 2021, 2022, 2023, 2024}
            Dim IndiceINPS() As Single = {104.2, 108.3, 114.1, 118.5499, 120.6037, 122.7716, 124.7113, 127.9061, 131.3295, 134.5239, 137.8326, 140.5712, 142.9673, 145.8198, 148.33, 153.1222, 154.1491, 156.6593, 160.881, 165.7074, 167.5302, 167.8653, 167.8653, 167.8653, 169.7116, 171.5786, 172.4365, 172.4365, 175.7128, 189.9455, 200.2026, 201.8042}
            For K As Integer = 0 To AnnoBase.Count - 1
                Dim riga As DataRow = DsIstat.Tables("TabIndiciINPS").NewRow
                With riga
                    .Item("AnnoBase") = AnnoBase(K)
                    .Item("IndiceINPS") = IndiceINPS(K)
                End With
                DsIstat.Tables("TabIndiciINPS").Rows.Add(riga)
            Next
        Catch ex As Exception
            MostraErrore(ex, "Carica Caabella degli indici INPS", "")
        End Try

        Try
            ' PIL index by year from 1987 to 2027; PILIndice returns 1.0 for any year outside this
            ' list.
            Dim Anni() As Integer = {1987, 1988, 1989, 1990, 1991, 1992, 1993, 1994, 1995, 1996, 1997, 1998, 1999, 2000, 2001, 2002, 2003, 2004, 2005, 2006, 2007, 2008, 2009, 2010, 2011, 2012, 2013, 2014, 2015, 2016, 2017, 2018, 2019, 2020, 2021, 2022, 2023, 2024, 2025, 2026, 2027}
            Dim IndicePIL() As Single = {1.142703, 1.126341, 1.115314, 1.105217, 1.101013, 1.09775, 1.088611, 1.072991, 1.065726, 1.062054, 1.055871, 1.053597, 1.056503, 1.051781, 1.047781, 1.043679, 1.041614, 1.039272, 1.040506, 1.035386, 1.033937, 1.034625, 1.033201, 1.017935, 1.016165, 1.011344, 1.001643, 1, 1.005058, 1.004648, 1.005205, 1.013478, 1.018254, 1.019199, 1, 1.099758, 1.023082, 1.036622, 1.040445, 1, 1}
            For K As Integer = 0 To Anni.Count - 1
                Dim riga As DataRow = DsIstat.Tables("TabIndicePIL").NewRow
                With riga
                    .Item("Anno") = Anni(K)
                    .Item("IndicePIL") = IndicePIL(K)
                End With
                DsIstat.Tables("TabIndicePIL").Rows.Add(riga)
            Next
        Catch ex As Exception
            MostraErrore(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Scales each year by its compound coefficient: positions 1 to 13 are multiplied, 14 and 15
    ''' are copied unchanged, and the coefficient itself goes to position 16. For 1968 the range
    ''' 1967-1970 gives 1.274, so a January value of 103 becomes about 131.222; years up to 1966
    ''' keep a factor of 1.
    ''' </summary>
    Private Sub RivalutaIstat(ByVal _TabBase As DataTable, ByVal _TabRivalutato As DataTable)
        ' Cleared first, so a repeated call rebuilds the table rather than appending to it.
        _TabRivalutato.Clear()
        Dim Racc_Composto As Single = 1
        For Each RigaIniziale As DataRow In _TabBase.Rows
            Dim AnnoApp As Integer = RigaIniziale.Item("Anno")
            ' For 1968 the filter reads AnnoIniziale <= 1968 And AnnoFinale >= 1968; Anno is an
            ' Integer, so concatenation yields a plain number.
            Dim Filtro As String = "AnnoIniziale <= " & AnnoApp & " And AnnoFinale >=  " & AnnoApp & ""
            Dim Ris() As DataRow = DsIstat.Tables("TabellaRaccordi").Select(Filtro)
            ' Zero or several matching ranges end the whole routine, not just this year. Every
            ' later year is then absent, and lookups for those years return their missing-year
            ' sentinels.
            If Not Ris.Length = 1 Then Exit Sub
            Racc_Composto = Ris(0)("CoeffRacc_Comp")
            Dim RigaAvvioArray As DataRow = _TabRivalutato.NewRow
            ' Ordinal access relies on the column order: 0 is the year, 1 to 12 the months, and 13
            ' the column Indice_Istat reads for Mese 0.
            RigaAvvioArray(0) = RigaIniziale(0)
            For K As Integer = 1 To 13
                RigaAvvioArray(K) = RigaIniziale(K) * Racc_Composto
            Next
            RigaAvvioArray(14) = RigaIniziale(14)
            RigaAvvioArray(15) = RigaIniziale(15)
            RigaAvvioArray(16) = Racc_Composto
            _TabRivalutato.Rows.Add(RigaAvvioArray)
        Next


    End Sub

    ''' <summary>
    ''' Fills Tab_Coef_QuotaB with one row per year from _Annoin to _AnnoFin inclusive. It returns
    ''' True, or False when the years are reversed or the setup throws. Each CoefficienteB is a step
    ''' factor of 1% per year times the ratio between the rivalued annual value of _AnnoFin - 1 and
    ''' that of the row's year.
    ''' </summary>
    Friend Function Calcola_Coef_QuotaB(ByVal _Annoin As Integer, ByVal _AnnoFin As Integer, Optional _FlagAnnoBase93 As Boolean = False _
                                        , Optional _UsaIndiciINPS As Boolean = False) As Object
        Try
            ' Cleared on every call, so the table holds only the most recent range; equal start
            ' and end years give a single row with ratio 1.
            DsIstat.Tables("Tab_Coef_QuotaB").Clear()
            If _AnnoFin < _Annoin Then Throw New InvalidOperationException("L'anno iniziale è maggiore dell'anno finale")

            Dim AnnoRaccordo As Integer = _Annoin
            ' With the flag set, the divisor comes from 1993 whatever the start year is.
            If _FlagAnnoBase93 Then AnnoRaccordo = 1993
            ' This is the year's CoeffRaccordoRivalutato, or Single.MinValue if the year is
            ' missing. The same divisor applies to both sides of the ratio, so it cancels in
            ' Rapporto and only changes the stored IstatFinale and IstatAnno.
            Dim Raccordo As Single = TrovaDatoRaccordi_Anno(AnnoRaccordo)

            Dim AnnoB As Integer = _Annoin
            ' The reference is the annual rivalued value of the year before _AnnoFin, clamped to
            ' the last loaded year. Because an expression is passed, the ByRef clamp does not
            ' alter _AnnoFin.
            Dim IstatFinale As Single = TrovaDato_Finale(_AnnoFin - 1)

            ' Index rivalutato Globale
            IstatFinale /= Raccordo

            While Not AnnoB > _AnnoFin
                ' Each year has its own Try: a failing year is reported and skipped, the loop
                ' continues, and the function still returns True.
                Try
                    Dim IstatAnno As Single = 1
                    Dim Coefficiente_B As Single = 1
                    ' The last two years both compare _AnnoFin - 1 with itself, so they get ratio
                    ' 1 and factor 1. Earlier years add 0.01 per year of distance from _AnnoFin -
                    ' 1, so with _AnnoFin 2020 and AnnoB 2016 the factor is 1.03.
                    Select Case AnnoB
                        Case _AnnoFin
                            Coefficiente_B = 1
                            IstatAnno = TrovaIndice_Rivalutato(AnnoB - 1) / Raccordo
                        Case _AnnoFin - 1
                            Coefficiente_B = 1
                            IstatAnno = TrovaIndice_Rivalutato(AnnoB) / Raccordo
                        Case Else
                            Coefficiente_B = 1 + ((_AnnoFin - 1 - AnnoB) * 0.01)
                            IstatAnno = TrovaIndice_Rivalutato(AnnoB) / Raccordo
                    End Select

                    ' TrovaIndice_Rivalutato returns -1 for a year without a row, and dividing by
                    ' a positive Raccordo keeps it negative. The substitution then makes the ratio
                    ' exactly 1.
                    If IstatAnno < 0 Then 'Se Anni doppi, il coefficente negativo ( = -1)
                        IstatAnno = IstatFinale ' si suppone che l'anno rivalutato sia uguale
                    End If
                    ' Example with _AnnoFin 2020 and AnnoB 2015: the annual values are 107.1 and
                    ' 102.6, and 2019 carries one extra coefficient of 1.07. Rapporto is about
                    ' 102.6 × 1.07 / 107.1 ≈ 1.0250, and CoefficienteB is round(1.04 × 1.0250, 4)
                    ' = 1.066.
                    Dim Rapporto As Single = Math.Round(IstatFinale / IstatAnno, 4)
                    ' A negative ratio means the two values had opposite signs, which arises from
                    ' the negative sentinels; the ratio is then set to 1.
                    If Rapporto < 0 Then Rapporto = 1
                    ' New
                    Dim RigaAvvioArray As DataRow = DsIstat.Tables("Tab_Coef_QuotaB").NewRow
                    RigaAvvioArray("Anno") = AnnoB
                    RigaAvvioArray("CoeffAnno") = Coefficiente_B
                    RigaAvvioArray("IstatFinale") = IstatFinale
                    RigaAvvioArray("IstatAnno") = IstatAnno
                    RigaAvvioArray("RapportoIstat") = Rapporto
                    ' The ratio and the product are each rounded to four decimals, so the stored
                    ' coefficient is rounded twice.
                    RigaAvvioArray("CoefficienteB") = Math.Round(Coefficiente_B * Rapporto, 4)
                    DsIstat.Tables("Tab_Coef_QuotaB").Rows.Add(RigaAvvioArray)
                Catch ex As Exception
                    MostraErrore(ex, "Calcola Coefficienti Quota B", "")
                End Try
                AnnoB += 1
            End While
            ' The declared type is Object, but only Boolean values are returned.
            Return True
        Catch ex As Exception
            MostraErrore(ex, "Calcola_Coef_QuotaB", "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the year's rivalued Media, or with the flag its INPS index, and -1 when the year has
    ''' no row. The INPS branch still requires the year to exist here, and it passes _Anno by
    ''' reference, so a clamp inside Indice_INPS reaches the caller's variable.
    ''' </summary>
    Friend Function TrovaIndice_Rivalutato(ByRef _Anno As Integer, Optional _UsaIndiciINPS As Boolean = False) As Single
        ' Rows.Find searches the table's primary key and returns Nothing when no row carries the
        ' given year.
        Dim Riga As DataRow = DsIstat.Tables("TabIstatRivalutato").Rows.Find(_Anno)
        Dim Dato As Single = -1 ' Impossibile
        If Not IsNothing(Riga) Then
            If Not _UsaIndiciINPS Then
                Dato = Riga.Item("Media")
            Else
                Dato = Indice_INPS(_Anno)
            End If
        End If
        Return Dato
    End Function

    ''' <summary>
    ''' Unlike TrovaIndice_Rivalutato, this first clamps the year to the last rivalued year (2030
    ''' becomes 2025) and writes that back through ByRef. It returns 0 rather than -1 when no row is
    ''' found.
    ''' </summary>
    Friend Function TrovaDato_Finale(ByRef _Anno As Integer, Optional _UsaIndiciINPS As Boolean = False) As Single
        ' Compute returns the highest Anno; the filter Anno > 1900 admits every loaded year.
        Dim AnnoMax As Integer = DsIstat.Tables("TabIstatRivalutato").Compute("Max(Anno)", "Anno >1900")
        If _Anno > AnnoMax Then _Anno = AnnoMax

        Dim Riga As DataRow = DsIstat.Tables("TabIstatRivalutato").Rows.Find(_Anno)
        Dim Dato As Single = 0.0

        If Not IsNothing(Riga) Then
            If Not _UsaIndiciINPS Then
                Dato = Riga.Item("Media")
            Else

                Dato = Indice_INPS(_Anno)
                If Dato < 0 Then              'Se Anni doppi, il coefficente negativo ( = -1)... Provo a prendere l'anno precedente
                    Dim K As Integer = 1
                    ' Walks back one year at a time until an index of at least 1 appears or a year
                    ' has no rivalued row. Before 1993 every earlier year also gives
                    ' Single.MinValue, so for 1980 the walk reaches 1959, finds no row and returns
                    ' Single.MinValue.
                    While Dato < 1
                        Dim R_Previous As DataRow = DsIstat.Tables("TabIstatRivalutato").Rows.Find(_Anno - K)
                        If IsNothing(R_Previous) Then Exit While Else Dato = Indice_INPS(_Anno - K)
                        K += 1
                    End While
                End If
            End If
        End If
        Return Dato
    End Function

    ''' <summary>
    ''' Single.MinValue is the most negative Single, so callers' below-zero tests catch it. Years
    ''' before 1993 return it at once, and later years are clamped to the last AnnoBase and written
    ''' back through ByRef (2025 becomes 2024). A missing row makes the item access throw, and the
    ''' empty Catch returns the same sentinel.
    ''' </summary>
    Friend Function Indice_INPS(ByRef _Anno As Integer) As Single
        Try

            If _Anno < 1993 Then Return Single.MinValue

            Dim AnnoMax As Integer = DsIstat.Tables("TabIndiciINPS").Compute("Max(AnnoBase)", "AnnoBase >1900")
            If _Anno > AnnoMax Then _Anno = AnnoMax
            Dim RigaBase As DataRow = DsIstat.Tables("TabIndiciINPS").Rows.Find(_Anno)
            Return RigaBase.Item("IndiceINPS")
        Catch EX As Exception
        End Try
        Return Single.MinValue
    End Function

    ''' <summary>
    ''' Reads one month (1 to 12), or position 13 when Mese is 0, from the rivalued table, and
    ''' clamps Anno in the caller. For a missing year, or a DBNull, zero or negative cell, it falls
    ''' back to the newest row holding a non-null value in that column.
    ''' </summary>
    Friend Function Indice_IstatRivalutato(ByRef Anno As Integer, ByRef Mese As Integer, Optional ByRef Stato As Integer = 0) As Single
        Dim dato As Single = 0.0

        ' new 23.01.2019
        Dim AnnoMax As Integer = DsIstat.Tables("TabIstatRivalutato").Compute("Max(Anno)", "Anno >1900")
        If Anno > AnnoMax Then Anno = AnnoMax
        Dim RigaBase As DataRow = DsIstat.Tables("TabIstatRivalutato").Rows.Find(Anno)
        Dim K As Integer = Mese
        If K = 0 Then K = 13
        If Not IsNothing(RigaBase) Then
            If Not IsDBNull(RigaBase.Item(K)) Then
                dato = RigaBase.Item(K)
                If dato > 0 Then Return dato
            End If
        End If
        ' The fallback scans from the last row upward, and its result is returned without a
        ' positivity check.
        Dim IndiceRiga As Integer = DsIstat.Tables("TabIstatRivalutato").Rows.Count - 1
        While IsDBNull(DsIstat.Tables("TabIstatRivalutato").Rows(IndiceRiga).Item(K))
            IndiceRiga -= 1
        End While
        dato = (DsIstat.Tables("TabIstatRivalutato").Rows(IndiceRiga).Item(K))
        Return dato
    End Function

    ''' <summary>
    ''' Performs the same lookup as Indice_IstatRivalutato on the unscaled table. With Anno 2030 and
    ''' Mese 3, the caller's Anno becomes 2025 and the result is position 3 of the 2025 row, 121.4
    ''' under the load order.
    ''' </summary>
    Friend Function Indice_Istat(ByRef Anno As Integer, ByRef Mese As Integer, Optional ByRef Stato As Integer = 0) As Single
        Dim dato As Single = 0.0

        ' new 23.01.2019
        Dim AnnoMax As Integer = DsIstat.Tables("TabIndiciIstat").Compute("Max(Anno)", "Anno >1900")
        If Anno > AnnoMax Then Anno = AnnoMax
        Dim RigaBase As DataRow = DsIstat.Tables("TabIndiciIstat").Rows.Find(Anno)
        Dim K As Integer = Mese
        If K = 0 Then K = 13
        If Not IsNothing(RigaBase) Then
            If Not IsDBNull(RigaBase.Item(K)) Then
                dato = RigaBase.Item(K)
                If dato > 0 Then Return dato
            End If
        End If
        Dim IndiceRiga As Integer = DsIstat.Tables("TabIndiciIstat").Rows.Count - 1
        While IsDBNull(DsIstat.Tables("TabIndiciIstat").Rows(IndiceRiga).Item(K))
            IndiceRiga -= 1
        End While
        dato = (DsIstat.Tables("TabIndiciIstat").Rows(IndiceRiga).Item(K))
        Return dato
    End Function

    ''' <summary>
    ''' Returns the year's CoeffRaccordoRivalutato and, through the optional ByRef argument, its
    ''' CoeffRaccordo. For a missing year, Raccordo_Anno keeps the caller's value and the result is
    ''' Single.MinValue.
    ''' </summary>
    Friend Function TrovaDatoRaccordi_Anno(ByRef _Anno As Integer, Optional ByRef Raccordo_Anno As Single = -1) As Single
        Dim Riga As DataRow = DsIstat.Tables("TabIstatRivalutato").Rows.Find(_Anno)
        Dim Dato As Single = Single.MinValue
        If Not IsNothing(Riga) Then
            Raccordo_Anno = Riga.Item("CoeffRaccordo")
            Dato = Riga.Item("CoeffRaccordoRivalutato")
        End If
        Return Dato
    End Function

    ''' <summary>
    ''' Returns the neutral 1.0 for any year outside TabIndicePIL and after an error; for 2022 it
    ''' returns 1.099758.
    ''' </summary>
    Friend Function PILIndice(ByRef Anno As Integer) As Single
        Dim dato As Single = 1.0
        Try
            Dim RigaBase As DataRow = DsIstat.Tables("TabIndicePIL").Rows.Find(Anno)
            If Not IsNothing(RigaBase) Then
                dato = RigaBase.Item("IndicePIL")
            End If
        Catch ex As Exception
            MostraErrore(ex, "PIL INDICE", "")
        End Try
        Return dato
    End Function

#End Region

#Region "Avvio"

    ''' <summary>
    ''' Builds PercCont2019 in DsArchivi for the fifteen ages 57 to 71. For each age it also adds a
    ''' row to PercentualePensioneContributivo in DsStipendi, with the percentage spread over twelve
    ''' monthly columns. A second call throws at Tables.Add, because the name already exists.
    ''' </summary>
    Friend Sub CaricaTabellaContributiva()

        Dim Tabella As DataTable = DsArchivi.Tables.Add("PercCont2019")
        Tabella.Columns.Add("DATA", GetType(Date))
        Tabella.Columns.Add("ETA", GetType(Int16))
        Tabella.Columns.Add("Percentuale", GetType(Single))
        Tabella.Columns.Add("Divisore", GetType(Single))

        Dim Eta() As Integer = {57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71}
        Dim Percentuale() As Single = {4.2, 4.304, 4.414, 4.532, 4.657, 4.79, 4.932, 5.083, 5.245, 5.419, 5.604, 5.804, 6.021, 6.257, 6.513}
        Dim Divisore() As Single = {23.812, 23.236, 22.654, 22.067, 21.475, 20.878, 20.276, 19.676, 19.064, 18.455, 17.844, 17.231, 16.609, 15.982, 15.253}
        Dim RigaAvvioArray As DataRow
        For K As Integer = 0 To Eta.Count - 1
            RigaAvvioArray = DsArchivi.Tables("PercCont2019").NewRow
            ' The column was added as DATA; the indexer still finds it, because DataTable column
            ' lookup falls back to a case-insensitive match.
            RigaAvvioArray("Data") = #1/1/2019#
            RigaAvvioArray("ETA") = Eta(K)
            RigaAvvioArray("Percentuale") = Percentuale(K)
            RigaAvvioArray("Divisore") = Divisore(K)
            DsArchivi.Tables("PercCont2019").Rows.Add(RigaAvvioArray)
        Next

        For K As Integer = 0 To Eta.Count - 1
            Try
                ' Next_K is K + 1 for every age except the last. For index 13 the default 14
                ' equals K + 1 anyway, and for index 14 (age 71) Delta is 0, so all twelve values
                ' are equal.
                Dim Next_K As Integer = Eta.Count - 1
                If K < Eta.Count - 2 Then Next_K = K + 1
                ' For age 57, Delta = (4.304 - 4.2) / 12 ≈ 0.008667, so column 6 gets 4.252 and
                ' column 11 about 4.2953; the steps never reach the next age's 4.304.
                Dim Delta As Single = (Percentuale(Next_K) - Percentuale(K)) / 12

                ' The target table and its columns DataInizio, ETA and 0 to 11 must already exist.
                ' The empty Catch silently skips only the age whose row fails.
                RigaAvvioArray = DsStipendi.Tables("PercentualePensioneContributivo").NewRow
                RigaAvvioArray("DataInizio") = #1/1/2019#
                RigaAvvioArray("ETA") = Eta(K)
                For J As Integer = 0 To 11
                    ' J.ToString gives the column names 0 to 11, and each value is rounded to four
                    ' decimals.
                    RigaAvvioArray(J.ToString) = Math.Round((Percentuale(K) + J * Delta), 4)
                Next
                DsStipendi.Tables("PercentualePensioneContributivo").Rows.Add(RigaAvvioArray)
            Catch ex As Exception
            End Try
        Next
    End Sub

#End Region

End Module
