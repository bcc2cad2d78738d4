''' <summary>
''' The start as its own process ("--child start"), for the trial paths that end the program with
''' End: it opens the main window as the program does, prints each message box (Dialoge) and, when
''' the window stands, the line "HAUPTFENSTER|status text|status colour".
''' </summary>
Public Module Child

    Public Function Lauf(ByVal szenario As String) As Integer
        Dim f As New Global.BraneTro.BraneTro.frmSepaForm
        f.Show()
        Warte(300)
        Dim panel = Feld(f, "statusBar").Panels("reginfo")
        Console.WriteLine("HAUPTFENSTER|" & panel.Text & "|" & panel.Appearance.ForeColor.Name)
        f.Close()
        Return 0
    End Function

    ''' <summary>Runs the start in a new process with the given profile and returns what it printed.</summary>
    Public Function StarteProzess(ByVal home As String, Optional ByVal uhrVerstellt As String = Nothing) As String
        Dim exe As String = GetType(Child).Assembly.Location
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ --child start")
        If uhrVerstellt IsNot Nothing Then
            psi = New ProcessStartInfo("faketime", "-f " & uhrVerstellt & " mono """ & exe & """ --child start")
            psi.EnvironmentVariables("FAKETIME_DONT_FAKE_MONOTONIC") = "1"
        End If
        psi.EnvironmentVariables("HOME") = home
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.StandardOutputEncoding = Text.Encoding.UTF8
        Using p As Process = Process.Start(psi)
            p.BeginErrorReadLine()
            Dim ausgabe As String = p.StandardOutput.ReadToEnd()
            If Not p.WaitForExit(60000) Then p.Kill()
            Return ausgabe
        End Using
    End Function

End Module
