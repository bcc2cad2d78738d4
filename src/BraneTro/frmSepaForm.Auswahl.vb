' Handles selection changes in the form's SEPA tree and checks the form for marked input errors.
' The selection handler climbs from a transaction node through its payment information node to its
' payment initiation node. It then stores the found objects in either the direct-debit or the
' credit-transfer fields, chosen by the root node's text, and fills the matching group box. The
' error check scans a container's editors and treats an orange background as an error.
Imports Subsembly.Sepa
Imports Subsembly
Imports Infragistics.Win.UltraWinEditors

Imports Infragistics.Win.Misc


Namespace BraneTro
Partial Public Class frmSepaForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns True at the first text, combo or date editor with an orange appearance background,
	''' searching nested UltraGroupBoxes recursively; a null container returns False.
	''' </summary>
	Private Function eingabeFehler(ByVal oContainer As Object, Optional ByVal bSubContainerAlso As Boolean = True) As Boolean
		Dim bRetVal As Boolean = False
		If Not IsNothing(oContainer) Then
			For Each ocontrol As Control In oContainer.Controls
				If TypeOf (ocontrol) Is Infragistics.Win.Misc.UltraGroupBox Then
					' A hit inside a nested group box also ends this outer scan, and Continue For
					' skips the editor checks for the group box itself.
					If eingabeFehler(ocontrol) Then
						bRetVal = True
						Exit For
					End If
					Continue For
				End If
				' An exception while reading one control is caught, and the scan moves on to the
				' next control.
				Try
					If TypeOf (ocontrol) Is UltraTextEditor Then
						Dim x As UltraTextEditor = ocontrol
						Debug.Print(x.Name)
						Debug.Print(x.Appearance.BackColor.Name)
						Debug.Print(x.BackColor.Name)
						Debug.Print("Tag :" & x.Tag)
						' Text editors are compared by color name rather than by color value,
						' unlike the combo and date editors below.
						If x.Appearance.BackColor.Name = Color.Orange.Name Then
							bRetVal = True
							Exit For
						End If
					End If
					If TypeOf (ocontrol) Is UltraComboEditor Then
						Dim x As UltraComboEditor = ocontrol
						Debug.Print(x.Name)
						If x.Appearance.BackColor = Color.Orange Then
							bRetVal = True
							Exit For
						End If
					End If
					If TypeOf (ocontrol) Is UltraDateTimeEditor Then
						Dim x As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor = ocontrol
						Debug.Print(x.Name)
						If x.Appearance.BackColor = Color.Orange Then
							bRetVal = True
							Exit For
						End If
					End If
				Catch ex As Exception
					Debug.Print("jj")
				End Try
			Next
		End If
		Return bRetVal
	End Function
	Private Sub m_aTreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles m_aTreeView.AfterSelect
		' While isOnDelete is set, the handler returns at once and leaves all stored fields
		' unchanged.
		If isOnDelete Then Exit Sub
		Dim m_tPaymentInit As SepaPaymentInitiation = Nothing
		Dim m_tPaymentInfo As SepaPaymentInformation = Nothing
		Dim m_tTransactionInfo As SepaTransactionInformation = Nothing

		Dim oNode As TreeNode = m_aTreeView.SelectedNode
		errorCounter = 0

		' Transaktion selektiert?
		If oNode IsNot Nothing AndAlso TypeOf (oNode.Tag) Is SepaTransactionInformation Then
			m_tTransactionInfo = oNode.Tag
			' baum eine ebene anheben.
			oNode = oNode.Parent
			aktNode = oNode.Index

			aktSelNode = Nothing
		End If


		' PaymentInformation selektiert?
		If oNode IsNot Nothing AndAlso TypeOf (oNode.Tag) Is SepaPaymentInformation Then
			m_tPaymentInfo = oNode.Tag
			' baum eine ebene anheben.
			oNode = oNode.Parent
		End If


		' PaymentInit selektiert?
		If oNode IsNot Nothing AndAlso TypeOf (oNode.Tag) Is SepaPaymentInitiation Then
			m_tPaymentInit = oNode.Tag
		End If
		' Nothing is stored unless an initiation node was reached; selecting the root leaves the
		' information and transaction fields Nothing.
		If m_tPaymentInit IsNot Nothing Then
			If oNode.Text = "SEPA Lastschrift" Then
				isLastschrift = True
				m_aPaymentInitiation = m_tPaymentInit
				m_aPaymentInformation = m_tPaymentInfo
				m_aTransactionInformation = m_tTransactionInfo
				m_aMessageInfo = m_aSepaDoc.MessageInfo

				suchTag = "<DrctDbtTx>"
				groupLS.Visible = True
				groupUb.Visible = False
				If m_tTransactionInfo IsNot Nothing Then
					FillLastschrift(m_tTransactionInfo)
				End If
				If m_tPaymentInfo IsNot Nothing Then FillLastschrift(m_tPaymentInfo)
				If m_tPaymentInit IsNot Nothing Then FillLastschrift(m_tPaymentInit)
			Else

				isLastschrift = False
				m_uPaymentInitiation = m_tPaymentInit
				m_uPaymentInformation = m_tPaymentInfo
				m_uTransactionInformation = m_tTransactionInfo

				m_aMessageInfo = m_aSepaDoc.MessageInfo

				groupLS.Visible = False
				groupUb.Visible = True
				' Moves the credit-transfer group onto the direct-debit group's position, so
				' either one appears in the same place.
				groupUb.Left = groupLS.Left
				groupUb.Top = groupLS.Top

				suchTag = "<CdtTrfTxInf>"

				If m_tTransactionInfo IsNot Nothing Then FillUeberweisung(m_tTransactionInfo)

				If m_tPaymentInfo IsNot Nothing Then FillUeberweisung(m_tPaymentInfo)
				If m_tPaymentInit IsNot Nothing Then FillUeberweisung(m_tPaymentInit)

			End If
		End If
		' errorCounter was reset at the start, so this prints only the count from this selection.
		Debug.Print(errorCounter)
	End Sub

End Class

End Namespace
