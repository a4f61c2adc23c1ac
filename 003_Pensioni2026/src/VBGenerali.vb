Imports System.IO ' serve per StreamReader, StreamWriter
Imports System.ComponentModel
Imports System.Reflection
Imports System.Globalization
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient

Module VBGenerali

#Region "funzioni per maschera"

    ''' <summary>
    ''' Clears the label, then writes the value by type. Strings go in as they are. Integer/Short
    ''' appear only above -200, and dates only after DataErrata. Anything else is converted to
    ''' Double. NumeroDecimali 0 to 10 forces that many decimals; otherwise the size of the value
    ''' picks the precision.
    ''' </summary>
    Friend Function AggiornaEtichetta(_Valore As Object, ByRef Nome As Label, Optional ByVal NumeroDecimali As Integer = -1000, Optional ByVal Valuta As String = "N") As Boolean

        'Genere            : Funzione
        'Scopo             : Aggiorna Etichetta su maschera
        ' Dati di Input : Valore da scrivere nell'etichetta 
        '               : Etichetta da aggiornare
        '               : NumeroDecimali= se specificato, numero di decimali da mostrare di default gli importi in euro vengono mostrati con due decimali
        '               :                 se ha valore >LimiteVisualizDecimali mostra valore senza decimali
        '               : 'Valuta' : serve per distinguere Valuta in euro da numero: nel caso di euro ci vogliono i simboli separatori che il formato C
        '               : genera automaticamente, nel caso di numero i simaboli separatori si generano con formato N 
        ' Data ultima modifica  : 16/10/05
        ' Modifiche Apportate   : aggiunto gestione valuta
        ' Data ultima modifica  : 11/12/04
        ' Modifiche Apportate   : 
        Try

            Nome.Text = ""  'Reset dell'Etichetta

            If TypeOf (_Valore) Is String Then
                Nome.Text = _Valore

            ElseIf TypeOf (_Valore) Is Integer Or TypeOf (_Valore) Is Short Then
                If _Valore > -200 Then Nome.Text = _Valore.ToString
            ElseIf TypeOf (_Valore) Is DateTime Then
                If _Valore > DataErrata Then Nome.Text = _Valore.ToShortDateString

            Else
                ' The conversion is late-bound: Nothing becomes 0, and a non-numeric object
                ' throws, leaving the label empty and returning False.
                Dim Valore As Double = _Valore

                ' -200 and below is the "no value" marker. The optional parameters default to
                ' -1000 so that they fall in here.
                If Valore <= -200 Then
                    'valore non valido: l'etichetta resta vuota
                Else
                    If NumeroDecimali >= 0 And NumeroDecimali <= 10 Then 'evitare  numero  non corretto
                        If Valuta = "C" Then
                            ' "C" adds the current culture currency symbol and separators, while
                            ' "N" gives only grouped digits. Both round to NumeroDecimali places.
                            Dim Forma As String = ("C" & (NumeroDecimali.ToString.Trim))
                            Nome.Text = Valore.ToString(Forma)
                        Else
                            Dim Forma As String = ("N" & (NumeroDecimali.ToString.Trim))
                            Nome.Text = Valore.ToString(Forma)
                        End If


                    Else
                        ' The bands overlap at the edges and the first match wins, so exactly 1
                        ' shows 3 decimals, 100 shows 2 and 999 shows 1. Above 100000 the text
                        ' becomes "INF" whenever the default string is longer than 5 characters. A
                        ' short form such as "1E+20", or NaN, leaves the label empty.
                        Dim ValoreAbsoluto As Double = Math.Abs(Valore)
                        If ValoreAbsoluto = 0 Then                               '  Valore= 0
                            Nome.Text = Valore.ToString("N0")
                        ElseIf ValoreAbsoluto >= 0 And ValoreAbsoluto <= 0.0001 Then    ' fino a 0,0001
                            Nome.Text = Valore.ToString("N5")
                        ElseIf ValoreAbsoluto >= 0.0001 And ValoreAbsoluto <= 0.001 Then    ' 0,0001 - 0,001
                            Nome.Text = Valore.ToString("N4")
                        ElseIf ValoreAbsoluto >= 0.001 And ValoreAbsoluto <= 1 Then    ' 0,001 - 1
                            Nome.Text = Valore.ToString("N3")
                        ElseIf ValoreAbsoluto >= 1 And ValoreAbsoluto <= 100 Then    ' 1 - 100
                            Nome.Text = Valore.ToString("N2")
                        ElseIf ValoreAbsoluto >= 100 And ValoreAbsoluto <= 999 Then
                            Nome.Text = Valore.ToString("N1")
                        ElseIf ValoreAbsoluto >= 999 And ValoreAbsoluto <= 100000 Then
                            Nome.Text = Valore.ToString("N0")
                        Else
                            If Valore.ToString.Length > 5 Then
                                Nome.Text = "INF"
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MostraErrore(ex, "Aggiorna Etichetta")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Inverse of TrasformainCentPollici: 39 gives 10, and 10 gives 39 there.
    ''' </summary>
    Friend Function TrasformainMillimetri(ByRef Numero As Single) As Single
        Return Numero / 3.9
    End Function

    Friend Function TrasformainCentPollici(ByRef Numero As Single) As Single
        Return Numero * 3.9
    End Function

    ''' <summary>
    ''' Single version. Only 1 to 9 decimals are forced, so 0 and 10 fall through to the size bands.
    ''' Only the -200 branch clears the label first.
    ''' </summary>
    Friend Function AggiornaEtichettaSingle(ByRef Nome As Label,
                   Optional ByVal Valore As Single = -1000.0F, Optional ByVal DataValore As DateTime = #1/1/1900#, Optional ByVal NumeroDecimali As Integer = -1000) As Boolean

        'Genere            : Funzione
        'Scopo             : Aggiorna Etichetta su maschera
        ' Dati di Input : Valore da scrivere nell'etichetta 
        '               : Etichetta da aggiornare
        '               : NumeroDecimali= se specificato, numero di decimali da mostrare di default gli importi in euro vengono mostrati con due decimali
        '               :                 se ha valore >LimiteVisualizDecimali mostra valore senza decimali
        ' Data ultima modifica  : 11/05/04
        ' Modifiche Apportate   : 
        Try

            If Valore <= -200 Then
                'caso valore reset valore etichetta senza nessuna scrittura
                Nome.Text = ""  'Reset dell'Etichetta
            ElseIf NumeroDecimali > 0 And NumeroDecimali < 10 Then 'evitare  numero  non corretto
                Dim Forma As String = ("N" & (NumeroDecimali.ToString.Trim))
                Nome.Text = Valore.ToString(Forma)

            Else
                Dim ValoreAbsoluto As Single = Math.Abs(Valore)
                If ValoreAbsoluto = 0 Then                               '  Valore= 0
                    Nome.Text = Valore.ToString("N0")
                ElseIf ValoreAbsoluto >= 0.0F And ValoreAbsoluto <= 0.0001F Then    ' fino a 0,0001
                    Nome.Text = Valore.ToString("N5")
                ElseIf ValoreAbsoluto >= 0.0001F And ValoreAbsoluto <= 0.001F Then    ' 0,0001 - 0,001
                    Nome.Text = Valore.ToString("N4")
                ElseIf ValoreAbsoluto >= 0.001F And ValoreAbsoluto <= 1 Then    ' 0,001 - 1
                    Nome.Text = Valore.ToString("N3")
                ElseIf ValoreAbsoluto >= 1 And ValoreAbsoluto <= 100 Then    ' 1 - 100
                    Nome.Text = Valore.ToString("N2")
                ElseIf ValoreAbsoluto >= 100 And ValoreAbsoluto <= 999 Then
                    Nome.Text = Valore.ToString("N1")
                ElseIf ValoreAbsoluto >= 999 And ValoreAbsoluto <= 100000 Then
                    Nome.Text = Valore.ToString("N0")
                Else
                    If Valore.ToString.Length > 5 Then
                        Nome.Text = "INF"
                    End If
                End If
            End If

        Catch ex As Exception
            MostraErrore(ex, "Aggiorna Etichetta")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Dispatch on the control name. An unknown name only produces a message box. FormatException
    ''' is shown only once the text is longer than 2 characters, so the first keystrokes of a
    ''' partial entry stay silent.
    ''' </summary>
    Friend Sub AggiornaValore_CaselleTesto_Trasformazioni_Punto(sender As Object, ByRef ClasseCorrente As Object, Optional EffettuaCalcolo As Boolean = True)

        'Scopo : verifica esistenza dati nella maschera inseriti senza rilancio eventi textChanged (tab->tab)
        'posizionando l'indicatore di Registra a true altrimenti non li registra su file
        ' Quando si attiva?  L'Evento Leave viene attivato automaticamente dalla maschera quando
        ' il Focus passa su un altro controllo o maschera

        'DataVar Aggiornata 26/10/05
        Try


            Select Case sender.name
                Case "TxtEtichetta1" : ClasseCorrente.Punto1.Etichetta = sender.text
                ' Single.Parse uses the current culture decimal separator.
                Case "TxtTemperatura1" : ClasseCorrente.TemperaturaP1 = Single.Parse(sender.Text)

                Case Else
                    MsgBox("Manca controllo " & sender.name, MsgBoxStyle.OkCancel, "Attenzione")
            End Select

        Catch exc As System.FormatException
            If sender.text.Length > 2 Then MostraErrore(exc, "Inserimento Dati")


        Catch exc As System.Data.ConstraintException
            MostraErrore(exc, "Calcola Valori Punto")

        Catch exc As System.InvalidCastException
            If sender.text.Length > 1 Then ShowError()


        Catch ex As Exception
            MostraErrore(ex, "Calcola Valori Punto")

        End Try

    End Sub
    ''' <summary>
    ''' 0.0005164569 is the reciprocal of the 1936.27 used in CambiaLireEuro, so 1,000,000 times it
    ''' gives about 516.46. 31/12/2001 itself already returns 1.
    ''' </summary>
    Friend Function Flag_Euro(ByVal DataCor As Date, Optional ByVal TipoValuta As String = "L", Optional ByVal Valido As Boolean = True) As Single
        'calcola il tasso di cambio in euro o in lire per convertire il valore in euro
        'le procedure e salvate in lire
        If DataCor < #12/31/2001# And Valido Then Return 0.0005164569
        Return 1
    End Function

