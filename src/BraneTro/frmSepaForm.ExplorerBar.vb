' Handles the form's explorer-bar side panel and the small actions behind it: item and group
' clicks are routed by their lower-cased key to file opening and saving, downloading the bank code
' file, registration, help, online update, report printing, the error list and the IBAN
' calculator. Printing runs in two steps: CreateTemp checks the input groups and serializes
' m_aSepaDoc to a temporary XML file in the user's documents folder, then DruckReport loads that
' file into a DataSet for frmDruckListe and deletes it. The shared state is held in form fields
' such as reportName, isLastschrift, bReg, mNoProxy and fehlerIsOpen. The XML-tag checkbox and the
' recent-files button keep their settings in the BraneTro registry area.
Imports Subsembly.Sepa
Imports System.Xml
Imports System.IO
Imports Microsoft.Win32
Imports System.Drawing
Imports Infragistics.Win
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinExplorerBar
Imports BraneTro.Routinen

Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "
#End Region

    Private Sub exBar_GroupClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles exBar.GroupClick
        Dim s As String

        ' Keys are lower-cased before matching, so a group key of "Beenden" or "BEENDEN" also hits
        ' the case below.
        s = e.Group.Key.ToLower
        Select Case s
            Case "beenden"
                ' This is the same temp-folder error list that the "fehler" item passes to
                ' frmFehler; it is removed before the form closes.
                Dim sTmp As String = Path.GetTempPath
                sTmp &= "\errorlist.err"
                If File.Exists(sTmp) Then
                    Kill(sTmp)
                End If
                Me.Close()
        End Select
    End Sub

    Private Sub exBar_GroupExpanding(ByVal sender As Object, ByVal e As CancelableGroupEventArgs) Handles exBar.GroupExpanding

    End Sub

    Private Sub exBar_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles exBar.ItemClick
        ' The clicked item is taken from ActiveItem rather than from e, and the handler ends at
        ' once when nothing is active.
        Dim explorerBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar = DirectCast(sender, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        Dim aFile As String = String.Empty
        If explorerBar.ActiveItem Is Nothing Then Exit Sub
        Dim s As String = explorerBar.ActiveItem.Key.ToLower

        Select Case s
            ' The recent items m1 to m5 carry the file path in Tag; they match the registry
            ' entries 1 to 5 under BraneTro\Recent.
            Case "m1", "m2", "m3", "m4", "m5"
                aFile = CStr(explorerBar.ActiveItem.Tag)
                openRecentFile(aFile)
            Case "openxml"
                OpenFile()
            Case "savexml"
                SaveNewXml()
            Case "blzdatei"
                ' When mNoProxy is set, the connectivity check is skipped and the download starts
                ' directly; otherwise the check has to succeed first. In both branches, Success is
                ' read right after construction, with no ShowDialog call in between.
                If mNoProxy Then
                    Dim diaDLg As New frmDLAnzeige("sepadata.dat", "Bankleitzahlendatei")
                    If diaDLg.Success Then
                        bankDatenInstalled()
                    End If
                Else
                    '   Internetverbindung prüfen
                    Dim iVerbindung As New Routinen.Internetverbindung
                    If Not iVerbindung.InternetVerbindungOK Then
                        MessageBox.Show("Für den Download ist eine aktive Internetverbindung nötig !", "Keine Internetverbindung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        Dim diaDLg As New frmDLAnzeige("sepadata.dat", "Bankleitzahlendatei")
                        If diaDLg.Success Then
                            bankDatenInstalled()
                        End If
                    End If
                End If
            Case "registrieren"
                ' An already registered copy builds a frmRegistrierung with the second flag False
                ' only to read RegistrierungsInfos for the message, then stops.
                If bReg Then
                    Dim mRegNo As New frmRegistrierung(True, False)
                    mRegNo.LockData = oLock
                    MessageBox.Show("BraneTro wurde bereits erfolgreich registriert." & vbCrLf & "Es ist keine weitere Eingabe notwendig !" & vbCrLf & vbCrLf & mRegNo.RegistrierungsInfos, "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim mReg1 As New frmRegistrierung(True, True)
                mReg1.LockData = oLock
                ' The dialog is kept in the mReg field, so its AbbruchRegistrierung and regDataOK
                ' results are read through that field.
                mReg = mReg1
                If mReg.AbbruchRegistrierung Then
                    MessageBox.Show("Registrierung abgebrochen. Sie arbeiten weiterhin mit einer eingeschränkten Demoversion", "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If mReg.regDataOK Then
                    ' bReg is set and setButtons is called before the restart prompt, so the
                    ' buttons change even if the user answers No.
                    bReg = True
                    setButtons()
                    Dim r As DialogResult
                    r = MessageBox.Show("BraneTro wurde erfolgreich registriert !" & vbCrLf & _
                                        "Damit die Einschränkungen aufgehoben werden, muss das Programmm bitte geschlossen und neu gestartet werden !", "Registrierung", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    ' The VB End statement ends the process at once, without running the usual
                    ' form close sequence.
                    If r = DialogResult.Yes Then
                        End
                    End If
                Else
                    MessageBox.Show("Registrierung fehlerhaft. Sie arbeiten weiterhin mit einer eingeschränkten Demoversion", "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Case "ueber"
                ' Version anzeigen
                Dim diaVersion As New frmInfoVelvoVo(oLock)
                diaVersion.ShowDialog()
            Case "hilfe"
                ZeigeHilfe()
            Case "onlineupdate"
                makeOnlineUpdate()
            Case "inhaltsliste"
                ' The report name must be set before DruckReport, which passes reportName on to
                ' frmDruckListe; the L files are used for Lastschrift and the U files otherwise.
                If isLastschrift Then
                    reportName = "repInhaltL.rdlc"
                Else
                    reportName = "repInhaltU.rdlc"
                End If
                DruckReport()
            Case "begleitzettel"
                If isLastschrift Then
                    reportName = "repBegleitL.rdlc"
                Else
                    reportName = "repBegleitU.rdlc"
                End If
                DruckReport()
            Case "fehler"
                Try
                    Dim sTmp As String = Path.GetTempPath
                    sTmp &= "\errorlist.err"
                    ' This form is itself in OpenForms, so the loop runs at least once. Because of
                    ' Exit For, fehlerIsOpen ends True only when a form named frmfehler was found,
                    ' and False when the last form checked does not match.
                    For i As Integer = 0 To Application.OpenForms.Count - 1
                        Debug.Print(Application.OpenForms.Item(i).Name)
                        If Application.OpenForms.Item(i).Name.ToLower = "frmfehler" Then
                            ' Fenster gibt es schon
                            fehlerIsOpen = True
                            fehlerWindow = Application.OpenForms.Item(i)
                            fehlerWindow.Focus()
                            fehlerWindow.BringToFront()
                            Exit For
                        Else
                            fehlerIsOpen = False
                        End If
                    Next

                    If fehlerIsOpen = False Then
                        ' The new frmFehler is only constructed here and no Show call follows; it
                        ' receives the error-list path.
                        Dim diaFehlerDlg As New frmFehler(sTmp)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ' Any exception while searching or opening the error window is only written to
                    ' debug output.
                    Debug.Print("K")
                End Try
            Case "ibanbic"
                ' The IBAN calculator is told whether bank data is installed through
                ' blzDataInstalled.
                Dim diaIban As New frmIbanCalc(blzDataInstalled)
        End Select
    End Sub

    Private Shared Function FindMyForm(Of T)(ByVal f As Form) As Boolean
        ' The types are compared exactly, so a form derived from T does not count as a match.
        Return f.GetType Is GetType(T)
    End Function

#Region "Druckroutinen"
    Private Sub DruckReport()
        ' When CreateTemp reports a validation or write failure, nothing is printed and no
        ' temporary file is read.
        Dim bOK As Boolean = CreateTemp()
        If bOK = False Then Exit Sub
        Dim folderDirectory As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
        ' The path has to match the one CreateTemp writes, which is the Personal folder plus
        ' "\~tmp.prn".
        Dim dataFil As String = folderDirectory & "\~tmp.prn"
        Dim dsData As New DataSet
        ' The serialized SEPA XML is read as a DataSet, whose tables are the data source for the
        ' report.
        dsData.ReadXml(dataFil)
        Dim diaReport As New frmDruckListe(dsData, reportName)
        '   und nun die Datei wieder löschen
        If File.Exists(dataFil) Then
            File.Delete(dataFil)
        End If

    End Sub


    Private Function CreateTemp() As Boolean
        '   prüfen, ob alle Pflichtfelder ausgefüllt sind
        If isOpenDatei = False Then
            If isLastschrift Then
                If eingabeFehler(Me.grpGroupHeader, True) Then
                    MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                If eingabeFehler(Me.grpPaymentInformation, True) Then
                    MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                If eingabeFehler(Me.grpTransactionen, True) Then
                    MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Else
                If eingabeFehler(Me.grpGroupHeaderU, True) Then
                    MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                If eingabeFehler(Me.grpPaymentInformationU, True) Then
                    MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                If eingabeFehler(Me.grpTransactionenU, True) Then
                    MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        End If
        '   und wenn alles ok ist:
        '   temporäre Datei erzeugen:
        Dim folderDirectory As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
        Dim dataFil As String = folderDirectory & "\~tmp.prn"

        ' An earlier leftover file is removed first, so File.Create always starts from an empty
        ' file.
        If File.Exists(dataFil) Then
            File.Delete(dataFil)
        End If

        Try
            ' _WriteDocument receives a throwaway MemoryStream, whose output is not kept; only
            ' m_aSepaDoc is written to the file afterwards.
            _WriteDocument(New System.IO.MemoryStream())

            ' The parameterless UTF8Encoding constructor writes no byte order mark at the start of
            ' the file.
            Dim utf8NoBOM As New System.Text.UTF8Encoding()
            Using writer As New XmlTextWriter(File.Create(dataFil), utf8NoBOM)

                ' Evtl. Einrückung konfigurieren
                writer.Formatting = Formatting.Indented

                ' Dokument in den Stream schreiben
                m_aSepaDoc.WriteDocumentXml(writer)

                ' Stream schließen
                writer.Close()
            End Using
            Return True
        Catch ex As Exception
            ' Fehler muss ausgewertet werden
            Dim ErrorCode As String = getErrorCode(ex.ToString)
            MessageBox.Show("Fehler beim Erstellen der SEPA Datei" & vbCrLf & ErrorCode & vbCrLf & "Fehler : " & ex.Message, "SEPA Datei", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region
    Private Sub makeOnlineUpdate()
        Dim sStart As String = System.Windows.Forms.Application.StartupPath
        If sStart.EndsWith("\") Then
            sStart &= "update.exe"
        Else
            sStart &= "\update.exe"
        End If
        ' As with the bank file download, the internet check is skipped when mNoProxy is set.
        If Not mNoProxy Then
            Dim iVerbindung As New Routinen.Internetverbindung
            If iVerbindung.InternetVerbindungOK = False Then
                MessageBox.Show("Für das Online Update ist eine aktive Internetverbindung nötig !", "Keine Internetverbindung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If File.Exists(sStart) Then
            Dim r As DialogResult = MessageBox.Show("Soll das Online Update durchgeführt werden ?" & vbCrLf & "BraneTro wird dabei geschlossen", "Online Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If r = Windows.Forms.DialogResult.Yes Then
                ' The form is closed before update.exe is started; if the start fails, the error
                ' message still appears after the close.
                Me.Close()
                Try
                    Process.Start(sStart)
                Catch ex As Exception
                    ' Fehler anzeigen
                    MessageBox.Show("Fehler beim Online Update " & vbCrLf & ex.Message & vbCrLf & sStart, "Online Update", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
        Else
            MessageBox.Show("Programm für Online Update nicht vorhanden !", "Online Update", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub ZeigeHilfe()
        Dim sStart As String = System.Windows.Forms.Application.StartupPath
        ' The help file path is built with the same separator handling as update.exe.
        If sStart.EndsWith("\") Then
            sStart &= "branetro.chm"
        Else
            sStart &= "\branetro.chm"
        End If
        If File.Exists(sStart) Then
            Help.ShowHelp(Me, sStart)
        Else
            MessageBox.Show("Hilfedatei nicht vorhanden !", "Hilfe", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub chkXMLTag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkXMLTag.CheckedChanged
        Dim bChecked As Boolean = Me.chkXMLTag.Checked
        ' The field, the registry value and the visible controls are all updated together, so the
        ' choice persists to the next start.
        showXmlTags = bChecked
        ' The setting is stored as the text "True" or "False" under
        ' BraneTro\Konfiguration\ShowTags.
        SaveSetting("BraneTro", "Konfiguration", "ShowTags", CStr(bChecked))
        ' HideTags is applied to this whole form, using the checkbox state and True as its flags.
        HideTags(bChecked, Me, True)
    End Sub

    Private Sub btnDelRecent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelRecent.Click
        Dim r As DialogResult
        r = MessageBox.Show("Soll der Verlauf der zuletzt geöffneten Dateien gelöscht werden?", "Verlauf löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If r = Windows.Forms.DialogResult.Yes Then
            ' All five deletions sit in one Try; an exception from one of them is swallowed and
            ' skips the keys after it.
            Try
                DeleteSetting("BraneTro", "Recent", "1")
                DeleteSetting("BraneTro", "Recent", "2")
                DeleteSetting("BraneTro", "Recent", "3")
                DeleteSetting("BraneTro", "Recent", "4")
                DeleteSetting("BraneTro", "Recent", "5")
            Catch ex As Exception

            End Try
            '   Liste löschen
            Me.exBar.Groups("recent").Items.Clear()
            FillRecent(True, "")
        End If
    End Sub
End Class
End Namespace
