' Holds the state of a Windows Forms window for editing SEPA payment data: one SepaDocument, the
' direct debit and credit transfer object chains from the Subsembly.Sepa library, and the
' Infragistics controls that show them. Each chain has three levels: initiation, payment
' information and transaction information. The m_a prefix marks the direct debit chain and m_u the
' credit transfer chain, so code working on one kind must use the matching set of three. A
' TreeView with its context menu, a search state made of counters and an index array, and several
' option flags are fields, so any member of the class can read them. Every field starts at its
' type default: references are Nothing, numbers zero and flags False until code assigns them.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Infragistics
Imports System.Xml
Imports Subsembly.Sepa
Imports sevSoft
Imports Microsoft.Reporting.WinForms
Imports BraneTro.BraneTro

Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

#Region "Lizens-Prüfung und Test-Version"

#End Region

#Region "Form - Members"

    ''' <summary>
    ''' The one SEPA document the form works on. It is Nothing until assigned, so any member that
    ''' reads it needs a document created or loaded first.
    ''' </summary>
    Private m_aSepaDoc As SepaDocument

    ''' <summary>
    ''' Holds a node reference, not an index, so it still points at the same node if other nodes are
    ''' added or removed. It is Nothing until set.
    ''' </summary>
    Private m_aContextNode As TreeNode

    ''' <summary>
    ''' The menu and its two items are plain fields, not WithEvents. A Click handler for them
    ''' therefore has to be attached with AddHandler, because a Handles clause cannot name them.
    ''' </summary>
    Private m_aContextMenu As ContextMenuStrip
    Private m_aNewContextMenuItem As ToolStripMenuItem
    Private m_aDeleteContextMenuItem As ToolStripMenuItem

#End Region

#Region "SEPA - Members"

    ''' <summary>
    ''' Message-level information, kept apart from both payment chains below.
    ''' </summary>
    Private m_aMessageInfo As SepaMessageInfo

    ' Payment Initiation
    Private m_aPaymentInitiation As SepaDirectDebitPaymentInitiation

    ' Payment Information
    Private m_aPaymentInformation As SepaDirectDebitPaymentInformation

    ' Transaction Information
    Private m_aTransactionInformation As SepaDirectDebitTransactionInformation

    ' Credit Transfer - SEPA Überweisung
    Private m_uPaymentInitiation As SepaCreditTransferPaymentInitiation

    ' Payment Information
    Private m_uPaymentInformation As SepaCreditTransferPaymentInformation

    ' Transaction Information
    Private m_uTransactionInformation As SepaCreditTransferTransactionInformation


    ''' <summary>
    ''' A file name and a flag. The name is Nothing, not an empty string, until set, and the flag
    ''' starts False.
    ''' </summary>
    Private blzFilename As String
    Private blzDataInstalled As Boolean


    ''' <summary>
    ''' As Const values these texts are fixed at compile time. Any code that compares a selection
    ''' with them matches only this exact German wording, umlaut included.
    ''' </summary>
    Const core As String = "CORE (SEPA Basislastschrift)"
    Const b2b As String = "B2B (SEPA Firmenlastschrift)"
    Const cor1 As String = "COR1 (SEPA Basislastschrift mit verkürzter Vorlauffrist)"

    ' Index der angewählten Zeile im Grid
    Dim aktNode As Integer
    ''' <summary>
    ''' Dim at class level declares a private field, the same as Private. This field keeps the node
    ''' object, while aktNode above keeps a number.
    ''' </summary>
    Dim aktSelNode As TreeNode

    ''' <summary>
    ''' Nothing until created. An ErrorProvider shows a marker next to a control while an error
    ''' string is set for that control, and hides it when the string is empty.
    ''' </summary>
    Private m_aErrorProvider As ErrorProvider
    ''' <summary>
    ''' A scratch XmlDocument, paired with the dummyIsFilled flag further down, which starts False.
    ''' </summary>
    Dim dummyXML As XmlDocument
    ''' <summary>
    ''' A node reference that stays Nothing until assigned, so it must be checked before use.
    ''' </summary>
    Private treeSuccess As TreeNode
    ''' <summary>
    ''' Search state. The flag starts False and the row number starts at 0 until a search assigns
    ''' them.
    ''' </summary>
    Dim isSucheErfolgreich As Boolean
    Dim suchZeile As Integer
    ''' <summary>
    ''' Starts False, so any code guarded by it assumes the list is closed until it is set.
    ''' </summary>
    Dim isXMLListeIsOpen As Boolean
    ''' <summary>
    ''' The hit count and current position both start at 0. They have to stay consistent with the
    ''' index array below when stepping from one hit to the next.
    ''' </summary>
    Dim anzahlSuchTreffer As Integer
    Dim aktuelleSuchPosition As Integer
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until a ReDim or an assignment gives it a
    ''' size. Reading an element or its Length before then throws.
    ''' </summary>
    Dim aktSuchDatensatz() As Integer
    ''' <summary>
    ''' The report name is Nothing until assigned.
    ''' </summary>
    Dim reportName As String
    ' Dummy ist noch nicht gefüllt
    Dim dummyIsFilled As Boolean
    ''' <summary>
    ''' Two counters, both starting at 0. Each is a 32-bit Integer, so VB's checked arithmetic
    ''' throws an OverflowException past 2,147,483,647.
    ''' </summary>
    Dim anzahlTX As Integer
    Dim anzCounter As Integer
    ''' <summary>
    ''' The file name is Nothing until a file has been opened or saved under a name.
    ''' </summary>
    Dim openFileName As String
    ''' <summary>
    ''' Keeps an earlier value so it can be compared with a new one. It is Nothing until the first
    ''' value is stored.
    ''' </summary>
    Dim oldGlaubID As String
    ''' <summary>
    ''' Two flags, both starting False, so code guarded by them behaves as if no delete is running
    ''' and no earlier status was set.
    ''' </summary>
    Dim isOnDelete As Boolean
    Dim oldStatus As Boolean

