''' <summary>
''' Runs the program's start-up routine once for all the tests, as Sub Main does before it shows
''' the main window.
''' </summary>
Friend Module Programma
    Private Avviato As Boolean

    Friend Sub Avvia()
        If Avviato Then Exit Sub
        Pensioni_2026.Vb_AvvioPensione.CaricaDatiAvvio()
        Avviato = True
    End Sub
End Module
