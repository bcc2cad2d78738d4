Imports System.ComponentModel
Imports System.Net

''' <summary>
''' Modal form that downloads one file into the application's startup folder. The file is first
''' saved under an underscore-prefixed name and renamed over the target only after the transfer
''' completes. Success tells the caller whether the target file exists after a download without
''' error.
''' </summary>
Public Class frmDLAnzeige
    Private mDateiname As String
    Public Property Dateiname() As String
        Private Get
            Return mDateiname
        End Get
        Set(ByVal value As String)
            mDateiname = value
        End Set
    End Property
    Private mTempDateiname As String
    Private mAnzeigename As String
    Private mSuccess As Boolean
    Public Property Success() As Boolean
        Get
            Return mSuccess
        End Get
        Private Set(ByVal value As Boolean)
            mSuccess = value
        End Set
    End Property
    Private WithEvents myDownload As WebClient
    ''' <summary>
    ''' The constructor returns only after the modal form closes, so Success is read afterwards. A
    ''' null or empty display name falls back to ".." in the texts.
    ''' </summary>
    Public Sub New(ByVal dName As String, ByVal anzeigename As String)
        MyBase.New()
        If String.IsNullOrEmpty(anzeigename) Then
            Me.Text = "Download"
            mAnzeigename = ".."
        Else
            Me.Text = "Download " & anzeigename
            mAnzeigename = anzeigename
        End If

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mDateiname = dName
        Me.ShowDialog()
    End Sub

    Private Sub download_DownloadFileCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles myDownload.DownloadFileCompleted
        ' Abbrechen has closed the form already; the file in the program folder stays as it was.
        If e.Cancelled Then Exit Sub
        ' A failed transfer leaves the file in the program folder as it was.
        If e.Error Is Nothing AndAlso IO.File.Exists(Application.StartupPath & "\" & mTempDateiname) = True Then
            ' An empty download counts as the file being unavailable, so the temporary file is
            ' removed and the existing target stays as it was.
            If FileLen(Application.StartupPath & "\" & mTempDateiname) = 0 Then
                MessageBox.Show("Datei im Moment nicht auf dem Server verfügbar !", "Datei Download", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                IO.File.Delete(Application.StartupPath & "\" & mTempDateiname)
                mSuccess = False
                myDownload = Nothing
                Me.Close()
                Exit Sub
            End If
            ' The old target is deleted first because Rename fails when the destination file
            ' already exists.
            If IO.File.Exists(Application.StartupPath & "\" & mDateiname) = True Then
                IO.File.Delete(Application.StartupPath & "\" & mDateiname)
                Rename(Application.StartupPath & "\" & mTempDateiname, Application.StartupPath & "\" & mDateiname)
            Else
                Rename(Application.StartupPath & "\" & mTempDateiname, Application.StartupPath & "\" & mDateiname)
            End If

        End If

        ' Success needs no transfer error and a target file on disk, so a target that was already
        ' there also counts when no temporary file was renamed.
        If e.Error Is Nothing AndAlso IO.File.Exists(Application.StartupPath & "\" & mDateiname) = True Then
            MessageBox.Show("Datei erfolgreich geladen !", "Datei Download", MessageBoxButtons.OK, MessageBoxIcon.Information)
            mSuccess = True
        Else
            MessageBox.Show("Datei wurde nicht erfolgreich geladen !", "Datei Download", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mSuccess = False
        End If
        myDownload = Nothing
        Me.Close()
    End Sub
    Private Sub download_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles myDownload.DownloadProgressChanged
        Try
            ' ProgressPercentage runs from 0 to 100, matching the range set in btnGO_Click, and
            ' any exception from updating the controls is only printed to the debug output.
            progBar.Value = e.ProgressPercentage
            txtName.Text = "Download von " & mAnzeigename & " - " & e.ProgressPercentage & " % geladen. Bytes " & e.BytesReceived & " von " & e.TotalBytesToReceive
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub frmDLAnzeige_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Sets the caption again after InitializeComponent, which ran after the constructor's own
        ' caption assignment, so an empty display name shows as "Download ..".
        Me.Text = "Download " & mAnzeigename
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' CancelAsync makes the completion handler see Cancelled and return without renaming.
        ' myDownload stays Nothing until GO is pressed.
        If myDownload IsNot Nothing Then myDownload.CancelAsync()
        Me.Close()
    End Sub

    Private Sub btnGO_Click(sender As System.Object, e As System.EventArgs) Handles btnGO.Click
        Me.Cursor = Cursors.WaitCursor
        ' One download at a time: the button stays off until the form closes.
        btnGO.Enabled = False
        Try
            progBar.Minimum = 0
            progBar.Maximum = 100
            myDownload = New WebClient

            Dim Pfad As String = Application.StartupPath & "\_" & mDateiname
            ' The completion handler rebuilds the temporary path from this name.
            mTempDateiname = "\_" & mDateiname
            Dim DateiUrl As String
            DateiUrl = "https://www.download-server.example/downloads/sepa/" & mDateiname
            Dim aUrl As New Uri(DateiUrl)
            ' DownloadFileAsync returns at once, and progress and completion arrive through the
            ' myDownload handlers. Exceptions from building the Uri or starting the transfer are
            ' only printed, and the button stays disabled.
            myDownload.DownloadFileAsync(aUrl, Pfad)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
End Class
