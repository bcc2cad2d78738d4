' Fills the SEPA form's credit-transfer controls (names ending in U) and direct-debit controls
' from a loaded SEPA document, one level at a time: the group header, the payment-information
' block, then a single transaction. Each Fill overload chooses between two branches on the field
' bReg. When bReg is set, values go into editable controls; otherwise makeInputDisabled writes
' them, makes the control read-only and colours it. CheckReg sets bReg during Load, before any
' other setup, so the Fill methods rely on it. The direct-debit payment-information fill decides
' whether the transaction-level creditor-id controls are visible, and the transaction fill reads
' that visibility, so payment information must be filled first.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinExplorerBar
Imports BraneTro.Routinen
Imports Subsembly.Sepa
Imports Infragistics.Win.UltraWinStatusBar

Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes group-header data from the payment initiation into the credit-transfer header
    ''' controls, then captions and shows the header group.
    ''' </summary>
    Private Sub FillUeberweisung(aPaymentInitiation As SepaPaymentInitiation)
        If (bReg) Then
            With aPaymentInitiation
                ' Re-enables the message-id box in case an earlier unregistered fill made it
                ' read-only.
                Me.txtMsgIDU.ReadOnly = False
                Me.txtMsgIDU.Text = .MessageIdentification
                Me.txtCreationDateU.Text = .CreationDateTime
                Me.txtControlSumU.Text = .ControlSum
                Me.txtNumberofTransaktionsU.Text = .NumberOfTransactions
                Me.txtInitGPtyNameU.Text = .InitiatingParty.Name
            End With
        Else
            ' Only the message id and the initiating party's name are locked here; creation date,
            ' control sum and transaction count are set as plain text in both branches.
            With aPaymentInitiation
                Me.txtMsgIDU.Text = makeInputDisabled(.MessageIdentification, Me.txtMsgIDU)
                Me.txtCreationDateU.Text = .CreationDateTime
                Me.txtControlSumU.Text = .ControlSum
                Me.txtNumberofTransaktionsU.Text = .NumberOfTransactions
                Me.txtInitGPtyNameU.Text = makeInputDisabled(.InitiatingParty.Name, Me.txtInitGPtyNameU)
            End With
        End If
        ' The caption adds the schema location taken from m_aSepaDoc, so that field must already
        ' hold the loaded document.
        Me.grpGroupHeaderU.Text = "Kenndaten - " & m_aSepaDoc.MessageInfo.XmlSchemaLocation
        Me.grpGroupHeaderU.Visible = True
    End Sub

    ''' <summary>
    ''' Fills the credit-transfer payment-information controls, casting to the credit-transfer
    ''' subtype to reach the debtor, account and execution-date data; any other subtype makes the
    ''' DirectCast throw.
    ''' </summary>
    Private Sub FillUeberweisung(aPaymentInformation As SepaPaymentInformation)
        Dim aCreditTransferInformation As SepaCreditTransferPaymentInformation = _
            DirectCast(aPaymentInformation, SepaCreditTransferPaymentInformation)

        If (bReg) Then
            With aPaymentInformation
                Me.txtPaymentIDU.Text = .PaymentInformationIdentification
                ' Maps the three-state batch-booking flag to text: Unset gives an empty box, False
                ' gives "NEIN" and True gives "JA".
                Select Case .BatchBooking
                    Case SepaTriState.Unset
                        Me.txtBatchbookingU.Text = ""
                    Case SepaTriState.[False]
                        Me.txtBatchbookingU.Text = "NEIN"
                    Case SepaTriState.[True]
                        Me.txtBatchbookingU.Text = "JA"
                End Select
            End With
            With aCreditTransferInformation
                ' The debtor's name, IBAN and BIC from this block go into the controls named
                ' txtCreditor...U.
                Me.txtCreditorNameU.Text = .Debtor.Name
                Me.txtCreditorIBANU.Text = .DebtorAccountIBAN.IBAN
                Me.txtCreditorBICU.Text = .DebtorAgentBIC.BIC
                Me.txtFaelligkeitsdatumU.Value = .RequestedExecutionDate
            End With

        Else
            With aPaymentInformation
                ' Only the payment id, the debtor name and the execution date are locked in this
                ' branch; IBAN and BIC stay editable.
                Me.txtPaymentIDU.Text = makeInputDisabled(.PaymentInformationIdentification, Me.txtPaymentIDU)
                Select Case .BatchBooking
                    Case SepaTriState.Unset
                        Me.txtBatchbookingU.Text = ""
                    Case SepaTriState.[False]
                        Me.txtBatchbookingU.Text = "NEIN"
                    Case SepaTriState.[True]
                        Me.txtBatchbookingU.Text = "JA"
                End Select
            End With
            With aCreditTransferInformation
                Me.txtCreditorNameU.Text = makeInputDisabled(.Debtor.Name, Me.txtCreditorNameU)
                Me.txtCreditorIBANU.Text = .DebtorAccountIBAN.IBAN
                Me.txtCreditorBICU.Text = .DebtorAgentBIC.BIC
                ' The date is turned into text with CStr, so the date editor gets its
                ' current-culture string, first as Text inside makeInputDisabled and then again as
                ' Value.
                Me.txtFaelligkeitsdatumU.Value = makeInputDisabled(CStr(.RequestedExecutionDate), Me.txtFaelligkeitsdatumU)
            End With
        End If
        Me.grpPaymentInformationU.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the creditor's postal address lines in the editor's Tag, each line followed by CRLF,
    ''' and shows the editor's first right-side button only if there is at least one line. For the
    ''' lines "A" and "B" the Tag becomes "A" CRLF "B" CRLF.
    ''' </summary>
    Private Sub SetzeAdressLine(SepaTX As SepaCreditTransferTransactionInformation, txEditor As UltraTextEditor)
        Try
            Dim zeilen As Integer = SepaTX.Creditor.PostalAddress.AddressLines.Count
            txEditor.ButtonsRight(0).Visible = zeilen > 0

            Dim t As String = ""
            For i As Integer = 0 To SepaTX.Creditor.PostalAddress.AddressLines.Count - 1
                t += (SepaTX.Creditor.PostalAddress.AddressLines(i) & vbCrLf)
            Next
            txEditor.Tag = t
        Catch ex As Exception
            txEditor.Tag = ""
            txEditor.ButtonsRight(0).Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Same as the credit-transfer overload, but it reads the debtor's address from a direct-debit
    ''' transaction.
    ''' </summary>
    Private Sub SetzeAdressLine(SepaTX As SepaDirectDebitTransactionInformation, txEditor As UltraTextEditor)
        Try
            Dim zeilen As Integer = SepaTX.Debtor.PostalAddress.AddressLines.Count
            txEditor.ButtonsRight(0).Visible = zeilen > 0

            Dim t As String = ""
            For i As Integer = 0 To SepaTX.Debtor.PostalAddress.AddressLines.Count - 1
                t += (SepaTX.Debtor.PostalAddress.AddressLines(i) & vbCrLf)
            Next
            txEditor.Tag = t
        Catch ex As Exception
            txEditor.Tag = ""
            txEditor.ButtonsRight(0).Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Fills the credit-transfer transaction controls with amount, end-to-end id, remittance text
    ''' and creditor data, then attaches the creditor address to the name editor.
    ''' </summary>
    Private Sub FillUeberweisung(aTransactionInformation As SepaTransactionInformation)
        If (bReg) Then
            With aTransactionInformation
                ' The "fixed" format gives at least one integer digit and two decimals, so 1234.5
                ' is shown as "1234.50" with the current culture's decimal separator.
                Me.txtZahlungsbetragU.Value = Format(.Amount, "fixed")
                Me.txtEndToEndU.Text = .EndToEndId
                Me.txtVerwendungU.Text = .RemittanceInformation
            End With

            ' The cast requires a credit-transfer transaction; a direct-debit transaction passed
            ' here throws InvalidCastException.
            Dim SepaTX As SepaCreditTransferTransactionInformation = DirectCast(aTransactionInformation, SepaCreditTransferTransactionInformation)
            With SepaTX
                Me.txtPflichtigerNameU.Text = .Creditor.Name
                Me.txtPflichtigerIbanU.Text = .CreditorAccountIBAN.IBAN
                Me.txtPflichtigerBICU.Text = .CreditorAgentBIC.BIC
            End With
            SetzeAdressLine(SepaTX, Me.txtPflichtigerNameU)
        Else
            With aTransactionInformation
                Me.txtZahlungsbetragU.Value = Format(.Amount, "fixed")
                Me.txtEndToEndU.Text = makeInputDisabled(.EndToEndId, Me.txtEndToEndU)
                Me.txtVerwendungU.Text = makeInputDisabled(.RemittanceInformation, Me.txtVerwendungU)
            End With

            Dim SepaTX As SepaCreditTransferTransactionInformation = DirectCast(aTransactionInformation, SepaCreditTransferTransactionInformation)
            With SepaTX
                Me.txtPflichtigerNameU.Text = makeInputDisabled(.Creditor.Name, Me.txtPflichtigerNameU)
                Me.txtPflichtigerIbanU.Text = makeInputDisabled(.CreditorAccountIBAN.IBAN, Me.txtPflichtigerIbanU)
                Me.txtPflichtigerBICU.Text = makeInputDisabled(.CreditorAgentBIC.BIC, Me.txtPflichtigerBICU)
            End With
            SetzeAdressLine(SepaTX, Me.txtPflichtigerNameU)
        End If
        Me.grpTransactionenU.Visible = True
    End Sub

    ''' <summary>
    ''' Fills the direct-debit transaction controls, including the mandate and, when visible, the
    ''' transaction-level creditor scheme id.
    ''' </summary>
    Private Sub FillLastschrift(aTransactionInformation As SepaTransactionInformation)
        Dim GLID As String = String.Empty

        If (bReg) Then
            With aTransactionInformation
                Me.txtZahlungsbetrag.Value = Format(.Amount, "fixed")
                Me.txtEndToEnd.Text = .EndToEndId
                Me.txtVerwendung.Text = .RemittanceInformation
                ' The If operator turns a Nothing creditor scheme id into an empty string, so the
                ' text box never gets Nothing.
                GLID = If(DirectCast(aTransactionInformation, SepaDirectDebitTransactionInformation).CreditorSchemeIdentification, "")
            End With

            Dim SepaTX As SepaDirectDebitTransactionInformation = DirectCast(aTransactionInformation, SepaDirectDebitTransactionInformation)
            With SepaTX
                Me.txtPflichtigerName.Text = .Debtor.Name
                Me.txtPflichtigerIban.Text = .DebtorAccountIBAN.IBAN
                Me.txtPflichtigerBIC.Text = .DebtorAgentBIC.BIC

                Me.txtMandatID.Text = .MandateIdentification
                ' The comparison value is parsed from a string by CDate under the current culture.
                ' A signature date before it is shown as yesterday (Now minus one day) instead of
                ' the stored value.
                If .MandateDateOfSignature < CDate("01.01.1900") Then
                    Me.txtMandatDatum.Value = Now.AddDays(-1)
                Else
                    Me.txtMandatDatum.Value = .MandateDateOfSignature
                End If

                ' txtGlaeubigerIDTX is visible only when FillLastschrift for the payment
                ' information found no creditor scheme id there, so that call has to come first.
                If Me.txtGlaeubigerIDTX.Visible Then
                    Me.lblGLinTX.Visible = True
                    Me.txtGlaeubigerIDTX.Text = GLID
                End If
            End With

            SetzeAdressLine(SepaTX, Me.txtPflichtigerName)


        Else
            ' The unregistered branch never touches the transaction-level creditor id controls;
            ' they keep whatever state earlier calls left them in.
            With aTransactionInformation
                Me.txtZahlungsbetrag.Value = Format(.Amount, "fixed")
                Me.txtEndToEnd.Text = makeInputDisabled(.EndToEndId, Me.txtEndToEnd)
                Me.txtVerwendung.Text = makeInputDisabled(.RemittanceInformation, Me.txtVerwendung)
            End With

            Dim SepaTX As SepaDirectDebitTransactionInformation = DirectCast(aTransactionInformation, SepaDirectDebitTransactionInformation)
            With SepaTX
                Me.txtPflichtigerName.Text = makeInputDisabled(.Debtor.Name, Me.txtPflichtigerName)
                Me.txtPflichtigerIban.Text = makeInputDisabled(.DebtorAccountIBAN.IBAN, Me.txtPflichtigerIban)
                Me.txtPflichtigerBIC.Text = makeInputDisabled(.DebtorAgentBIC.BIC, Me.txtPflichtigerBIC)

                Me.txtMandatID.Text = makeInputDisabled(.MandateIdentification, Me.txtMandatID)
                If .MandateDateOfSignature < CDate("01.01.1900") Then
                    Me.txtMandatDatum.Value = Now.AddDays(-1)
                Else
                    Me.txtMandatDatum.Value = .MandateDateOfSignature
                End If
            End With
            SetzeAdressLine(SepaTX, Me.txtPflichtigerName)
        End If
        Me.grpTransactionen.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the string into the date editor, makes it read-only with a BurlyWood background, and
    ''' returns the same string so the caller can also assign it to Text or Value.
    ''' </summary>
    Private Function makeInputDisabled(s As String, c As UltraDateTimeEditor) As Object
        c.Text = s
        c.ReadOnly = True
        c.Appearance.BackColor = Color.BurlyWood
        Return s
    End Function
    ''' <summary>
    ''' Text-editor overload with the same behaviour: set text, lock it, colour it, return the input
    ''' unchanged.
    ''' </summary>
    Private Function makeInputDisabled(s As String, c As UltraTextEditor) As Object
        c.Text = s
        c.ReadOnly = True
        c.Appearance.BackColor = Color.BurlyWood
        Return s
    End Function

    ''' <summary>
    ''' Fills the direct-debit payment-information controls through a cast to the direct-debit
    ''' subtype, covering creditor data, collection date, sequence type, creditor scheme id and
    ''' local instrument.
    ''' </summary>
    Private Sub FillLastschrift(aPaymentInformation As SepaPaymentInformation)
        Dim aDirectDebitInformation As SepaDirectDebitPaymentInformation = DirectCast(aPaymentInformation, SepaDirectDebitPaymentInformation)

        If (bReg) Then
            With aPaymentInformation
                Me.txtPaymentID.Text = .PaymentInformationIdentification
                Select Case .BatchBooking
                    Case SepaTriState.Unset
                        Me.txtBatchbooking.Text = ""
                    Case SepaTriState.[False]
                        Me.txtBatchbooking.Text = "NEIN"
                    Case SepaTriState.[True]
                        Me.txtBatchbooking.Text = "JA"
                End Select
            End With
            With aDirectDebitInformation
                Me.txtCreditorName.Text = .Creditor.Name
                Me.txtCreditorIBAN.Text = .CreditorAccountIBAN.IBAN
                Me.txtCreditorBIC.Text = .CreditorAgentBIC.BIC

                Me.txtFaelligkeitsdatum.Value = .RequestedCollectionDate
                Me.txtSequenz.Text = .SequenceType

                ' With no creditor scheme id at payment level, the payment-level box is hidden and
                ' the transaction-level label and box are shown, so each transaction can show its
                ' own id.
                If .CreditorSchemeIdentification Is Nothing Then
                    Me.txtGlaeubigerID.Text = ""
                    Me.lblGLinTX.Visible = True
                    Me.lblGlaeubigerIDTX.Visible = True
                    Me.txtGlaeubigerID.Visible = False
                    Me.txtGlaeubigerIDTX.Visible = True
                Else
                    Me.lblGLinTX.Visible = False
                    Me.lblGlaeubigerIDTX.Visible = False
                    Me.txtGlaeubigerID.Text = .CreditorSchemeIdentification
                    Me.txtGlaeubigerID.Visible = True
                    Me.txtGlaeubigerIDTX.Visible = False
                End If

                ' The instrument codes CORE, B2B and COR1 are mapped to the form's core, b2b and
                ' cor1 values; any other code leaves the box empty.
                Select Case aDirectDebitInformation.LocalInstrumentCode
                    Case "CORE"
                        Me.txtSepaArt.Text = core
                    Case "B2B"
                        Me.txtSepaArt.Text = b2b
                    Case "COR1"
                        Me.txtSepaArt.Text = cor1
                    Case Else
                        Me.txtSepaArt.Text = ""
                End Select
            End With

        Else
            With aPaymentInformation
                Me.txtPaymentID.Text = makeInputDisabled(.PaymentInformationIdentification, Me.txtPaymentID)
                Select Case .BatchBooking
                    Case SepaTriState.Unset
                        Me.txtBatchbooking.Text = ""
                    Case SepaTriState.[False]
                        Me.txtBatchbooking.Text = "NEIN"
                    Case SepaTriState.[True]
                        Me.txtBatchbooking.Text = "JA"
                End Select
            End With
            With aDirectDebitInformation
                Me.txtCreditorName.Text = makeInputDisabled(.Creditor.Name, Me.txtCreditorName)
                Me.txtCreditorIBAN.Text = .CreditorAccountIBAN.IBAN
                Me.txtCreditorBIC.Text = .CreditorAgentBIC.BIC

                Me.txtFaelligkeitsdatum.Value = makeInputDisabled(CStr(.RequestedCollectionDate), Me.txtFaelligkeitsdatum)
                Me.txtSequenz.Text = .SequenceType
                ' In this branch the visibility of the payment-level and transaction-level id
                ' controls is not changed.
                Me.txtGlaeubigerID.Text = makeInputDisabled(.CreditorSchemeIdentification, Me.txtGlaeubigerID)

                Select Case aDirectDebitInformation.LocalInstrumentCode
                    Case "CORE"
                        Me.txtSepaArt.Text = core
                    Case "B2B"
                        Me.txtSepaArt.Text = b2b
                    Case "COR1"
                        Me.txtSepaArt.Text = cor1
                    Case Else
                        Me.txtSepaArt.Text = ""
                End Select
            End With
        End If

        Me.grpPaymentInformation.Visible = True
    End Sub

    ''' <summary>
    ''' Direct-debit counterpart of the group-header fill, working on the controls without the U
    ''' suffix.
    ''' </summary>
    Private Sub FillLastschrift(aPaymentInitiation As SepaPaymentInitiation)
        If (bReg) Then
            With aPaymentInitiation
                Me.txtMsgID.ReadOnly = False
                Me.txtMsgID.Text = .MessageIdentification
                Me.txtCreationDate.Text = .CreationDateTime
                Me.txtControlSum.Text = .ControlSum
                Me.txtNumberofTransaktions.Text = .NumberOfTransactions
                Me.txtInitGPtyName.Text = .InitiatingParty.Name
            End With
        Else
            With aPaymentInitiation
                Me.txtMsgID.Text = makeInputDisabled(.MessageIdentification, Me.txtMsgID)
                Me.txtCreationDate.Text = .CreationDateTime
                Me.txtControlSum.Text = .ControlSum
                Me.txtNumberofTransaktions.Text = .NumberOfTransactions
                Me.txtInitGPtyName.Text = makeInputDisabled(.InitiatingParty.Name, Me.txtInitGPtyName)
            End With
        End If
        Me.grpGroupHeader.Text = "Kenndaten - " & m_aSepaDoc.MessageInfo.XmlSchemaLocation
        Me.grpGroupHeader.Visible = True
    End Sub

    ''' <summary>
    ''' Checks registration through mReg and sets bReg, which decides for the whole form whether the
    ''' Fill methods leave fields editable.
    ''' </summary>
    Private Sub CheckReg()
        If Not mReg.InitErfolg Then
            ' If initialisation failed, any critical info is shown and End then stops the whole
            ' application at once.
            If mReg.CriticalInfo.ToString.Length > 0 Then MessageBox.Show(mReg.CriticalInfo, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        Dim o As New Routinen.CheckEnviroment

        ' Outside the debug environment the registration data must be valid, or the app ends; bReg
        ' then follows AllowOnline.
        If Not o.isDBG Then
            If Not mReg.regDataOK Then
                If mReg.CriticalInfo.ToString.Length > 0 Then MessageBox.Show(mReg.CriticalInfo, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
            bReg = mReg.AllowOnline
        Else
            ' In the debug environment the status text is set and both bReg and AllowOnline are
            ' forced to True.
            modLock.statusText = "Entwicklerversion"
            bReg = True
            mReg.AllowOnline = True
        End If

        ' Unregistered users are told that some fields will be locked.
        If Not (bReg) Then
            MessageBox.Show("In der Demoversion werden einige Eingabefelder gesperrt." & vbCrLf & _
                            "Es sind somit keine Änderungen an den Daten möglich !", "Demoversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Creates the registration object, takes its lock data and runs CheckReg before filling
    ''' combos, loading the ini settings, adding handlers, filling the recent list and setting
    ''' buttons, so bReg is known before any data is shown.
    ''' </summary>
    Private Sub frmSepaForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.tvDummy.Visible = False

        mReg = New frmRegistrierung(True)
        oLock = mReg.LockData
        CheckReg()

        FillCombos()

        setIniKonfig()
        AddAllHandlers()
        FillRecent(True, "")
        setButtons()

    End Sub


End Class
End Namespace
