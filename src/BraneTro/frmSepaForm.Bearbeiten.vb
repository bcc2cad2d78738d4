' Event handlers for the SEPA editing form. A tree view's node Tags hold SepaPaymentInitiation,
' SepaPaymentInformation or SepaTransactionInformation objects. MouseDown stores the clicked node
' in m_aContextNode, and MouseUp enables New and Delete according to that node's Tag type;
' btnNeuTX and btnDelTX then act on that node, so they depend on an earlier click. Field
' ValueChanged handlers pass edits to _CheckFill helpers, which write them into the current SEPA
' objects. A recent-files list is kept in slots "1" to "5" of the VB settings store and mirrored
' into the explorer bar group "recent". The XML button switches to a second tree, tvDummy, which
' is filled from the opened file only once, and btnExpand acts on whichever tree is showing.
Imports Subsembly.Sepa

Namespace BraneTro
Partial Class frmSepaForm
    Inherits System.Windows.Forms.Form

    Private Sub txtZahlungsbetrag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZahlungsbetrag.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Only the ASCII codes 48 to 57 (digits), 8 (backspace) and 44 (comma) get through; any
        ' other typed key is marked Handled and never reaches the box, so "12,50" can be typed but
        ' "12.50" cannot.
        If ((KeyAscii < 48 OrElse KeyAscii > 57) AndAlso KeyAscii <> 8) AndAlso KeyAscii <> 44 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The amount is checked and stored first, and only then are the initiation's totals read back,
    ''' so the control sum and count shown already include this edit.
    ''' </summary>
    Private Sub txtZahlungsbetrag_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtZahlungsbetrag.ValueChanged
        ' Call check (NOT from outside) --> ValueChanged <--> Init
        _CheckFillTransactionInformationInstructedAmount()

        ' Call update info from Sepa to GUI (NOT from outside) --> ValueChanged
        With m_aPaymentInitiation
            txtControlSum.Text = .ControlSum
            txtNumberofTransaktions.Text = .NumberOfTransactions
        End With
    End Sub

    Private Sub txtControlSum_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtControlSum.ValueChanged

    End Sub

    ''' <summary>
    ''' The first slot whose path equals eintrag loses its key, and the group is emptied and rebuilt
    ''' from the store; the other slots keep their numbers, so a gap may remain, and
    ''' FillRecent(True) skips gaps.
    ''' </summary>
    Private Sub deleteRecentEntry(ByVal eintrag As String)
        If String.IsNullOrEmpty(eintrag) Then Exit Sub
        ' Index 0 is unused, so indexes 1 to 5 match the setting keys "1" to "5".
        Dim recent(5) As String
        Dim r As String = String.Empty

        recent(1) = GetSetting("BraneTro", "Recent", "1", "")
        recent(2) = GetSetting("BraneTro", "Recent", "2", "")
        recent(3) = GetSetting("BraneTro", "Recent", "3", "")
        recent(4) = GetSetting("BraneTro", "Recent", "4", "")
        recent(5) = GetSetting("BraneTro", "Recent", "5", "")
        For i As Integer = 1 To 5
            If eintrag = recent(i) Then
                ' The Integer i is converted to the key string, for example 3 becomes "3"; r stays
                ' empty when no slot matches, and then nothing is deleted.
                r = i
                Exit For
            End If
        Next
        If r.Length > 0 Then
            DeleteSetting("BraneTro", "Recent", r)
            Me.exBar.Groups("recent").Items.Clear()
            FillRecent(True, "")
        End If
    End Sub

    ''' <summary>
    ''' With auslesen True the stored slots 1 to 5 are read and shown; with False flName is moved to
    ''' slot 1 first and the list is rebuilt. Slots are keys "1" to "5" under BraneTro\Recent in the
    ''' VB settings store.
    ''' </summary>
    Public Sub FillRecent(ByVal auslesen As Boolean, ByVal flName As String)
        Dim recent(5) As String, AnzahlItems, i As Integer
        Dim Strcompletestring As String = String.Empty
        ' Any error is printed to debug output and execution resumes at the next statement, so one
        ' failing item does not stop the rest of the list.
        On Error GoTo fehler
        If auslesen Then
            AnzahlItems = 0
            recent(1) = GetSetting("BraneTro", "Recent", "1", "")
            recent(2) = GetSetting("BraneTro", "Recent", "2", "")
            recent(3) = GetSetting("BraneTro", "Recent", "3", "")
            recent(4) = GetSetting("BraneTro", "Recent", "4", "")
            recent(5) = GetSetting("BraneTro", "Recent", "5", "")

            For i = 1 To 5
                Strcompletestring += recent(i)
            Next
            ' The group is expanded only when at least one slot holds text.
            exBar.Groups("recent").Expanded = Strcompletestring.Length > 0
            ' This branch only adds items and never clears the group; deleteRecentEntry clears it
            ' before calling here.
            If Len(Strcompletestring) = 0 Then Exit Sub
            For i = 1 To 5
                If Len(recent(i)) > 0 Then
                    AnzahlItems += 1

                    Dim newitem As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
                    newitem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()

                    Dim strrecent As String = recent(i)
                    Dim strMenuetext As String = String.Empty
                    Dim strShortText As String = String.Empty
                    Dim strDisplaytext As String = String.Empty
                    ' Paths longer than 35 characters show their first three characters, then
                    ' "...\", then the file name: "C:\Daten\Lastschriften\Kunden\Export\lauf.xml"
                    ' (45 characters) is shown as "C:\...\lauf.xml". Shorter paths are shown
                    ' whole.
                    If strrecent.Length > 35 Then
                        strShortText = strrecent.Substring(0, 3) & "...\"
                        strMenuetext = System.IO.Path.GetFileName(strrecent)
                        strDisplaytext = strShortText & strMenuetext
                    Else
                        strDisplaytext = strrecent
                    End If

                    With newitem
                        ' AnzahlItems is raised before use, so the keys run from m1 upward, as in
                        ' the rebuild below.
                        .Key = "m" & AnzahlItems
                        .Text = strDisplaytext
                        ' Tag and ToolTipText keep the full path even when Text is shortened.
                        .Tag = recent(i)
                        .ToolTipText = recent(i)
                        .Settings.AppearancesSmall.Appearance.Image = ImageList1.Images("recentfiles")
                        .Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Button
                    End With
                    exBar.Groups("recent").Items.Add(newitem)

                End If
            Next
        Else
            recent(1) = GetSetting("BraneTro", "Recent", "1", "")
            recent(2) = GetSetting("BraneTro", "Recent", "2", "")
            recent(3) = GetSetting("BraneTro", "Recent", "3", "")
            recent(4) = GetSetting("BraneTro", "Recent", "4", "")
            recent(5) = GetSetting("BraneTro", "Recent", "5", "")
            AnzahlItems = 1
            Dim found As Boolean = False
            ' If flName is already in slot i, that slot is emptied, slots 1 to i-1 each move down
            ' one place, and flName goes to slot 1. For example, A,B,C,D,E with flName C (i=3)
            ' becomes C,A,B,D,E.
            For i = 1 To 5
                If recent(i) = flName Then
                    recent(i) = ""
                    For AnzahlItems = i To 2 Step -1
                        recent(AnzahlItems) = recent(AnzahlItems - 1)
                    Next
                    recent(1) = flName
                    found = True
                End If
                ' All five keys are deleted on every pass, whether or not there was a match, so
                ' the store is empty before the rewrite below.
                DeleteSetting("BraneTro", "Recent", CStr(i))
            Next

            ' A new name pushes entries 1 to 4 down one slot and drops the old slot 5; empty
            ' entries are not written. For example, A,B with new X becomes X,A,B.
            If Not found Then
                If Len(recent(4)) > 0 Then SaveSetting("BraneTro", "Recent", "5", recent(4))
                If Len(recent(3)) > 0 Then SaveSetting("BraneTro", "Recent", "4", recent(3))
                If Len(recent(2)) > 0 Then SaveSetting("BraneTro", "Recent", "3", recent(2))
                If Len(recent(1)) > 0 Then SaveSetting("BraneTro", "Recent", "2", recent(1))
                SaveSetting("BraneTro", "Recent", "1", flName)
            Else
                ' A moved name rewrites all five slots, empty ones included, as empty strings.
                For i = 1 To 5
                    SaveSetting("BraneTro", "Recent", CStr(i), recent(i))
                Next
            End If

            found = False
            For i = 1 To 5
                recent(i) = GetSetting("BraneTro", "Recent", CStr(i), "")
            Next
            AnzahlItems = 1
            For i = 1 To 5
                If Len(recent(i)) > 0 Then
                    recent(AnzahlItems) = GetSetting("BraneTro", "Recent", CStr(AnzahlItems), "")
                    SaveSetting("BraneTro", "Recent", CStr(AnzahlItems), recent(AnzahlItems))
                    AnzahlItems += 1
                Else
                    ' The key of each empty slot is deleted here, which also removes the empty
                    ' values written above.
                    DeleteSetting("BraneTro", "Recent", CStr(i))
                End If
            Next

            For i = 1 To 5
                recent(i) = GetSetting("BraneTro", "Recent", CStr(i), "")
            Next
            On Error GoTo fehler
            AnzahlItems = 1
            ' The group is cleared before the rebuild, so the explorer bar shows exactly the slots
            ' now in the store.
            exBar.Groups("recent").Items.Clear()
            For i = 1 To 5
                If Len(recent(i)) > 0 Then
                    Dim newitem As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
                    Dim strrecent As String = recent(i)
                    Dim strMenuetext As String = String.Empty
                    Dim strShortText As String = String.Empty
                    Dim strDisplaytext As String = String.Empty
                    If strrecent.Length > 35 Then
                        strShortText = strrecent.Substring(0, 3) & "...\"
                        strMenuetext = System.IO.Path.GetFileName(strrecent)
                        strDisplaytext = strShortText & strMenuetext
                    Else
                        strDisplaytext = strrecent
                    End If
                    With newitem
                        .Key = "m" & AnzahlItems
                        .Text = strDisplaytext
                        .Tag = recent(i)
                        .ToolTipText = recent(i)
                        .Settings.AppearancesSmall.Appearance.Image = ImageList1.Images("recentfiles")
                        .Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Button
                    End With
                    exBar.Groups("recent").Items.Add(newitem)
                    AnzahlItems += 1
                End If
            Next
        End If
        Exit Sub

