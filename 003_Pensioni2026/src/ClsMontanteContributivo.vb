''' <summary>
''' Builds the year-by-year contributory amount (montante) for a pension calculation. Each year the
''' previous balance is revalued by a PIL index, the year's pay is multiplied by a contribution
''' rate, and the sum carries into the next year. CalcolaMontante does this over an imports table in
''' two passes: it first writes one row per year of summed pay, then chains balances through those
''' rows. ImpMontanteContributivo_Riepilogo does it in one pass from monthly salary rows into
''' DsPensione.MontanteContributivo, using SommaMensile for the sums. AliquotaContribuzioneOleDb
''' reads a year's contribution rate straight from the database, clamping the year to the stored
''' range.
''' </summary>
Public Class ClsMontanteContributivo
	''''Classe per il calcolo del Montante Contributivo
	Friend TabellaPIL As System.Data.DataTable
	Friend TabellaPercentuali As Data.DataTable
	Friend Flag18 As Boolean = False
	Friend Annoin As Integer = 1996
	''' <summary>
	''' Upper year of the loop in CalcolaMontante; at -2000 no year qualifies, so it must be set
	''' before that function produces any row.
	''' </summary>
	Friend AnnoFin As Integer = -2000

	''' <summary>
	''' Starting balance for CalcolaMontante; a negative value, including this default, is treated
	''' as 0 once a year is processed.
	''' </summary>
	Friend MontanteContributivo As Decimal = Decimal.MinValue

	Friend Function CalcolaMontante(ByVal _TabellaMontante As Data.DataTable _
	 , ByVal _TabellaImporti As Data.DataTable, ByRef _MontanteFinale As Decimal) As Boolean
		'Function per il calcolo del montante contributivo

		Dim MontAnniprec As Decimal
		Dim filtro As String
		Dim AnnoInizio As Integer
		Dim CurrentAnno As Integer
		Dim Indice As Integer
		Dim NewRow As DataRow

		Try

			_MontanteFinale = Decimal.MinValue
			MontAnniprec = MontanteContributivo


			' The first year with imports, from 1995 on, is where the table starts; with no such
			' row Compute yields DBNull, the conversion throws and the outer handler returns
			' False.
			AnnoInizio = _TabellaImporti.Compute("Min(Anno)", "Anno >= 1995")
			CurrentAnno = AnnoInizio
			Indice = 1
			_TabellaMontante.Clear()

			While CurrentAnno <= AnnoFin
				' Clamps a negative starting balance, such as the MinValue default, to 0 before
				' any row uses it.
				If MontAnniprec < 0 Then
					MontAnniprec = 0
				End If

				filtro = "Anno = " & CurrentAnno
				If CurrentAnno < AnnoInizio Then
					CurrentAnno = AnnoInizio
				ElseIf CurrentAnno > AnnoFin Then
					Exit While
				End If

				NewRow = _TabellaMontante.NewRow()

				NewRow("CodiceDipende") = Vb_AvvioPensione.DatiAnagrafe.CodiceDipende
				NewRow("Indice") = Indice
				NewRow("Anno") = CurrentAnno
				' A year with no import rows sums to DBNull, which fails the Decimal conversion;
				' the handler then lets the row be added with its sum columns left unset.
				Try

					Dim sommaimporti As Decimal
					Dim _sommapercepiti18 As Decimal
					sommaimporti = _TabellaImporti.Compute("Sum(ImpRetrAnnoCorrente_Euro)", filtro)
					_sommapercepiti18 = _TabellaImporti.Compute("Sum(ImpPerc18)", filtro)
					NewRow("ImpRetrAnnoCorrente") = sommaimporti
					NewRow("ImpPerc18") = _sommapercepiti18
					NewRow("ImpRetrAnnoCorrenteCon18") = sommaimporti + _sommapercepiti18

				Catch ex As Exception
				End Try

				_TabellaMontante.Rows.Add(NewRow)
				CurrentAnno = CurrentAnno + 1
				Indice = Indice + 1


			End While


			' Second pass: each row gets the running balance, the PIL index and the rate for its
			' year, and the value read back from MontanteCompRivalutato becomes the previous
			' balance of the next row, so rows must stay in year order.
			For Indice = 0 To _TabellaMontante.Rows.Count - 1
				Dim tmpAnno As Integer

				tmpAnno = _TabellaMontante.Rows(Indice)("Anno")
				With _TabellaMontante.Rows(Indice)
					.Item("MontanteAnniprecedenti") = MontAnniprec
					.Item("PIL") = Vb_Istat.PILIndice(tmpAnno)
					.Item("AliquotaContribuzione") = Vb_DsArc.AliquotaContribuzione(tmpAnno, "LavDip_Statali", -1)
					MontAnniprec = .Item("MontanteCompRivalutato")
				End With
			Next

			' With no rows added, this returns the starting balance unchanged.
			_MontanteFinale = MontAnniprec
			Return True
		Catch ex As Exception
			MostraErrore(ex, "Calcolo montante", "ClsMOntenteContributivo")
			Return False
		End Try

	End Function
	''' <summary>The sum of a monthly column over Filtro; 0 when no month matches.</summary>
	Private Function SommaMensile(Colonna As String, Filtro As String) As Decimal
		Dim Somma As Object = Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Compute("Sum(" & Colonna & ")", Filtro)
		If IsDBNull(Somma) Then Return 0
		Return Somma
	End Function

	''' <summary>
	''' Returns 0 (Nothing) when the start is not before the end, and 0 with Stato = -1 on an
	''' unexpected error; otherwise it returns the final compound balance.
	''' </summary>
	Friend Function ImpMontanteContributivo_Riepilogo(ByVal DataInizioContributivo As Date _
											 , ByVal DataCessazione As Date, ByVal Montanteiniziale As Decimal _
										   , Optional ByRef Stato As Integer = 0) As Decimal

		Dim CompPartenza As Date
		Dim CompArrivo As Date
		Dim ImpRetrAnnoCorrente As Decimal
		Dim ImpRetrAnnoCorrente18 As Decimal
		Dim Indice As Integer
		Dim annocurrent As Integer
		Dim AnnoContributivo As Integer
		Dim filtro As String
		Dim PIL As Single
		Dim DataF As Date
		Dim DataI As Date
		Dim AliqCont As Single
		Dim MontanteAnnoCorr As Decimal
		Dim Montante As Decimal


		If DataInizioContributivo >= DataCessazione Then
			Return Nothing
		End If

		Montante = Montanteiniziale
		DsPensione.MontanteContributivo.Rows.Clear()
		Try
			AnnoContributivo = DatiAnagrafe.DataCessazioneLavoro.Year
			Indice = 0
			DataI = DataInizioContributivo
			DataF = DataCessazione
			annocurrent = DataI.Year

			If Montante < 0 Then
				Montante = 0
			End If

			' Example: start 15 Mar 2020, end 10 Jun 2022 gives the filters Anno = 2020 and mese
			' >= 3, then Anno = 2021, then Anno = 2022 and Mese <= 6, and the 2023 pass exits.
			Do   'ciclo per ogni anno contributivo

				'se è il primo o ultimo anno
				CompPartenza = DateSerial(annocurrent, 1, 1)
				CompArrivo = DateSerial(annocurrent, 12, 31)
				filtro = "Anno = " & annocurrent
				' The first year takes months from the start month onward; the last year takes
				' months up to the end month, also when it is the first year.
				If annocurrent = DataI.Year Then
					CompPartenza = DataI
					filtro = "Anno = " & annocurrent & " and mese >= " & CompPartenza.Month
					If annocurrent = DataF.Year Then filtro = filtro & "  and Mese <= " & DataF.Month
				ElseIf annocurrent = DataF.Year Then
					CompArrivo = DataF
					filtro = "Anno = " & annocurrent & "  and Mese <= " & CompArrivo.Month & ""
				ElseIf annocurrent > DataF.Year Then
					Exit Do
				End If
				' A year with no monthly rows, such as unpaid leave, sums to 0.
				ImpRetrAnnoCorrente = SommaMensile("TotaleEffettivo", filtro)
				Dim ContingenzaEffettiva As Decimal
				ContingenzaEffettiva = SommaMensile("ContingenzaEffettiva", filtro)
				Dim MaggioreEffettivo As Decimal
				MaggioreEffettivo = SommaMensile("MaggioreEffettivo", filtro)

				Dim Totale As Decimal
				Dim Contingenza As Decimal
				Dim Maggiore As Decimal
				Dim TotaleEffettivo As Decimal
				Totale = SommaMensile("Totale", filtro)
				Contingenza = SommaMensile("Contingenza", filtro)
				Maggiore = SommaMensile("Maggiore", filtro)
				TotaleEffettivo = Totale + Contingenza
				ImpRetrAnnoCorrente18 = Maggiore
				' Part-time staff use the effective columns instead: effective total plus
				' effective contingency, and the effective higher amount for the 18 column.
				If DatiAnagrafe.CkPartTimeP = True Then
					TotaleEffettivo = ImpRetrAnnoCorrente + ContingenzaEffettiva
					ImpRetrAnnoCorrente18 = MaggioreEffettivo
				End If

				Dim RowsM As DataRow()
				' The month count comes from DsCalcoli, while the sums come from
				' DsRiepilogoStipendi through SommaMensile.
				RowsM = Vb_AvvioPensione.DsCalcoli.ImportiStipendiMensili.Select(filtro)
				PIL = Vb_Istat.PILIndice(annocurrent)
				AliqCont = Vb_DsArc.AliquotaContribuzione(annocurrent, "LavDip_Statali", -1)


				Try
					Dim newRowMontante As DataRow = DsPensione.MontanteContributivo.NewRow
					newRowMontante("Indice") = Indice
					newRowMontante("Anno") = annocurrent
					newRowMontante("Mesi") = RowsM.Length
					newRowMontante("MontanteAnniprecedenti") = Montante
					newRowMontante("ImpRetrAnnoCorrente") = TotaleEffettivo
					newRowMontante("ImpPerc18") = ImpRetrAnnoCorrente18
					newRowMontante("ImpRetrAnnoCorrenteCon18") = TotaleEffettivo + ImpRetrAnnoCorrente18
					newRowMontante("PIL") = PIL
					newRowMontante("AliquotaContribuzione") = AliqCont
					Dim MontanteRiv As Decimal
					' Example: a balance of 10000 with PIL 1.02 revalues to 10200; pay of 30000 at
					' rate 33 adds 9900, so 20100 carries into the next year. The 18 amount is
					' recorded but is not part of the contribution.
					MontanteRiv = Montante * CDec(PIL)
					newRowMontante("MontanteContrRivalutato") = MontanteRiv
					MontanteAnnoCorr = TotaleEffettivo * CDec(AliqCont) / 100
					newRowMontante("MontanteContrAnnoCorrente") = MontanteAnnoCorr
					Dim MontanteComp As Decimal
					MontanteComp = MontanteAnnoCorr + MontanteRiv
					newRowMontante("MontanteCompRivalutato") = MontanteComp
					DsPensione.MontanteContributivo.Rows.Add(newRowMontante)
					Montante = MontanteComp
				Catch ex As Exception
					' A failed insert is reported and the year is skipped without updating
					' Montante, so the next year revalues the older balance.
					MostraErrore(ex, "Calcolo Montante Contributivo- Inserimento dati  in tabella montante", "")
				End Try
				annocurrent = annocurrent + 1
				Indice = Indice + 1
			Loop
		Catch ex As Exception
			MostraErrore(ex, "Calcolo Montante Contributivo", "")
			Stato = -1
			Return Nothing
		End Try
		Return Montante
	End Function

	''' <summary>
	''' Loads the whole AliquotaContributiva table on each call; AddWithKey brings in its primary
	''' key so that Rows.Find can look up by year.
	''' </summary>
	Friend Function AliquotaContribuzioneOleDb(ByVal Anno As Integer,
		ByVal Tipo As String) As Single

		Dim CnStipData As New DataSet
		Dim Sql_AliquotaContr As String
		Sql_AliquotaContr = "SELECT * From AliquotaContributiva  ORDER BY Anno"
		Dim CommAliquotaContr As New OleDb.OleDbCommand(Sql_AliquotaContr, Vb_AvvioPensione.CnStipendi)
		Dim DaAliquotaContr As New OleDb.OleDbDataAdapter(CommAliquotaContr)
		DaAliquotaContr.MissingSchemaAction = MissingSchemaAction.AddWithKey
		Try

			Vb_AvvioPensione.CnStipendi.Open()
			DaAliquotaContr.Fill(CnStipData, "AliquotaContributiva")

		Catch ex As Exception
			MostraErrore(ex, "Aliquota contributiva", "AliquotaContribuzioneOleDb")
			' On a load failure the rate is 0; the Finally block still closes the shared
			' connection.
			Return 0
		Finally
			Vb_AvvioPensione.CnStipendi.Close()

		End Try
		Dim minAnno As Integer
		Dim maxAnno As Integer

		' Rows are ordered by Anno, so the first and last rows give the covered range; a year
		' outside it takes the nearest end, e.g. 2030 becomes the last stored year.
		minAnno = CnStipData.Tables("AliquotaContributiva").Rows(0).Item("Anno")
		maxAnno = CnStipData.Tables("AliquotaContributiva").Rows(CnStipData.Tables("AliquotaContributiva").Rows.Count - 1).Item("Anno")
		If Anno < minAnno Then
			Anno = minAnno
		ElseIf Anno > maxAnno Then
			Anno = maxAnno

		End If
		Dim row As DataRow
		row = CnStipData.Tables("AliquotaContributiva").Rows.Find(Anno)
		If IsNothing(row) = False Then
			' Tipo names the column to read, such as the rate for one worker category.
			Return row.Item(Tipo)
		Else
			Return 0

		End If

	End Function

End Class
