Imports System.Reflection

''' <summary>
''' Test helper: answers the message boxes, file dialogs and modal forms that the program's code
''' opens, from a timer that runs inside their modal loops. Message boxes are answered from the
''' queue of Antworte (else No where there is a No button, else OK) and logged in Meldungen as
''' "caption: text"; a modal form that no handler takes is closed after five seconds.
''' </summary>
Public Module Dialoge

    Public ReadOnly Meldungen As New List(Of String)
    ''' <summary>The first exception that a handler's action threw, for the runner to report.</summary>
    Public Fehler As Exception
    Private ReadOnly antworten As New Queue(Of DialogResult)
    Private ReadOnly dateien As New Queue(Of String)
    Private ReadOnly handler As New List(Of Func(Of Form, Boolean))
    Private ReadOnly erledigt As New HashSet(Of Form)
    Private ReadOnly gesehen As New Dictionary(Of Form, Date)
    Private WithEvents uhr As New Timer With {.Interval = 30}

    Public Sub Beginne()
        uhr.Start()
    End Sub

    Public Sub Neu()
        Meldungen.Clear() : antworten.Clear() : dateien.Clear() : handler.Clear()
        Fehler = Nothing
    End Sub

    ''' <summary>Closes every form the test left open.</summary>
    Public Sub Aufraeumen()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
            f.Dispose()
        Next
        Warte(50)
        erledigt.Clear() : gesehen.Clear()
    End Sub

    Public Sub Antworte(ByVal ParamArray results() As DialogResult)
        For Each r As DialogResult In results
            antworten.Enqueue(r)
        Next
    End Sub

    ''' <summary>The next file dialog gets this path; Nothing cancels it.</summary>
    Public Sub Datei(ByVal pfad As String)
        dateien.Enqueue(pfad)
    End Sub

    ''' <summary>
    ''' The next visible form of type T is handed to the action, posted into its modal loop so that
    ''' the message boxes that the action opens are answered in turn.
    ''' </summary>
    Public Sub Bei(Of T As Form)(ByVal aktion As Action(Of T))
        handler.Add(Function(f As Form)
                        If Not TypeOf f Is T Then Return False
                        f.BeginInvoke(New MethodInvoker(Sub()
                                                            Try
                                                                aktion(DirectCast(f, T))
                                                            Catch ex As Exception
                                                                If Fehler Is Nothing Then Fehler = ex
                                                                f.Close()
                                                            End Try
                                                        End Sub))
                        Return True
                    End Function)
    End Sub

    Public Sub Warte(Optional ByVal ms As Integer = 100)
        Dim bis As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < bis
    End Sub

    ''' <summary>A control of the form by its name, searched through all its children.</summary>
    Public Function Feld(ByVal f As Control, ByVal name As String) As Object
        Dim treffer() As Control = f.Controls.Find(name, True)
        If treffer.Length = 0 Then Throw New Exception("Kein Feld " & name)
        Return treffer(0)
    End Function

    Public Sub Pruefe(ByVal bedingung As Boolean, ByVal was As String)
        If Not bedingung Then Throw New Exception("Erwartet: " & was)
    End Sub

    Public Sub Gleich(ByVal erwartet As Object, ByVal ist As Object, ByVal was As String)
        If Not Object.Equals(erwartet, ist) Then
            Throw New Exception(was & ": erwartet <" & CStr(erwartet) & ">, ist <" & CStr(ist) & ">")
        End If
    End Sub

    Public Function Gemeldet(ByVal teil As String) As Boolean
        Return Meldungen.Any(Function(m) m.Contains(teil))
    End Function

    Private Sub uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles uhr.Tick
        ' Mono shows a file dialog's form again on its next ShowDialog: a hidden form is new again.
        erledigt.RemoveWhere(Function(x) Not x.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If erledigt.Contains(f) OrElse Not f.Visible Then Continue For
            Dim typ As String = f.GetType().Name
            If typ = "MessageBoxForm" Then
                erledigt.Add(f)
                Dim text As String = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Meldungen.Add(f.Text & ": " & text)
                Console.WriteLine("  [Meldung] " & f.Text & ": " & text.Replace(vbCrLf, " "))
                If antworten.Count > 0 Then
                    f.DialogResult = antworten.Dequeue()
                ElseIf f.Controls.OfType(Of Button)().Any(Function(b) b.Text.Replace("&", "") = "No") Then
                    f.DialogResult = DialogResult.No
                Else
                    f.DialogResult = DialogResult.OK
                End If
            ElseIf typ = "DialogForm" Then
                erledigt.Add(f)
                Dim pfad As String = If(dateien.Count > 0, dateien.Dequeue(), Nothing)
                For Each k As ComboBox In f.Controls.OfType(Of ComboBox)()
                    If k.DropDownStyle <> ComboBoxStyle.DropDownList AndAlso pfad IsNot Nothing Then k.Text = pfad
                Next
                For Each b As Button In f.Controls.OfType(Of Button)()
                    Dim t As String = b.Text.Replace("&", "")
                    If (pfad IsNot Nothing AndAlso (t = "Open" OrElse t = "Save")) OrElse (pfad Is Nothing AndAlso t = "Cancel") Then
                        b.PerformClick()
                        Exit For
                    End If
                Next
            Else
                For Each h In handler.ToList()
                    If h(f) Then
                        erledigt.Add(f)
                        handler.Remove(h)
                        Exit Sub
                    End If
                Next
                If f.Modal Then
                    If Not gesehen.ContainsKey(f) Then gesehen(f) = Now
                    If Now > gesehen(f).AddSeconds(5) Then
                        erledigt.Add(f)
                        Meldungen.Add("UNERWARTET: " & typ)
                        Console.WriteLine("  [unerwartet] " & typ & " geschlossen")
                        f.DialogResult = DialogResult.Cancel
                    End If
                End If
            End If
        Next
    End Sub

End Module
