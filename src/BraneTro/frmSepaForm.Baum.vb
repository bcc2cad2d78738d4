' Shows a Subsembly.Sepa payment document as a three-level tree and lets the user add or remove
' its parts. The payment initiation is the root, each payment information (batch) sits beneath it,
' and each transaction sits under its batch; every node's Tag holds the very SEPA object it shows.
' Assigning the Document property rebuilds the tree through RefreshTreeView, which also totals the
' transactions into anzahlTX. A right-click stores the clicked node in m_aContextNode, and the
' mouse-up handler enables New and Delete for that node's type before showing the menu. The menu
' handlers change the SEPA object model and the tree nodes together, so the two stay in step
' without a full rebuild.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinEditors
Imports System.Xml
Imports Subsembly.Sepa
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinExplorerBar


Namespace BraneTro
	Partial Public Class frmSepaForm
		Inherits System.Windows.Forms.Form

#Region "member vars and ctor, et al"

		Dim showXmlTags As Boolean = False
		Dim exStatus As Boolean = False
		Dim bReg As Boolean = False
		Dim isLastschrift As Boolean = False

		Private errorCounter As Integer = 0

		Private mReg As New frmRegistrierung(False)
		Private suchTag As String = String.Empty
		Public repDS As New DataSet

		Dim isMultiDelete As Boolean = False 'Zum mehrfachen Löschen der Transaktionen
		''' <summary>
		''' Plain wrapper around the mFehlerIsOpen field; reading or setting it has no other effect.
		''' </summary>
		Public Property fehlerIsOpen() As Boolean
			Get
				Return mFehlerIsOpen
			End Get
			Set(ByVal Value As Boolean)
				mFehlerIsOpen = Value
			End Set
		End Property

		Dim isOpenDatei As Boolean = False 'Zum Erkennen, ob in openDatei

		''' <summary>
		''' Builds the tree's New/Delete context menu in code after the designer controls exist. The
		''' Enabled state of both items is decided per node in treeView_MouseUp.
		''' </summary>
		Public Sub New()
			MyBase.New()

			'
			' Required for Windows Form Designer support
			'
			Me.InitializeComponent()

			' This menu is shown only from treeView_MouseUp, after both items have been enabled or
			' disabled for the clicked node.
			m_aContextMenu = New ContextMenuStrip
			m_aNewContextMenuItem = New ToolStripMenuItem("New")
			m_aDeleteContextMenuItem = New ToolStripMenuItem("Delete")
			m_aContextMenu.Items.Add(m_aNewContextMenuItem)
			m_aContextMenu.Items.Add(m_aDeleteContextMenuItem)
			AddHandler m_aNewContextMenuItem.Click, AddressOf NewContextMenuItem_Click
			AddHandler m_aDeleteContextMenuItem.Click, AddressOf DeleteContextMenuItem_Click

		End Sub
#End Region

#Region "Document property / RefreshTreeView"

		''' <summary>
		''' The setter rebuilds the whole tree on every assignment, even when the same document is
		''' assigned again. Assigning Nothing leaves the tree empty.
		''' </summary>
		Private Property Document() As SepaDocument
			Get
				Return m_aSepaDoc
			End Get
			Set(ByVal Value As SepaDocument)
				m_aSepaDoc = Value
				RefreshTreeView()
			End Set
		End Property


		''' <summary>
		''' Passing Nothing makes _FindNode search for a node whose Tag Is Nothing. Every node built
		''' by RefreshTreeView has a Tag, so nothing matches and the root node ends up selected.
		''' </summary>
		Friend Sub RefreshTreeView()
			RefreshTreeView(Nothing)
		End Sub


#End Region

		''' <summary>
		''' Shows the exception's full ToString text (type, message and stack trace) next to the
		''' control. The assert matters because an empty text would clear the error mark instead of
		''' showing one.
		''' </summary>
		Protected Sub SetError(ByVal control As Control, ByVal x As Exception)
			Dim sText As String = GetErrorText(x)
			Debug.Assert(Not String.IsNullOrEmpty(sText))
			SetError(control, sText)
		End Sub


		Protected Function GetErrorText(ByVal x As Exception) As String
			Return x.ToString()
		End Function


		''' <summary>
		''' The ErrorProvider treats an empty string as removing the error mark from the control.
		''' </summary>
		Protected Sub RemoveError(ByVal control As Control)
			SetError(control, String.Empty)
		End Sub

		Protected Sub SetError(ByVal control As Control, ByVal text As String)
			m_aErrorProvider.SetError(control, text)
		End Sub

		''' <summary>
		''' Throws the old nodes away and rebuilds the tree from m_aSepaDoc. It then selects the
		''' node whose Tag is tagOfNodeToSelect, or the root if no node matches.
		''' </summary>
		Friend Sub RefreshTreeView(ByVal tagOfNodeToSelect As Object)
			Debug.Assert(Not (Me.m_aTreeView Is Nothing))

			' Nodes are cleared before the message type is checked, so a CAMT message or an
			' unknown message type leaves the tree empty.
			Me.m_aTreeView.Nodes.Clear()
			If (Not (Me.m_aSepaDoc Is Nothing)) Then
				Dim aPaymentInitiation As SepaPaymentInitiation = Nothing
				Dim aPaymentInitiationNode As TreeNode = Nothing
				' Only message types 1 and 8 are drawn, and these are the only two that the
				' initiation overload of MakeNodeName can label. Keep both lists the same, or
				' MakeNodeName will throw NotImplementedException.
				Select Case CInt(m_aSepaDoc.MessageType)
					Case 1, 8
						aPaymentInitiation = CType(m_aSepaDoc.Message, Subsembly.Sepa.SepaPaymentInitiation)
						aPaymentInitiationNode = New TreeNode(Me.MakeNodeName(aPaymentInitiation))

					Case 52 To 54
'*** Kein Anzeigen
						MsgBox("CAMT Formate werden nicht unterstützt !", MsgBoxStyle.Information, "SEPA Format")
						dummyXML = Nothing
						Return

					Case Else
						Return
				End Select

				aPaymentInitiationNode.Tag = aPaymentInitiation
				Dim anInformations As SepaPaymentInformations = aPaymentInitiation.PaymentInformations
				' anzahlTX is reset here so the per-batch additions start from zero on each
				' rebuild. The early returns above skip this line and leave the previous total in
				' place.
				anzahlTX = 0
				If (Not (anInformations Is Nothing)) Then
					Dim i As Integer, c As Integer = anInformations.Count
					For i = 0 To c - 1
						Dim aPaymentInformation As SepaPaymentInformation = anInformations(i)
						Debug.Assert(Not (aPaymentInformation Is Nothing))
						Me._AddPaymentInformation(aPaymentInitiationNode, aPaymentInformation)
					Next i
				End If
				Me.m_aTreeView.Nodes.Add(aPaymentInitiationNode)
				' Matching uses reference identity (Is), so the caller must pass the same object
				' instance that the document holds, not an equal copy.
				Dim selectedNode As TreeNode = Me._FindNode(tagOfNodeToSelect)
				If (selectedNode Is Nothing) Then
					selectedNode = Me.m_aTreeView.Nodes(0)
				End If
				' EnsureVisible expands every ancestor of the node, so a transaction deep in the
				' tree can be selected and seen.
				selectedNode.EnsureVisible()
				Me.m_aTreeView.SelectedNode = selectedNode
			End If
		End Sub


		''' <summary>
		''' Searches from Nodes(0), the single root, so it needs at least one node in the tree.
		''' Callers use it only after RefreshTreeView has added the root.
		''' </summary>
		Private Function _FindNode(ByVal tagOfNode As Object) As TreeNode
			Return Me._FindNode(Me.m_aTreeView.Nodes(0), tagOfNode)
		End Function

		''' <summary>
		''' Depth-first pre-order search: the node is checked before its children, and the first
		''' match is returned.
		''' </summary>
		Private Function _FindNode(ByVal node As TreeNode, ByVal tagOfNode As Object) As TreeNode
			If (node.Tag Is tagOfNode) Then
				Return node
			End If
			For Each n As TreeNode In node.Nodes
				Dim aNode As TreeNode = Me._FindNode(n, tagOfNode)
				If (Not (aNode Is Nothing)) Then
					Return aNode
				End If
			Next n
			Return Nothing
		End Function '_FindNode


		''' <summary>
		''' Builds the batch node with all its transaction children before attaching it to the
		''' parent. The node is returned so NewContextMenuItem_Click can hang a new transaction
		''' under it.
		''' </summary>
		Private Function _AddPaymentInformation(ByVal aParentNode As TreeNode, ByVal aSepaPaymentInformation As SepaPaymentInformation) As TreeNode
			Debug.Assert(Not (aParentNode Is Nothing))
			Debug.Assert(Not (aSepaPaymentInformation Is Nothing))
			Dim aPaymentInformationNode As New TreeNode(Me.MakeNodeName(aSepaPaymentInformation))
			aPaymentInformationNode.Tag = aSepaPaymentInformation

			Dim anInformations As SepaTransactionInformations = aSepaPaymentInformation.TransactionInformations
			If (Not (anInformations Is Nothing)) Then
				Dim iCount As Integer = anInformations.Count
				Dim i As Integer = 0
				' Summed over the batches, so after a refresh it holds the payment count of the
				' whole file, which the XML view's progress bar counts up to.
				anzahlTX += iCount
				' Walks indexes 0 to iCount-1; a batch with no transactions produces a node with
				' no children.
				While (Not (i = iCount))
					Dim aTransactionInformation As SepaTransactionInformation = anInformations(i)
					Debug.Assert(Not (aTransactionInformation Is Nothing))
					Me._AddTransactionInformation(aPaymentInformationNode, aTransactionInformation)
					i = (i + 1)
				End While
			End If
			aParentNode.Nodes.Add(aPaymentInformationNode)
			Return aPaymentInformationNode
		End Function


		Private Function _AddTransactionInformation(ByVal aParentNode As TreeNode, ByVal aSepaTransactionInformation As SepaTransactionInformation) As TreeNode
			Debug.Assert(Not (aParentNode Is Nothing))
			Debug.Assert(Not (aSepaTransactionInformation Is Nothing))
			Dim aTransactionInformationNode As New TreeNode(Me.MakeNodeName(aSepaTransactionInformation))
			aTransactionInformationNode.Tag = aSepaTransactionInformation
			aParentNode.Nodes.Add(aTransactionInformationNode)
			Return aTransactionInformationNode
		End Function


		''' <summary>
		''' The label follows the message type: 1 gives "SEPA Überweisung" and 8 gives "SEPA
		''' Lastschrift". Any other type throws NotImplementedException.
		''' </summary>
		Private Function MakeNodeName(ByVal aSepaPaymentInitiation As SepaPaymentInitiation) As String
			Debug.Assert(Not (aSepaPaymentInitiation Is Nothing))
			Select Case CInt(aSepaPaymentInitiation.MessageType)
				Case 1
					Return "SEPA Überweisung"
				Case 8
					Return "SEPA Lastschrift"
				Case Else
					Debug.Fail("not implemented")
					Throw New NotImplementedException()

			End Select
		End Function

		''' <summary>
		''' Same mapping as the initiation overload, with type 54 also labelled "SEPA Lastschrift".
		''' </summary>
		Private Function MakeNodeName54(ByVal aNotification As SepaBankToCustomerDebitCreditNotification) As String
			Debug.Assert(Not (aNotification Is Nothing))
			Select Case CInt(aNotification.MessageType)
				Case 1
					Return "SEPA Überweisung"
				Case 8
					Return "SEPA Lastschrift"
				Case 54
					Return "SEPA Lastschrift"
				Case Else
					Debug.Fail("not implemented")
					Throw New NotImplementedException()

			End Select
		End Function

		''' <summary>
		''' Chooses by runtime type. A credit transfer batch is named after its debtor and a direct
		''' debit batch after its creditor, which in both cases is the party that submits the batch.
		''' Any other type reaches the direct-debit cast, and that cast throws InvalidCastException.
		''' </summary>
		Private Function MakeNodeName(ByVal aSepaPaymentInformation As SepaPaymentInformation) As String
			Debug.Assert(Not (aSepaPaymentInformation Is Nothing))
			If (TypeOf aSepaPaymentInformation Is SepaCreditTransferPaymentInformation) Then
				Return Me.MakeNodeName(CType(aSepaPaymentInformation, SepaCreditTransferPaymentInformation))
			End If
			Debug.Assert(TypeOf aSepaPaymentInformation Is SepaDirectDebitPaymentInformation)
			Return Me.MakeNodeName(CType(aSepaPaymentInformation, SepaDirectDebitPaymentInformation))
		End Function

		Private Function MakeNodeName(ByVal aSepaCreditTransferPaymentInformation As SepaCreditTransferPaymentInformation) As String
			Debug.Assert(Not (aSepaCreditTransferPaymentInformation Is Nothing))
			' There is no space after the colon, so a debtor named "ABC" gives "Auftraggeber
			' :ABC". A Name of Nothing concatenates as an empty string, while a Debtor of Nothing
			' throws.
			Return "Auftraggeber :" & aSepaCreditTransferPaymentInformation.Debtor.Name
		End Function

		Private Function MakeNodeName(ByVal aSepaDirectDebitPaymentInformation As SepaDirectDebitPaymentInformation) As String
			Debug.Assert(Not (aSepaDirectDebitPaymentInformation Is Nothing))
			Return "Zahlungsempfänger :" & aSepaDirectDebitPaymentInformation.Creditor.Name
		End Function

		''' <summary>
		''' Transactions are labelled with the opposite party from their batch: the creditor (payee)
		''' for a transfer and the debtor (payer) for a direct debit.
		''' </summary>
		Private Function MakeNodeName(ByVal aSepaTransactionInformation As SepaTransactionInformation) As String
			Debug.Assert(Not (aSepaTransactionInformation Is Nothing))
			If (TypeOf aSepaTransactionInformation Is SepaCreditTransferTransactionInformation) Then
				Return Me.MakeNodeName(CType(aSepaTransactionInformation, SepaCreditTransferTransactionInformation))
			End If
			Debug.Assert(TypeOf aSepaTransactionInformation Is SepaDirectDebitTransactionInformation)
			Return Me.MakeNodeName(CType(aSepaTransactionInformation, SepaDirectDebitTransactionInformation))
		End Function

		Private Function MakeNodeName(ByVal aSepaCreditTransferTransactionInformation As SepaCreditTransferTransactionInformation) As String
			Return "Zahlungsempfänger :" & aSepaCreditTransferTransactionInformation.Creditor.Name
		End Function

		Private Function MakeNodeName(ByVal aSepaDirectDebitTransactionInformation As SepaDirectDebitTransactionInformation) As String
			Return "Zahlungspflichtiger :" & aSepaDirectDebitTransactionInformation.Debtor.Name
		End Function


		''' <summary>
		''' The node under the pointer is stored for any mouse button, so clicking empty space sets
		''' m_aContextNode to Nothing and the mouse-up handler then shows no menu. On a right-click
		''' the node is also selected, so the menu acts on the highlighted entry.
		''' </summary>
		Private Sub treeView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
			Me.m_aContextNode = Me.m_aTreeView.GetNodeAt(e.Location)
			If (e.Button = MouseButtons.Right) Then
				If (Not (Me.m_aContextNode Is Nothing)) Then
					Me.m_aTreeView.SelectedNode = Me.m_aContextNode
				End If
			End If
		End Sub

		Private Sub treeView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_aTreeView.MouseUp
			If (e.Button = MouseButtons.Right) Then
				If (Not (Me.m_aContextNode Is Nothing)) Then
					' New is offered on the root and on batches, but not on transactions, because
					' transactions have no children.
					Me.m_aNewContextMenuItem.Enabled = (Not (TypeOf Me.m_aContextNode.Tag Is SepaTransactionInformation))
					If (TypeOf Me.m_aContextNode.Tag Is SepaPaymentInitiation) Then
						' The root payment initiation can never be deleted.
						Me.m_aDeleteContextMenuItem.Enabled = False
					ElseIf (TypeOf Me.m_aContextNode.Tag Is SepaPaymentInformation) Then
						Dim aPaymentInitiation As SepaPaymentInitiation = CType(Me.m_aContextNode.Parent.Tag, SepaPaymentInitiation)
						' A batch can be deleted only while another batch remains, so the
						' initiation always keeps at least one. With two batches Delete is
						' enabled; with one it is disabled.
						Me.m_aDeleteContextMenuItem.Enabled = (aPaymentInitiation.PaymentInformations.Count > 1)
					Else
						Debug.Assert(TypeOf Me.m_aContextNode.Tag Is SepaTransactionInformation)
						Dim aParentNode As TreeNode = Me.m_aContextNode.Parent
						Debug.Assert(Not (aParentNode Is Nothing))
						Debug.Assert(TypeOf aParentNode.Tag Is SepaPaymentInformation)
						Dim aParentInformation As SepaPaymentInformation = CType(aParentNode.Tag, SepaPaymentInformation)
						' The same rule applies one level down: a transaction can be deleted only
						' while its batch holds two or more.
						Me.m_aDeleteContextMenuItem.Enabled = (aParentInformation.TransactionInformations.Count > 1)
					End If
					' e.Location is in tree coordinates, so the menu opens exactly at the click
					' point.
					Me.m_aContextMenu.Show(Me.m_aTreeView, e.Location)
				End If
			End If
		End Sub

		Private Sub newCreditTransferPaymentInitiationV2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		End Sub

		Private Sub newCreditTransferPaymentInitiationV3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
		End Sub

		Private Sub newDirectDebitPaymentInitiationV1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		End Sub

		Private Sub newDirectDebitPaymentInitiationV2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		End Sub


		''' <summary>
		''' Serializes the current Document to the stream. Document must already be set, or the call
		''' fails on Nothing.
		''' </summary>
		Private Sub _WriteDocument(ByVal aStream As System.IO.Stream)
			Debug.Assert(Not (aStream Is Nothing))
			Me.Document.WriteDocument(aStream)
		End Sub	'_WriteDocument

		Private Sub exitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
			Me.Close()
		End Sub


		''' <summary>
		''' Turns a well-known message kind into a SepaMessageInfo and delegates to the overload
		''' below.
		''' </summary>
		Private Sub NewPaymentInitiation(ByVal nWellKnownMessageInfo As SepaWellKnownMessageInfos)
			Me.NewPaymentInitiation(SepaMessageInfo.Create(nWellKnownMessageInfo))
		End Sub

		''' <summary>
		''' Creates a new initiation holding one batch with one transaction, which meets the
		''' at-least-one rule that Delete enforces. The whole model is built before Document is
		''' assigned, because the assignment rebuilds the tree from it.
		''' </summary>
		Private Sub NewPaymentInitiation(ByVal aMessageInfo As SepaMessageInfo)
			Debug.Assert(Not (aMessageInfo Is Nothing))

			Dim aPaymentInitiation As SepaPaymentInitiation = CType(aMessageInfo.NewMessage(), SepaPaymentInitiation)
			Debug.Assert(Not (aPaymentInitiation Is Nothing))
			Dim aTransactionInformation As SepaTransactionInformation = Me._AddNewTransactionInformation(Me._AddNewPaymentInformation(aPaymentInitiation))
			Dim aDocument As New SepaDocument(aMessageInfo, aPaymentInitiation)
			Me.Document = aDocument

			' Finds the node by the same transaction instance that was just added, so the new
			' entry is selected and ready to edit.
			Dim aNewTransactionInformationNode As TreeNode = _FindNode(aTransactionInformation)
			Debug.Assert(Not (aNewTransactionInformationNode Is Nothing))
			aNewTransactionInformationNode.EnsureVisible()
			Me.m_aTreeView.SelectedNode = aNewTransactionInformationNode
		End Sub	'NewPaymentInitiation


		''' <summary>
		''' On the root this adds a new batch and immediately one transaction inside it, so a new
		''' batch is never empty; on a batch it adds one transaction. Only the affected nodes are
		''' added, and anzahlTX is recomputed only by RefreshTreeView.
		''' </summary>
		Private Sub NewContextMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
			Debug.Assert(Not (Me.m_aContextNode Is Nothing))
			Debug.Assert(Not (Me.m_aSepaDoc Is Nothing))
			Debug.Assert(TypeOf Me.m_aContextNode.Tag Is SepaPaymentInitiation OrElse TypeOf Me.m_aContextNode.Tag Is SepaPaymentInformation)
			Dim aParentNode As TreeNode
			If (TypeOf Me.m_aContextNode.Tag Is SepaPaymentInitiation) Then
				Dim aPaymentInitiation As SepaPaymentInitiation = CType(Me.m_aContextNode.Tag, SepaPaymentInitiation)
				aParentNode = _AddPaymentInformation(Me.m_aContextNode, _AddNewPaymentInformation(aPaymentInitiation))
			Else
				aParentNode = Me.m_aContextNode
			End If
			Debug.Assert(TypeOf aParentNode.Tag Is SepaPaymentInformation)
			Dim aNewNode As TreeNode = _AddTransactionInformation(aParentNode, _AddNewTransactionInformation(CType(aParentNode.Tag, SepaPaymentInformation)))
			aNewNode.EnsureVisible()
			Me.m_aTreeView.SelectedNode = aNewNode
		End Sub

		''' <summary>
		''' Removes the object from the collection that owns it, found through the parent node's
		''' Tag, and then removes the tree node. Menu enabling has already made sure at least one
		''' sibling stays.
		''' </summary>
		Private Sub DeleteContextMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
			Debug.Assert(Not (Me.m_aContextNode Is Nothing))
			Debug.Assert(Not (Me.m_aSepaDoc Is Nothing))
			Debug.Assert(TypeOf Me.m_aContextNode.Tag Is SepaPaymentInformation OrElse TypeOf Me.m_aContextNode.Tag Is SepaTransactionInformation)

			If (TypeOf Me.m_aContextNode.Tag Is SepaPaymentInformation) Then
				Dim aPaymentInitiation As SepaPaymentInitiation = CType(Me.m_aContextNode.Parent.Tag, SepaPaymentInitiation)
				aPaymentInitiation.PaymentInformations.Remove(CType(Me.m_aContextNode.Tag, SepaPaymentInformation))
			Else
				Dim aParentNode As TreeNode = Me.m_aContextNode.Parent
				Dim aParentInformation As SepaPaymentInformation = CType(aParentNode.Tag, SepaPaymentInformation)
				aParentInformation.TransactionInformations.Remove(CType(Me.m_aContextNode.Tag, SepaTransactionInformation))
			End If
			Me.m_aContextNode.Remove()
			' Clears the reference to the node just removed, so no stale node is left in
			' m_aContextNode.
			Me.m_aContextNode = Nothing
		End Sub

		''' <summary>
		''' Creates the batch through the initiation's NewPaymentInformation, adds it to
		''' PaymentInformations, and returns it so the caller can build a node whose Tag is this
		''' same instance.
		''' </summary>
		Private Function _AddNewPaymentInformation(ByVal aPaymentInitiation As SepaPaymentInitiation) As SepaPaymentInformation
			Debug.Assert(Not (aPaymentInitiation Is Nothing))
			Dim aPaymentInformation As SepaPaymentInformation = aPaymentInitiation.NewPaymentInformation()
			aPaymentInitiation.PaymentInformations.Add(aPaymentInformation)
			Return aPaymentInformation
		End Function	'_AddNewPaymentInformation

		''' <summary>
		''' Creates the transaction through the batch's NewTransactionInformation, adds it to
		''' TransactionInformations, and returns it so the caller can build a node for this same
		''' instance.
		''' </summary>
		Private Function _AddNewTransactionInformation(ByVal aPaymentInformation As SepaPaymentInformation) As SepaTransactionInformation
			Debug.Assert(Not (aPaymentInformation Is Nothing))
			Dim aTransactionInformation As SepaTransactionInformation = aPaymentInformation.NewTransactionInformation()
			aPaymentInformation.TransactionInformations.Add(aTransactionInformation)
			Return aTransactionInformation
		End Function

		''' <summary>
		''' Changes the given transaction in place, setting Amount to 0 and EndToEndId to "NO", and
		''' returns that same instance.
		''' </summary>
		Private Function FillDemoZahlung(ByVal tmp As SepaTransactionInformation) As SepaTransactionInformation
			With tmp
				.Amount = 0

				.EndToEndId = "NO"
			End With

			Return tmp
		End Function

	End Class
End Namespace
