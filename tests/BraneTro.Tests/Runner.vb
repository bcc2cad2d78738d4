Imports System.Reflection

''' <summary>
''' Runs every Public Sub of the test modules (names ending in "Tests") on this STA thread and
''' ends with the line "N passed, N failed". "--child NAME" runs one start scenario of Child.vb in
''' this process, for the paths that end the process with End.
''' </summary>
Public Module Runner

    <STAThread()>
    Public Function Main(ByVal args() As String) As Integer
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        If args.Length = 2 AndAlso args(0) = "--child" Then
            Return Child.Lauf(args(1))
        End If
        Application.EnableVisualStyles()
        Dialoge.Beginne()
        Dim passed As Integer = 0, failed As Integer = 0
        Dim typen = GetType(Runner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name)
        For Each typ As Type In typen
            For Each m As MethodInfo In typ.GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly)
                If m.GetParameters().Length > 0 Then Continue For
                Dim name As String = typ.Name & "." & m.Name
                If args.Length = 1 AndAlso Not name.Contains(args(0)) Then Continue For
                Try
                    Dialoge.Neu()
                    Try
                        DeleteSetting("BraneTro")
                    Catch ex As Exception
                    End Try
                    m.Invoke(Nothing, Nothing)
                    If Dialoge.Fehler IsNot Nothing Then Throw Dialoge.Fehler
                    passed += 1
                    Console.WriteLine("PASS " & name)
                Catch ex As Exception
                    failed += 1
                    Dim fehler As Exception = If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex)
                    Console.WriteLine("FAIL " & name & ": " & fehler.ToString)
                Finally
                    Dialoge.Aufraeumen()
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Console.Out.Flush()
        ' Mono's finalizers of forms that were never shown can fail once the run is over: end at once.
        _exit(If(failed = 0, 0, 1))
        Return 1
    End Function

    <System.Runtime.InteropServices.DllImport("libc")>
    Private Sub _exit(ByVal status As Integer)
    End Sub

End Module
