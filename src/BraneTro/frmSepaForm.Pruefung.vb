' Validates form input for a SEPA payment and copies it into the payment and transaction objects
' the form holds. Each check method reads one editor and, for optional fields, turns empty text
' into Nothing. The underscore variants assign the value to m_aPaymentInformation or
' m_aTransactionInformation; the u_-prefixed twins assign it to m_uPaymentInformation or
' m_uTransactionInformation. Both rely on Subsembly.Sepa setters and constructors throwing on
' values they reject. colorTextbox(True, …) flags an editor and colorTextbox(False, …) clears it,
' and the Boolean result mostly mirrors that; when the target object is Nothing, nothing is
' touched and True is returned. ValueChanged handlers call only the underscore variants, while the
' EditorButtonClick handlers fill editors from calculator dialogs.
Imports System.Data.SqlClient


Imports Subsembly.Sepa


Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates and updates the Payment ID in the payment information object.
    ''' </summary>
    ''' <returns>True if the payment information ID is valid (and is successfully updated); false otherwise.</returns>
    Private Function _CheckPaymentInformationIdentification() As Boolean
        ' With no payment information loaded there is nothing to validate, so the method reports
        ' success. An empty field is stored as Nothing. A value the
        ' PaymentInformationIdentification setter rejects lands in the Catch, which flags the
        ' editor and returns False.
        If Not m_aPaymentInformation Is Nothing Then
            Try
                Dim aTmp As String = txtPaymentID.Text
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If
                m_aPaymentInformation.PaymentInformationIdentification = aTmp
                colorTextbox(False, txtPaymentID)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtPaymentID)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Each edit re-validates the payment ID at once; the Boolean result is dropped here, so only
    ''' the editor coloring shows the outcome.
    ''' </summary>
    Private Sub txtPaymentID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaymentID.ValueChanged
        Me._CheckPaymentInformationIdentification()
    End Sub

    ''' <summary>
    ''' Every selection change in the batch booking combo is written straight into the payment
    ''' information.
    ''' </summary>
    Private Sub txtBatchbooking_ValueChanged(sender As Object, e As EventArgs) Handles txtBatchbooking.ValueChanged
        Me._CheckpaymentInformationBatchbooking()
    End Sub
    ''' <summary>
    ''' Matches the editor text exactly: empty gives Undefined, "JA" gives Yes and "NEIN" gives No.
    ''' Any other text leaves BatchBooking as it was. The result is always True, since no input is
    ''' reported as invalid.
    ''' </summary>
    Private Function u_CheckpaymentInformationBatchbooking() As Boolean
        If Not m_uPaymentInformation Is Nothing Then
            Select Case txtBatchbookingU.Text
                Case ""
                    m_uPaymentInformation.BatchBooking = SepaTriState.Undefined
                Case "JA"
                    m_uPaymentInformation.BatchBooking = SepaTriState.Yes
                Case "NEIN"
                    m_uPaymentInformation.BatchBooking = SepaTriState.No
            End Select
        End If
        Return True
    End Function

    ''' <summary>
    ''' Maps the combo position, not its text: index 0 is Undefined, 1 is No and 2 is Yes, so the
    ''' combo items must stay in this order. Any other index, such as -1 when nothing is selected,
    ''' leaves the value unchanged; the result is always True.
    ''' </summary>
    Private Function _CheckpaymentInformationBatchbooking() As Boolean
        If Not m_aPaymentInformation Is Nothing Then
            Select Case txtBatchbooking.SelectedIndex
                Case 0
                    m_aPaymentInformation.BatchBooking = SepaTriState.Undefined
                Case 1
                    m_aPaymentInformation.BatchBooking = SepaTriState.No
                Case 2
                    m_aPaymentInformation.BatchBooking = SepaTriState.Yes
            End Select
        End If
        Return True
    End Function

    Private Sub txtCreditorBIC_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtCreditorBIC.EditorButtonClick

        ' The calculator dialog is built with blzDataInstalled, and its CancelEingabe and BIC are
        ' read right after construction. An empty BIC field is filled without asking; a filled one
        ' is overwritten only when the user answers Yes.
        Dim frmBICCalc As New frmBICCalc(blzDataInstalled)

        If frmBICCalc.CancelEingabe = False Then
            If txtCreditorBIC.Text.Length > 0 Then
                If MessageBox.Show("Soll der existierende BIC überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    txtCreditorBIC.Text = frmBICCalc.BIC
                End If
            Else
                txtCreditorBIC.Text = frmBICCalc.BIC
            End If

        End If

    End Sub

    ''' <summary>
    ''' Re-runs the creditor agent BIC check on every edit.
    ''' </summary>
    Private Sub txtCreditorBIC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCreditorBIC.ValueChanged
        Me._CheckFillPaymentInformationCreditorAgentBIC()
    End Sub

    ''' <summary>
    ''' Trims the text and maps blank to Nothing before constructing a SepaBIC, whose result goes to
    ''' DebtorAgentBIC. The coloring reflects only whether construction succeeded; SepaBIC.IsValid
    ''' is not consulted here.
    ''' </summary>
    Private Function u_CheckFillPaymentInformationCreditorAgentBIC() As Boolean
        If Not m_uPaymentInformation Is Nothing Then
            Try
                Dim aTmp As String = txtCreditorBICU.Text.Trim
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If
                m_uPaymentInformation.DebtorAgentBIC = New SepaBIC(aTmp)
                colorTextbox(False, txtCreditorBICU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtCreditorBICU)
                Return False
            End Try
        End If
        Return True
    End Function

    Private Function _CheckFillPaymentInformationCreditorAgentBIC() As Boolean
        If Not (m_aPaymentInformation Is Nothing) Then
            ' _haveBIC records whether the user actually typed something, which later decides
            ' whether a blank field may be rewritten instead of flagged.
            Dim _haveBIC As Boolean = False
            Try
                Dim aTmp As String = txtCreditorBIC.Text.Trim
                ' A blank field becomes "NOTPROVIDED" when mNotProvidedBIC is set and Nothing
                ' otherwise; any typed text is used as trimmed.
                If (aTmp = String.Empty) Then
                    If (mNotProvidedBIC) Then
                        aTmp = "NOTPROVIDED"
                    Else
                        aTmp = Nothing
                    End If
                Else
                    _haveBIC = True
                End If
                m_aPaymentInformation.CreditorAgentBIC = New SepaBIC(aTmp)
                ' With mNoIBANCheck False the editor is colored by SepaBIC.IsValid, so even a
                ' blank field can be flagged. The method still returns True in that case; only a
                ' constructor exception yields False.
                If (mNoIBANCheck = False) Then
                    colorTextbox(Not SepaBIC.IsValid(aTmp), txtCreditorBIC)
                Else
                    ' With mNoIBANCheck True a typed BIC is still checked, but a blank one is
                    ' never flagged. Example: with mNotProvidedBIC True and an empty field,
                    ' CreditorAgentBIC becomes NOTPROVIDED, the editor is set to "NOTPROVIDED" and
                    ' it shows no error.
                    If _haveBIC Then
                        colorTextbox(Not SepaBIC.IsValid(aTmp), txtCreditorBIC)
                    Else

                        If (mNotProvidedBIC) Then
                            m_aPaymentInformation.CreditorAgentBIC = New SepaBIC("NOTPROVIDED")
                            txtCreditorBIC.Value = "NOTPROVIDED"
                        Else
                            txtCreditorBIC.Value = ""
                        End If

                        colorTextbox(False, txtCreditorBIC)
                    End If



                End If
                Return True
            Catch ex As Exception
                colorTextbox(True, txtCreditorBIC)
                Return False
            End Try
        End If

        Return True

    End Function


    ''' <summary>
    ''' The local instrument code is the combo text up to the first "(", trimmed. For "ABC (x)",
    ''' InStr returns 5 (1-based), so Substring(0, 4) gives "ABC ", which is trimmed to "ABC". Index
    ''' 0 clears the code to Nothing whatever the text says. Non-empty text without "(" makes InStr
    ''' return 0, so Substring(0, -1) throws and the editor is flagged.
    ''' </summary>
    Private Function _CheckFillPaymentInformationLocalInstrument() As Boolean
        If Not (m_aPaymentInformation Is Nothing) Then
            Try
                Dim aTmp As String = String.Empty
                Dim _pos As Integer = 0
                If txtSepaArt.Text.Length > 0 Then
                    _pos = InStr(txtSepaArt.Text, "(")
                    aTmp = txtSepaArt.Text.Substring(0, _pos - 1).Trim
                End If
                If txtSepaArt.SelectedIndex = 0 Then
                    m_aPaymentInformation.LocalInstrumentCode = Nothing
                Else
                    m_aPaymentInformation.LocalInstrumentCode = aTmp
                End If
                colorTextbox(False, txtSepaArt)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtSepaArt)
                Return False
            End Try
        End If
        Return True
    End Function


    ''' <summary>
    ''' CDate converts the date editor's Value. A value that cannot be converted throws before the
    ''' assignment, so RequestedExecutionDate keeps its old value and the editor is flagged.
    ''' </summary>
    Private Function u_CheckFillPaymentInformationRequestedExecutionDate() As Boolean
        If Not (m_uPaymentInformation Is Nothing) Then
            Try
                m_uPaymentInformation.RequestedExecutionDate = CDate(txtFaelligkeitsdatumU.Value)
                colorTextbox(False, txtFaelligkeitsdatumU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtFaelligkeitsdatumU)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same conversion rules as the execution date check, but the target is RequestedCollectionDate
    ''' on m_aPaymentInformation.
    ''' </summary>
    Private Function _CheckFillPaymentInformationRequestedCollectionDate() As Boolean
        If Not m_aPaymentInformation Is Nothing Then
            Try
                m_aPaymentInformation.RequestedCollectionDate = CDate(txtFaelligkeitsdatum.Value)
                colorTextbox(False, txtFaelligkeitsdatum)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtFaelligkeitsdatum)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the creditor scheme ID into the current transaction, with blank mapped to Nothing.
    ''' When isReplace is True, the same value, including Nothing, is pushed to every transaction
    ''' through ReplaceAllID. That call runs only after the setter has accepted the value, because a
    ''' throw skips it.
    ''' </summary>
    Private Function _CheckFillPaymentInformationCreditorSchemeIDTX(ByVal isReplace As Boolean) As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtGlaeubigerIDTX.Text

                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If

                m_aTransactionInformation.CreditorSchemeIdentification = aTmp
                colorTextbox(False, txtGlaeubigerIDTX)
                If isReplace Then ReplaceAllID(aTmp)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtGlaeubigerIDTX)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Walks indexes 0 to NumberOfTransactions - 1 and casts each entry to
    ''' SepaDirectDebitTransactionInformation; a count of zero runs no iterations. Any exception,
    ''' such as a failed cast, a rejected ID or a missing m_aPaymentInformation, ends the loop early
    ''' and is only printed to the debug output. Transactions already visited keep the new ID and
    ''' the rest keep the old one.
    ''' </summary>
    Private Sub ReplaceAllID(ByVal id As String)
        Try
            Dim count As Integer = m_aPaymentInformation.NumberOfTransactions
            For i As Integer = 0 To count - 1
                Dim ti As SepaDirectDebitTransactionInformation = CType(m_aPaymentInformation.TransactionInformations(i), SepaDirectDebitTransactionInformation)
                ti.CreditorSchemeIdentification = id
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same blank-to-Nothing rule as the transaction-level variant, but stores the value
    ''' on the payment information and does not propagate it to the transactions.
    ''' </summary>
    Private Function _CheckFillPaymentInformationCreditorSchemeID() As Boolean
        If Not m_aPaymentInformation Is Nothing Then
            Try
                Dim aTmp As String = txtGlaeubigerID.Text

                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If

                m_aPaymentInformation.CreditorSchemeIdentification = aTmp
                colorTextbox(False, txtGlaeubigerID)

                Return True
            Catch ex As Exception
                colorTextbox(True, txtGlaeubigerID)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Strips the euro sign and converts with CDbl, which follows the current culture; for example,
    ''' "12,50€" becomes 12.5 under a German culture. Text that cannot be converted throws and flags
    ''' the editor.
    ''' </summary>
    Private Function u_CheckFillTransactionInformationInstructedAmount() As Boolean
        If Not m_uTransactionInformation Is Nothing Then
            Try
                Dim tmp As String
                Dim aTmp As Double

                tmp = Replace(txtZahlungsbetragU.Value, "€", "")
                aTmp = CDbl(tmp)
                ' Zero is rejected here: the editor text is reset to "0", Amount is set to 0, the
                ' editor is flagged and False is returned. Negative amounts are not caught at this
                ' point and reach the Amount setter.
                If aTmp = 0 Then
                    txtZahlungsbetragU.Text = "0"
                    m_uTransactionInformation.Amount = 0
                    colorTextbox(True, txtZahlungsbetragU)
                    Return False
                End If

                ' The Double is turned into a Decimal through its string form and then formatted
                ' with ToString("G") before it is assigned.
                m_uTransactionInformation.Amount = Decimal.Parse(aTmp).ToString("G")
                colorTextbox(False, txtZahlungsbetragU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtZahlungsbetragU)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Unlike the u_ variant, a zero amount only flags the editor and returns False, and Amount
    ''' keeps its previous value. A nonzero Double is converted to Decimal through its string form
    ''' before assignment.
    ''' </summary>
    Private Function _CheckFillTransactionInformationInstructedAmount() As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Try
                Dim tmp As String
                Dim aTmp As Double
                tmp = Replace(txtZahlungsbetrag.Value, "€", "")
                aTmp = CDbl(tmp)

                If aTmp = 0 Then
                    colorTextbox(True, txtZahlungsbetrag)
                    Return False
                End If
                m_aTransactionInformation.Amount = Decimal.Parse(aTmp)
                colorTextbox(False, txtZahlungsbetrag)
                Return True


            Catch ex As Exception
                colorTextbox(True, txtZahlungsbetrag)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Re-validates the end-to-end reference on every edit.
    ''' </summary>
    Private Sub txtEndToEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndToEnd.ValueChanged
        Me._CheckFillTransactionInformationEndToEndReference()
    End Sub
    ''' <summary>
    ''' The end-to-end ID takes the raw text, with no trimming and no mapping of blank to Nothing.
    ''' Only an exception from the setter flags the editor.
    ''' </summary>
    Private Function u_CheckFillTransactionInformationEndToEndReference() As Boolean
        If Not m_uTransactionInformation Is Nothing Then
            Try
                m_uTransactionInformation.EndToEndId = txtEndToEndU.Text
                colorTextbox(False, txtEndToEndU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtEndToEndU)
                Return False
            End Try

            Return True
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same rules as the u_ variant, applied to m_aTransactionInformation.
    ''' </summary>
    Private Function _CheckFillTransactionInformationEndToEndReference() As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Try
                m_aTransactionInformation.EndToEndId = txtEndToEnd.Text
                colorTextbox(False, txtEndToEnd)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtEndToEnd)
                Return False
            End Try
            Return True
        End If
        Return True
    End Function

    ''' <summary>
    ''' Re-validates the remittance text on every edit.
    ''' </summary>
    Private Sub txtVerwendung_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVerwendung.ValueChanged
        Me._CheckFillTransactionInformationRemittanceInfo()
    End Sub

    ''' <summary>
    ''' Blank remittance text is stored as Nothing and the rest is stored untrimmed; only a setter
    ''' exception flags the editor.
    ''' </summary>
    Private Function u_CheckFillTransactionInformationRemittanceInfo() As Boolean
        If Not m_uTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtVerwendungU.Text
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If
                m_uTransactionInformation.RemittanceInformation = aTmp
                colorTextbox(False, txtVerwendungU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtVerwendungU)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same blank-to-Nothing handling as the u_ variant, stored on m_aTransactionInformation.
    ''' </summary>
    Private Function _CheckFillTransactionInformationRemittanceInfo() As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtVerwendung.Text
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If
                m_aTransactionInformation.RemittanceInformation = aTmp
                colorTextbox(False, txtVerwendung)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtVerwendung)
                Return False
            End Try
        End If
        Return True
    End Function





    ''' <summary>
    ''' Besides validating, this relabels the currently selected tree node with the untrimmed name.
    ''' The tree entry therefore follows the text as typed, even when validation flags the editor.
    ''' </summary>
    Private Sub txtPflichtigerName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPflichtigerName.ValueChanged
        Me._CheckFillTransactionInformationDebtorName()
        Me.m_aTreeView.SelectedNode.Text = "Zahlungspflichtiger :" & txtPflichtigerName.Text
    End Sub

    ''' <summary>
    ''' A blank name counts as an error: Creditor.Name is set to an empty string rather than
    ''' Nothing, the editor is flagged and False is returned. Otherwise the trimmed name is stored
    ''' on the Creditor of m_uTransactionInformation.
    ''' </summary>
    Private Function u_CheckFillTransactionInformationDebtorName() As Boolean
        If Not m_uTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtPflichtigerNameU.Text.Trim
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                    m_uTransactionInformation.Creditor.Name = ""
                    colorTextbox(True, txtPflichtigerNameU)
                    Return False
                End If
                m_uTransactionInformation.Creditor.Name = aTmp
                colorTextbox(False, txtPflichtigerNameU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtPflichtigerNameU)
                Return False
            End Try
        End If
        Return True
    End Function



    ''' <summary>
    ''' Mirrors the u_ variant for Debtor. A blank or whitespace-only name clears Debtor.Name to ""
    ''' and flags the editor; "  ABC  " is stored as "ABC".
    ''' </summary>
    Private Function _CheckFillTransactionInformationDebtorName() As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtPflichtigerName.Text.Trim
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                    m_aTransactionInformation.Debtor.Name = ""
                    colorTextbox(True, txtPflichtigerName)
                    Return False
                End If
                m_aTransactionInformation.Debtor.Name = aTmp
                colorTextbox(False, txtPflichtigerName)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtPflichtigerName)
                Return False
            End Try
        End If
        Return True
    End Function


    ''' <summary>
    ''' Fills both IBAN and BIC from the IBAN calculator. It asks before overwriting only when the
    ''' IBAN field already holds text; an existing BIC on its own is replaced without a question.
    ''' </summary>
    Private Sub txtPflichtigerIban_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtPflichtigerIban.EditorButtonClick
        Dim frmIbanCalc As New frmIbanCalc(blzDataInstalled)
        If frmIbanCalc.CancelEingabe = False Then
            If txtPflichtigerIban.Text.Length > 0 Then
                If MessageBox.Show("Soll die existierende IBAN Nummer überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    txtPflichtigerIban.Text = frmIbanCalc.berechneIBAN
                    txtPflichtigerBIC.Text = frmIbanCalc.berechneBIC
                End If
            Else
                txtPflichtigerIban.Text = frmIbanCalc.berechneIBAN
                txtPflichtigerBIC.Text = frmIbanCalc.berechneBIC
            End If

        End If
    End Sub

    ''' <summary>
    ''' Re-validates the debtor IBAN on every edit, including edits made by the calculator button.
    ''' </summary>
    Private Sub txtPflichtigerIban_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPflichtigerIban.ValueChanged
        Me._CheckFillTransactionInformationDebtorAccountIBAN()
    End Sub

    ''' <summary>
    ''' The text goes through SepaIBAN.Capture, and the result goes to the SepaIBAN constructor; a
    ''' throw from either flags the editor. The coloring reflects only whether this succeeded, and
    ''' the value is stored on CreditorAccountIBAN.
    ''' </summary>
    Private Function u_CheckFillTransactionInformationDebtorAccountIBAN() As Boolean
        If Not m_uTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtPflichtigerIbanU.Text
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If
                m_uTransactionInformation.CreditorAccountIBAN = New SepaIBAN(SepaIBAN.Capture(aTmp))
                colorTextbox(False, txtPflichtigerIbanU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtPflichtigerIbanU)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Unlike the u_ variant, the coloring comes from SepaIBAN.IsValid on the raw text after the
    ''' object has been stored. An IBAN that constructs but fails IsValid is therefore flagged while
    ''' the method still returns True; False comes only from an exception.
    ''' </summary>
    Private Function _CheckFillTransactionInformationDebtorAccountIBAN() As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtPflichtigerIban.Text
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If
                m_aTransactionInformation.DebtorAccountIBAN = New SepaIBAN(SepaIBAN.Capture(aTmp))
                colorTextbox(Not SepaIBAN.IsValid(aTmp), txtPflichtigerIban)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtPflichtigerIban)
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub txtPflichtigerBIC_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtPflichtigerBIC.EditorButtonClick

        ' Same BIC calculator flow as for the creditor BIC: the field is filled directly when
        ' empty and overwritten only after a Yes.
        Dim frmBICCalc As New frmBICCalc(blzDataInstalled)

        If frmBICCalc.CancelEingabe = False Then
            If txtPflichtigerBIC.Text.Length > 0 Then
                If MessageBox.Show("Soll der existierende BIC überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    txtPflichtigerBIC.Text = frmBICCalc.BIC
                End If
            Else
                txtPflichtigerBIC.Text = frmBICCalc.BIC
            End If

        End If

    End Sub

    ''' <summary>
    ''' Re-runs the debtor agent BIC check on every edit.
    ''' </summary>
    Private Sub txtPflichtigerBIC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPflichtigerBIC.ValueChanged
        Me._CheckFillTransactionInformationDebtorAgentBIC()
    End Sub

    ''' <summary>
    ''' Blank becomes Nothing before the SepaBIC is constructed. The value is stored on
    ''' CreditorAgentBIC of the transaction, and the editor is flagged only if construction throws.
    ''' </summary>
    Private Function u_CheckFillTransactionInformationDebtorAgentBIC() As Boolean
        If Not m_uTransactionInformation Is Nothing Then
            Try
                Dim aTmp As String = txtPflichtigerBICU.Text.Trim
                If (aTmp = String.Empty) Then
                    aTmp = Nothing
                End If
                m_uTransactionInformation.CreditorAgentBIC = New SepaBIC(aTmp)
                colorTextbox(False, txtPflichtigerBICU)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtPflichtigerBICU)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Applies the same blank-BIC rules as the creditor agent check. With mNoIBANCheck True, a
    ''' blank field is never flagged and is rewritten to "NOTPROVIDED" or "", depending on
    ''' mNotProvidedBIC. Otherwise IsValid decides the coloring, and False comes only from an
    ''' exception.
    ''' </summary>
    Private Function _CheckFillTransactionInformationDebtorAgentBIC() As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Dim _haveBIC As Boolean = False
            Try
                Dim aTmp As String = txtPflichtigerBIC.Text.Trim
                If (aTmp = String.Empty) Then
                    If (mNotProvidedBIC) Then
                        aTmp = "NOTPROVIDED"
                    Else
                        aTmp = Nothing
                    End If
                Else
                    _haveBIC = True
                End If
                m_aTransactionInformation.DebtorAgentBIC = New SepaBIC(aTmp)
                If (mNoIBANCheck = False) Then
                    colorTextbox(Not SepaBIC.IsValid(aTmp), txtPflichtigerBIC)
                Else
                    If _haveBIC Then
                        colorTextbox(Not SepaBIC.IsValid(aTmp), txtPflichtigerBIC)
                    Else

                        If (mNotProvidedBIC) Then
                            m_aTransactionInformation.DebtorAgentBIC = New SepaBIC("NOTPROVIDED")
                            txtPflichtigerBIC.Value = "NOTPROVIDED"
                        Else
                            txtPflichtigerBIC.Value = ""
                        End If

                        colorTextbox(False, txtPflichtigerBIC)
                    End If



                End If
                Return True
            Catch ex As Exception
                colorTextbox(True, txtPflichtigerBIC)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Re-validates the mandate ID on every edit.
    ''' </summary>
    Private Sub txtMandatID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMandatID.ValueChanged
        Me._CheckFillTransactionInformationMandateIdentification()
    End Sub

    ''' <summary>
    ''' The mandate ID is stored as raw text, so a blank field becomes an empty string rather than
    ''' Nothing.
    ''' </summary>
    Private Function _CheckFillTransactionInformationMandateIdentification() As Boolean
        If Not m_aTransactionInformation Is Nothing Then
            Try
                m_aTransactionInformation.MandateIdentification = txtMandatID.Text
                colorTextbox(False, txtMandatID)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtMandatID)
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub txtMandatDatum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMandatDatum.ValueChanged
        Me._CheckFillTransactionInformationMandateDateOfSignature()
    End Sub

    ''' <summary>
    ''' The picker's MinDate serves as the "no date" marker: when Value equals it, DateTime.MinValue
    ''' is stored. Any other value is converted with CType and stored as is, and a failed conversion
    ''' flags the editor.
    ''' </summary>
    Private Function _CheckFillTransactionInformationMandateDateOfSignature() As Boolean
        If Not (m_aTransactionInformation Is Nothing) Then
            Try
                Dim aTmp As DateTime
                If txtMandatDatum.Value = txtMandatDatum.MinDate Then
                    aTmp = DateTime.MinValue
                Else
                    aTmp = CType(txtMandatDatum.Value, DateTime)
                End If

                m_aTransactionInformation.MandateDateOfSignature = aTmp
                colorTextbox(False, txtMandatDatum)
                Return True
            Catch ex As Exception
                colorTextbox(True, txtMandatDatum)
                Return False
            End Try
        End If
        Return True
    End Function

End Class
End Namespace
