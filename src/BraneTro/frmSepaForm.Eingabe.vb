
' Binds the SEPA form's editors to payment objects held in form fields. Each ValueChanged handler
' calls a check function that writes the control's text into a property of a payment-initiation or
' payment-information object, and colors the control orange if that write throws. There are two
' parallel sets of objects: the m_a fields are filled from the plain-named controls and the m_u
' fields from the controls whose names end in U. A check returns True without touching anything
' while its target object is Nothing, so the checks have no effect until those objects exist. The
' Enter-to-next-field and select-on-focus behaviour only starts once AddAllHandlers has run, and
' running it twice would attach every handler twice.
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors

Imports Subsembly.Sepa

Imports Microsoft.Reporting.WinForms

Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

#Region " neue Form Version "

    ''' <summary>
    ''' Enter moves focus to the next control in tab order. It goes forward, only to tab-stop
    ''' controls, includes nested children and wraps from the last control to the first. Other keys
    ''' are left alone.
    ''' </summary>
    Private Sub SelectNext(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' txtVerwendung gets only the focus handler and not SelectNext, so Enter there is not used for
    ''' navigation; AcceptsReturn below lets that box take line breaks instead.
    ''' </summary>
    Private Sub AddAllHandlers()

        AddHandler txtMsgID.KeyDown, AddressOf SelectNext
        AddHandler txtCreationDate.KeyDown, AddressOf SelectNext
        AddHandler txtNumberofTransaktions.KeyDown, AddressOf SelectNext
        AddHandler txtControlSum.KeyDown, AddressOf SelectNext
        AddHandler txtInitGPtyName.KeyDown, AddressOf SelectNext
        AddHandler txtPaymentID.KeyDown, AddressOf SelectNext
        AddHandler txtBatchbooking.KeyDown, AddressOf SelectNext
        AddHandler txtCreditorName.KeyDown, AddressOf SelectNext
        AddHandler txtCreditorIBAN.KeyDown, AddressOf SelectNext
        AddHandler txtCreditorBIC.KeyDown, AddressOf SelectNext
        AddHandler txtSequenz.KeyDown, AddressOf SelectNext
        AddHandler txtFaelligkeitsdatum.KeyDown, AddressOf SelectNext
        AddHandler txtGlaeubigerID.KeyDown, AddressOf SelectNext
        AddHandler txtGlaeubigerIDTX.KeyDown, AddressOf SelectNext
        AddHandler txtZahlungsbetrag.KeyDown, AddressOf SelectNext
        AddHandler txtEndToEnd.KeyDown, AddressOf SelectNext
        AddHandler txtPflichtigerName.KeyDown, AddressOf SelectNext
        AddHandler txtPflichtigerIban.KeyDown, AddressOf SelectNext
        AddHandler txtPflichtigerBIC.KeyDown, AddressOf SelectNext
        AddHandler txtMandatID.KeyDown, AddressOf SelectNext
        AddHandler txtMandatDatum.KeyDown, AddressOf SelectNext


        AddHandler txtMsgID.GotFocus, AddressOf select_GotFocus
        AddHandler txtCreationDate.GotFocus, AddressOf select_GotFocus
        AddHandler txtNumberofTransaktions.GotFocus, AddressOf select_GotFocus
        AddHandler txtControlSum.GotFocus, AddressOf select_GotFocus
        AddHandler txtInitGPtyName.GotFocus, AddressOf select_GotFocus
        AddHandler txtPaymentID.GotFocus, AddressOf select_GotFocus
        AddHandler txtBatchbooking.GotFocus, AddressOf select_GotFocus
        AddHandler txtCreditorName.GotFocus, AddressOf select_GotFocus
        AddHandler txtCreditorIBAN.GotFocus, AddressOf select_GotFocus
        AddHandler txtCreditorBIC.GotFocus, AddressOf select_GotFocus
        AddHandler txtSequenz.GotFocus, AddressOf select_GotFocus
        AddHandler txtFaelligkeitsdatum.GotFocus, AddressOf select_GotFocus
        AddHandler txtGlaeubigerID.GotFocus, AddressOf select_GotFocus
        AddHandler txtGlaeubigerIDTX.GotFocus, AddressOf select_GotFocus
        AddHandler txtZahlungsbetrag.GotFocus, AddressOf select_GotFocus
        AddHandler txtEndToEnd.GotFocus, AddressOf select_GotFocus
        AddHandler txtVerwendung.GotFocus, AddressOf select_GotFocus
        AddHandler txtPflichtigerName.GotFocus, AddressOf select_GotFocus
        AddHandler txtPflichtigerIban.GotFocus, AddressOf select_GotFocus
        AddHandler txtPflichtigerBIC.GotFocus, AddressOf select_GotFocus
        AddHandler txtMandatID.GotFocus, AddressOf select_GotFocus
        AddHandler txtMandatDatum.GotFocus, AddressOf select_GotFocus

        txtVerwendung.AcceptsReturn = True

    End Sub

    Private Sub select_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is typed Object, so SelectAll is resolved late at run time. Any control wired
        ' here must expose a SelectAll method, or the call raises a run-time error.
        sender.selectall()
    End Sub

    ''' <summary>
    ''' txtZahlungsbetrag also receives select_GotFocus from AddAllHandlers, so once handlers are
    ''' wired, focusing it runs SelectAll twice with the same result.
    ''' </summary>
    Private Sub txtZahlungsbetrag_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtZahlungsbetrag.GotFocus
        txtZahlungsbetrag.SelectAll()
    End Sub
#End Region


    ''' <summary>
    ''' Orange marks a faulty value. Otherwise the background is copied from txtDummy, so the normal
    ''' color always follows whatever txtDummy currently shows. The overloads below repeat this for
    ''' other editor types and are chosen by the compile-time type of the control passed.
    ''' </summary>
    Private Sub colorTextbox(ByVal isError As Boolean, ByVal txName As UltraTextEditor)

        If isError = True Then
            txName.Appearance.BackColor = Color.Orange

        Else
            txName.Appearance.BackColor = txtDummy.Appearance.BackColor

        End If

    End Sub

    Private Sub colorTextbox(ByVal isError As Boolean, ByVal txName As UltraComboEditor)

        If isError = True Then
            txName.Appearance.BackColor = Color.Orange

        Else
            txName.Appearance.BackColor = txtDummy.Appearance.BackColor

        End If

    End Sub

    Private Sub colorTextbox(ByVal isError As Boolean, ByVal txName As UltraDateTimeEditor)

        If isError = True Then
            txName.Appearance.BackColor = Color.Orange

        Else
            txName.Appearance.BackColor = txtDummy.Appearance.BackColor

        End If

    End Sub

    Private Sub colorTextbox(ByVal isError As Boolean, ByVal txName As UltraCurrencyEditor)

        If isError = True Then
            txName.Appearance.BackColor = Color.Orange

        Else
            txName.Appearance.BackColor = txtDummy.Appearance.BackColor

        End If

    End Sub