#End Region

#Region "Schreibe den Pfad in den Error Handler - Kreditor"
    ''' <summary>
    ''' A Public field rather than a property, so callers set it directly and no code runs on
    ''' assignment.
    ''' </summary>
    Public PFAD As String
#End Region

    ''' <summary>
    ''' A window reference and a separate open flag. Because nothing ties the two together, code
    ''' that opens or closes the window has to update both, or they disagree.
    ''' </summary>
    Dim fehlerWindow As Form
    Dim mFehlerIsOpen As Boolean

    ''' <summary>
    ''' Option flags, all False by default. Each related behaviour stays in its default state until
    ''' code sets the flag True.
    ''' </summary>
    Private mNoErrorDatei As Boolean
    Private mNoIBANCheck As Boolean
    Private mNoProxy As Boolean
    Private mNotProvidedBIC As Boolean
    ''' <summary>
    ''' Declared with Dim, so it is private. It is Nothing until assigned.
    ''' </summary>
    Dim oLock As sevLock

    ''' <summary>
    ''' WithEvents lets members handle this control's events through Handles clauses. Assigning a
    ''' new instance moves those handlers to it automatically.
    ''' </summary>
    Friend WithEvents statusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Group boxes for the direct debit side. The credit transfer side further down uses groupUb
    ''' and repeats many of these control names with a U suffix.
    ''' </summary>
    Friend WithEvents groupLS As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpTransactionen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpPaymentInformation As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' A combo editor, so its value comes from a list entry rather than free text.
    ''' </summary>
    Friend WithEvents txtBatchbooking As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtCreditorBIC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCreditorIBAN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblIban As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCreditorName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPaymentID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents grpGroupHeader As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtInitGPtyName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtControlSum As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNumberofTransaktions As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblKontrol As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' A plain text editor, so its value is a string and must be parsed before it can be used as a
    ''' date. The date controls below are date-time editors instead.
    ''' </summary>
    Friend WithEvents txtCreationDate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMsgID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents groupTree As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents m_aTreeView As System.Windows.Forms.TreeView
    Friend WithEvents txtVerwendung As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEndToEnd As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' A date-time editor, so it returns a date value rather than text.
    ''' </summary>
    Friend WithEvents txtMandatDatum As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents txtMandatID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPflichtigerBIC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPflichtigerIban As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPflichtigerName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel25 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel31 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel32 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel26 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel27 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel28 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel29 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel40 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel38 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel39 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel33 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel34 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel35 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel36 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel37 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZahlungsbetrag As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' A text editor of the same kind as the real input fields.
    ''' </summary>
    Friend WithEvents txtDummy As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Buttons for removing and adding a transaction entry.
    ''' </summary>
    Friend WithEvents btnDelTX As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNeuTX As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel41 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel42 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel43 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The due date uses a date-time editor, as the mandate date above does.
    ''' </summary>
    Friend WithEvents txtFaelligkeitsdatum As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    ''' <summary>
    ''' Combo editors whose values come from their lists.
    ''' </summary>
    Friend WithEvents txtSequenz As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtGlaeubigerID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel55 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSepaArt As Infragistics.Win.UltraWinEditors.UltraComboEditor
    ''' <summary>
    ''' A button and the image list available to image-capable controls on the form.
    ''' </summary>
    Friend WithEvents btnExpand As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The credit transfer group box. Its controls end in U and match the direct debit controls by
    ''' name.
    ''' </summary>
    Friend WithEvents groupUb As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpTransactionenU As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtZahlungsbetragU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel69 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel72 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel73 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel74 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel75 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel76 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPflichtigerBICU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel79 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPflichtigerIbanU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel80 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPflichtigerNameU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel81 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtVerwendungU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel82 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEndToEndU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel83 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel84 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Payment information for credit transfers, with the same field set as grpPaymentInformation
    ''' except for the direct debit creditor ID.
    ''' </summary>
    Friend WithEvents grpPaymentInformationU As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel54 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' A date-time editor, matching txtFaelligkeitsdatum on the direct debit side.
    ''' </summary>
    Friend WithEvents txtFaelligkeitsdatumU As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel57 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel59 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel60 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel61 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel62 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel63 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBatchbookingU As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtCreditorBICU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel64 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCreditorIBANU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel65 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCreditorNameU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel66 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel67 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel68 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPaymentIDU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' The group header for credit transfers, mirroring grpGroupHeader.
    ''' </summary>
    Friend WithEvents grpGroupHeaderU As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel44 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel45 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtInitGPtyNameU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel46 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtControlSumU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel47 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNumberofTransaktionsU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel48 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCreationDateU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel49 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel50 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMsgIDU As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' A second TreeView, separate from m_aTreeView, so nodes added to it do not show in the main
    ''' tree.
    ''' </summary>
    Friend WithEvents tvDummy As System.Windows.Forms.TreeView
    Friend WithEvents btnXML As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The search input, a button to move to the next hit, and a label for the hit count.
    ''' </summary>
    Friend WithEvents txtSuchen As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnSucheNaechstes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTreffer As System.Windows.Forms.Label
    Friend WithEvents groupSuche As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' A container control that places ordinary controls inside a group of the explorer bar.
    ''' </summary>
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents btnDelRecent As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' A check editor whose Checked state is False until set.
    ''' </summary>
    Friend WithEvents chkXMLTag As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents exBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    ''' <summary>
    ''' A group box holding a progress bar and a status text box.
    ''' </summary>
    Friend WithEvents groupWait As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents bar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents txtStatus As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' A text editor with its two labels for a creditor ID at transaction level.
    ''' </summary>
    Friend WithEvents txtGlaeubigerIDTX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblGLinTX As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblGlaeubigerIDTX As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Option check editors. Each one's Checked state starts False unless the designer or other
    ''' code sets it.
    ''' </summary>
    Friend WithEvents chkMultiDelete As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkNoError As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkNoProxy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIBANOnly As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkErsetzeBIC As Infragistics.Win.UltraWinEditors.UltraCheckEditor

End Class
End Namespace
