' Event handlers for a SEPA transfer form, feeding each edited field into the payment data and
' keeping a tree view of payments in step. Editor buttons on the IBAN and BIC fields open
' calculator forms and copy their results into the text boxes, asking first when a value is
' already there. Each ValueChanged handler forwards its field to a matching u_Check… method, and
' some also relabel tree nodes. The search button steps through stored hit indexes and selects the
' matching transaction node. The handlers share m_aTreeView, m_uPaymentInitiation, aktNode and the
' search fields, where the root's child nodes are payment groups holding transaction nodes.
Imports Subsembly.Sepa
Imports Infragistics.Win.Misc

Imports Microsoft.Reporting.WinForms


Imports Infragistics.Win

Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form


#Region "Control Events "




#Region "  Button IBAN Berechung Creditor"

    ''' <summary>
    ''' Fills the creditor IBAN and BIC from an IBAN calculator form built with blzDataInstalled.
    ''' </summary>
    Private Sub txtCreditorIBANU_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtCreditorIBANU.EditorButtonClick

        Dim frm As New frmIbanCalc(blzDataInstalled)

        ' CancelEingabe is read straight after construction, and nothing is written when it is
        ' True.
        If Not frm.CancelEingabe Then


            ' A non-empty IBAN triggers a Yes/No prompt. Yes replaces both the IBAN and the BIC
            ' together, and No leaves both fields unchanged.
            If txtCreditorIBANU.Text.Length > 0 Then

                'denn wird abgefragt 

                If MessageBox.Show("Soll die existierende IBAN Nummer überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'ja - > soll überschrieben werden 

                    txtCreditorIBANU.Text = frm.berechneIBAN
                    txtCreditorBICU.Text = frm.berechneBIC

                End If


            Else

                'keine IBAN Nummer vorhanden - > dann eben einsetzen 
                txtCreditorIBANU.Text = frm.berechneIBAN
                txtCreditorBICU.Text = frm.berechneBIC


            End If


        End If

    End Sub

#End Region


#Region " Button BIC For Creditor "

    ''' <summary>
    ''' Works like the IBAN button but uses the BIC calculator form and writes only the BIC field,
    ''' from frm.BIC rather than berechneBIC.
    ''' </summary>
    Private Sub txtCreditorBICU_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtCreditorBICU.EditorButtonClick

        Dim frm As New frmBICCalc(blzDataInstalled)

        If Not frm.CancelEingabe Then


            If txtCreditorBICU.Text.Length > 0 Then

                'denn wird abgefragt 

                If MessageBox.Show("Soll der existierende BIC überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then txtCreditorBICU.Text = frm.BIC

            Else

                'kein BIC vorhanden - > dann eben einsetzen 
                txtCreditorBICU.Text = frm.BIC

            End If


        End If


    End Sub

#End Region


#Region "IBAN for pflichtigen "

    ''' <summary>
    ''' Same flow as the creditor IBAN button, targeting the debtor IBAN and BIC fields instead.
    ''' </summary>
    Private Sub txtPflichtigerIbanU_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtPflichtigerIbanU.EditorButtonClick


        Dim frm As New frmIbanCalc(blzDataInstalled)


        If Not frm.CancelEingabe Then


            If txtPflichtigerIbanU.Text.Length > 0 Then

                'denn wird abgefragt 

                If MessageBox.Show("Soll die existierende IBAN Nummer überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'ja - > soll überschrieben werden 

                    txtPflichtigerIbanU.Text = frm.berechneIBAN
                    txtPflichtigerBICU.Text = frm.berechneBIC

                End If


            Else

                'keine IBAN Nummer vorhanden - > dann eben einsetzen 
                txtPflichtigerIbanU.Text = frm.berechneIBAN
                txtPflichtigerBICU.Text = frm.berechneBIC

            End If


        End If


    End Sub

#End Region

#Region "BIC for pflichtigen "


    ''' <summary>
    ''' Same flow as the creditor BIC button, targeting the debtor BIC field.
    ''' </summary>
    Private Sub txtPflichtigerBICU_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtPflichtigerBICU.EditorButtonClick

        Dim frm As New frmBICCalc(blzDataInstalled)

        If Not frm.CancelEingabe Then


            If txtPflichtigerBICU.Text.Length > 0 Then

                'denn wird abgefragt 

                If MessageBox.Show("Soll der existierende BIC überschrieben werden ?", "IBAN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then txtPflichtigerBICU.Text = frm.BIC

            Else

                'kein BIC vorhanden - > dann eben einsetzen 
                txtPflichtigerBICU.Text = frm.BIC

            End If



        End If
    End Sub

#End Region

#Region " Event KeyPress and ValueChanged "


    Private Sub txtZahlungsbetragU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZahlungsbetragU.KeyPress
        ' Asc gives the character code, so the test below compares ASCII values: 48–57 are the
        ' digits, 8 is backspace and 44 is the comma used as a decimal separator.
        Dim key As Integer = Asc(e.KeyChar)


        ' Any other key is swallowed, so letters, minus signs and points never reach the amount
        ' field. Text that is pasted in does not pass through this filter.
        If (key < 48 OrElse key > 57) AndAlso key <> 8 AndAlso key <> 44 Then
            'nur ziffern, Backspace und Komma 
            'Cancel the keystroke.
            e.Handled = True
        Else


            'is okay 
        End If
    End Sub


    Private Sub txtZahlungsbetragU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZahlungsbetragU.ValueChanged


        ' The totals below are read after this call, so the displayed control sum and transaction
        ' count come from m_uPaymentInitiation once the new amount has been handled.
        u_CheckFillTransactionInformationInstructedAmount()


        With m_uPaymentInitiation

            txtControlSumU.Text = CStr(.ControlSum)
            txtNumberofTransaktionsU.Text = CStr(.NumberOfTransactions)

        End With


    End Sub

    Private Sub txtPaymentIDU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaymentIDU.ValueChanged
        Me.u_CheckPaymentInformationIdentification()

    End Sub

    Private Sub txtBatchbookingU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBatchbookingU.ValueChanged

        Me.u_CheckpaymentInformationBatchbooking()

    End Sub

    Private Sub txtCreditorNameU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditorNameU.ValueChanged

        Me.u_CheckPaymentInformationCreditorName()
        ' A level-1 node is a payment group, a direct child of the root, and it is renamed in
        ' place. When a deeper node such as a transaction is selected, the group at index aktNode
        ' under the root is relabelled instead.
        If m_aTreeView.SelectedNode.Level = 1 Then

            'einer Ebene höher kommend 
            m_aTreeView.SelectedNode.Text = "Auftraggeber :" & txtCreditorNameU.Text
        Else

            m_aTreeView.Nodes.Item(0).Nodes.Item(aktNode).Text = "Auftraggeber :" & txtCreditorNameU.Text

        End If


    End Sub


    Private Sub txtCreditorIBANU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditorIBANU.ValueChanged

        u_CheckPaymentInformationCredIBAN()
    End Sub

    Private Sub txtCreditorBICU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditorBICU.ValueChanged


        u_CheckFillPaymentInformationCreditorAgentBIC()

    End Sub


    Private Sub txtFaelligkeitsdatumU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFaelligkeitsdatumU.ValueChanged
        u_CheckFillPaymentInformationRequestedExecutionDate()

    End Sub


    Private Sub txtEndToEndU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndToEndU.ValueChanged

        u_CheckFillTransactionInformationEndToEndReference()

    End Sub

    Private Sub txtVerwendungU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVerwendungU.ValueChanged
        u_CheckFillTransactionInformationRemittanceInfo()

    End Sub

    Private Sub txtPflichtigerNameU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPflichtigerNameU.ValueChanged

        Me.u_CheckFillTransactionInformationDebtorName()
        ' Unlike the creditor name, this relabels whatever node is currently selected, with no
        ' check on its level.
        m_aTreeView.SelectedNode.Text = "Zahlungsempfänger :" & txtPflichtigerNameU.Text

    End Sub

    Private Sub txtPflichtigerIbanU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPflichtigerIbanU.ValueChanged
        u_CheckFillTransactionInformationDebtorAccountIBAN()

    End Sub

    Private Sub txtPflichtigerBICU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPflichtigerBICU.ValueChanged


        u_CheckFillTransactionInformationDebtorAgentBIC()

    End Sub


    ''' <summary>
    ''' Selects the next search hit in the tree, wrapping around to the first hit after the last
    ''' one.
    ''' </summary>
    Private Sub btnSucheNaechstes_Click(sender As Object, e As EventArgs) Handles btnSucheNaechstes.Click


        Dim aktTrVNode As TreeNode = Nothing

        Dim anzGroupnNodes As Integer = 0
        Dim anzTransactionNodes As Integer = 0
        Dim akttransactioncount As Integer = 0
        ' anzSubTreffer holds the transaction count of the group being examined, while
        ' anzTransactionNodes is the running total over the groups checked so far.
        Dim anzSubTreffer As Integer = 0

        Try


            'nächsten Suchtreffer ausgeben 

            aktuelleSuchPosition = aktuelleSuchPosition + 1

            ' Wraps the position. For example, with 3 hits, a position of 2 becomes 3 and then
            ' resets to 0.
            If aktuelleSuchPosition >= anzahlSuchTreffer Then

                'wird über die Anzahl erhöht - > auf Anfang 
                aktuelleSuchPosition = 0

            End If

            ' aktSuchDatensatz maps the hit position to a flat transaction index counted across
            ' all payment groups in tree order.
            Dim aktSuchIndex As Integer = aktSuchDatensatz(aktuelleSuchPosition)

            anzGroupnNodes = m_aTreeView.Nodes.Item(0).Nodes.Count
            'die Anzahl der Nodes der GroupINfo - > anzahl der Payments 

            m_aTreeView.ExpandAll()


            ' With a single group, the flat index is also the child index inside that group.
            If anzGroupnNodes = 1 Then
                'nur ein Payment vorhanden 

                aktTrVNode = m_aTreeView.Nodes.Item(0).Nodes.Item(0).Nodes.Item(aktSuchIndex)

                m_aTreeView.SelectedNode = aktTrVNode
                m_aTreeView.Focus()

            Else 'sind mehrere Payments vorhanden 


                ' The loop finds the group whose cumulative transaction count first exceeds the
                ' flat index, then converts it to a local index. For example, with groups of 4 and
                ' 3 transactions and index 5, i=0 gives a total of 4, which is not above 5. Then
                ' i=1 gives a total of 7, and the offset 7−3=4 yields local index 1.
                For i As Integer = 0 To (anzGroupnNodes - 1)

                    'diese beinhaltet die ANzahl an Transaktionen

                    anzSubTreffer = m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes.Count

                    anzTransactionNodes = anzTransactionNodes + m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes.Count
                    ' die Summe der Knoten 

                    If anzTransactionNodes > aktSuchIndex Then

                        ' Subtracting the transactions of the earlier groups turns the flat index
                        ' into a position within group i.
                        If i > 0 Then

                            akttransactioncount = anzTransactionNodes - anzSubTreffer
                            'wenn unter Node, dann ist der Index geringer 
                            aktTrVNode = m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes.Item(aktSuchIndex - akttransactioncount)

                        Else

                            ' The first group has no earlier transactions, so the flat index is
                            ' used unchanged.
                            aktTrVNode = m_aTreeView.Nodes.Item(0).Nodes.Item(i).Nodes.Item(aktSuchIndex)

                        End If


                        m_aTreeView.SelectedNode = aktTrVNode
                        m_aTreeView.Focus()
                        Exit For

                    End If

                Next


            End If

            aktTrVNode = m_aTreeView.Nodes.Item(0).Nodes.Item(0).Nodes.Item(aktSuchIndex)

            m_aTreeView.SelectedNode = aktTrVNode
            m_aTreeView.Focus()


        Catch exc As Exception


        End Try


    End Sub

#End Region


#End Region


End Class
End Namespace
