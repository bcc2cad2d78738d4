' Loads SEPA XML files into the form, writes the edited document back out as indented UTF-8 XML,
' and builds a raw tree view of the XML. OpenFile and openRecentFile follow the same sequence.
' They ask whether to discard changes when xmlGeandert reports a difference, show the wait panel,
' and parse the file with SepaDocument.NewDocument. They then keep a raw XmlDocument copy in
' dummyXML for later comparison, empty the input fields, assign Document, and finally update the
' recent list and look for an error list. Option flags and the dialogs' filter indices are stored
' through GetSetting and SaveSetting under the "BraneTro", "Konfiguration" keys. setButtons relies
' on bankDatenInstalled to tie the BIC lookup buttons to whether sepadata.dat exists beside the
' executable.
Imports System.Xml
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports Subsembly
Imports Subsembly.Sepa
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinStatusBar

Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

#Region "Funktionen"
    ''' <summary>
    ''' Refreshes the UI state. The BIC lookup buttons are shown only when bankDatenInstalled finds
    ''' the bank data file, which also sets blzFilename and the "blzDatei" status panel. The online
    ''' items follow mReg.AllowOnline.
    ''' </summary>
    Private Sub setButtons()
        blzDataInstalled = bankDatenInstalled()

        With txtCreditorBIC
            .ButtonsRight(0).Visible = blzDataInstalled
        End With
        With txtCreditorBICU
            .ButtonsRight(0).Visible = blzDataInstalled
        End With
        With txtPflichtigerBIC
            .ButtonsRight(0).Visible = blzDataInstalled
        End With
        With txtPflichtigerBICU
            .ButtonsRight(0).Visible = blzDataInstalled
        End With

        If mReg.AllowOnline Then
            exBar.Groups("online").Items("onlineupdate").Settings.Enabled = DefaultableBoolean.True
            exBar.Groups("online").Items("blzdatei").Settings.Enabled = DefaultableBoolean.True
        Else
            exBar.Groups("online").Items("onlineupdate").Settings.Enabled = DefaultableBoolean.False
            exBar.Groups("online").Items("blzdatei").Settings.Enabled = DefaultableBoolean.False
        End If
        ' Only this branch touches the colour: any status text not starting with "R" turns the
        ' panel tomato, and nothing in this method sets it back.
        If Not statusText.StartsWith("R") Then
            statusBar.Panels("reginfo").Appearance.ForeColor = Color.Tomato
        End If
        statusBar.Panels("reginfo").Text = statusText

    End Sub
    ''' <summary>
    ''' Collapses three explorer groups, then copies each stored option into its field and checkbox.
    ''' Every setting defaults to "0", and the string is converted implicitly to Boolean, so "0"
    ''' gives False and a missing key means the option is off.
    ''' </summary>
    Private Sub setIniKonfig()
        exBar.Groups("konfiguration").Expanded = False
        exBar.Groups("online").Expanded = False
        exBar.Groups("hilfe").Expanded = False
        Dim isOn As Boolean = False

        ' ShowTags also drives HideTags over the whole form, so labels tagged "optional" are
        ' visible only while this option is on.
        isOn = GetSetting("BraneTro", "Konfiguration", "ShowTags", "0")
        showXmlTags = isOn
        HideTags(isOn, Me)
        chkXMLTag.Checked = isOn


        isOn = GetSetting("BraneTro", "Konfiguration", "Multiselect", "0")
        isMultiDelete = isOn
        chkMultiDelete.Checked = isOn
        ' The tree view only shows checkboxes when multi-delete is enabled.
        m_aTreeView.CheckBoxes = isOn

        isOn = GetSetting("BraneTro", "Konfiguration", "Internetverbindungpruefung", "0")
        mNoProxy = isOn
        chkNoProxy.Checked = isOn

        isOn = GetSetting("BraneTro", "Konfiguration", "Fehlerpruefung", "0")
        mNoErrorDatei = isOn
        chkNoError.Checked = isOn

        isOn = GetSetting("BraneTro", "Konfiguration", "Ibanonly", "0")
        mNoIBANCheck = isOn
        chkIBANOnly.Checked = isOn
        ' The BIC replacement checkbox is visible only in IBAN-only mode, while its checked state
        ' comes from the separate "bicnotprovided" setting read next.
        chkErsetzeBIC.Visible = isOn

        isOn = GetSetting("BraneTro", "Konfiguration", "bicnotprovided", "0")
        mNotProvidedBIC = isOn
        chkErsetzeBIC.Checked = isOn

    End Sub
    ''' <summary>
    ''' Each list is cleared before refilling, so repeated calls do not duplicate entries. The
    ''' leading empty item lets a field stay blank, but the sequence list has none, so one of FRST,
    ''' RCUR, OOFF or FNAL must be picked.
    ''' </summary>
    Private Sub FillCombos()
        '*************************************************************
        ' alle combo-Boxen zurücksetzen
        '*************************************************************

        txtBatchbooking.Clear()
        txtSequenz.Clear()
        txtSepaArt.Clear()

        With txtSepaArt
            .Items.Add("")
            .Items.Add(core)
            .Items.Add(b2b)
            .Items.Add(cor1)
        End With
        With txtBatchbooking
            .Items.Add("")
            .Items.Add("NEIN")
            .Items.Add("JA")
        End With
        With txtSequenz
            .Items.Add("FRST")
            .Items.Add("RCUR")
            .Items.Add("OOFF")
            .Items.Add("FNAL")
        End With

        txtBatchbookingU.Clear()
        With txtBatchbookingU
            .Items.Add("")
            .Items.Add("NEIN")
            .Items.Add("JA")
        End With
    End Sub
    ''' <summary>
    ''' Validates the three input groups of the active mode, direct debit when isLastschrift is set
    ''' and the "U" groups otherwise. Groups are checked in header, payment, transaction order, and
    ''' the first failing group stops the save with a message before any dialog appears.
    ''' </summary>
    Private Sub SaveNewXml()


        If isLastschrift Then

            If eingabeFehler(grpGroupHeader) Then
                MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If eingabeFehler(grpPaymentInformation) Then
                MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If eingabeFehler(grpTransactionen) Then
                MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

        Else

            If eingabeFehler(grpGroupHeaderU) Then
                MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If eingabeFehler(grpPaymentInformationU) Then
                MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If eingabeFehler(grpTransactionenU) Then
                MessageBox.Show("Bitte alle Pflichtfelder (farbig markiert) ausfüllen", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

        End If
        ' The last used filter index is restored; the stored string converts implicitly to
        ' Integer, defaulting to 1.
        Dim mIndex As Integer = GetSetting("BraneTro", "Konfiguration", "Filterindex_Save", "1")
        SaveFileDialog.FilterIndex = mIndex
        Dim aR As DialogResult = SaveFileDialog.ShowDialog(Me)


        ' Only Cancel aborts here; any other dialog result goes on to write the file.
        If aR = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Try

            ' _WriteDocument runs first against a MemoryStream that is never read here. If it
            ' throws, the catch below reports the error before File.Create is reached, so no
            ' output file is created.
            _WriteDocument(New System.IO.MemoryStream)
            Dim enc As New System.Text.UTF8Encoding
            ' File.Create overwrites an existing file of the same name, and the Using block
            ' disposes the writer and the file stream even when WriteDocumentXml throws.
            Using xmlw As New XmlTextWriter(System.IO.File.Create(SaveFileDialog.FileName), enc)
                xmlw.Formatting = Formatting.Indented
                m_aSepaDoc.WriteDocumentXml(xmlw)
                xmlw.Close()
            End Using

            ' The filter index is stored only after a successful write.
            SaveSetting("BraneTro", "Konfiguration", "Filterindex_Save", CStr(SaveFileDialog.FilterIndex))

            MessageBox.Show("SEPA Datei " & SaveFileDialog.FileName & " erfolgreich erstellt !", "SEPA Datei", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' The full exception text, including inner exceptions and stack, is reduced to a short
            ' German hint.
            Dim fehler As String = getErrorCode(ex.ToString)
            MessageBox.Show("Fehler beim Erstellen der SEPA Datei " & SaveFileDialog.FileName & vbCrLf & fehler & vbCrLf & "Fehler : " & ex.Message, "SEPA Datei", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Maps exception text to a user message; the checks run in order and the first match wins.
    ''' Empty or null input returns "". For the BIC case, the 11 characters right after the first
    ''' colon in the whole text are appended, because InStr's 1-based position used as a 0-based
    ''' Substring start skips the colon itself.
    ''' </summary>
    Private Function getErrorCode(ByVal x As String) As String

        Dim myerror As String = String.Empty
        If String.IsNullOrEmpty(x) Then Return ""


        Dim iFehler As Integer

        If InStr(x, "Mixed Btch", CompareMethod.Text) > 0 Then
            Return "Buchungsgruppierung (Batch Booking) darf NICHT gemischt sein!"
        End If

        If InStr(x, "Der Vorgang ist aufgrund des aktuellen Zustands des Objekts ungültig", CompareMethod.Text) > 0 Then
            Return "Es wurden vermutlich nicht alle Pflichtfelder ausgefüllt !"
        End If

        ' falsche BIC geprüft
        If InStr(x, "ReadAgtBIC", CompareMethod.Binary) > 0 Then
            Dim l As Integer = InStr(x, ":", CompareMethod.Binary)
            myerror = "Falscher BIC vorhanden :"
            myerror = myerror & x.Substring(l, 11)
            Return myerror
        End If

        ' Fallback: the text up to and including the first period that is followed by a space. For
        ' "Wert fehlt. Details", InStr returns 11 and Substring(0, 11) gives "Wert fehlt.".
        ' Without ". " InStr returns 0 and the result is empty.
        iFehler = InStr(x, ". ", CompareMethod.Binary)
        myerror = x.Substring(0, iFehler)

        Return myerror

    End Function

    ''' <summary>
    ''' Looks for sepadata.dat in the application's start folder, appending a backslash if the path
    ''' lacks one. On success, blzFilename gets the full path and the status panel shows the file's
    ''' date. Otherwise blzFilename stays empty and the panel reads "Nicht vorhanden".
    ''' </summary>
    Private Function bankDatenInstalled() As Boolean

        Dim startup As String = Application.StartupPath
        blzFilename = String.Empty

        If Not startup.EndsWith("\") Then
            startup = startup & "\"
        End If

        Dim filename As String = startup & "sepadata.dat"

        If System.IO.File.Exists(filename) Then
            statusBar.Panels("blzDatei").Text = System.IO.File.GetCreationTime(filename).Date
            ' This overwrites the creation date just set, so the panel ends up showing the last
            ' write date.
            statusBar.Panels("blzDatei").Text = System.IO.File.GetLastWriteTime(filename).Date
            blzFilename = filename
            Return True
        Else
            statusBar.Panels("blzDatei").Text = "Nicht vorhanden"
            Return False
        End If

    End Function
    ''' <summary>
    ''' Reports unsaved changes. When a file is loaded and CreateTemp returns True, it reads
    ''' "~tmp.prn" from the user's documents folder and compares it with dummyXML from
    ''' "&lt;GrpHdr&gt;" onward. It returns False when nothing is loaded, when CreateTemp is False,
    ''' or when anything throws.
    ''' </summary>
    Private Function xmlGeandert() As Boolean


        If dummyXML IsNot Nothing Then
            Try
                If CreateTemp() Then
                    Dim myperson As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                    Dim tmp As String = myperson & "\~tmp.prn"
                    Dim prnXML As XmlDocument = New XmlDocument
                    Dim smallXML As String
                    Dim bigXML As String
                    prnXML.Load(tmp)
                    smallXML = prnXML.OuterXml
                    bigXML = dummyXML.OuterXml
                    Dim idx As Integer = InStr(smallXML, "<GrpHdr>")
                    ' Mid starts at the 1-based position of "<GrpHdr>" and takes Length - idx
                    ' characters, so the final character is dropped. With length 100 and idx 11,
                    ' characters 11 to 99 remain; both strings are cut the same way. If the tag is
                    ' missing, idx is 0, Mid throws, and the catch yields False.
                    smallXML = Mid(smallXML, idx, smallXML.Length - idx)
                    idx = InStr(bigXML, "<GrpHdr>")
                    bigXML = Mid(bigXML, idx, bigXML.Length - idx)
                    Return smallXML <> bigXML
                End If
            Catch exp As Exception

            End Try
        End If


        Return False

    End Function
    ''' <summary>
    ''' Hides the payment and transaction groups of both modes while leaving the group headers
    ''' visible. It then empties every header, payment and transaction field for both direct debit
    ''' and transfer. Date fields are reset through Text instead of Clear.
    ''' </summary>
    Public Sub clearTextfelder()
        Dim enabledValue As Boolean = False
        grpPaymentInformation.Visible = enabledValue
        grpTransactionen.Visible = enabledValue

        grpPaymentInformationU.Visible = enabledValue
        grpTransactionenU.Visible = enabledValue

        With txtMsgID
            .Text = ""
        End With
        With txtCreationDate
            .Text = ""
        End With

        With txtNumberofTransaktions
            .Text = ""
        End With

        With txtControlSum
            .Text = ""
        End With

        With txtInitGPtyName
            .Text = ""
        End With

        ' From here on Clear is used. On the list fields filled by FillCombos it also removes the
        ' items, so those lists stay empty until FillCombos runs again.
        With txtPaymentID
            .Clear()
        End With


        With txtBatchbooking
            .Clear()
        End With

        With txtCreditorName
            .Clear()
        End With

        With txtCreditorIBAN
            .Clear()
        End With

        With txtCreditorBIC
            .Clear()
        End With

        With txtSequenz
            .Clear()
        End With

        With txtFaelligkeitsdatum
            .Text = ""
        End With

        With txtGlaeubigerID
            .Clear()
        End With

        With txtGlaeubigerIDTX
            .Clear()
        End With


        With txtSepaArt
            .Clear()
        End With

        With txtZahlungsbetrag
            .Clear()
        End With

        With txtEndToEnd
            .Clear()
        End With

        With txtPflichtigerName
            .Clear()
        End With

        With txtPflichtigerIban
            .Clear()
        End With

        With txtPflichtigerBIC
            .Clear()
        End With

        With txtMandatID
            .Clear()
        End With


        With txtMandatDatum
            .Text = ""
        End With

        'Überweisung

        With txtMsgIDU
            .Clear()
        End With
        With txtCreationDateU
            .Clear()
        End With

        With txtNumberofTransaktionsU
            .Clear()
        End With

        With txtControlSumU
            .Clear()
        End With

        With txtInitGPtyNameU
            .Clear()
        End With

        With txtPaymentIDU
            .Clear()
        End With
        With txtBatchbookingU
            .Clear()
        End With
        With txtCreditorNameU
            .Clear()
        End With

        With txtCreditorIBANU
            .Clear()
        End With

        With txtCreditorBICU
            .Clear()
        End With

        With txtFaelligkeitsdatumU
            .Text = ""
        End With

        With txtZahlungsbetragU
            .Clear()
        End With

        With txtEndToEndU
            .Clear()
        End With

        With txtPflichtigerNameU
            .Clear()
        End With

        With txtPflichtigerIbanU
            .Clear()
        End With

        With txtPflichtigerBICU
            .Clear()
        End With

    End Sub
    Private Sub showOpenWait()
        ' GetTempPath already ends with a separator, so the path contains a doubled backslash,
        ' which Windows tolerates.
        Dim errList As String = IO.Path.GetTempPath & "\errorlist.err"

        Try
            ' Deleting the old error list first means CheckErrors, after loading, only sees a list
            ' created since this point. A failed delete is ignored.
            If IO.File.Exists(errList) Then
                Kill(errList)
            End If
        Catch ex As Exception
            ' muss nicht gelöscht werden
        End Try

        txtStatus.Text = "XML Datei wird geladen !"
        bar.Visible = False
        groupWait.Visible = True
        ' DoEvents lets the wait panel paint before the blocking parse starts.
        Application.DoEvents()

    End Sub
    Private Sub OpenFile()

        ' isOpenDatei stays True while the discard prompt and the open dialog are up, and is reset
        ' right after the dialog closes.
        isOpenDatei = True
        Dim mIndex As Integer = GetSetting("BraneTro", "Konfiguration", "Filterindex_Open", "1")
        OpenFileDialog.FilterIndex = mIndex

        ' If the user declines to discard changes, the method leaves before the dialog is shown.
        If xmlGeandert() Then
            Dim aResult As DialogResult = MessageBox.Show("Sollen eventuelle Änderungen an der SEPA Datei verworfen werden ?", "XML Änderungen", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If aResult = DialogResult.Yes Then
                dummyXML = Nothing
            Else
                Exit Sub
            End If
        End If

        Dim filestatus As DialogResult = OpenFileDialog.ShowDialog
        isOpenDatei = False


        If filestatus <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        showOpenWait()
        Dim mSepa As SepaDocument
        Try
            ' Parse failures are handled here. The cursor and wait panel are restored before
            ' leaving, and the previously loaded document stays in place.
            mSepa = Subsembly.Sepa.SepaDocument.NewDocument(OpenFileDialog.FileName)
        Catch exp As Exception
            Me.Cursor = Cursors.Default
            groupWait.Visible = False
            MessageBox.Show(exp.Message, "Fehler beim Laden einer XML Datei.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If mSepa IsNot Nothing Then
            dummyIsFilled = False
            anzCounter = 0
            dummyXML = New System.Xml.XmlDocument
            ' The raw file is loaded a second time into dummyXML, which xmlGeandert compares
            ' against later to detect edits.
            dummyXML.Load(OpenFileDialog.FileName)
            Dim dBericht As New druckBericht.Druckdocument(OpenFileDialog.FileName)
            ' The print items enabled below depend on this dataset built from the same file.
            repDS = dBericht.myDataset

            ' The fields are emptied before Document is assigned, so values from the previous file
            ' are gone when the new one is set.
            clearTextfelder()

            Me.Document = mSepa

            openFileName = OpenFileDialog.FileName
            statusBar.Panels("xmlname").Text = OpenFileDialog.FileName
            exBar.Groups("datei").Items("saveXML").Settings.Enabled = DefaultableBoolean.True


            exBar.Groups("druck").Items("Inhaltsliste").Settings.Enabled = DefaultableBoolean.True
            exBar.Groups("druck").Items("Begleitzettel").Settings.Enabled = DefaultableBoolean.True

            btnExpand.Enabled = True
            btnXML.Enabled = True

            ' Resets the expand toggle so the button starts in its "auf" state for the new file.
            exStatus = False
            btnExpand.Text = "auf"

        End If

        groupWait.Visible = False

        SaveSetting("BraneTro", "Konfiguration", "Filterindex_Open", CStr(OpenFileDialog.FilterIndex))

        ' The recent list and the error check run even when NewDocument returned Nothing.
        FillRecent(False, OpenFileDialog.FileName)
        CheckErrors()


        Me.Cursor = Cursors.Default
        groupWait.Visible = False


    End Sub
    ''' <summary>
    ''' Rebuilds tvDummy from the document element, with the progress bar ranging from 0 to
    ''' anzahlTX. AddNode advances the bar through anzCounter, which the open paths reset to 0 when
    ''' a file is loaded. BeginUpdate suspends repainting, and every exit path calls EndUpdate so
    ''' the tree is not left frozen.
    ''' </summary>
    Private Sub FillDummy(ByVal mXML As XmlDocument)

        bar.Minimum = 0
        bar.Maximum = anzahlTX

        Try

            tvDummy.BeginUpdate()
            Me.Cursor = Cursors.WaitCursor
            tvDummy.Nodes.Clear()
            tvDummy.Nodes.Add(New TreeNode(mXML.DocumentElement.Name))
            Dim tNode As TreeNode = tvDummy.Nodes(0)


            AddNode(mXML.DocumentElement, tNode)
            bar.Visible = False
            txtStatus.Text = "XML Struktur wird erstellt ! Bitte etwas Geduld."
            Application.DoEvents()
            tvDummy.EndUpdate()
            tvDummy.ExpandAll()
            tvDummy.Show()

        Catch ex As XmlException
            tvDummy.EndUpdate()
            MessageBox.Show(ex.Message)
            groupWait.Visible = False
        Catch excp As Exception
            tvDummy.EndUpdate()
            dummyIsFilled = False
            groupWait.Visible = False
            MessageBox.Show(excp.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Recursively mirrors the XML into the tree, one tree node per child node, with attributes
    ''' left out. A node without children gets its OuterXml as text. For
    ''' "&lt;Nm&gt;Muster&lt;/Nm&gt;", the element gives a node "Nm", and its text child first
    ''' appears as "#text", then is relabelled "Muster". An empty "&lt;X /&gt;" shows as "&lt;X
    ''' /&gt;" itself.
    ''' </summary>
    Private Sub AddNode(ByRef inXmlNode As XmlNode, ByRef inTreeNode As TreeNode)


        Dim xNode As XmlNode = Nothing
        Dim tNode As TreeNode = Nothing
        Dim mTest As XmlNodeList = Nothing

        If inXmlNode.HasChildNodes Then
            mTest = inXmlNode.ChildNodes
            Dim i As Integer

            For i = 0 To mTest.Count - 1
                ' DoEvents on every child keeps the form responsive during large files and lets
                ' the bar repaint.
                Application.DoEvents()
                xNode = inXmlNode.ChildNodes(i)

                ' Transaction elements are counted case-insensitively. Name includes any namespace
                ' prefix, so prefixed elements are not counted.
                If xNode.Name.ToLower = "drctdbttxinf" Or xNode.Name.ToLower = "cdtrtrftxinf" Or xNode.Name.ToLower = "cdttrftxinf" Then
                    anzCounter += 1
                    Debug.Print(anzCounter)
                    bar.Value = anzCounter
                    bar.Text = anzCounter & " - " & anzahlTX
                    bar.Refresh()
                End If
                inTreeNode.Nodes().Add(New TreeNode(xNode.Name))
                ' Children are appended in loop order to a freshly created node, so index i is the
                ' node just added.
                tNode = inTreeNode.Nodes(i)
                AddNode(xNode, tNode)
            Next
        Else
            inTreeNode.Text = inXmlNode.OuterXml.Trim
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' Follows the same loading sequence as OpenFile for a path from the recent list. It also
    ''' disposes the previous report dataset and closes any open error window first. A missing file
    ''' removes the entry from the recent list.
    ''' </summary>
    Private Sub openRecentFile(ByVal fName As String)
        If String.IsNullOrEmpty(fName) Then Exit Sub


        isOpenDatei = True


        If xmlGeandert() Then
            Dim aResult As DialogResult = MessageBox.Show("Sollen eventuelle Änderungen an der SEPA Datei verworfen werden ?", "XML Änderungen", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If aResult = DialogResult.Yes Then
                dummyXML = Nothing
            Else
                Exit Sub
            End If
        End If

        isOpenDatei = False
        Try


            repDS.Dispose()

            tvDummy.Visible = False
            Me.Cursor = Cursors.WaitCursor

            showOpenWait()

            Dim mSepa As SepaDocument
            Try
                ' Closing the error window may fail, for example when none was opened, and that
                ' failure is ignored.
                fehlerWindow.Close()
            Catch ex As Exception

            End Try


            ' Unlike OpenFile, parse errors reach the outer catches below.
            mSepa = Subsembly.Sepa.SepaDocument.NewDocument(fName)


            If mSepa IsNot Nothing Then
                dummyIsFilled = False
                anzCounter = 0
                clearTextfelder()
                dummyXML = New XmlDocument
                dummyXML.Load(fName)
                Dim dBericht As New druckBericht.Druckdocument(fName)
                repDS = dBericht.myDataset



                Me.Document = mSepa

                openFileName = fName
                statusBar.Panels("xmlname").Text = fName
                exBar.Groups("datei").Items("saveXML").Settings.Enabled = DefaultableBoolean.True
                exBar.Groups("druck").Items("Inhaltsliste").Settings.Enabled = DefaultableBoolean.True
                exBar.Groups("druck").Items("Begleitzettel").Settings.Enabled = DefaultableBoolean.True

                btnExpand.Enabled = True
                btnXML.Enabled = True

                exStatus = False
                btnExpand.Text = "auf"
                groupWait.Visible = False

            End If

            FillRecent(False, fName)
            CheckErrors()


        Catch ex As System.IO.FileNotFoundException
            Me.Cursor = Cursors.Default
            MessageBox.Show("Sepa Datei <" & fName & " > nicht mehr vorhanden (oder verschoben) !", "SEPA Datei öffnen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Only a FileNotFoundException removes the path from the recent list; other errors
            ' leave it in place.
            deleteRecentEntry(fName)


        Catch exp As Exception
            Me.Cursor = Cursors.Default

            ' On any other failure the file name is cleared from the status bar.
            exBar.Groups("datei").Items("saveXML").Settings.Enabled = DefaultableBoolean.True
            statusBar.Panels("xmlname").Text = ""
            MessageBox.Show(exp.Message, "Fehler beim Laden einer XML Datei.", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default
        groupWait.Visible = False

    End Sub
    ''' <summary>
    ''' Does nothing while the error-file option is set. Otherwise, if errorlist.err exists in the
    ''' temp folder, it opens frmFehler on it, keeps the window in fehlerWindow and enables the
    ''' "fehler" tool item. Without the file, that item is disabled.
    ''' </summary>
    Private Sub CheckErrors()

        If mNoErrorDatei Then Exit Sub

        Dim fehlerListe As String = IO.Path.GetTempPath & "\errorlist.err"
        If Not System.IO.File.Exists(fehlerListe) Then

            exBar.Groups("Tools").Items("fehler").Settings.Enabled = DefaultableBoolean.False
        Else

            Dim aWindow As New frmFehler(fehlerListe)
            fehlerWindow = aWindow
            fehlerIsOpen = aWindow.isOpen
            exBar.Groups("Tools").Items("fehler").Settings.Enabled = DefaultableBoolean.True

        End If

    End Sub
    ''' <summary>
    ''' Walks the container's controls recursively. Any control that has children is only descended
    ''' into, and the recursive call always uses the default True for bSubContainerAlso. Among leaf
    ''' controls, only UltraLabels tagged "optional" get their visibility set to show.
    ''' </summary>
    Private Sub HideTags(show As Boolean, oContainer As Object, _
    Optional ByVal bSubContainerAlso As Boolean = True)
        Dim cntl As Control
        If Not IsNothing(oContainer) Then
            For Each cntl In oContainer.Controls
                If bSubContainerAlso AndAlso cntl.Controls.Count > 0 Then
                    HideTags(show, cntl)
                Else
                    If TypeOf cntl Is UltraLabel Then
                        If cntl.Tag = "optional" Then cntl.Visible = show
                    End If
                End If

            Next
        End If

    End Sub

#End Region

End Class
End Namespace