#End Region


    ''' <summary>
    ''' Only digits, backspace (8), 24, comma, minus, point and E/e for exponents get through.
    ''' Everything else is dropped with Handled. The alternative separator is replaced by the
    ''' culture one, so either key types the same decimal separator. Sep and SepC must already be
    ''' set by Separatore_Decimale.
    ''' </summary>
    Friend Sub Limita_Inserimento_Numero(ByVal e As Windows.Forms.KeyPressEventArgs)

        'Generatore    : Generale usato in Maschere 
        'Scopo        : Controlla Inserimento Numero

        If Char.IsDigit(e.KeyChar) Then ' carattere è una  cifra
            'ok
        Else
            Dim C As Short

            C = Asc(e.KeyChar)

            If C = Vb_AvvioPensione.SepC Then
                C = Vb_AvvioPensione.Sep
            End If

            Select Case C
                Case 8, 24, 44, 45, 46, 69, 101 '44=virgola 46=punto 69,101=E/e
                    e.KeyChar = Chr(C)
                Case Else
                    e.Handled = True
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Flags 0 and 3 choose by date, and 31/12/2001 still counts as the no-decimals case. Values
    ''' other than 0 to 3 leave DatoFormat unchanged.
    ''' </summary>
    Friend Sub AggiornaFormatoStampa(ByVal DataCalcoli As Date)

        Select Case Vb_AvvioPensione.FlagImportiInEuro
            Case 0, 3 ' mancato inserimento di flag nella tabella
                If DataCalcoli <= #12/31/2001# Then
                    Vb_AvvioPensione.DatoFormat = ("###,###,###,###")
                Else
                    Vb_AvvioPensione.DatoFormat = ("###,###,###.#0")
                End If
            Case 1 'solo euro senza centesimi
                Vb_AvvioPensione.DatoFormat = ("###,###,###,###")
            Case 2   ' in euro e lire con centesimi
                Vb_AvvioPensione.DatoFormat = ("###,###,###.#0")
        End Select
    End Sub

    ''' <summary>
    ''' Reads the VB Err object, which Catch blocks and On Error handlers fill. The cursor is reset
    ''' so that a wait cursor is not left on during the message box.
    ''' </summary>
    Friend Sub ShowError(Optional ByVal Routine As String = "")

        Cursor.Current = Cursors.Default
        Dim Message As String = "Si è verificato il seguente errore:" & vbTab & vbCr & vbCr
        If Err.Number > 0 Then
            Message = Message & ErrorToString() & vbCr
        End If
        Message = Routine & ",  " & Message & "Numero: " & Err.Number
        MsgBox(Message)


    End Sub
    ''' <summary>
    ''' rPauseFlag is compared with True, which converts to -1, so only -1 adds ", attendere...".
    ''' FormAttivo is late-bound and needs a BarraStato with at least one panel. A Nothing message
    ''' counts as empty because Len returns 0.
    ''' </summary>
    Friend Sub MsgBarra(ByRef rsMsg As String, ByRef rPauseFlag As Short, ByVal FormAttivo As Object)    '
        'Scopo : scrive nella  barra di stato il testo con una pausa personalizzabile
        ' rsmsg = messaggio da scrivere
        'rPauseFlag = true evidenzio che è un messaggio intermedio da mettere una pausa

        If Len(rsMsg) = 0 Then
            'reset della barra di stato
            FormAttivo.BarraStato.Panels(0).Text = "Pronto"
        Else
            If rPauseFlag = True Then
                FormAttivo.BarraStato.Panels(0).Text = rsMsg & ", attendere..."

            Else
                FormAttivo.BarraStato.Panels(0).Text = rsMsg
            End If
        End If

    End Sub
    ''' <summary>
    ''' This variant writes to MdiFrmBase and uses 1 as the pause flag. A Nothing message throws on
    ''' .Length and is reported through MostraErrore.
    ''' </summary>
    Friend Sub MsgBar(ByRef rsMsg As String, ByRef rPauseFlag As Short)

        'Scopo : scrive nella  barra di stato il testo con una pausa personalizzabile
        ' rsmsg = messaggio da scrivere
        'rPauseFlag = 1 evidenzio che è un messaggio intermedio da mettere una pausa

        Try
            If rsMsg.Length = 0 Then
                'reset della barra di stato
                MdiFrmBase.BarraStato.Panels(0).Text = ("Pronto")
            Else
                If rPauseFlag = 1 Then
                    MdiFrmBase.BarraStato.Panels(0).Text = (rsMsg & ", attendere...")
                Else
                    MdiFrmBase.BarraStato.Panels(0).Text = rsMsg
                End If
            End If
        Catch ex As Exception
            Pensioni_2026.MostraErrore(ex, "-----------MsgBar--------------")
        End Try

    End Sub

    ''' <summary>
    ''' Colours signal the kind of message: -1 gives aqua/blue for work in progress, any other
    ''' non-empty message gives red/yellow, and an empty one restores "Pronto" on azure/black.
    ''' </summary>
    Friend Sub EtiMsg(ByRef rsMsg As String, ByRef rPauseFlag As Short, ByVal FormAttivo As Object)    '
        'Genere            : funzione
        'Scopo             : scrive nella  barra di stato il testo con una pausa personalizzabile
        ' Dati di Input : rsmsg = messaggio da scrivere
        '               : rPauseFlag = -1 evidenzio che è un messaggio intermedio da mettere una pausa
        ' Data ultima modifica  : 11/05/04
        ' Modifiche Apportate   : 

        If Len(rsMsg) = 0 Then
            'reset della barra di stato
            MdiFrmBase.EtiMessaggio.Text = "Pronto"
            MdiFrmBase.EtiMessaggio.BackColor = System.Drawing.Color.Azure
            MdiFrmBase.EtiMessaggio.ForeColor = System.Drawing.Color.Black
        Else
            If rPauseFlag = -1 Then
                MdiFrmBase.EtiMessaggio.Text = (rsMsg & ", attendere...")
                MdiFrmBase.EtiMessaggio.BackColor = System.Drawing.Color.Aqua

                MdiFrmBase.EtiMessaggio.ForeColor = System.Drawing.Color.Blue

            Else
                MdiFrmBase.EtiMessaggio.Text = rsMsg
                MdiFrmBase.EtiMessaggio.BackColor = System.Drawing.Color.Red
                MdiFrmBase.EtiMessaggio.ForeColor = System.Drawing.Color.Yellow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Errors 2094 and 2501 are skipped because the user has already had a message. The text shows
    ''' Err.Number, so it reflects the current Err object.
    ''' </summary>
    Public Sub GestErrNelCodice(ByVal numErr As Integer, ByVal NomeFunzione As String)


        'Scopo: Fare il Display degli errori di Apertura di un Form al 
        'Processatore corretto (Errore 2094) e previa l'unloading du un form (errore 2501) e per tutti gli altri !

        '  Errori da ignorare , l'utente ha gia ricevuto un messaggio
        If numErr = 2094 Then Return     '   errore del Form 
        If numErr = 2501 Then Return     '    non e possibile eseguire il comando

        If numErr > 0 Then

            Dim Messaggio As String = "Errore verificatosi in: " & NomeFunzione & vbCr

            Messaggio = Messaggio & "Tipo Errore: " & Err.Number.ToString & vbCr

            Messaggio = Messaggio & " L'Applicazione può comportarsi non adeguatamente."

            MsgBox(Messaggio, MsgBoxStyle.OkOnly, "Errore in esecuzione")
        End If
    End Sub
    ''' <summary>
    ''' Modal box captioned with RegApplicazione. Posizione goes on the first line and NomeFunzione
    ''' on the last.
    ''' </summary>
    Public Sub MostraErrore(ByVal ex As Exception, ByVal Posizione As String, Optional ByVal NomeFunzione As String = "")
        ' Scopo: mostra all'utente gli errori di Runtime

        Dim Titolo As String = ""
        If Posizione = "" Then
            Titolo = "Errore Generico "
        Else
            Titolo = Posizione
        End If

        MessageBox.Show(Posizione & vbCrLf &
                   " ERRORE: " & ex.Message & "  " & vbCrLf &
                   NomeFunzione, RegApplicazione,
                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Period between two dates in either order, measured in years, months and days on a 360-day
    ''' year. Days left over after whole months are counted with real calendar days and then folded
    ''' into 30-day months.
    ''' </summary>
    Friend Function CalcDiffDate(ByVal Data1 As Date, ByVal Data2 As Date, ByRef Anni As Integer, ByRef Mesi As Integer, ByRef Giorni As Integer, Optional ByRef CompresoGiorni As Boolean = False, Optional ByRef Giornitot As Integer = 0) As Boolean
        ' rev 10/10/2021
        'Genere            : Funzione
        'Scopo             : Calcola il numero di Periodi tra due date
        ' Dati di Input     : Data1  , Data2 Date da confrontare
        '                   : Compresogiori : se true considera anche il numero dell'ultimo giorno
        ' Dati di Output    : anni mesi giorni , Giorni totali
        ' Data ultima modifica  : 13/02/2003
        ' Modifiche Apportate   : 
        Anni = 0 : Mesi = 0 : Giorni = 0

        ' Dates at or before DataErrata mean "not set". All outputs become Integer.MinValue so a
        ' caller cannot mistake them for a real period.
        If Data1 <= DataErrata Or Data2 <= DataErrata Then
            Anni = Integer.MinValue : Mesi = Integer.MinValue : Giorni = Integer.MinValue : Giornitot = Integer.MinValue
            Return False
        End If

        Try
            Dim DataIniz As Date = Data1
            Dim DataFin As Date = Data2
            'Controllo cronologia
            If DataFin < DataIniz Then
                DataIniz = Data2 : DataFin = Data1
            End If
            ' Adding one day makes the last day count. The dates are already in order at this
            ' point, so the extra day always goes on the later one.
            If CompresoGiorni Then DataFin = DataFin.AddDays(1)
            ' differenza in mesi  inizio mese solare
            Dim diff As Long = (DateDiff("m", DataIniz.AddDays(-DataIniz.Day + 1), DataFin.AddDays(-DataIniz.Day + 1)))
            ' DataIniz and DataFin are both shifted back by (start day - 1), so DateDiff "m"
            ' counts whole months from the start day rather than calendar boundaries. Example:
            ' 15/01/2020 to 10/03/2020 shifts to 01/01 and 25/02, which is 1 month, so DataIniz2
            ' becomes 15/02/2020.
            Dim DataIniz2 As Date = (DataIniz.AddMonths(diff))

            'differenza in giorni
            Dim dif As Long = (DateDiff("d", DataIniz2.AddDays(-DataIniz2.Day + 1), DataFin.AddDays(-DataIniz2.Day + 1)))
            ' sommo giorni a mesi
            diff = diff + (dif \ 30)

            'sommo mesi  al anni 
            Anni = (diff \ 12)
            Mesi = (diff Mod 12)

            ' Leftover days of 30 or more have already been moved into months. Continuing the
            ' example, 15/02 to 10/03/2020 is 24 days, giving 0 years, 1 month, 24 days.
            Giorni = (dif Mod 30)
            ' Total on the 360-day year (12 months of 30 days). The example gives 0*360 + 1*30 +
            ' 24 = 54, or 55 with CompresoGiorni.
            Giornitot = (Anni * 360 + Mesi * 30 + Giorni)
        Catch ex As Exception
            MostraErrore(ex, "Calcola Periodi tra due date")

            Return False
        End Try

        Return True
    End Function

