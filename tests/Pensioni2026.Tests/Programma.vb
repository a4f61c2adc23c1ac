''' <summary>
''' Runs the program's start-up routine once for all the tests, as Sub Main does before it shows
''' the main window, with the Italian settings of the program's users.
''' </summary>
Friend Module Programma
    Private Avviato As Boolean

    Friend Sub Avvia()
        If Not Avviato Then
            Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("it-IT")
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
            Pensioni_2026.Vb_AvvioPensione.CaricaDatiAvvio()
            Avviato = True
        End If
        ' Each test starts from a new employee, as the start-up routine makes it, with no salaries.
        Pensioni_2026.Vb_AvvioPensione.NuovaAnagrafe()
        Pensioni_2026.Vb_AvvioPensione.DsRiepilogoStipendi.ImportiStipendiMensili.Clear()
        Pensioni_2026.Vb_AvvioPensione.FlagCalcolaPensione = 0
    End Sub
End Module
