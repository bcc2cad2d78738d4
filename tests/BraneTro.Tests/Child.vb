''' <summary>
''' The program's own start as a process of its own ("--child start" or "--child ueber"), for the
''' trial paths that end the program with End: BraneTro.exe runs through My.MyApplication in an
''' application domain of its own, with Dialoge answering its message boxes. It prints each
''' message box and, when the main window stands, "HAUPTFENSTER|status text|status colour"; "ueber"
''' then opens Über and prints its texts as "UEBER|...".
''' </summary>
Public Module Child

    Public Function Lauf(ByVal szenario As String) As Integer
        Dim domaene As AppDomain = AppDomain.CreateDomain("BraneTro", Nothing, AppDomain.CurrentDomain.SetupInformation)
        domaene.SetData("szenario", szenario)
        domaene.DoCallBack(AddressOf Vorbereiten)
        Return domaene.ExecuteAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BraneTro.exe"))
    End Function

    Private Sub Vorbereiten()
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        Dialoge.Beginne()
        ' The window is visible while Load still shows the trial's messages; it stands once Shown.
        Bei(Of Global.BraneTro.BraneTro.frmSepaForm)(
            Sub(f) AddHandler f.Shown, Sub() f.BeginInvoke(New MethodInvoker(Sub() Hauptfenster(f))))
    End Sub

    Private Sub Hauptfenster(ByVal f As Form)
        Dim panel = Feld(f, "statusBar").Panels("reginfo")
        Console.WriteLine("HAUPTFENSTER|" & panel.Text & "|" & panel.Appearance.ForeColor.Name)
        If CStr(AppDomain.CurrentDomain.GetData("szenario")) = "ueber" Then
            Bei(Of Global.BraneTro.frmInfoVelvoVo)(
                Sub(d)
                    Console.WriteLine("UEBER|" & String.Join("|", {"lblVersion", "lblText", "lblBeschreibung", "lblCR", "lblReg"}.Select(Function(n) Feld(d, n).Text.Replace(vbCrLf, " "))))
                    d.Close()
                End Sub)
            KlickeItem(f, "hilfe", "ueber")
        End If
        f.Close()
    End Sub

    ''' <summary>Runs the start in a new process with the given profile and returns what it printed.</summary>
    Public Function StarteProzess(ByVal home As String, Optional ByVal uhrVerstellt As String = Nothing, Optional ByVal szenario As String = "start") As String
        Dim exe As String = GetType(Child).Assembly.Location
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ --child " & szenario)
        If uhrVerstellt IsNot Nothing Then
            psi = New ProcessStartInfo("faketime", "-f " & uhrVerstellt & " mono """ & exe & """ --child " & szenario)
            psi.EnvironmentVariables("FAKETIME_DONT_FAKE_MONOTONIC") = "1"
        End If
        psi.EnvironmentVariables("HOME") = home
        psi.WorkingDirectory = home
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
