Namespace Routinen
Public Class Versionsnummer
    Private mVersion As String

    Property Version() As String
        Get
            makeVersion()
            Return mVersion
        End Get
        Set(ByVal value As String)
            mVersion = value
        End Set
    End Property

    Private Sub makeVersion()

        Dim tVersion As String = String.Empty
        Dim tVersions() As String

        ' A value with fewer than three parts throws IndexOutOfRangeException below.
        tVersions = Split(mVersion, ".")
        tVersion = tVersions(0) & "."
        tVersion &= tVersions(1) & "."
        tVersion &= tVersions(2)
        mVersion = tVersion

    End Sub
End Class
End Namespace
