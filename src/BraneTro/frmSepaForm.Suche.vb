' Searches the loaded SEPA XML text for a term and selects the matching payment node in the tree
' view; the rest of the file handles the search box, the option checkboxes and field-change events
' of the form. Both search routines split the XML text of dummyXML at the pattern suchTag and
' treat each piece as one record. They store the zero-based record index of every hit in
' aktSuchDatensatz and the hit count in anzahlSuchTreffer, which the next-hit button then steps
' through. The parameterised search looks for given or empty IBAN, BIC and amount elements and
' hands the selection to btnSucheNaechstes_Click; the parameterless one searches for the text in
' the search box and selects the first hit itself. Option checkboxes persist their state with
' SaveSetting and mirror it into form flags, and the date boxes push parsed values into the
' payment initiation objects.
Option Strict Off
Option Explicit On

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Xml
Imports System.Text.RegularExpressions
Imports System.ComponentModel


Imports Subsembly.Sepa


Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The search text is built from feld: for invalidiban and invalidbic a nonempty wert is
    ''' matched as the element's closing text, e.g. wert "DE12" gives "DE12&lt;/IBAN&gt;", while an
    ''' empty wert gives "&gt;&lt;/IBAN&gt;", which matches only an element with no content.
    ''' </summary>
    Public Sub SucheDaten(ByVal wert As String, ByVal feld As String)
        Try
            Dim suchtest As String = String.Empty

            ' feld is lowered first, so "InvalidIBAN" and "invalidiban" select the same case; any
            ' other key yields an empty term and the method returns once the hit state is cleared.
            Select Case feld.ToLower
                Case "invalidiban"
                    If wert.Length > 0 Then
                        suchtest = wert & "</IBAN>"
                    Else
                        suchtest = "></IBAN>"
                    End If
                Case "invalidbic"
                    If wert.Length > 0 Then
                        suchtest = wert & "</BIC>"
                    Else
                        suchtest = "></BIC>"
                    End If
                Case "invalidamount"
                    ' The amount case ignores the passed value and always looks for an empty
                    ' InstdAmt element, whatever attributes come before its closing ">".
                    wert = String.Empty
                    suchtest = wert & "></InstdAmt>"
                Case Else
                    suchtest = ""
            End Select

            Dim Suchwert As String = suchtest

            ' The hit state is reset before the empty-term exit, so an unusable query never leaves
            ' the previous count or hit list behind.
            anzahlSuchTreffer = 0
            lblTreffer.Text = ""
            ReDim aktSuchDatensatz(0)

            If Suchwert.Length = 0 Then Exit Sub

            Dim iZaehler As Integer = 0
            Dim isInString As Boolean = False
            Dim suchnode As TreeNode = Nothing


            ' Commas become dots so that an amount typed with a decimal comma matches the dot
            ' notation of the XML text.
            Suchwert = Replace(Suchwert, ",", ".")

            If dummyXML Is Nothing Then Exit Sub
            Dim xmlDaten As String = dummyXML.InnerXml

            ' suchTag is applied as a regular expression; the piece before the first match holds
            ' no record, so piece i stands for record i - 1.
            Dim newLine() As String = Regex.Split(xmlDaten, suchTag)
            Dim suchZaehler As Integer = 0
            Dim trefferZaehler As Integer = 0
            iZaehler = newLine.Count - 1


            Me.Cursor = Cursors.WaitCursor
            For i = 0 To iZaehler
                ' DoEvents on each piece keeps the form repainting while a large file is scanned.
                Application.DoEvents()
                ' CompareMethod.Text makes the match case-insensitive.
                If InStr(newLine(i), Suchwert, CompareMethod.Text) > 0 Then
                    isInString = True
                    ' suchZaehler keeps the piece index of the first hit, while suchZeile ends on
                    ' the piece index of the last hit.
                    If suchZaehler = 0 Then suchZaehler = i
                    suchZeile = i


                    ' Each hit's record index (segment index less one) is stored so that the
                    ' next-hit button can step through all of them.
                    ReDim Preserve aktSuchDatensatz(trefferZaehler)
                    aktSuchDatensatz(trefferZaehler) = suchZeile - 1
                    trefferZaehler += 1

                End If
            Next
            ' Segment 0 is the text before the first record, so a hit's segment index is shifted
            ' down by one to match the zero-based node index, for one hit as for several.
            If trefferZaehler = 1 Then
                suchZeile -= 1
            End If
            ' Stepping is only offered when there is more than one hit.
            btnSucheNaechstes.Enabled = trefferZaehler > 1
            anzahlSuchTreffer = trefferZaehler
            lblTreffer.Text = CStr(trefferZaehler) & " Treffer"

            If isInString Then

                m_aTreeView.ExpandAll()

                ' With several hits suchZeile is set back to the first hit's record index; a
                ' single hit was already shifted above.
                If trefferZaehler >= 2 Then suchZeile = suchZaehler - 1

                ' The first hit is selected by the next-hit step, which finds its payment
                ' among all payments of the root node.
                aktuelleSuchPosition = -1
                ' The next-hit handler is called directly with Nothing for sender and event
                ' arguments.
                btnSucheNaechstes_Click(Nothing, Nothing)
            Else
                MessageBox.Show("Suchbegriff < " & Suchwert & " >nicht gefunden !", "Suche", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Any failure ends the search without a message; the cursor is restored here and again
            ' after the block.
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Suchen im AktivenTag oder XML Wurzel erste Hierachiestufe
    ''' Es wird nur das erste Vorkommen angezeigt
    ''' </summary>
    Public Sub SucheDaten()
        Try
            ' Appending "" turns a Nothing text into an empty string, so the length check below
            ' cannot fail.
            Dim Suchwert As String = txtSuchen.Text & ""

            anzahlSuchTreffer = 0
            lblTreffer.Text = ""
            ReDim aktSuchDatensatz(0)

            If Suchwert.Length = 0 Then Exit Sub

            Dim iZaehler As Integer = 0
            Dim isInString As Boolean = False
            Dim suchnode As TreeNode = Nothing


            Suchwert = Replace(Suchwert, ",", ".")

            If dummyXML Is Nothing Then Exit Sub
            Dim xmlDaten As String = dummyXML.InnerXml

            Dim newLine() As String = Regex.Split(xmlDaten, suchTag)
            Dim suchZaehler As Integer = 0
            Dim trefferZaehler As Integer = 0
            iZaehler = newLine.Count - 1


            Me.Cursor = Cursors.WaitCursor
            ' suchzeile_1 keeps the first hit's record index, because suchZeile is overwritten by
            ' every later hit.
            Dim suchzeile_1 As Integer = -1
            For i = 0 To iZaehler
                Application.DoEvents()
                If InStr(newLine(i), Suchwert, CompareMethod.Text) > 0 Then
                    isInString = True
                    ' Here the piece index is reduced by one at once, so the stored values are
                    ' already record indexes.
                    If suchZaehler = 0 Then suchZaehler = i - 1
                    suchZeile = i - 1
                    If suchzeile_1 = -1 Then suchzeile_1 = suchZeile
                    ReDim Preserve aktSuchDatensatz(trefferZaehler)
                    aktSuchDatensatz(trefferZaehler) = suchZeile
                    trefferZaehler += 1

                End If
            Next
            btnSucheNaechstes.Enabled = trefferZaehler > 1
            anzahlSuchTreffer = trefferZaehler
            lblTreffer.Text = CStr(trefferZaehler) & " Treffer"

            Dim iAnzahlTree As Integer = 0
            Dim iAnzahlAdr As Integer = 0
            Dim iAnzahlTreeAkt As Integer = 0
            Dim kopieAkt As Integer = 0

            ' The selection below always starts from the first hit.
            suchZeile = suchzeile_1

            If isInString Then

                ' The children of the first root node are the groups, and their children are the
                ' records in document order.
                iAnzahlTree = m_aTreeView.Nodes.Item(0).Nodes.Count

                m_aTreeView.ExpandAll()
                ' With a single group the record index is used directly as the child index; an
                ' index beyond its child count raises an exception that the Catch swallows,
                ' leaving the selection unchanged.
                If iAnzahlTree = 1 Then
                    suchnode = m_aTreeView.Nodes.Item(0).Nodes(0).Nodes(suchZeile)
                    m_aTreeView.SelectedNode = suchnode
                    m_aTreeView.Focus()
                    aktuelleSuchPosition = 0
                Else
                    ' Child counts are summed until the total exceeds the record index; e.g.
                    ' groups of 3 and 4 nodes and record 5: after group 0 the total is 3, after
                    ' group 1 it is 7, so kopieAkt = 7 - 4 = 3 and node 2 of group 1 is selected.
                    For i = 0 To iAnzahlTree - 1

                        iAnzahlTreeAkt = m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes.Count
                        iAnzahlAdr += m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes.Count
                        If iAnzahlAdr > suchZeile Then
                            If i > 0 Then
                                kopieAkt = iAnzahlAdr - iAnzahlTreeAkt
                                suchnode = m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes(suchZeile - kopieAkt)
                            Else
                                suchnode = m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes(suchZeile)
                            End If

                            m_aTreeView.SelectedNode = suchnode
                            m_aTreeView.Focus()
                            ' Position 0 marks the first hit as shown, so the next-hit step
                            ' continues with the second.
                            aktuelleSuchPosition = 0
                            Exit For
                        End If

                    Next
                End If

            Else
                MessageBox.Show("Suchbegriff < " & Suchwert & " >nicht gefunden !", "Suche", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtSuchen_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtSuchen.EditorButtonClick

        SucheDaten()

    End Sub

    Private Sub txtSuchen_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuchen.KeyDown
        ' Enter only starts a search when the box holds text; "And" evaluates both operands.
        If e.KeyCode = Keys.Enter And txtSuchen.Text.Length > 0 Then
            SucheDaten()
        End If
    End Sub

    Private Sub txtSuchen_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSuchen.ValueChanged
        ' The hit label refers to the previous term, so it is cleared as soon as the term changes.
        lblTreffer.Text = ""
    End Sub



    Private Sub tvDummy_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDummy.AfterSelect
    End Sub

    Private Sub SaveFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog.FileOk

    End Sub


    Private Sub btnAbbruch_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub txtGlaeubigerIDTX_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGlaeubigerIDTX.GotFocus
    End Sub

    Private Sub txtGlaeubigerIDTX_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtGlaeubigerIDTX.TextChanged

        ' The check runs with True only when the text differs from the last value seen; oldGlaubID
        ' is refreshed afterwards in every case.
        If oldGlaubID <> txtGlaeubigerIDTX.Text Then

            _CheckFillPaymentInformationCreditorSchemeIDTX(True)
        End If
        oldGlaubID = txtGlaeubigerIDTX.Text & ""
    End Sub

    Private Sub txtGlaeubigerIDTX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGlaeubigerIDTX.ValueChanged

        ' Every value change runs the same check with False.
        _CheckFillPaymentInformationCreditorSchemeIDTX(False)

    End Sub

    Private Sub chkMultiDelete_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMultiDelete.CheckedChanged
        Dim checkState = chkMultiDelete.Checked
        ' SaveSetting writes to the Visual Basic per-user settings under application BraneTro,
        ' section Konfiguration, storing the state as the text "True" or "False"; the other
        ' checkboxes below follow the same pattern with their own keys.
        SaveSetting("BraneTro", "Konfiguration", "Multiselect", CStr(checkState))
        ' The tree view shows check boxes only while this option is checked.
        m_aTreeView.CheckBoxes = chkMultiDelete.Checked
        isMultiDelete = checkState
    End Sub
    Private Sub chkNoProxy_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkNoProxy.CheckedChanged
        Dim checkState = chkNoProxy.Checked
        SaveSetting("BraneTro", "Konfiguration", "Internetverbindungpruefung", CStr(checkState))
        mNoProxy = checkState
    End Sub

    Private Sub chkNoError_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkNoError.CheckedChanged
        Dim checkState = chkNoError.Checked
        SaveSetting("BraneTro", "Konfiguration", "Fehlerpruefung", CStr(checkState))
        mNoErrorDatei = checkState
    End Sub

    Private Sub chkIBANOnly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIBANOnly.CheckedChanged
        Dim checkState = chkIBANOnly.Checked
        SaveSetting("BraneTro", "Konfiguration", "Ibanonly", CStr(checkState))
        mNoIBANCheck = checkState
        ' The BIC replacement option is only visible while IBAN-only is checked; hiding it leaves
        ' its own stored state unchanged.
        chkErsetzeBIC.Visible = checkState
    End Sub

    Private Sub chkErsetzeBIC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkErsetzeBIC.CheckedChanged
        Dim checkState = chkErsetzeBIC.Checked
        SaveSetting("BraneTro", "Konfiguration", "bicnotprovided", CStr(checkState))
        mNotProvidedBIC = checkState
    End Sub

    Private Sub txtCreationDateU_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCreationDateU.ValueChanged
        _CheckuPaymentInitiationCreateDate()

    End Sub
    ''' <summary>
    ''' Returns True when there is no object to update or the text converts; CDate follows the
    ''' current culture, and on failure the box is coloured with True, False is returned and the old
    ''' CreationDateTime stays.
    ''' </summary>
    Private Function _CheckuPaymentInitiationCreateDate() As Boolean
        If Not m_uPaymentInitiation Is Nothing Then
            Try
                m_uPaymentInitiation.CreationDateTime = CDate(txtCreationDateU.Text)
                colorTextbox(False, txtCreationDateU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtCreationDateU)
                Return False
            End Try

        Else
            Return True
        End If

    End Function
    Private Sub txtCreationDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCreationDate.ValueChanged
        _CheckPaymentInitiationCreateDate()
    End Sub
    ''' <summary>
    ''' Same rule as above, applied to m_aPaymentInitiation and txtCreationDate.
    ''' </summary>
    Private Function _CheckPaymentInitiationCreateDate() As Boolean
        If Not m_aPaymentInitiation Is Nothing Then
            Try
                m_aPaymentInitiation.CreationDateTime = CDate(txtCreationDate.Text)
                colorTextbox(False, txtCreationDate)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtCreationDate)
                Return False
            End Try

        Else
            Return True
        End If

    End Function
    Private Sub txtMsgID_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMsgID.ValueChanged
        _CheckPaymentInitiationMsgID()
    End Sub
End Class
End Namespace