#Region "Calcolo Nuovo Diff Date"


    ''' <summary>
    ''' Adds a 360-day-year total to _Data1. Zero returns _Data1 unchanged. The result always
    ''' returns True.
    ''' </summary>
    Friend Function CalcDataDaGiorniTot(ByVal _Data1 As Date, ByVal _Giorni As Integer, ByRef _Data2 As Date, Optional ByVal CompresoGiorni As Boolean = False) As Boolean

        'se intero superiore a 0 valore positivo
        ' se giorni negativo calcolo in negativo 
        If _Giorni = 0 Then
            _Data2 = _Data1

        ElseIf _Giorni > 0 Then
            Dim Data1 As Date = _Data1
            Dim Anno1 As Integer = Data1.Year
            Dim Mese1 As Integer = Data1.Month
            Dim Giorno1 As Integer = Data1.Day

            Dim Anni As Integer
            Dim Mesi As Integer
            Dim Giorni As Integer

            ' DividiGiorni only accepts 0 to 21600 days. Outside that range it returns zeros, and
            ' the result is then built from _Data1 alone.
            DividiGiorni(_Giorni, Anni, Mesi, Giorni)
            Dim NuovoGiorno As Integer = (Giorno1 + Giorni) Mod 30
            Dim NuovoMese As Integer = (Giorno1 + Giorni) \ 30
            Dim NuovoMese1 As Integer = (Mese1 + Mesi + NuovoMese) Mod 12
            Dim NuovoAnno As Integer = (Mese1 + Mesi + NuovoMese) \ 12
            Dim NuovoAnno1 As Integer = Anno1 + Anni + NuovoAnno

            ' DateSerial rolls over month 0 and day 0, so a Mod result of 0 lands on December of
            ' the previous year or on the last day of the previous month. Example: 15/01/2020 plus
            ' 54 days gives DateSerial(2020,3,9), then 08/03/2020 after the line below.
            _Data2 = DateSerial(NuovoAnno1, NuovoMese1, NuovoGiorno)

            ' il precedente calcolo considera anche l'1 del mese quindi con 2 giorni -> 1 mese 
            ' quindi tolgo i due giorni ottenere il mese esatto 
            _Data2 = _Data2.AddDays(-1)

            If CompresoGiorni Then _Data2 = _Data2.AddDays(+1)


        Else
            ' For a negative total it steps back Anno whole years, then forward by the remaining
            ' Anno*360 - |_Giorni| days, which is always between 1 and 360. Example: -54 from
            ' 15/01/2020 moves 306 days forward from 15/01/2019. CompresoGiorni is not passed on,
            ' so it only applies to positive totals.
            Dim ValorePositivo As Integer = Math.Abs(_Giorni)
            Dim Anno As Integer = ValorePositivo \ 360
            Anno += 1
            Dim DataCor As Date = _Data1.AddYears(-Anno)
            Dim GiorniNuovi As Integer = (Anno * 360) - ValorePositivo

            CalcDataDaGiorniTot(DataCor, GiorniNuovi, _Data2)
        End If


        Return True

    End Function
    ''' <summary>
    ''' Same composition as CalcDataDaGiorniTot, but years, months and days come in directly with no
    ''' range check. Example: 31/01/2020 plus 1 month gives DateSerial(2020,3,1), then 29/02/2020,
    ''' because day 31 counts as a full 30-day month.
    ''' </summary>
    Friend Function CalcDataDaDiffGiorni(ByVal Data1 As Date, ByVal Anni As Integer, ByVal Mesi As Integer, ByVal Giorni As Integer, ByRef Data2 As Date,
                                         Optional ByVal CompresoGiorni As Boolean = False) As Boolean


        If Anni = 0 And Mesi = 0 And Giorni = 0 Then
            Data2 = Data1
            Return True
        End If


        Dim Dat1 As Date = Data1
        Dim Anno1 As Integer = Dat1.Year
        Dim Mese1 As Integer = Dat1.Month
        Dim Giorno1 As Integer = Dat1.Day


        Dim NuovoGiorno As Integer = (Giorno1 + Giorni) Mod 30
        Dim NuovoMese As Integer = (Giorno1 + Giorni) \ 30
        Dim NuovoMese1 As Integer = (Mese1 + Mesi + NuovoMese) Mod 12
        Dim NuovoAnno As Integer = (Mese1 + Mesi + NuovoMese) \ 12
        Dim NuovoAnno1 As Integer = Anno1 + Anni + NuovoAnno

        Data2 = DateSerial(NuovoAnno1, NuovoMese1, NuovoGiorno)

        ' il precedente calcolo considera anche l'1 del mese quindi con 2 giorni -> 1 mese 
        ' quindi tolgo i due giorni ottenere il mese esatto 
        Data2 = Data2.AddDays(-1)

        If CompresoGiorni Then Data2 = Data2.AddDays(+1)
        Return True

    End Function

#End Region

#Region "Gestione Unita di Misura e Importi "

    ''' <summary>
    ''' 360/30 model: 2 years, 3 months, 10 days gives 820. Mixed signs pass as long as one part is
    ''' positive, so 1 year and -2 months gives 300.
    ''' </summary>
    Public Sub SommaGiorni(ByRef GiorniTotali As Integer, ByVal Anni As Integer, ByVal Mesi As Integer, ByVal Giorni As Integer,
                           Optional ByVal Stato As Integer = 0)

        GiorniTotali = 0

        'utilizzo Function per calcolare numero di Mesi oltre i quali si incorre in qualche cosa
        If Anni <= 0 And Mesi <= 0 And Giorni <= 0 Then
            MsgBar("Errore nel calcolo del periodo  GT", 0)
            Return
        End If

        GiorniTotali = (Anni * 360) + (Mesi * 30) + Giorni
        Stato = 1

    End Sub


    ''' <summary>
    ''' Inverse of SommaGiorni, valid for 0 to 21600 days (60 years of 360). Example: 820 gives 2
    ''' years, 3 months, 10 days. Out-of-range input posts a status message and leaves zeros without
    ''' throwing.
    ''' </summary>
    Public Sub DividiGiorni(ByVal GiorniTotali As Integer,
                             ByRef Anni As Integer,
                             ByRef Mesi As Integer,
                             ByRef Giorni As Integer,
                             Optional ByVal Stato As Integer = 0)

        Anni = 0 : Mesi = 0 : Giorni = 0


        If GiorniTotali < 0 Or GiorniTotali > 21600 Then
            MsgBar("Errore nel calcolo dei Mesi - Giorni totali = " & GiorniTotali.ToString, 0)
            Return
        End If

        Try
            Anni = GiorniTotali \ 360
            Mesi = ((GiorniTotali Mod 360) \ 30)
            Giorni = (GiorniTotali - ((Anni * 360) + (Mesi * 30)))
            Stato = 1
        Catch ex As Exception
            Anni = 0 : Mesi = 0 : Giorni = 0
            MsgBar("Errore nella divisione dei giorni", 0)
        End Try
    End Sub
    ''' <summary>
    ''' A month is rounded up only when the leftover days exceed _GiorniLImite. Example with the
    ''' default 20: 350 days stays 11 months (20 days), while 351 days becomes 1 year and 0 months.
    ''' </summary>
    Public Sub ApprossimaIN_Anni_Mesi(_Giornitot As Integer, ByRef _Anni As Integer, ByRef _Mesi As Integer, Optional _GiorniLImite As Integer = 20)

        Dim Giorni As Integer

        DividiGiorni(_Giornitot, _Anni, _Mesi, Giorni)
        'approssimazione mesi
        If Giorni > _GiorniLImite Then
            _Mesi += 1
            _Anni += _Mesi \ 12
            _Mesi = _Mesi Mod 12
        End If
        Giorni = 0

    End Sub


    ''' <summary>
    ''' Zero or negative input posts a message and gives 0 years, 0 months. 27 gives 2 years, 3
    ''' months.
    ''' </summary>
    Public Sub DividiMesi(ByVal MesiTotali As Integer,
                                   ByRef Anni As Integer,
                                   ByRef Mesi As Integer,
                                   Optional ByVal Stato As Integer = 0)

        If MesiTotali <= 0 Then
            MsgBar("Errore nel calcolo, mesi=0  DM", 0)
            MesiTotali = 0

        End If
        Try
            Anni = MesiTotali \ 12
            Mesi = MesiTotali Mod 12
            Stato = 1
        Catch ex As Exception
            Anni = 0 : Mesi = 0
            MsgBar("Errore nella divisione dei mesi DM", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Weeks to a period: 52 weeks make a year and 26 weeks make 6 months. The remaining weeks
    ''' become 7-day blocks split into 30-day months, with 1 day removed for 7 to 19 leftover weeks
    ''' and 2 days for 20 to 25. Example: 60 weeks gives 1 year, then 8 weeks = 56 days, which is 1
    ''' month and 26 - 1 = 25 days. Days never go below 0 for 0 to 25 leftover weeks.
    ''' </summary>
    Public Sub DividiSettimane(ByVal Settimane As Integer, ByRef _Anni As Integer, ByRef _Mesi As Integer, ByRef _Giorni As Integer)

        ' 1 anno = 52 settimane, 26 settimane = 6 mesi
        ' 1 settimana= 7 giorni

        Dim Settimane26 As Integer = 0
        _Anni = 0 : _Mesi = 0 : _Giorni = 0

        _Anni = Settimane \ 52
        Settimane26 = Settimane Mod 52

        If Settimane26 >= 26 Then
            _Mesi = 6
            Settimane26 -= 26
        End If
        _Mesi += (Settimane26 * 7) \ 30  ' 1 settimana= 7 giorni
        Select Case Settimane26

            Case 1 To 6
                _Giorni = (Settimane26 * 7) Mod 30
            Case 7 To 19
                _Giorni = (Settimane26 * 7 Mod 30) - 1
            Case 20 To 25
                _Giorni = (Settimane26 * 7 Mod 30) - 2
        End Select

        '10 comprende un giorno in piu
        ' 20 comprende due giorni in piu
    End Sub

#End Region

#Region "LimitaAvvio,  chiude il secondo avvio"

    ''' <summary>
    ''' Tipo 1 ends the program when another process has the same name, since UBound &gt; 0 means at
    ''' least two are running. Tipo 2 first renames this window to its handle text, so AppActivate
    ''' with the old caption finds the other instance and not this one. Mio is late-bound and needs
    ''' Text and Handle. Any exception ends the program.
    ''' </summary>
    Public Sub LimitaAvvio(ByVal Tipo As Integer, ByVal Mio As Object, ByVal Messaggio As String)

        'scopo :limita l'avvio della procedura per evitare doppio avvio in runtime
        '    Tipo =0 = nessuna azione
        '    Tipo =1 = Chiude secondo avvio
        '    Tipo =2 = Attiva la finestra gia aperta
        'La Visual Basic .NET Framework definisce una classe chiamata 
        'System.Diagnostics.Process che consente l'accesso a molti processi che fanno riferimento
        'ad applicazioni in esecuzione sul computer. Uno dei membri della classe è un metodo statico condiviso denominato
        ' GetProcessesByName, che utilizza un parametro stringa denominato processName. Viene restituita una matrice di processi in esecuzione
        'in base al nome specificato in processName. Quando diversi processi hanno lo stesso nome, 
        'verrà restituita una matrice con un processo per ogni istanza dell'applicazione. 
        'Quando si utilizza questo metodo, è possibile utilizzare la proprietà UBound per individuare il valore immediatamente 
        'successivo al processo dell'applicazione. Se ne è presente solo uno in esecuzione, UBound restituisce 0; 
        'se sono presenti due processi, restituisce 1.

        'Se si utilizza il nome del processo dell'applicazione come parametro stringa processName, è 
        'possibile individuare se la stessa applicazione viene eseguita più volte e impedire nuove istanze dell'applicazione.

        ' Utilizzo    LimitaAvvio(3, Me.Handle, Me.Text)

        Try
            If Tipo = 0 Then Exit Sub
            If Tipo = 1 Then
                If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                    MsgBox(Messaggio)
                    End
                End If
                Exit Sub
            End If

            If Tipo = 2 Then
                If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                    Dim N As String = ""
                    N = Mio.Text
                    Mio.text = Mio.handle.ToString
                    AppActivate(N)
                End If
                Exit Sub
            End If
        Catch e As Exception
            End
        End Try
    End Sub
#End Region

#Region " Gestione Lire / Euro"

    Friend Function CambiaLireEuro(ByRef Importo As Decimal, ByVal Data As Date) As Boolean

        Select Case FlagImportiInEuro
            Case 0 ' inserimento lire in euro
                Importo /= 1936.27


            Case 1 ' solo Euro

            Case 2 'euro senza cifre decimali
                Importo /= 1936.27
        End Select

        Return True
    End Function
#End Region

    ''' <summary>
    ''' OleDbCommandBuilder builds the commands from the adapter SelectCommand. That command must
    ''' return a primary key or unique column; otherwise the Get calls throw and the error is shown
    ''' here.
    ''' </summary>
    Friend Sub CreaComandi(ByVal da As OleDbDataAdapter)
        'Genere            : Sub
        'Scopo             : Crea Comando Carica Dataset x Caricare
        Try

            ' CREAZIONE AUTOMATICA DI UN COMANDO INSERT e UPDATE
            Dim minsert As OleDbCommandBuilder = New OleDbCommandBuilder(da)
            da.UpdateCommand = minsert.GetUpdateCommand
            da.DeleteCommand = minsert.GetDeleteCommand
            da.InsertCommand = minsert.GetInsertCommand

        Catch ex As Exception
            MostraErrore(ex, "Crea Comando Salvataggio")

        End Try

    End Sub

    ''' <summary>
    ''' Sep gets the code of the current culture decimal separator and SepC the other one of comma
    ''' and point. For a culture using any other separator, SepC keeps its previous value.
    ''' </summary>
    Friend Sub Separatore_Decimale()
        'Genere            : Sub
        'Scopo             : Setta I separatori in funzione delle preferenze del PC
        'Variabile globali : Sep,SepC
        ' Dati di Input     : Nessuno
        ' Dati di Output    : Nessuno
        ' Data ultima modifica  : 11/05/04
        ' Modifiche Apportate   : 

        ' prende il separatore decimale attuale
        Sep = Asc(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)

        ' assegna il separatore alternativo
        If Sep = Asc(".") Then
            'sep = 46 (punto), SepC= 44 (virgola)
            SepC = Asc(",")

        ElseIf Sep = Asc(",") Then
            'sep = 44 (virgola), SepC= 46 (punto)
            SepC = Asc(".")
        End If

    End Sub
    ''' <summary>
    ''' Starts from CartellaArchivi. Cartella changes only when the user confirms with OK.
    ''' </summary>
    Friend Function TrovaCartellaPerArchivi(ByRef Cartella As String, ByVal Archivioest As String) As Boolean

        Dim oFolder As New FolderBrowserDialog
        oFolder.Description = "Scegliere la cartella di memorizzazione, file: " & Archivioest
        oFolder.SelectedPath = CartellaArchivi
        If oFolder.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            MsgBox("Salvataggio NON effettuato")
            Return False
        End If
        Cartella = oFolder.SelectedPath
        Return True

    End Function

    ''' <summary>
    ''' Rows.Find needs a primary key on TabMansione. An unknown code gives "" and a status message.
    ''' </summary>
    Public Function TrovaNomeMansione(ByVal Codice As Integer) As String

        Dim myrow As DataRow

        myrow = DsArcPensDip.Tables("TabMansione").Rows.Find(Codice)
        If Not (myrow Is Nothing) Then
            Return myrow.Item("NomeMansione").ToString
        Else
            MsgBar("Errore nel codice della Mansione", 0)
            Return ""
        End If
    End Function

    Public Function TrovaNomeMotivazione(ByVal Codice As Integer) As String
        ' Code 100 is answered without a table lookup. An unknown code makes MyRiga Nothing, and
        ' the resulting exception is shown, returning "".
        If Codice = 100 Then Return "DatoFornito"
        Try

            Dim MyRiga As DataRow

            MyRiga = DsArchivi.Tables("TabMotivazione").Rows.Find(Codice)

            Return MyRiga.Item("NomeMotivazione").ToString

        Catch ex As Exception
            MostraErrore(ex, "Tabella Motivazione")
            Return ""
        End Try
    End Function


    Friend Function TrovaDatiMansione(ByVal CodiceMansione As Integer,
                                      Optional ByRef NomeMansione As String = "",
                                      Optional ByRef OrarioMansione As Integer = 0,
                                      Optional ByRef LivelloStipendio As Integer = 0) As Boolean
        Try
            ' Sorting the DefaultView changes it for every other user of that view. Find needs
            ' this sort column.
            DsArcPensDip.Tables("TabMansione").DefaultView.Sort = ("codicemansione")
            ' A missing code gives -1, so the Item call throws and the function returns False
            ' without a message. Outputs assigned before a failure keep their new values.
            Dim Riga As Integer = DsArcPensDip.Tables("TabMansione").DefaultView.Find(CodiceMansione)
            NomeMansione = DsArcPensDip.Tables("TabMansione").DefaultView.Item(Riga).Item("nomemansione")
            OrarioMansione = DsArcPensDip.Tables("TabMansione").DefaultView.Item(Riga).Item("oremansione")
            LivelloStipendio = DsArcPensDip.Tables("TabMansione").DefaultView.Item(Riga).Item("LivelloStipendio")

        Catch ex As Exception

            Return False

        End Try
        Return True
    End Function
    ''' <summary>
    ''' The period is inclusive at both ends, and the first matching row wins. It returns True only
    ''' for a nonzero CodiceAnno. "/" in a custom format is replaced by the current culture date
    ''' separator, so the filter only has slashes where the culture uses them.
    ''' </summary>
    Friend Function TrovaAnnoPerData(ByVal DataCor As Date,
                       Optional ByRef Datainizio As Date = Nothing,
                       Optional ByRef DataFine As Date = Nothing,
                       Optional ByRef CodiceAnno As Integer = 0,
                       Optional ByRef AnnoScolastico As String = "") As Boolean
        Try
            ' il filtro funziona solo con date formato "M/dd/yyyy"
            Dim FiltroBis As String = " DataInizio <= #" & DataCor.ToString("M/dd/yyyy") & "# and DataFine >= #" & DataCor.ToString("M/dd/yyyy") & "#"
            Dim MyRigaVar() As DataRow = DsStipendi.Tables("AnniScolastici").Select(FiltroBis)

            If MyRigaVar.Length > 0 Then
                CodiceAnno = MyRigaVar(0).Item("CodiceAnno")
                Datainizio = MyRigaVar(0).Item("Datainizio")
                DataFine = MyRigaVar(0).Item("DataFine")
                AnnoScolastico = MyRigaVar(0).Item("Annoscolastico")
                Return (Not CodiceAnno = 0)
            End If
        Catch ex As Exception
            MostraErrore(ex, "Trova dati anno scolastico ")

        End Try
        Return False


    End Function

    ''' <summary>
    ''' Calendar-based period with the end day included. Equal dates count as 1 day. When DataFine
    ''' is earlier, the parts come out with a negative sign. Unlike CalcDiffDate, the leftover days
    ''' are real calendar days.
    ''' </summary>
    Friend Sub BakDiffDate(ByVal DataInizio As Date, ByVal DataFine As Date, ByRef Anno As Integer, ByRef Mese As Integer, ByRef Giorno As Integer, Optional ByVal Stato As Integer = 0)
        'Genere            : Funzione
        ' Scopo: Calcola il numero di Anni Mesi e Giorni fra due date.------
        'Note: La data negativa ha segno - leggere per sapere come si calcola
        ' Dati di Input :   Data1 >  Data 2
        '                   Data 1 puo essere minore, maggiore , Uguale a Data 2

        On Error GoTo GestioneErrori
        Dim DatoInizioSegno As Integer = 0

        Dim DataDa As Date
        Dim DataA As Date
        Dim MyAnno As Integer
        Dim MyMese As Integer
        Dim MyGiorno As Integer

        Anno = 0 : Mese = 0 : Giorno = 0
        ' controllo periodi negativo o positivi
        If DataFine < DataInizio Then
            DataDa = DataFine 'Date
            DataA = DataInizio ' Date
            DatoInizioSegno = -1
        ElseIf DataFine = DataInizio Then
            Giorno = 1
            Exit Sub
        Else
            DataDa = DataInizio
            DataA = DataFine
            DatoInizioSegno = 1
        End If

        ' Including the final day: 01/01/2020 to 31/03/2020 becomes 01/04/2020, which is exactly 3
        ' months and 0 days.
        DataA = DataA.AddDays(1) 'deve comprendere anche il giorno finale


        'ricavo i mesi
        MyGiorno = DataDa.Day
        MyMese = DataDa.Month
        MyAnno = DataDa.Year
        Dim MyGiorno1 As Integer = DataA.Day
        Dim MyMese1 As Integer = DataA.Month
        Dim MyAnno1 As Integer = DataA.Year

        '-----controlli  di sicurezza---input corretti
        If MyGiorno = 0 Or MyMese = 0 Or MyAnno < 10 Or MyGiorno1 = 0 Or MyMese1 = 0 Or MyAnno1 < 10 Then
            MsgBar("Errore nelle date", 0)
            Stato = -1
            Exit Sub
        End If

        Dim Mese3 As Integer = (DateDiff(DateInterval.Month, DataDa, DataA))


        Dim datAPIU As Date
        'se Mese3 +MyDataDa >DatoA...
        datAPIU = DateSerial(MyAnno, MyMese + Mese3, MyGiorno)
        ' DateSerial spills an oversized day (for example 31 in a 30-day month) into the next
        ' month. The loop therefore steps back one month at a time until the date is no longer
        ' past DataA.
        Do While datAPIU > DataA
            datAPIU = datAPIU.AddMonths(-1)
            Mese3 -= 1
        Loop
        If datAPIU = DataA Then
            Anno = Mese3 \ 12
            Mese = Mese3 Mod 12
            Anno = Anno * DatoInizioSegno
            Mese = Mese * DatoInizioSegno
            Giorno = 0
            Stato = 0
            Exit Sub

        Else
            ' Real days from the last whole month to DataA. Example: 15/01/2020 to 10/03/2020
            ' gives 15/02 to 11/03, which is 1 month and 25 days.
            Giorno = DateDiff("d", datAPIU, DataA)
            If Mese3 >= 12 Then
                Anno = Anno + Mese3 \ 12
                Mese3 = Mese3 Mod 12
            Else
                Anno = 0
            End If

            Anno = Anno * DatoInizioSegno
            Mese = Mese3 * DatoInizioSegno
            Giorno = Giorno * DatoInizioSegno
            Stato = 0
        End If

        Exit Sub
' Any runtime error ends up here. Outputs keep whatever values were set before the error.
GestioneErrori:
        MsgBar("Calcola periodi tra due date", 1)
        ShowError()
    End Sub
    ''' <summary>
    ''' True only when the text parses as a date and its third "/" part is a number of at least
    ''' 1000. "5/3/20" gives "Anno Mancante", and text without two slashes gives False.
    ''' </summary>
    Friend Function ControllaData(ByRef DataCorrente As String,
                                       Optional ByVal DataPrecedente As DateTime = #1/1/1900#,
                                       Optional ByVal DataSuccessiva As DateTime = #1/1/1900#) As Boolean

        Dim Anno As Integer = 0
        Dim DataTemp As Date

        Try
            DataTemp = CDate(DataCorrente)
            Dim DatoStringa() As String
            DatoStringa = Split(DataCorrente, "/")
            Anno = CInt(DatoStringa(2))
            If Anno < 1000 Then
                MsgBar("Anno Mancante", 0)
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function
    Friend Function AggiungiDatoErrore(ByVal Errore As String, ByVal Routine As String) As Boolean
        Try
            Dim myRowVar As DataRow = DsCalcoli.DatoErrore.NewRow
            myRowVar("Routine") = Routine
            myRowVar("Errore") = Errore
            DsCalcoli.DatoErrore.Rows.Add(myRowVar)


        Catch exc As ConstraintException
            Return False

        Catch ex As Exception
            MostraErrore(ex, "Memorizza Punto")
            Return False

        End Try
        Return True

    End Function
#Region "Elimina Punto e Appostrofo"

    ''' <summary>
    ''' Changes the caller's variable as well as returning it: "L'Airone spa" becomes "LAironespa".
    ''' A Nothing input is reported and gives "".
    ''' </summary>
    Friend Function EliminaApostrofoDaNome(ByRef _DatoCorrente As String) As String
        'Genere            : Funzione
        'Scopo             : Elimina l'apostrofo dal nome, serve per cercare solo il cognome in archivio
        ' Dati di Input : il nome completo viene passato attraverso _DatoCorrente
        ' Dati di Output   : Il nome senza spazi, apostrofi e punti
        ' esempio in cui ricerca il nome di Lavoro " L'Airone spa":
        ' Data ultima modifica  : 02/06/04
        ' Modifiche Apportate   :   la funzione viene usata qundo l'Archivio e protetto e non puo memorizzare le variazioni dell'Utente

        Try

            ' elimina gli spazi , apostrofi e punti
            _DatoCorrente = _DatoCorrente.Replace(" ", "")
            _DatoCorrente = _DatoCorrente.Replace("'", "")
            _DatoCorrente = _DatoCorrente.Replace(".", "")


        Catch ex As Exception
            MostraErrore(ex, "Elimina Apostrofo")
            Return ""
        End Try
        Return _DatoCorrente
    End Function

#End Region

    Public Sub AprireFilePdf()
        Dim task As Long
        Select Case True
            Case (task <= 32)
                Dim strErrorMessage As String

                Select Case task
                    Case 2 : strErrorMessage = "File not found"
                    Case 3 : strErrorMessage = "Path not found"
                    Case 5 : strErrorMessage = "Access denied"
                    Case 8 : strErrorMessage = "Out of memory"
                    Case 11 : strErrorMessage = "Invalid EXE file or error in EXE image"
                    Case 26 : strErrorMessage = "A sharing violation occurred"
                    Case 27 : strErrorMessage = "Incomplete or invalid file association"
                    Case 28 : strErrorMessage = "DDE Time out"
                    Case 29 : strErrorMessage = "DDE transaction failed"
                    Case 30 : strErrorMessage = "DDE busy"
                    Case 31 : strErrorMessage = "No association for file extension"
                    Case 32 : strErrorMessage = "DLL not found"
                    Case Else : strErrorMessage = "Unknown error"
                End Select

                If task = 31 Then
                    ' Se il PDF non è riproducibile perchè non è installato 
                    ' Acrobat, allora gli offro la possibilità di installarlo:
                    Dim intRisposta As Long = MsgBox("ATTENZIONE: in questo sistema non è installato Acrobat Reader, necessario per visualizzare documenti PDF." & vbCrLf & _
                                                        vbCrLf & _
                                                        "Per installare Acrobat Reader (vers. 5.1 italiana): premere SI" & vbCrLf & _
                                                        "Per annullare l'apertura del documento PDF: premere NO", _
                                                        MsgBoxStyle.Critical + MsgBoxStyle.YesNo, _
                                                        "Installare Acrobat Reader?")
                    Select Case intRisposta
                        Case vbYes

                        Case Else
                            MsgBox("Apertura documento PDF annullata.", MsgBoxStyle.Information)
                    End Select
                Else
                    ' Se il PDF non si apre per qualunque altro motivo, allora mi 
                    ' limito a segnalare l'errore:
                    task = MsgBox("ERRORE: n. " & task & " - " & strErrorMessage, MsgBoxStyle.Critical, "ApriPDF")
                End If
            Case Else
                ' Ok. Il PDF è stato aperto regolarmente.
        End Select
    End Sub


    ''' <summary>
    ''' Row errors go to the console, not to the user.
    ''' </summary>
    Friend Sub CheckForErrors(ByVal dS As DataSet)
        If (dS.HasErrors = False) Then
            MsgBar("Nessun Errore", 0)
        Else
            PrintRowErrs(dS)
        End If
    End Sub

    Private Sub PrintRowErrs(ByVal dataSet As DataSet)
        Dim table As DataTable
        Dim row As DataRow
        For Each table In dataSet.Tables
            For Each row In table.Rows
                If row.HasErrors Then
                    Console.WriteLine(row.RowError)

                End If
            Next
        Next
    End Sub
    Friend Sub OnRowUpdating(ByVal sender As Object,
                       ByVal args As OleDbRowUpdatingEventArgs)

        ' Focus sulla cancellazione di un record
        If args.StatementType = StatementType.Delete Then
            ' Appends to Deletes.log in the current working directory, creating it if missing. The
            ' row must have a CustomerID column with an original version.
            Using writer As TextWriter = File.AppendText("Deletes.log")
                writer.WriteLine("{0}: Customer {1} Deleted.", _
                  DateTime.Now, args.Row("CustomerID", _
                  DataRowVersion.Original))
            End Using
        End If
    End Sub

    Friend Sub OnRowUpdated(ByVal sender As Object,
                      ByVal args As OleDbRowUpdatedEventArgs)

        ' Esegue un controllo d'errore
        If args.Status = UpdateStatus.ErrorsOccurred Then
            ' Copying the message makes row.HasErrors true so that CheckForErrors finds it. Status
            ' stays unchanged, so the adapter still treats the row as failed.
            args.Row.RowError = args.Errors.Message
        End If
    End Sub

    ''' <summary>
    ''' Compares the form Name, not its caption, with a case-sensitive match.
    ''' </summary>
    Public Function VerificaFormAperto(ByVal nomeForm As String) As Boolean
        For Each f As Form In Application.OpenForms
            If f.Name = nomeForm Then Return True
        Next
        Return False
    End Function

End Module
