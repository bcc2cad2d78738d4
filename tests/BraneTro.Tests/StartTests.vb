''' <summary>The start with the licence stand-in's trial, each start in its own process and profile.</summary>
Public Module StartTests

    ''' <summary>
    ''' Each call makes a new empty folder under the temp path, named with a fresh GUID, so no two
    ''' starts from different tests share one folder.
    ''' </summary>
    Private Function NeuesProfil() As String
        Dim home As String = Path.Combine(Path.GetTempPath, "branetro-profil-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(home)
        Return home
    End Function

    ''' <summary>
    ''' A first start in an empty profile: its output must show start 1 of 10, the demo notice, and
    ''' the HAUPTFENSTER line with its status-bar text.
    ''' </summary>
    Public Sub ErsterStartZeigtDemoUndHauptfenster()
        Dim ausgabe As String = StarteProzess(NeuesProfil())
        Pruefe(ausgabe.Contains("Dies ist der 1. von 10 Programmstarts"), "Startzähler: " & ausgabe)
        Pruefe(ausgabe.Contains("In der Demoversion werden einige Eingabefelder gesperrt"), "Demo-Hinweis")
        Pruefe(ausgabe.Contains("HAUPTFENSTER|Unregistrierte Demoversion|Tomato"), "Statusleiste: " & ausgabe)
    End Sub

    Public Sub ZehnterStartFragtUndNeinBeendet()
        Dim home As String = NeuesProfil()
        Dim ausgabe As String = ""
        ' All ten starts share one folder, so the count climbs; only the ninth output is checked
        ' inside the loop, and the tenth is checked after it.
        For i As Integer = 1 To 10
            ausgabe = StarteProzess(home)
            If i = 9 Then Pruefe(ausgabe.Contains("Dies ist der 9. von 10"), "9. Start: " & ausgabe)
        Next
        Pruefe(ausgabe.Contains("Demoversion wurde bereits 10 mal gestartet"), "Frage beim 10. Start: " & ausgabe)
        Pruefe(ausgabe.Contains("Programm wird beendet") AndAlso Not ausgabe.Contains("HAUPTFENSTER"), "Nein beendet: " & ausgabe)
    End Sub

    Public Sub ZehnterTagFragtUndNeinBeendet()
        Dim home As String = NeuesProfil()
        StarteProzess(home)
        ' The "+9d" start must still reach the main window; the "+10d" start must report the trial
        ' as expired and never print HAUPTFENSTER.
        Pruefe(StarteProzess(home, "+9d").Contains("HAUPTFENSTER"), "9. Tag läuft noch")
        Dim ausgabe As String = StarteProzess(home, "+10d")
        Pruefe(ausgabe.Contains("Testzeitraum ist leider abgelaufen"), "Frage am 10. Tag: " & ausgabe)
        Pruefe(Not ausgabe.Contains("HAUPTFENSTER"), "Nein beendet: " & ausgabe)
    End Sub

    Public Sub ZurueckgestellteUhrWirdAbgewiesen()
        Dim home As String = NeuesProfil()
        StarteProzess(home)
        ' A start with "-1d" after a normal first start must report the reset date and stop before
        ' the main window.
        Dim ausgabe As String = StarteProzess(home, "-1d")
        Pruefe(ausgabe.Contains("Systemdatum wurde zurückgesetzt"), "Meldung: " & ausgabe)
        Pruefe(Not ausgabe.Contains("HAUPTFENSTER"), "beendet: " & ausgabe)
    End Sub

End Module