fehler:
        Debug.Print(Err.Description)
        Resume Next
    End Sub

    ''' <summary>
    ''' Any button selects the node under the cursor, so a right-click also changes the selection. A
    ''' click on empty space leaves m_aContextNode at Nothing and MouseUp disables New and Delete.
    ''' </summary>
    Private Sub m_aTreeView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_aTreeView.MouseDown
        m_aContextNode = m_aTreeView.GetNodeAt(e.Location)
        If m_aContextNode IsNot Nothing Then
            m_aTreeView.SelectedNode = m_aContextNode
        End If
    End Sub
    ''' <summary>
    ''' Enabling follows the tree's levels: an initiation node's parent is the document level, a
    ''' batch's parent holds the initiation, and a transaction's parent holds its batch.
    ''' </summary>
    Private Sub m_aTreeView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_aTreeView.MouseUp
        If m_aContextNode IsNot Nothing Then
            ' datei geoeffnet, etwas ausgewaehlt --> Neuer SEPA entry enabled?
            btnNeuTX.Enabled = Not TypeOf m_aContextNode.Tag Is SepaTransactionInformation

            ' enable Deletion of all Entries:
            If TypeOf m_aContextNode.Tag Is SepaPaymentInitiation Then
                btnDelTX.Enabled = False
            ElseIf TypeOf m_aContextNode.Tag Is SepaPaymentInformation Then
                Dim SepaContext As SepaPaymentInitiation
                SepaContext = CType(m_aContextNode.Parent.Tag, SepaPaymentInitiation)
                ' A batch can be deleted only while the initiation has at least one other batch.
                btnDelTX.Enabled = SepaContext.PaymentInformations.Count > 1
            Else  ' node.tag *MUSS* hier "SepaTransactionInformation" sein (bullet-proofing)
                ' The last transaction of a batch cannot be deleted, as in the context menu.
                Dim cntNode As TreeNode = m_aContextNode.Parent
                Dim paymentInfos As SepaPaymentInformation
                paymentInfos = CType(cntNode.Tag, SepaPaymentInformation)

                btnDelTX.Enabled = paymentInfos.TransactionInformations.Count > 1

                btnNeuTX.Enabled = False
            End If
        Else
            ' Nothing chosen (a click on empty space): nothing to add to or delete.
            btnNeuTX.Enabled = False
            btnDelTX.Enabled = False
        End If
    End Sub
    ' -------------------------------------------------------------------------
    Private Sub btnNeuTX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeuTX.Click
        ' On an initiation node a new batch is created and attached first, and the transaction
        ' goes into it; on a batch node the transaction goes straight into that batch. MouseUp
        ' disables this button on transaction nodes, so cntNode.Tag is a SepaPaymentInformation in
        ' both cases.
        Dim cntNode As TreeNode
        Dim newNode As TreeNode
        ' Stage 1: add PaymentInformation node if necessary
        If TypeOf m_aContextNode.Tag Is SepaPaymentInitiation Then
            ' this will add a new PaymentInformation branch:
            Dim paymentInit As SepaPaymentInitiation
            paymentInit = CType(m_aContextNode.Tag, SepaPaymentInitiation)
            cntNode = _AddPaymentInformation(m_aContextNode, _AddNewPaymentInformation(paymentInit))
        Else
            ' else add new TransactionInformation for active PaymentInformation 
            cntNode = m_aContextNode
        End If

        ' stage 2: now add TransactionInformation
        newNode = _AddTransactionInformation(cntNode, _AddNewTransactionInformation(CType(cntNode.Tag, SepaPaymentInformation)))
        ' EnsureVisible expands the parent nodes and scrolls, so the new transaction is in view
        ' before it is selected.
        newNode.EnsureVisible()

        m_aTreeView.SelectedNode = newNode
    End Sub
    ' -------------------------------------------------------------------------

    Private Sub txtFaelligkeitsdatum_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtFaelligkeitsdatum.ValueChanged
        _CheckFillPaymentInformationRequestedCollectionDate()
    End Sub
    Private Sub txtSequenz_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtSequenz.ValueChanged
        ' Nothing happens while no batch is current. If the library rejects the text it throws,
        ' and the box is colored through colorTextbox(True) instead of the exception being raised
        ' to the user.
        If Not m_aPaymentInformation Is Nothing Then
            Try
                m_aPaymentInformation.SequenceType = txtSequenz.Text
                colorTextbox(False, txtSequenz)
            Catch ex As Exception
                colorTextbox(True, txtSequenz)
            End Try
        End If
    End Sub
    Private Sub txtGlaeubigerID_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtGlaeubigerID.ValueChanged
        _CheckFillPaymentInformationCreditorSchemeID()
    End Sub
    Private Sub txtSepaArt_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtSepaArt.ValueChanged
        _CheckFillPaymentInformationLocalInstrument()
    End Sub
    ''' <summary>
    ''' exStatus toggles each click: it collapses when True and expands when False. The button then
    ''' shows the next action, "auf" after a collapse and "zu" after an expand. The XML tree is used
    ''' while it is open, otherwise the SEPA tree.
    ''' </summary>
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        tvDummy.BeginUpdate()
        If exStatus Then
            exStatus = False
            If isXMLListeIsOpen Then
                Me.Cursor = Cursors.WaitCursor
                tvDummy.Visible = False
                Application.DoEvents()
                tvDummy.CollapseAll()
                tvDummy.Visible = True
                Me.Cursor = Cursors.Default
            Else
                m_aTreeView.CollapseAll()
            End If
            btnExpand.Text = "auf"
        Else
            exStatus = True
            If isXMLListeIsOpen Then
                Me.Cursor = Cursors.WaitCursor
                ' Hiding tvDummy during ExpandAll, with DoEvents before it, means the form
                ' repaints once instead of for every node.
                tvDummy.Visible = False
                Application.DoEvents()
                tvDummy.ExpandAll()
                tvDummy.Visible = True
                Me.Cursor = Cursors.Default
            Else
                m_aTreeView.ExpandAll()
            End If
            btnExpand.Text = "zu"
        End If
        tvDummy.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXML.Click
        ' The XML tree is built only once per file; later clicks just switch the views. For more
        ' than 5000 transactions the user confirms first and may cancel.
        If Not dummyIsFilled And btnXML.Text = "XML" Then
            If anzahlTX > 5000 Then
                If MessageBox.Show("Achtung ! Das Erstellen der XML Struktur dauert bei einer großen XML mehrere Minuten." & vbCrLf & "Geladene Datei hat " & anzahlTX & " Datensätze" & vbCrLf & "Der Vorgang kann NICHT angebrochen werden !" & vbCrLf & "Soll die XML Struktur erstellt werden ?", "XML Struktur", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            End If
            dummyXML = Nothing
            dummyXML = New System.Xml.XmlDocument
            dummyXML.Load(openFileName)
            anzCounter = 0
            txtStatus.Text = "XML Liste wird erstmalig gefüllt"
            Me.Cursor = Cursors.WaitCursor
            groupWait.Visible = True
            bar.Visible = True
            Application.DoEvents()
            ' dummyIsFilled is set before FillDummy; if it is False afterwards the switch is
            ' abandoned, and the next click tries to fill the tree again.
            dummyIsFilled = True
            FillDummy(dummyXML)
            If dummyIsFilled = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                dummyIsFilled = True
            End If
        End If

        If btnXML.Text = "XML" Then
            btnXML.Text = "Liste"
            tvDummy.Visible = True
            isXMLListeIsOpen = True
            ' oldStatus keeps groupLS's visibility, so switching back restores it, with groupUb
            ' shown as its opposite.
            oldStatus = groupLS.Visible
            groupUb.Visible = Not (isXMLListeIsOpen)
            groupLS.Visible = Not (isXMLListeIsOpen)
        Else
            btnXML.Text = "XML"
            tvDummy.Visible = False
            isXMLListeIsOpen = False

            groupLS.Visible = oldStatus
            groupUb.Visible = Not (oldStatus)
        End If
        ' Search, New and Delete are hidden while the XML tree is shown, so the SEPA tree cannot
        ' be edited from this view.
        groupSuche.Visible = Not (isXMLListeIsOpen)
        btnNeuTX.Visible = Not (isXMLListeIsOpen)
        btnDelTX.Visible = Not (isXMLListeIsOpen)

        Me.Cursor = Cursors.Default
        groupWait.Visible = False
    End Sub
    Private Sub btnDelTX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelTX.Click
        Debug.Assert(m_aContextNode IsNot Nothing)
        Debug.Assert(m_aSepaDoc IsNot Nothing)
        Dim cntNode As TreeNode
        Dim paymentInfos As SepaPaymentInformation

        ' A batch is removed at once without confirmation; MouseUp never enables Delete on an
        ' initiation node, so the other branch handles transactions.
        If TypeOf m_aContextNode.Tag Is SepaPaymentInformation Then
            ' from TX node --> SepaContext gives you .PaymentInformations, and .Initiation (type PaymentInitiation)
            Dim SepaContext As SepaPaymentInitiation = CType(m_aContextNode.Parent.Tag, SepaPaymentInitiation)
            SepaContext.PaymentInformations.Remove(CType(m_aContextNode.Tag, SepaPaymentInformation))
            ' The initiation is selected, so its fields show the totals without the batch.
            m_aTreeView.SelectedNode = m_aContextNode.Parent
            ' The parent is selected before the node is removed, so the selection never points at
            ' a detached node.
            m_aContextNode.Remove()
        Else
            cntNode = m_aContextNode.Parent
            paymentInfos = CType(cntNode.Tag, SepaPaymentInformation)
            If MessageBox.Show("Sollen die markierten Einträge gelöscht werden ?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' With multi-delete, every checked child of the batch is removed; otherwise only the
            ' context node is removed.
            If isMultiDelete Then
                Dim j As Integer
                Dim goAgain As Boolean
                Dim anzahlNodes As Integer = cntNode.Nodes.Count
                Dim loopStart As Integer = 0

                j = 0
                isOnDelete = True
                bar.Minimum = 1
                ' The bar's range is fixed at the starting count; j only falls short of the
                ' shrinking anzahlNodes, so Value stays within it.
                bar.Maximum = anzahlNodes

                txtStatus.Text = "Suche markierte Datensätze zum löschen"
                groupWait.Visible = True
                bar.Visible = True
                bar.Refresh()
                m_aTreeView.BeginUpdate()
                Do
                    goAgain = False
                    loopStart = j
                    ' After a removal the scan restarts at the same j, because the next sibling
                    ' has moved into that index. For example, with nodes 0 to 4 and 1 and 2
                    ' checked, node 1 is removed, the former node 2 is now at index 1 and is
                    ' removed, and the scan then runs on from 1. Each node is therefore visited
                    ' about once.
                    For j = loopStart To anzahlNodes - 1
                        Debug.Print(j)
                        bar.Value = j + 1
                        Application.DoEvents()
                        Try
                            m_aContextNode = cntNode.Nodes(j)
                            If cntNode.Nodes(j).Checked Then
                                m_aContextNode = cntNode.Nodes(j)
                                ' Each checked transaction is removed from the batch's list as
                                ' well as from the tree, so the model and the tree stay in step.
                                paymentInfos.TransactionInformations.Remove(CType(m_aContextNode.Tag, SepaTransactionInformation))
                                m_aContextNode.Remove()
                                goAgain = True
                                anzahlNodes -= 1
                                Exit For
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                Loop While goAgain
            Else
                ' Only the right-clicked transaction is removed, whatever nodes are checked.
                paymentInfos.TransactionInformations.Remove(CType(m_aContextNode.Tag, SepaTransactionInformation))
                m_aContextNode.Remove()
            End If
            m_aTreeView.EndUpdate()
            isOnDelete = False

            'ganz unten ---> update Anzahl.Aufraege, Zahlbetrag
            m_aTreeView_AfterSelect(Nothing, Nothing)
        End If
        bar.Visible = False
        groupWait.Visible = False
        Me.Cursor = Cursors.Default
        isOnDelete = False
        ' The context is cleared and New and Delete disabled, so both need a new selection.
        m_aContextNode = Nothing
        btnDelTX.Enabled = False
        btnNeuTX.Enabled = False
    End Sub
End Class
End Namespace
