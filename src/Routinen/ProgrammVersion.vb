' Holds the date, time and cancel record exchanged with the creation-date dialog, and a class that
' reads the application's version as major.minor.build when constructed.
Namespace Routinen


Public Class Erstellungsdatum
    Public Structure Angaben
        Dim Datum As Date
        Dim Zeit As Date
        Dim Abbruch As Boolean
    End Structure
End Class

Public Class ProgrammVersion
    Public Property Version() As String
        Get
            Return mVersion
        End Get
        Set(ByVal value As String)
            mVersion = value
        End Set
    End Property

    Public Sub New()
        mVersion = getVersion()

    End Sub

    Private mVersion As String

    Private Function getVersion() As String
        Dim major As String = My.Application.Info.Version.Major
        Dim minor As String = My.Application.Info.Version.Minor
        Dim build As String = My.Application.Info.Version.Build
        Return major & "." & minor & "." & build
    End Function
End Class

End Namespace
