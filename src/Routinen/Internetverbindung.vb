Namespace Routinen
Public Class Internetverbindung

    Private mInternet As Boolean

    Public Property InternetVerbindungOK() As Boolean
        Get
            ' Every read checks again, so the value can change between reads and each read may
            ' wait for a ping.
            CheckOnLineStatus()
            Return mInternet
        End Get
        Private Set(ByVal Value As Boolean)
            mInternet = Value
        End Set
    End Property

    Public Function CheckOnLineStatus() As Boolean
        Dim result As Boolean

        ' Without an available network no ping is sent and the result is False, as it is when
        ' the host can't be resolved or the ping fails.
        If My.Computer.Network.IsAvailable Then
            Try
                result = My.Computer.Network.Ping("www.vendor-home.example")
            Catch ex As Exception
                result = False
            End Try
        Else
            result = False
        End If
        mInternet = result
        Return mInternet
    End Function
End Class
End Namespace
