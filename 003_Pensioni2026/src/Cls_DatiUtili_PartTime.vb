''' <summary>
''' Works out how much of a worker's salary-based career was spent part-time and turns it into whole
''' years and months. Ricalcola drives the work. Calcola_OreGiorno rebuilds DsCalcoli's
''' DatiOreGiorno table from the worker's ServiziRuolo career rows, one row per stretch with the
''' same ratio of hours worked to hours due. Then, only when FlagPartTime is set,
''' Calcola_MesiPartTime uses RapportoOregiornoPerc to weigh those rows into lost days and rounds
''' them to years and months. Results land in the AnniPartTime, MesiPartTime and GiorniTotPartTime
''' fields, which start at MinValue and are zeroed at the start of each run.
''' </summary>
Public Class Cls_DatiUtili_PartTime
	''' <summary>
	''' Dates before this are rejected by RapportoOregiornoPerc as invalid.
	''' </summary>
	Friend DataErrata As Date = DateSerial(1900, 1, 1)
	Friend ValoreErrato As Integer = -2000
	Friend CalcoloEffettuato As Boolean = False
	Friend DatoErrore As String = ""
	Friend CodiceDipende As String
	Friend TabCarriera As DataTable
	Friend TipoServizio As String = ""
	Friend MesiPartTime As Integer = Integer.MinValue
	Friend AnniPartTime As Integer = Integer.MinValue
	Friend GiorniTotPartTime As Integer = Integer.MinValue
	Friend FlagPartTime As Boolean = False
	Friend FlagTipoCalcolo As Integer = 0
	Friend DataFineRetributivo As Date

	Friend Function Ricalcola() As Boolean
		CalcoloEffettuato = False
		Call MsgBar("", 0)

		Try
			MesiPartTime = 0
			AnniPartTime = 0
			GiorniTotPartTime = 0
			' Its result is not checked; when it leaves DatiOreGiorno empty, RapportoOregiornoPerc
			' finds no hours and reports no lost days.
			Calcola_OreGiorno()
			If FlagPartTime = True Then
				Call Calcola_MesiPartTime(DataFineRetributivo, AnniPartTime, MesiPartTime)
				' Days are counted as 30 per month: 1 year 3 months gives 450.
				GiorniTotPartTime = (MesiPartTime + (AnniPartTime * 12)) * 30
			End If
			CalcoloEffettuato = True


		Catch ex As Exception
			Call MostraErrore(ex, "Calcolo Part Time", "")
		End Try
		Return CalcoloEffettuato

	End Function
	Private Function Calcola_MesiPartTime(ByVal DataCalcolo As Date, ByRef AnniPartTime As Integer, _
  ByRef MesiPartTime As Integer) As Boolean
		' This GiorniTotPartTime is a local that shadows the field; it receives the lost days, and
		' the field is left untouched.
		Dim OreGiorniFatte, OreGiornidaFare, GiorniTotPartTime As Integer
		Dim stato As Integer
		Dim resto As Integer
		Dim GiorniTotali As Integer
		Dim PercOreGiorno As Integer
		If FlagPartTime = False Then
			AnniPartTime = 0
			MesiPartTime = 0
			Return False
		End If
		' Fills the local with the lost days up to DataCalcolo, i.e. the share of worked days not
		' covered by hours actually done.
		Call RapportoOregiornoPerc(DataCalcolo, GiorniTotPartTime, OreGiorniFatte, OreGiornidaFare, GiorniTotali, PercOreGiorno, stato)

		Call DividiGiorni(GiorniTotPartTime, AnniPartTime, MesiPartTime, resto, stato)
		MesiPartTime = MesiPartTime + (AnniPartTime * 12)
		' A leftover of more than 15 days counts as a full month, then the months are split again
		' into years; e.g. 14 months with 20 leftover days become 1 year 3 months.
		If resto Mod 30 > 15 Then
			MesiPartTime = MesiPartTime + 1
		End If
		AnniPartTime = MesiPartTime \ 12
		MesiPartTime = MesiPartTime Mod 12
		Return True


	End Function
	'Calcola rapporto (Ore fatte in part-time)/(ore totali da fare)
	Private Sub RapportoOregiornoPerc(ByVal DataCalcolo As Date, _
	ByRef GiorniTotaliPartTime As Integer, ByRef OreGiorniFatte As Double, _
	ByRef OreGiornidaFare As Double, _
	ByRef GiorniTotali As Long, _
   ByRef PercOreGiorno As Single, Optional ByRef Stato As Integer = 0)
		Dim Riga As DataRow
		Dim DBegin As Date
		Dim DEnd As Date
		Dim OreFatteDB As Integer
		Dim OreDaFareDB As Integer
		Dim GiorniDb As Integer
		Dim AnniDiff As Integer
		Dim MeseDiff As Integer
		Dim GiorniDiff As Integer

		' With no rows, or a date before DataErrata, all hour totals are zero and
		' GiorniTotaliPartTime is left as the caller passed it.
		If DsCalcoli.Tables("DatiOreGiorno").Rows.Count = 0 Or DataCalcolo < DataErrata Then
			OreGiorniFatte = 0
			OreGiornidaFare = 0
			GiorniTotali = 0
			Exit Sub
		End If
		OreGiorniFatte = 0
		OreGiornidaFare = 0
		Try
			For Each Riga In DsCalcoli.Tables("DatiOreGiorno").Rows
				DBegin = CDate(Riga("DataInizio"))
				DEnd = CDate(Riga("DataFine"))

				OreDaFareDB = CInt(Riga("OreMansione"))
				OreFatteDB = CInt(Riga("OreFatte"))
				GiorniDb = CInt(Riga("Giorni"))
				' Rows are taken in order: rows ending before DataCalcolo count their stored days,
				' and the first row reaching it counts only the days from its start to DataCalcolo
				' before the loop stops.
				If DEnd >= DataCalcolo Then
					Call CalcDiffDate(DBegin, DataCalcolo, AnniDiff, MeseDiff, GiorniDiff, False, 0)
					' Days use a 360-day year and 30-day months: 2 years, 3 months and 10 days
					' give 820.
					GiorniDb = (AnniDiff * 360) + (MeseDiff * 30) + GiorniDiff
					OreGiorniFatte = OreGiorniFatte + (GiorniDb * OreFatteDB)
					OreGiornidaFare = OreGiornidaFare + (GiorniDb * OreDaFareDB)
					GiorniTotali = GiorniTotali + GiorniDb
					Exit For

				Else
					OreGiorniFatte = OreGiorniFatte + (GiorniDb * OreFatteDB)
					OreGiornidaFare = OreGiornidaFare + (GiorniDb * OreDaFareDB)
					GiorniTotali = GiorniTotali + GiorniDb
				End If
			Next
		Catch ex As Exception
			Call MostraErrore(ex, "Errore in calcola percentuali part time", "")
		End Try
		' The ratio is hours done over hours due, and with nothing due it is 1, meaning no lost
		' days; e.g. 720 days all at 18 of 36 hours give 0.5 and 360 lost days.
		If OreGiornidaFare <> 0 Then
			PercOreGiorno = OreGiorniFatte / OreGiornidaFare
		Else
			PercOreGiorno = 1
		End If
		GiorniTotaliPartTime = GiorniTotali - (GiorniTotali * PercOreGiorno)

	End Sub

	Private Function Calcola_OreGiorno() As Boolean
		Dim AnniDiff As Integer
		Dim MeseDiff As Integer
		Dim GiorniDiff As Integer
		Dim DUltimoMese As Date
		Dim DEnd As Date
		DsCalcoli.Tables("DatiOreGiorno").Clear()

		' Returns False with no career rows; mansione codes 13 and 14 and calculation type C
		' return True without building any period, so no part-time is found for them.
		If DsArcPensDip.Tables("ServiziRuolo").Rows.Count = 0 Then
			Return False
		End If
		If DatiAnagrafe.CodiceMansioneImmissione(False) = 13 Or DatiAnagrafe.CodiceMansioneImmissione(False) = 14 Then
			Return True
		End If
		If DatiAnagrafe.CodiceTipoCalcoloPensione = "C" Then
			Return True
		End If
		Dim PrimoStat As Date
		Dim PrimoReten As Date
		Dim DFine As Date = DataFineRetributivo

		PrimoReten = DatiAnagrafe.DataInizioContributivo.AddDays(-1)
		PrimoStat = DatiAnagrafe.DataImmissioneEconomica
		' Periods run from the economic entry date to the end of the salary-based span; an end
		' before that start gives nothing.
		If DataFineRetributivo < PrimoStat Then
			Return False
		End If
		Dim IstAnnoPrec As System.Data.DataView
		Dim IstG As System.Data.DataTable

		Dim IstAnno As Data.DataView
		Dim pos As Integer

		'********************************************************
		IstAnnoPrec = New DataView(DsArcPensDip.Tables("ServiziRuolo"))
		' Single quotes are doubled so the employee code stays one literal in the filter.
		IstAnnoPrec.RowFilter = "codicelavoratore like '" & Replace(DatiAnagrafe.CodiceDipende, "'", "''") & "'"

		IstAnnoPrec.Sort = "DataInizio  ASC"
		' Copying to a new table lets rows be added below without touching ServiziRuolo.
		IstG = IstAnnoPrec.ToTable
		IstAnno = New Data.DataView(IstG)
		IstAnno.Sort = "DataInizio Asc"
		Try
			' Find works on the DataInizio sort; if no career row starts at the entry date, a
			' full-time row with motivation 101 is added there so the first period has a start.
			pos = IstAnno.Find(PrimoStat)
			If pos < 0 Then
				Dim Oremansione As Integer
				Oremansione = VBLeggeImporti.Oremansione(DatiAnagrafe.CodiceMansioneImmissione(False))
				Dim RcontrDiff As DataRow
				RcontrDiff = IstAnno.Table.NewRow

				RcontrDiff("codiceLavoratore") = DatiAnagrafe.CodiceDipende
				RcontrDiff("codiceMotivazione") = 101
				RcontrDiff("DataInizio") = DatiAnagrafe.DataImmissioneEconomica
				RcontrDiff("CodiceMansione") = DatiAnagrafe.CodiceMansioneImmissione(False)
				RcontrDiff("Oremansione") = Oremansione
				RcontrDiff("Orariosvolto") = Oremansione
				RcontrDiff("AnnoClasseStipendio") = 0
				RcontrDiff("posizionestipendio") = 0
				IstAnno.Table.Rows.Add(RcontrDiff)
				IstAnno.Table.AcceptChanges()
			End If
		Catch ex As DuplicateNameException
			MsgBar("Data Immissione in ruolo presente", 0)
		Catch ex As Exception
			Call MostraErrore(ex, " Inserimento data Immissione - Errore in calcolo part-time", "")
		End Try

		' c ends at the index of the first row starting after DFine, or at the last row if none
		' does; that row's hours are copied into the closing row.
		Dim c As Single = -1
		Dim rriga As DataRow
		For Each rriga In IstAnno.ToTable.Rows
			c = c + 1
			If rriga("DataINizio") > DFine Then
				Exit For
			End If
		Next

		Try
			pos = IstAnno.Find(DataFineRetributivo)
			' A closing row with motivation 27 at the end date bounds the last period; failures
			' here are ignored.
			If pos < 0 Then
				Dim RcontrDiff As DataRow
				RcontrDiff = IstAnno.Table.NewRow

				RcontrDiff("CodiceLavoratore") = DatiAnagrafe.CodiceDipende
				RcontrDiff("DataInizio") = DataFineRetributivo
				RcontrDiff("CodiceMansione") = IstAnno.Item(c).Item("CodiceMansione")
				RcontrDiff("Oremansione") = IstAnno.Item(c).Item("Oremansione")
				RcontrDiff("Orariosvolto") = IstAnno.Item(c).Item("Orariosvolto")
				RcontrDiff("AnnoClasseStipendio") = IstAnno.Item(c).Item("AnnoClasseStipendio")
				RcontrDiff("codiceMotivazione") = 27
				RcontrDiff("posizionestipendio") = IstAnno.Item(c).Item("posizionestipendio")
				IstAnno.Table.Rows.Add(RcontrDiff)
				IstAnno.Table.AcceptChanges()


			End If
		Catch ex As Exception
		End Try

		' At least two rows are needed so that a period has both a start and an end.
		If IstAnno.Count <= 1 Then
			MsgBar("Calcolo ore partime: Errore, Mancano i dati di carriera", 0)


			Return False

		End If

		Dim PP As String
		' Date literals in a DataView filter use the M/dd/yyyy form inside #, so the filter works
		' whatever the local date format is.
		PP = " DataInizio >= #" & PrimoStat.ToString("M/dd/yyyy") & "# and DataInizio <= #" & DataFineRetributivo.ToString("M/dd/yyyy") & "#"
		IstAnno.RowFilter = PP  'da tenere solo il retributivo (non più del contributivo)
		Dim istanno1 As Integer = 1
		Dim righe As Integer = IstAnno.Count
		Try
			Dim IndO As Integer = 0
			Do
				Dim CodiceMotivazione As Integer
				' The first period starts at the entry date unless the first row is the added 101
				' row, whose start is used instead.
				If IndO = 0 And IstAnno(0).Item("codiceMotivazione") <> 101 Then
					DUltimoMese = PrimoStat
				Else
					DUltimoMese = IstAnno(IndO).Item("DataInizio")
				End If
				Dim oreEquiv As Integer
				Dim oreEquiv_PT As Integer
				Dim rap As Single

				oreEquiv = IstAnno.Item(IndO).Item("Oremansione")
				oreEquiv_PT = CInt(IstAnno.Item(IndO).Item("Orariosvolto"))

				' Hours done are capped at the hours due, and a zero or negative value counts as
				' full time, so rap stays between 0 and 1.
				If oreEquiv_PT > oreEquiv Then
					oreEquiv_PT = oreEquiv
				ElseIf oreEquiv_PT <= 0 Then
					oreEquiv_PT = oreEquiv
				End If
				rap = oreEquiv_PT / oreEquiv

				' Moves ahead while the next row keeps the same ratio; a change of ratio,
				' motivation 49, a start after the old-age pension date, or reaching the last row
				' ends the stretch.
				Do
					IndO = IndO + 1
					If IndO >= IstAnno.Count - 1 Then
						Exit Do
					End If
					CodiceMotivazione = IstAnno.Item(IndO).Item("CodiceMotivazione")

					Dim oreEquiv_Succ As Integer
					Dim oreEquiv_PT_Succ As Integer
					Dim rap_Succ As Single

					oreEquiv_PT_Succ = CInt(IstAnno.Item(IndO).Item("OrarioSvolto"))
					oreEquiv_Succ = IstAnno.Item(IndO).Item("OreMansione")
					rap_Succ = oreEquiv_PT_Succ / oreEquiv_Succ
					If rap <> rap_Succ Or IstAnno.Item(IndO).Item("codiceMotivazione") = 49 Then
						Exit Do
					ElseIf IstAnno.Item(IndO).Item("DataInizio") > DatiAnagrafe.DataPensioneVecchiaia Then
						Exit Do
					End If

				Loop
				' With istanno1 = 1 a stretch ends the day before the next row starts; the last
				' stretch, or one cut at DFine, ends on that date itself.
				If IstAnno.Item(IndO).Item("DataInizio") > DFine Then
					DEnd = DFine
					istanno1 = 0
				Else

					If IndO >= IstAnno.Count - 1 Then
						istanno1 = 0
						DEnd = IstAnno.Item(IndO).Item("DataInizio")
					Else
						DEnd = IstAnno.Item(IndO).Item("DataInizio")
					End If
				End If
				' Example: rows at 1 Jan 2000 (36 of 36 hours), 1 Jan 2005 (18 of 36) and a
				' closing row at 31 Dec 2010, with a later old-age pension date, give 1 Jan 2000
				' to 31 Dec 2004 at full hours, then 1 Jan 2005 to 31 Dec 2010 at 18 of 36.
				Dim Giornitot As Long
				Call CalcDiffDate(DUltimoMese, DEnd.AddDays(-istanno1), AnniDiff, MeseDiff, GiorniDiff, False, 0)
				Giornitot = (AnniDiff * 360) + (MeseDiff * 30) + GiorniDiff
				' (istanno1=1 è un modo per impedire che, in caso di passaggio
				'da Anno retributivo a contributivo, non vada ad interferire il Contributivo nel part-time
				' e annullare il diritto dell'anno retirubitvo

				If DEnd > DUltimoMese Then
					Dim riga1 As DataRow
					riga1 = DsCalcoli.Tables("DatiOreGiorno").NewRow
					riga1("DataInizio") = DUltimoMese
					riga1("DataFine") = DEnd.AddDays(-istanno1)
					riga1("Giorni") = Giornitot
					riga1("OreFatte") = oreEquiv_PT
					riga1("OreMansione") = oreEquiv
					DsCalcoli.Tables("DatiOreGiorno").Rows.Add(riga1)
					DsCalcoli.Tables("DatiOreGiorno").AcceptChanges()

				End If

				' Motivation 49 or the final stretch ends the scan.
				If IstAnno.Item(IndO).Item("codiceMotivazione") = 49 Or istanno1 = 0 Then
					Exit Do
				End If

			Loop Until IndO > righe - 1
		Catch ex As DuplicateNameException

		Catch ex As Exception
			Call MostraErrore(ex, "Calcolo rapporto orefatte/oredafare", "")
			Return False
		End Try

		Return True

	End Function

End Class
