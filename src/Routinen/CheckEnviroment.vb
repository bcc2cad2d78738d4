' Two ways of telling a debug run apart: ModeDetector reports an IsDebug of True that subclasses
' may override, with IsRelease as its negation, while CheckEnviroment asks whether a debugger is
' attached or scans running process names.
Imports System.Diagnostics

Namespace Routinen
Public Class ModeDetector
    Public Overridable ReadOnly Property IsDebug() As Boolean
        Get
            Dim result As Boolean = False
            result = True
            Return result
        End Get
    End Property

    Public ReadOnly Property IsRelease() As Boolean
        Get
            ' IsRelease follows any override of IsDebug, so it is False unless a subclass changes
            ' that.
            Return Not Me.IsDebug
        End Get
    End Property

End Class

Public Class CheckEnviroment
    Private mNoDebug As Boolean
    Public Property isDBG() As Boolean
        Get
            Return Debugger.IsAttached
        End Get
        Private Set(ByVal value As Boolean)
            mNoDebug = value
        End Set
    End Property

    Private Function isDB() As Boolean

        Dim result As Boolean = False

        ' The first process whose name starts with "BraneTro.vshost" ends the search.
        Dim procs As Process() = Process.GetProcesses()

        For Each P As Process In procs
            ' Each process name is written to the debug output until a match ends the loop.
            Debug.Print(P.ProcessName)

            If P.ProcessName.StartsWith("BraneTro.vshost") Then
                result = True
                Exit For
            Else
                result = False
            End If

        Next

        Return result

    End Function

End Class
End Namespace