#Region "Transactions"

    Private Sub txtInitGPtyNameU_ValueChanged(sender As Object, e As EventArgs) Handles txtInitGPtyNameU.ValueChanged
        u_checkFillPaymentInitiationInitiatingPartyName()

    End Sub

    ''' <summary>
    ''' Returns True when m_uPaymentInitiation is Nothing, and then nothing is written or colored.
    ''' It returns False only when the assignment throws, and in that case the box is also turned
    ''' orange.
    ''' </summary>
    Private Function u_checkFillPaymentInitiationInitiatingPartyName() As Boolean
        u_checkFillPaymentInitiationInitiatingPartyName = True
        If Not m_uPaymentInitiation Is Nothing Then
            Try
                m_uPaymentInitiation.InitiatingParty.Name = txtInitGPtyNameU.Text
                colorTextbox(False, txtInitGPtyNameU)

            Catch ex As Exception
                colorTextbox(True, txtInitGPtyNameU)
                u_checkFillPaymentInitiationInitiatingPartyName = False
            End Try

        End If

    End Function

    ''' <summary>
    ''' Same pattern for MessageIdentification on the m_u initiation object, and it runs on every
    ''' change of txtMsgIDU.
    ''' </summary>
    Private Function u_checkFillPaymentInitiationMsgID() As Boolean
        u_checkFillPaymentInitiationMsgID = True
        If Not m_uPaymentInitiation Is Nothing Then
            Try
                m_uPaymentInitiation.MessageIdentification = txtMsgIDU.Text
                colorTextbox(False, txtMsgIDU)

            Catch ex As Exception
                colorTextbox(True, txtMsgIDU)
                u_checkFillPaymentInitiationMsgID = False
            End Try

        End If

    End Function


    Private Sub txtMsgIDU_ValueChanged(sender As Object, e As EventArgs) Handles txtMsgIDU.ValueChanged
        u_checkFillPaymentInitiationMsgID()

    End Sub


#End Region

#Region "Aval Seite"

    Private Sub txtInitGPtyName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitGPtyName.ValueChanged
        _CheckPaymentInitiationGPtyName()
    End Sub

    ''' <summary>
    ''' Counterpart of u_checkFillPaymentInitiationMsgID for the m_a initiation object, fed from
    ''' txtMsgID.
    ''' </summary>
    Private Function _CheckPaymentInitiationMsgID() As Boolean
        _CheckPaymentInitiationMsgID = True
        If Not m_aPaymentInitiation Is Nothing Then
            Try
                m_aPaymentInitiation.MessageIdentification = txtMsgID.Text
                colorTextbox(False, txtMsgID)

            Catch ex As Exception
                colorTextbox(True, txtMsgID)
                _CheckPaymentInitiationMsgID = False
            End Try

        End If

    End Function

    ''' <summary>
    ''' If the calculator was not cancelled, its computed IBAN and BIC are copied in. When the box
    ''' already holds text, the user is asked first, and the method returns after either answer, so
    ''' the fill at the end only runs for an empty box. Setting Text raises ValueChanged, so a new
    ''' IBAN is checked at once by _CheckPaymentInformationCredIBAN.
    ''' </summary>
    Private Sub txtCreditorIBAN_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtCreditorIBAN.EditorButtonClick

        Dim t As New frmIbanCalc(blzDataInstalled)

        If t.CancelEingabe = False Then
            If txtCreditorIBAN.Text.Length > 0 Then

                If MessageBox.Show("Soll die existierende IBAN Nummer überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    txtCreditorIBAN.Text = t.berechneIBAN
                    txtCreditorBIC.Text = t.berechneBIC
                End If

                Exit Sub
            End If

            txtCreditorIBAN.Text = t.berechneIBAN
            txtCreditorBIC.Text = t.berechneBIC
        End If

    End Sub

    Private Sub txtCreditorIBAN_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCreditorIBAN.ValueChanged
        _CheckPaymentInformationCredIBAN()

    End Sub

    ''' <summary>
    ''' Counterpart of u_checkFillPaymentInitiationInitiatingPartyName for the m_a initiation
    ''' object, run on every change of txtInitGPtyName.
    ''' </summary>
    Private Function _CheckPaymentInitiationGPtyName() As Boolean
        _CheckPaymentInitiationGPtyName = True
        If Not m_aPaymentInitiation Is Nothing Then
            Try
                m_aPaymentInitiation.InitiatingParty.Name = txtInitGPtyName.Text
                colorTextbox(False, txtInitGPtyName)

            Catch ex As Exception
                colorTextbox(True, txtInitGPtyName)
                _CheckPaymentInitiationGPtyName = False
            End Try

        End If

    End Function

    ''' <summary>
    ''' Writes txtCreditorNameU into Debtor.Name of the m_u payment information. Unlike the other
    ''' checks, empty text also counts as a failure: the empty value is still assigned, but the box
    ''' turns orange and False is returned.
    ''' </summary>
    Private Function u_CheckPaymentInformationCreditorName() As Boolean
        u_CheckPaymentInformationCreditorName = True

        If Not m_uPaymentInformation Is Nothing Then

            Try
                m_uPaymentInformation.Debtor.Name = txtCreditorNameU.Text

                If txtCreditorNameU.Text.Length = 0 Then
                    colorTextbox(True, txtCreditorNameU)
                    u_CheckPaymentInformationCreditorName = False

                Else
                    colorTextbox(False, txtCreditorNameU)
                End If
            Catch ex As Exception
                colorTextbox(True, txtCreditorNameU)
                u_CheckPaymentInformationCreditorName = False
            End Try
        End If

    End Function

    Private Function _CheckPaymentInformationCreditorName() As Boolean
        _CheckPaymentInformationCreditorName = True

        If Not m_aPaymentInformation Is Nothing Then

            Try
                m_aPaymentInformation.Creditor.Name = txtCreditorName.Text

                colorTextbox(False, txtCreditorName)

            Catch ex As Exception
                colorTextbox(True, txtCreditorName)
                _CheckPaymentInformationCreditorName = False
            End Try
        End If

    End Function

    Private Function u_CheckPaymentInformationCredIBAN() As Boolean
        u_CheckPaymentInformationCredIBAN = True

        If Not m_uPaymentInformation Is Nothing Then

            Try
                Dim credIBAN As String = txtCreditorIBANU.Text
                ' Empty text is handed on as Nothing rather than an empty string. If Capture or
                ' the SepaIBAN constructor throws for it, the catch marks the box orange and
                ' returns False.
                If credIBAN = String.Empty Then credIBAN = Nothing

                ' On this side the value goes to DebtorAccountIBAN of the m_u payment information.
                m_uPaymentInformation.DebtorAccountIBAN = New SepaIBAN(SepaIBAN.Capture(credIBAN))
                colorTextbox(False, txtCreditorIBANU)

            Catch ex As Exception
                colorTextbox(True, txtCreditorIBANU)
                u_CheckPaymentInformationCredIBAN = False
            End Try

        End If

    End Function

    Private Function _CheckPaymentInformationCredIBAN() As Boolean
        _CheckPaymentInformationCredIBAN = True

        If Not m_aPaymentInformation Is Nothing Then
            Try
                Dim credIBAN As String = txtCreditorIBAN.Text
                If credIBAN = String.Empty Then credIBAN = Nothing

                ' The IBAN is stored first, and IsValid afterwards only decides the color. A value
                ' that is stored without an exception but fails IsValid turns the box orange, yet
                ' the function still returns True; only an exception makes it return False.
                m_aPaymentInformation.CreditorAccountIBAN = New SepaIBAN(SepaIBAN.Capture(credIBAN))

                If SepaIBAN.IsValid(credIBAN) = True Then
                    colorTextbox(False, txtCreditorIBAN)
                Else
                    colorTextbox(True, txtCreditorIBAN)
                End If

            Catch ex As Exception
                colorTextbox(True, txtCreditorIBAN)
                _CheckPaymentInformationCredIBAN = False
            End Try

        End If


    End Function

    Private Sub txtCreditorName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCreditorName.ValueChanged
        ' The check runs before the tree is touched, so the box is colored even if the label
        ' update that follows fails.
        _CheckPaymentInformationCreditorName()
        ' With a level-1 node selected (a child of a root), that node is renamed. Otherwise the
        ' child at index aktNode under the first root is renamed. Reading Level needs a selected
        ' node; if there is none, this line throws.
        If Me.m_aTreeView.SelectedNode.Level = 1 Then
            ' The label is the fixed prefix followed by the current name, so clearing the box
            ' leaves only the prefix.
            Me.m_aTreeView.SelectedNode.Text = "Zahlungsempfänger :" & Me.txtCreditorName.Text
        Else
            Me.m_aTreeView.Nodes(0).Nodes(aktNode).Text = "Zahlungsempfänger :" & Me.txtCreditorName.Text
        End If

    End Sub

    ''' <summary>
    ''' Fills PaymentInformationIdentification of the m_u payment information from txtPaymentIDU,
    ''' using the same Nothing-target and exception rules as the other checks.
    ''' </summary>
    Private Function u_CheckPaymentInformationIdentification() As Boolean
        u_CheckPaymentInformationIdentification = True
        If Not m_uPaymentInformation Is Nothing Then
            Try
                Dim pmtInfID As String = txtPaymentIDU.Text
                ' An empty box stores Nothing instead of an empty string. Any rejection of that
                ' value by the setter is caught below and shown in orange.
                If pmtInfID = String.Empty Then pmtInfID = Nothing
                m_uPaymentInformation.PaymentInformationIdentification = pmtInfID
                colorTextbox(False, txtPaymentIDU)

            Catch ex As Exception
                colorTextbox(True, txtPaymentIDU)
                u_CheckPaymentInformationIdentification = False
            End Try
        End If

    End Function

#End Region

End Class
End Namespace
