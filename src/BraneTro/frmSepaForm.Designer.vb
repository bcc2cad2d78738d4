Namespace BraneTro
Partial Class frmSepaForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton7 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton8 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton9 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton10 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton11 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton12 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton13 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSepaForm))
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarGroup6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.chkErsetzeBIC = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkIBANOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkNoError = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkNoProxy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkMultiDelete = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.btnDelRecent = New Infragistics.Win.Misc.UltraButton
        Me.chkXMLTag = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.statusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.grpGroupHeader = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.txtInitGPtyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtControlSum = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNumberofTransaktions = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblKontrol = New Infragistics.Win.Misc.UltraLabel
        Me.txtCreationDate = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtMsgID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.groupUb = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpTransactionenU = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtZahlungsbetragU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel69 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel72 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel73 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel74 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel75 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel76 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPflichtigerBICU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel79 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPflichtigerIbanU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel80 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPflichtigerNameU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel81 = New Infragistics.Win.Misc.UltraLabel
        Me.txtVerwendungU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel82 = New Infragistics.Win.Misc.UltraLabel
        Me.txtEndToEndU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel83 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel84 = New Infragistics.Win.Misc.UltraLabel
        Me.grpPaymentInformationU = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel54 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFaelligkeitsdatumU = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.UltraLabel57 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel59 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel60 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel61 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel62 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel63 = New Infragistics.Win.Misc.UltraLabel
        Me.txtBatchbookingU = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.txtCreditorBICU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel64 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCreditorIBANU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel65 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCreditorNameU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel66 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel67 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel68 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPaymentIDU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.grpGroupHeaderU = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel44 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel45 = New Infragistics.Win.Misc.UltraLabel
        Me.txtInitGPtyNameU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel46 = New Infragistics.Win.Misc.UltraLabel
        Me.txtControlSumU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel47 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNumberofTransaktionsU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel48 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCreationDateU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel49 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel50 = New Infragistics.Win.Misc.UltraLabel
        Me.txtMsgIDU = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.grpPaymentInformation = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblGLinTX = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel55 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSepaArt = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel41 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel42 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel43 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFaelligkeitsdatum = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.txtSequenz = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.txtGlaeubigerID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel30 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel31 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel32 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel27 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel
        Me.txtBatchbooking = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.txtCreditorBIC = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCreditorIBAN = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblIban = New Infragistics.Win.Misc.UltraLabel
        Me.txtCreditorName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPaymentID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.grpTransactionen = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblGlaeubigerIDTX = New Infragistics.Win.Misc.UltraLabel
        Me.txtGlaeubigerIDTX = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtZahlungsbetrag = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel40 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel38 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel39 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel33 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel34 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel35 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel36 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel37 = New Infragistics.Win.Misc.UltraLabel
        Me.txtMandatDatum = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.txtMandatID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPflichtigerBIC = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPflichtigerIban = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPflichtigerName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.txtVerwendung = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtEndToEnd = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.groupLS = New Infragistics.Win.Misc.UltraGroupBox
        Me.m_aTreeView = New System.Windows.Forms.TreeView
        Me.groupTree = New Infragistics.Win.Misc.UltraGroupBox
        Me.groupWait = New Infragistics.Win.Misc.UltraGroupBox
        Me.bar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.txtStatus = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.tvDummy = New System.Windows.Forms.TreeView
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.groupSuche = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSucheNaechstes = New Infragistics.Win.Misc.UltraButton
        Me.lblTreffer = New System.Windows.Forms.Label
        Me.txtSuchen = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnXML = New Infragistics.Win.Misc.UltraButton
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton
        Me.btnDelTX = New Infragistics.Win.Misc.UltraButton
        Me.btnNeuTX = New Infragistics.Win.Misc.UltraButton
        Me.txtDummy = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.exBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        CType(Me.chkErsetzeBIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIBANOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoProxy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMultiDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkXMLTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpGroupHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGroupHeader.SuspendLayout()
        CType(Me.txtInitGPtyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtControlSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumberofTransaktions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMsgID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupUb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupUb.SuspendLayout()
        CType(Me.grpTransactionenU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTransactionenU.SuspendLayout()
        CType(Me.txtZahlungsbetragU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPflichtigerBICU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPflichtigerIbanU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPflichtigerNameU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVerwendungU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndToEndU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPaymentInformationU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaymentInformationU.SuspendLayout()
        CType(Me.txtFaelligkeitsdatumU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBatchbookingU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditorBICU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditorIBANU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditorNameU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentIDU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpGroupHeaderU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGroupHeaderU.SuspendLayout()
        CType(Me.txtInitGPtyNameU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtControlSumU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumberofTransaktionsU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreationDateU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMsgIDU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPaymentInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaymentInformation.SuspendLayout()
        CType(Me.txtSepaArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaelligkeitsdatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSequenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGlaeubigerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBatchbooking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditorBIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditorIBAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditorName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpTransactionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTransactionen.SuspendLayout()
        CType(Me.txtGlaeubigerIDTX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZahlungsbetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandatDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandatID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPflichtigerBIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPflichtigerIban, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPflichtigerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVerwendung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndToEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupLS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupLS.SuspendLayout()
        CType(Me.groupTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupTree.SuspendLayout()
        CType(Me.groupWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupWait.SuspendLayout()
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.groupSuche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupSuche.SuspendLayout()
        CType(Me.txtSuchen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDummy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.exBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.chkErsetzeBIC)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.chkIBANOnly)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.chkNoError)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.chkNoProxy)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.chkMultiDelete)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.btnDelRecent)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.chkXMLTag)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(9, 348)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(232, 156)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'chkErsetzeBIC
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.chkErsetzeBIC.Appearance = Appearance1
        Me.chkErsetzeBIC.BackColor = System.Drawing.Color.Transparent
        Me.chkErsetzeBIC.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkErsetzeBIC.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2013CheckBoxGlyphInfo
        Me.chkErsetzeBIC.Location = New System.Drawing.Point(3, 113)
        Me.chkErsetzeBIC.Name = "chkErsetzeBIC"
        Me.chkErsetzeBIC.Size = New System.Drawing.Size(220, 16)
        Me.chkErsetzeBIC.TabIndex = 31
        Me.chkErsetzeBIC.Text = "Ersetze leeren BIC mit NOTPROVIDED"
        Me.chkErsetzeBIC.Visible = False
        '
        'chkIBANOnly
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.chkIBANOnly.Appearance = Appearance2
        Me.chkIBANOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkIBANOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIBANOnly.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2013CheckBoxGlyphInfo
        Me.chkIBANOnly.Location = New System.Drawing.Point(3, 93)
        Me.chkIBANOnly.Name = "chkIBANOnly"
        Me.chkIBANOnly.Size = New System.Drawing.Size(243, 16)
        Me.chkIBANOnly.TabIndex = 30
        Me.chkIBANOnly.Text = "Erlaube ""IBAN only"" (ohne BIC Prüfung)"
        '
        'chkNoError
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.chkNoError.Appearance = Appearance3
        Me.chkNoError.BackColor = System.Drawing.Color.Transparent
        Me.chkNoError.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoError.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2013CheckBoxGlyphInfo
        Me.chkNoError.Location = New System.Drawing.Point(3, 73)
        Me.chkNoError.Name = "chkNoError"
        Me.chkNoError.Size = New System.Drawing.Size(243, 16)
        Me.chkNoError.TabIndex = 29
        Me.chkNoError.Text = "Keine Fehlerprüfung"
        '
        'chkNoProxy
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Top"
        Me.chkNoProxy.Appearance = Appearance4
        Me.chkNoProxy.BackColor = System.Drawing.Color.Transparent
        Me.chkNoProxy.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoProxy.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNoProxy.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2013CheckBoxGlyphInfo
        Me.chkNoProxy.Location = New System.Drawing.Point(3, 43)
        Me.chkNoProxy.Name = "chkNoProxy"
        Me.chkNoProxy.Size = New System.Drawing.Size(243, 28)
        Me.chkNoProxy.TabIndex = 28
        Me.chkNoProxy.Text = "Keine Prüfung auf Internetverbindung für Updates (Proxy)"
        '
        'chkMultiDelete
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.chkMultiDelete.Appearance = Appearance5
        Me.chkMultiDelete.BackColor = System.Drawing.Color.Transparent
        Me.chkMultiDelete.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMultiDelete.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2013CheckBoxGlyphInfo
        Me.chkMultiDelete.Location = New System.Drawing.Point(3, 22)
        Me.chkMultiDelete.Name = "chkMultiDelete"
        Me.chkMultiDelete.Size = New System.Drawing.Size(243, 16)
        Me.chkMultiDelete.TabIndex = 27
        Me.chkMultiDelete.Text = "Zeige Box für Mehrfachlöschung"
        '
        'btnDelRecent
        '
        Me.btnDelRecent.ButtonStyle = CType(23, Infragistics.Win.UIElementButtonStyle)
        Me.btnDelRecent.Location = New System.Drawing.Point(3, 133)
        Me.btnDelRecent.Name = "btnDelRecent"
        Me.btnDelRecent.Size = New System.Drawing.Size(107, 19)
        Me.btnDelRecent.TabIndex = 26
        Me.btnDelRecent.Text = "Lösche Verlauf"
        Me.btnDelRecent.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkXMLTag
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.chkXMLTag.Appearance = Appearance6
        Me.chkXMLTag.BackColor = System.Drawing.Color.Transparent
        Me.chkXMLTag.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkXMLTag.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2013CheckBoxGlyphInfo
        Me.chkXMLTag.Location = New System.Drawing.Point(3, 3)
        Me.chkXMLTag.Name = "chkXMLTag"
        Me.chkXMLTag.Size = New System.Drawing.Size(137, 16)
        Me.chkXMLTag.TabIndex = 0
        Me.chkXMLTag.Text = "Zeige XML Tags"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "XML Datei|*.xml|SEPA Datei|*.sepa|Alle Dateien|*.*"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "XML Datei|*.xml|SEPA Datei|*.sepa|Alle Dateien|*.*"
        '
        'statusBar
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.statusBar.Appearance = Appearance7
        Me.statusBar.Location = New System.Drawing.Point(0, 671)
        Me.statusBar.Name = "statusBar"
        UltraStatusPanel1.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        UltraStatusPanel1.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel1.Text = "XML Datei"
        UltraStatusPanel2.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        UltraStatusPanel2.Key = "xmlname"
        UltraStatusPanel2.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel3.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        UltraStatusPanel3.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel3.Text = "BLZ Datei"
        UltraStatusPanel4.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        UltraStatusPanel4.Key = "blzDatei"
        UltraStatusPanel4.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        Appearance8.TextHAlignAsString = "Right"
        UltraStatusPanel5.Appearance = Appearance8
        UltraStatusPanel5.Key = "reginfo"
        UltraStatusPanel5.SizingMode = CType(3, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        Me.statusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5})
        Me.statusBar.Size = New System.Drawing.Size(1099, 18)
        Me.statusBar.TabIndex = 5
        Me.statusBar.Text = "UltraStatusBar2"
        '
        'grpGroupHeader
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColor2 = System.Drawing.Color.LightGray
        Me.grpGroupHeader.ContentAreaAppearance = Appearance9
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel25)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel24)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel23)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel22)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel21)
        Me.grpGroupHeader.Controls.Add(Me.txtInitGPtyName)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel5)
        Me.grpGroupHeader.Controls.Add(Me.txtControlSum)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel4)
        Me.grpGroupHeader.Controls.Add(Me.txtNumberofTransaktions)
        Me.grpGroupHeader.Controls.Add(Me.lblKontrol)
        Me.grpGroupHeader.Controls.Add(Me.txtCreationDate)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel2)
        Me.grpGroupHeader.Controls.Add(Me.UltraLabel1)
        Me.grpGroupHeader.Controls.Add(Me.txtMsgID)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance10.FontData.BoldAsString = "True"
        Me.grpGroupHeader.HeaderAppearance = Appearance10
        Me.grpGroupHeader.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.grpGroupHeader.Location = New System.Drawing.Point(2, 1)
        Me.grpGroupHeader.Name = "grpGroupHeader"
        Me.grpGroupHeader.Size = New System.Drawing.Size(460, 143)
        Me.grpGroupHeader.TabIndex = 3
        Me.grpGroupHeader.Text = "Kenndaten"
        Me.grpGroupHeader.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraLabel25
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel25.Appearance = Appearance11
        Me.UltraLabel25.AutoSize = True
        Me.UltraLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel25.Location = New System.Drawing.Point(331, 120)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(29, 12)
        Me.UltraLabel25.TabIndex = 16
        Me.UltraLabel25.Tag = "optional"
        Me.UltraLabel25.Text = "<Nm>"
        '
        'UltraLabel24
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel24.Appearance = Appearance12
        Me.UltraLabel24.AutoSize = True
        Me.UltraLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel24.Location = New System.Drawing.Point(331, 97)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(48, 12)
        Me.UltraLabel24.TabIndex = 15
        Me.UltraLabel24.Tag = "optional"
        Me.UltraLabel24.Text = "<CtrlSum>"
        '
        'UltraLabel23
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel23.Appearance = Appearance13
        Me.UltraLabel23.AutoSize = True
        Me.UltraLabel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel23.Location = New System.Drawing.Point(331, 74)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(51, 12)
        Me.UltraLabel23.TabIndex = 14
        Me.UltraLabel23.Tag = "optional"
        Me.UltraLabel23.Text = "<NbOfTxs>"
        '
        'UltraLabel22
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel22.Appearance = Appearance14
        Me.UltraLabel22.AutoSize = True
        Me.UltraLabel22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel22.Location = New System.Drawing.Point(331, 51)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(52, 12)
        Me.UltraLabel22.TabIndex = 13
        Me.UltraLabel22.Tag = "optional"
        Me.UltraLabel22.Text = "<CreDtTm>"
        '
        'UltraLabel21
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel21.Appearance = Appearance15
        Me.UltraLabel21.AutoSize = True
        Me.UltraLabel21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel21.Location = New System.Drawing.Point(331, 28)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(41, 12)
        Me.UltraLabel21.TabIndex = 12
        Me.UltraLabel21.Tag = "optional"
        Me.UltraLabel21.Text = "<MsgID>"
        '
        'txtInitGPtyName
        '
        Me.txtInitGPtyName.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtInitGPtyName.Location = New System.Drawing.Point(138, 116)
        Me.txtInitGPtyName.MaxLength = 70
        Me.txtInitGPtyName.Name = "txtInitGPtyName"
        Me.txtInitGPtyName.Size = New System.Drawing.Size(189, 21)
        Me.txtInitGPtyName.TabIndex = 4
        '
        'UltraLabel5
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance16
        Me.UltraLabel5.Location = New System.Drawing.Point(6, 120)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel5.TabIndex = 8
        Me.UltraLabel5.Text = "Auftraggeber"
        '
        'txtControlSum
        '
        Me.txtControlSum.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtControlSum.Location = New System.Drawing.Point(138, 93)
        Me.txtControlSum.Name = "txtControlSum"
        Me.txtControlSum.ReadOnly = True
        Me.txtControlSum.Size = New System.Drawing.Size(189, 21)
        Me.txtControlSum.TabIndex = 3
        '
        'UltraLabel4
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance17
        Me.UltraLabel4.Location = New System.Drawing.Point(6, 97)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel4.TabIndex = 6
        Me.UltraLabel4.Text = "Kontrollsumme"
        '
        'txtNumberofTransaktions
        '
        Me.txtNumberofTransaktions.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtNumberofTransaktions.Location = New System.Drawing.Point(138, 70)
        Me.txtNumberofTransaktions.MaxLength = 15
        Me.txtNumberofTransaktions.Name = "txtNumberofTransaktions"
        Me.txtNumberofTransaktions.ReadOnly = True
        Me.txtNumberofTransaktions.Size = New System.Drawing.Size(189, 21)
        Me.txtNumberofTransaktions.TabIndex = 2
        '
        'lblKontrol
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Me.lblKontrol.Appearance = Appearance18
        Me.lblKontrol.Location = New System.Drawing.Point(6, 74)
        Me.lblKontrol.Name = "lblKontrol"
        Me.lblKontrol.Size = New System.Drawing.Size(126, 17)
        Me.lblKontrol.TabIndex = 4
        Me.lblKontrol.Text = "Anzahl Transaktionen"
        '
        'txtCreationDate
        '
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance19.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton1.Appearance = Appearance19
        EditorButton1.Text = ""
        Me.txtCreationDate.ButtonsRight.Add(EditorButton1)
        Me.txtCreationDate.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreationDate.Location = New System.Drawing.Point(138, 47)
        Me.txtCreationDate.Name = "txtCreationDate"
        Me.txtCreationDate.ReadOnly = True
        Me.txtCreationDate.Size = New System.Drawing.Size(189, 21)
        Me.txtCreationDate.TabIndex = 1
        '
        'UltraLabel2
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance20
        Me.UltraLabel2.Location = New System.Drawing.Point(6, 51)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Erstellungsdatum"
        '
        'UltraLabel1
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance21
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 28)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Nachrichten ID"
        '
        'txtMsgID
        '
        Me.txtMsgID.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtMsgID.Location = New System.Drawing.Point(138, 24)
        Me.txtMsgID.MaxLength = 35
        Me.txtMsgID.Name = "txtMsgID"
        Me.txtMsgID.Size = New System.Drawing.Size(189, 21)
        Me.txtMsgID.TabIndex = 0
        '
        'groupUb
        '
        Me.groupUb.Controls.Add(Me.grpTransactionenU)
        Me.groupUb.Controls.Add(Me.grpPaymentInformationU)
        Me.groupUb.Controls.Add(Me.grpGroupHeaderU)
        Me.groupUb.Location = New System.Drawing.Point(1103, 23)
        Me.groupUb.Name = "groupUb"
        Me.groupUb.Size = New System.Drawing.Size(465, 640)
        Me.groupUb.TabIndex = 19
        Me.groupUb.Visible = False
        '
        'grpTransactionenU
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BackColor2 = System.Drawing.Color.LightGray
        Me.grpTransactionenU.ContentAreaAppearance = Appearance22
        Me.grpTransactionenU.Controls.Add(Me.txtZahlungsbetragU)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel69)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel72)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel73)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel74)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel75)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel76)
        Me.grpTransactionenU.Controls.Add(Me.txtPflichtigerBICU)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel79)
        Me.grpTransactionenU.Controls.Add(Me.txtPflichtigerIbanU)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel80)
        Me.grpTransactionenU.Controls.Add(Me.txtPflichtigerNameU)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel81)
        Me.grpTransactionenU.Controls.Add(Me.txtVerwendungU)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel82)
        Me.grpTransactionenU.Controls.Add(Me.txtEndToEndU)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel83)
        Me.grpTransactionenU.Controls.Add(Me.UltraLabel84)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.Tomato
        Me.grpTransactionenU.HeaderAppearance = Appearance23
        Me.grpTransactionenU.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.grpTransactionenU.Location = New System.Drawing.Point(2, 396)
        Me.grpTransactionenU.Name = "grpTransactionenU"
        Me.grpTransactionenU.Size = New System.Drawing.Size(460, 272)
        Me.grpTransactionenU.TabIndex = 6
        Me.grpTransactionenU.Text = "Einzeltransaktion"
        Me.grpTransactionenU.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'txtZahlungsbetragU
        '
        Me.txtZahlungsbetragU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtZahlungsbetragU.Location = New System.Drawing.Point(138, 23)
        Me.txtZahlungsbetragU.MaxLength = 35
        Me.txtZahlungsbetragU.Name = "txtZahlungsbetragU"
        Me.txtZahlungsbetragU.Size = New System.Drawing.Size(189, 21)
        Me.txtZahlungsbetragU.TabIndex = 13
        '
        'UltraLabel69
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel69.Appearance = Appearance24
        Me.UltraLabel69.AutoSize = True
        Me.UltraLabel69.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel69.Location = New System.Drawing.Point(331, 74)
        Me.UltraLabel69.Name = "UltraLabel69"
        Me.UltraLabel69.Size = New System.Drawing.Size(42, 12)
        Me.UltraLabel69.TabIndex = 44
        Me.UltraLabel69.Tag = "optional"
        Me.UltraLabel69.Text = "<RmtInf>"
        '
        'UltraLabel72
        '
        Appearance25.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel72.Appearance = Appearance25
        Me.UltraLabel72.AutoSize = True
        Me.UltraLabel72.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel72.Location = New System.Drawing.Point(331, 174)
        Me.UltraLabel72.Name = "UltraLabel72"
        Me.UltraLabel72.Size = New System.Drawing.Size(124, 12)
        Me.UltraLabel72.TabIndex = 41
        Me.UltraLabel72.Tag = "optional"
        Me.UltraLabel72.Text = "<CdtrAgt><FinInstnId><BIC>"
        '
        'UltraLabel73
        '
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel73.Appearance = Appearance26
        Me.UltraLabel73.AutoSize = True
        Me.UltraLabel73.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel73.Location = New System.Drawing.Point(331, 151)
        Me.UltraLabel73.Name = "UltraLabel73"
        Me.UltraLabel73.Size = New System.Drawing.Size(101, 12)
        Me.UltraLabel73.TabIndex = 40
        Me.UltraLabel73.Tag = "optional"
        Me.UltraLabel73.Text = "<CdtrAcct><Id><IBAN>"
        '
        'UltraLabel74
        '
        Appearance27.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel74.Appearance = Appearance27
        Me.UltraLabel74.AutoSize = True
        Me.UltraLabel74.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel74.Location = New System.Drawing.Point(331, 128)
        Me.UltraLabel74.Name = "UltraLabel74"
        Me.UltraLabel74.Size = New System.Drawing.Size(57, 12)
        Me.UltraLabel74.TabIndex = 39
        Me.UltraLabel74.Tag = "optional"
        Me.UltraLabel74.Text = "<Cdtr><Nm>"
        '
        'UltraLabel75
        '
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel75.Appearance = Appearance28
        Me.UltraLabel75.AutoSize = True
        Me.UltraLabel75.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel75.Location = New System.Drawing.Point(331, 51)
        Me.UltraLabel75.Name = "UltraLabel75"
        Me.UltraLabel75.Size = New System.Drawing.Size(66, 12)
        Me.UltraLabel75.TabIndex = 38
        Me.UltraLabel75.Tag = "optional"
        Me.UltraLabel75.Text = "<EndToEndId>"
        '
        'UltraLabel76
        '
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel76.Appearance = Appearance29
        Me.UltraLabel76.AutoSize = True
        Me.UltraLabel76.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel76.Location = New System.Drawing.Point(331, 28)
        Me.UltraLabel76.Name = "UltraLabel76"
        Me.UltraLabel76.Size = New System.Drawing.Size(51, 12)
        Me.UltraLabel76.TabIndex = 37
        Me.UltraLabel76.Tag = "optional"
        Me.UltraLabel76.Text = "<InstdAmt>"
        '
        'txtPflichtigerBICU
        '
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance30.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton2.Appearance = Appearance30
        Me.txtPflichtigerBICU.ButtonsRight.Add(EditorButton2)
        Me.txtPflichtigerBICU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPflichtigerBICU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPflichtigerBICU.Location = New System.Drawing.Point(138, 170)
        Me.txtPflichtigerBICU.MaxLength = 11
        Me.txtPflichtigerBICU.Name = "txtPflichtigerBICU"
        Me.txtPflichtigerBICU.Size = New System.Drawing.Size(189, 21)
        Me.txtPflichtigerBICU.TabIndex = 18
        '
        'UltraLabel79
        '
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel79.Appearance = Appearance31
        Me.UltraLabel79.Location = New System.Drawing.Point(6, 174)
        Me.UltraLabel79.Name = "UltraLabel79"
        Me.UltraLabel79.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel79.TabIndex = 16
        Me.UltraLabel79.Text = "BIC"
        '
        'txtPflichtigerIbanU
        '
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton3.Appearance = Appearance32
        Me.txtPflichtigerIbanU.ButtonsRight.Add(EditorButton3)
        Me.txtPflichtigerIbanU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPflichtigerIbanU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPflichtigerIbanU.Location = New System.Drawing.Point(138, 147)
        Me.txtPflichtigerIbanU.MaxLength = 34
        Me.txtPflichtigerIbanU.Name = "txtPflichtigerIbanU"
        Me.txtPflichtigerIbanU.Size = New System.Drawing.Size(189, 21)
        Me.txtPflichtigerIbanU.TabIndex = 17
        '
        'UltraLabel80
        '
        Appearance33.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel80.Appearance = Appearance33
        Me.UltraLabel80.Location = New System.Drawing.Point(6, 151)
        Me.UltraLabel80.Name = "UltraLabel80"
        Me.UltraLabel80.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel80.TabIndex = 14
        Me.UltraLabel80.Text = "IBAN"
        '
        'txtPflichtigerNameU
        '
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance34.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton4.Appearance = Appearance34
        EditorButton4.Text = "A"
        Me.txtPflichtigerNameU.ButtonsRight.Add(EditorButton4)
        Me.txtPflichtigerNameU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPflichtigerNameU.Location = New System.Drawing.Point(138, 124)
        Me.txtPflichtigerNameU.MaxLength = 70
        Me.txtPflichtigerNameU.Name = "txtPflichtigerNameU"
        Me.txtPflichtigerNameU.Size = New System.Drawing.Size(189, 21)
        Me.txtPflichtigerNameU.TabIndex = 16
        '
        'UltraLabel81
        '
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel81.Appearance = Appearance35
        Me.UltraLabel81.Location = New System.Drawing.Point(6, 128)
        Me.UltraLabel81.Name = "UltraLabel81"
        Me.UltraLabel81.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel81.TabIndex = 12
        Me.UltraLabel81.Text = "Zahlungsempfänger"
        '
        'txtVerwendungU
        '
        Me.txtVerwendungU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtVerwendungU.Location = New System.Drawing.Point(138, 70)
        Me.txtVerwendungU.MaxLength = 140
        Me.txtVerwendungU.Multiline = True
        Me.txtVerwendungU.Name = "txtVerwendungU"
        Me.txtVerwendungU.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVerwendungU.Size = New System.Drawing.Size(189, 52)
        Me.txtVerwendungU.TabIndex = 15
        '
        'UltraLabel82
        '
        Appearance36.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel82.Appearance = Appearance36
        Me.UltraLabel82.Location = New System.Drawing.Point(6, 74)
        Me.UltraLabel82.Name = "UltraLabel82"
        Me.UltraLabel82.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel82.TabIndex = 10
        Me.UltraLabel82.Text = "Verwendungszweck"
        '
        'txtEndToEndU
        '
        Me.txtEndToEndU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtEndToEndU.Location = New System.Drawing.Point(138, 47)
        Me.txtEndToEndU.MaxLength = 35
        Me.txtEndToEndU.Name = "txtEndToEndU"
        Me.txtEndToEndU.Size = New System.Drawing.Size(189, 21)
        Me.txtEndToEndU.TabIndex = 14
        '
        'UltraLabel83
        '
        Appearance37.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel83.Appearance = Appearance37
        Me.UltraLabel83.Location = New System.Drawing.Point(6, 51)
        Me.UltraLabel83.Name = "UltraLabel83"
        Me.UltraLabel83.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel83.TabIndex = 8
        Me.UltraLabel83.Text = "Eindeutige Referenz"
        '
        'UltraLabel84
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel84.Appearance = Appearance38
        Me.UltraLabel84.Location = New System.Drawing.Point(6, 28)
        Me.UltraLabel84.Name = "UltraLabel84"
        Me.UltraLabel84.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel84.TabIndex = 7
        Me.UltraLabel84.Text = "Zahlungsbetrag"
        '
        'grpPaymentInformationU
        '
        Appearance39.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance39.BackColor2 = System.Drawing.Color.LightGray
        Me.grpPaymentInformationU.ContentAreaAppearance = Appearance39
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel54)
        Me.grpPaymentInformationU.Controls.Add(Me.txtFaelligkeitsdatumU)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel57)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel59)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel60)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel61)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel62)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel63)
        Me.grpPaymentInformationU.Controls.Add(Me.txtBatchbookingU)
        Me.grpPaymentInformationU.Controls.Add(Me.txtCreditorBICU)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel64)
        Me.grpPaymentInformationU.Controls.Add(Me.txtCreditorIBANU)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel65)
        Me.grpPaymentInformationU.Controls.Add(Me.txtCreditorNameU)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel66)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel67)
        Me.grpPaymentInformationU.Controls.Add(Me.UltraLabel68)
        Me.grpPaymentInformationU.Controls.Add(Me.txtPaymentIDU)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.ForeColor = System.Drawing.Color.Tomato
        Me.grpPaymentInformationU.HeaderAppearance = Appearance40
        Me.grpPaymentInformationU.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.grpPaymentInformationU.Location = New System.Drawing.Point(2, 148)
        Me.grpPaymentInformationU.Name = "grpPaymentInformationU"
        Me.grpPaymentInformationU.Size = New System.Drawing.Size(460, 245)
        Me.grpPaymentInformationU.TabIndex = 5
        Me.grpPaymentInformationU.Text = "Zahlungspflichtiger"
        Me.grpPaymentInformationU.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraLabel54
        '
        Appearance41.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel54.Appearance = Appearance41
        Me.UltraLabel54.Location = New System.Drawing.Point(6, 143)
        Me.UltraLabel54.Name = "UltraLabel54"
        Me.UltraLabel54.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel54.TabIndex = 32
        Me.UltraLabel54.Text = "Ausführungstermin"
        '
        'txtFaelligkeitsdatumU
        '
        Appearance42.TextHAlignAsString = "Left"
        Me.txtFaelligkeitsdatumU.Appearance = Appearance42
        Me.txtFaelligkeitsdatumU.DateTime = New Date(2013, 2, 7, 0, 0, 0, 0)
        Me.txtFaelligkeitsdatumU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFaelligkeitsdatumU.Location = New System.Drawing.Point(138, 139)
        Me.txtFaelligkeitsdatumU.Name = "txtFaelligkeitsdatumU"
        Me.txtFaelligkeitsdatumU.Size = New System.Drawing.Size(189, 21)
        Me.txtFaelligkeitsdatumU.TabIndex = 26
        Me.txtFaelligkeitsdatumU.Value = New Date(2013, 2, 7, 0, 0, 0, 0)
        '
        'UltraLabel57
        '
        Appearance43.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel57.Appearance = Appearance43
        Me.UltraLabel57.AutoSize = True
        Me.UltraLabel57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel57.Location = New System.Drawing.Point(331, 144)
        Me.UltraLabel57.Name = "UltraLabel57"
        Me.UltraLabel57.Size = New System.Drawing.Size(69, 12)
        Me.UltraLabel57.TabIndex = 23
        Me.UltraLabel57.Tag = "optional"
        Me.UltraLabel57.Text = "<ReqdExctnDt>"
        '
        'UltraLabel59
        '
        Appearance44.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel59.Appearance = Appearance44
        Me.UltraLabel59.AutoSize = True
        Me.UltraLabel59.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel59.Location = New System.Drawing.Point(331, 120)
        Me.UltraLabel59.Name = "UltraLabel59"
        Me.UltraLabel59.Size = New System.Drawing.Size(30, 12)
        Me.UltraLabel59.TabIndex = 21
        Me.UltraLabel59.Tag = "optional"
        Me.UltraLabel59.Text = "<BIC>"
        '
        'UltraLabel60
        '
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel60.Appearance = Appearance45
        Me.UltraLabel60.AutoSize = True
        Me.UltraLabel60.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel60.Location = New System.Drawing.Point(331, 97)
        Me.UltraLabel60.Name = "UltraLabel60"
        Me.UltraLabel60.Size = New System.Drawing.Size(36, 12)
        Me.UltraLabel60.TabIndex = 20
        Me.UltraLabel60.Tag = "optional"
        Me.UltraLabel60.Text = "<IBAN>"
        '
        'UltraLabel61
        '
        Appearance46.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel61.Appearance = Appearance46
        Me.UltraLabel61.AutoSize = True
        Me.UltraLabel61.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel61.Location = New System.Drawing.Point(331, 74)
        Me.UltraLabel61.Name = "UltraLabel61"
        Me.UltraLabel61.Size = New System.Drawing.Size(32, 12)
        Me.UltraLabel61.TabIndex = 19
        Me.UltraLabel61.Tag = "optional"
        Me.UltraLabel61.Text = "<Dbtr>"
        '
        'UltraLabel62
        '
        Appearance47.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel62.Appearance = Appearance47
        Me.UltraLabel62.AutoSize = True
        Me.UltraLabel62.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel62.Location = New System.Drawing.Point(331, 51)
        Me.UltraLabel62.Name = "UltraLabel62"
        Me.UltraLabel62.Size = New System.Drawing.Size(35, 12)
        Me.UltraLabel62.TabIndex = 18
        Me.UltraLabel62.Tag = "optional"
        Me.UltraLabel62.Text = "<Grpg>"
        '
        'UltraLabel63
        '
        Appearance48.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel63.Appearance = Appearance48
        Me.UltraLabel63.AutoSize = True
        Me.UltraLabel63.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel63.Location = New System.Drawing.Point(331, 28)
        Me.UltraLabel63.Name = "UltraLabel63"
        Me.UltraLabel63.Size = New System.Drawing.Size(54, 12)
        Me.UltraLabel63.TabIndex = 17
        Me.UltraLabel63.Tag = "optional"
        Me.UltraLabel63.Text = "<PmntInfId>"
        '
        'txtBatchbookingU
        '
        Me.txtBatchbookingU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtBatchbookingU.Location = New System.Drawing.Point(138, 47)
        Me.txtBatchbookingU.MaxLength = 4
        Me.txtBatchbookingU.Name = "txtBatchbookingU"
        Me.txtBatchbookingU.Size = New System.Drawing.Size(189, 21)
        Me.txtBatchbookingU.TabIndex = 6
        '
        'txtCreditorBICU
        '
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance49.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton5.Appearance = Appearance49
        Me.txtCreditorBICU.ButtonsRight.Add(EditorButton5)
        Me.txtCreditorBICU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCreditorBICU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreditorBICU.Location = New System.Drawing.Point(138, 116)
        Me.txtCreditorBICU.MaxLength = 11
        Me.txtCreditorBICU.Name = "txtCreditorBICU"
        Me.txtCreditorBICU.Size = New System.Drawing.Size(189, 21)
        Me.txtCreditorBICU.TabIndex = 9
        '
        'UltraLabel64
        '
        Appearance50.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel64.Appearance = Appearance50
        Me.UltraLabel64.Location = New System.Drawing.Point(6, 120)
        Me.UltraLabel64.Name = "UltraLabel64"
        Me.UltraLabel64.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel64.TabIndex = 8
        Me.UltraLabel64.Text = "BIC"
        '
        'txtCreditorIBANU
        '
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance51.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton6.Appearance = Appearance51
        Me.txtCreditorIBANU.ButtonsRight.Add(EditorButton6)
        Me.txtCreditorIBANU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCreditorIBANU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreditorIBANU.Location = New System.Drawing.Point(138, 93)
        Me.txtCreditorIBANU.MaxLength = 34
        Me.txtCreditorIBANU.Name = "txtCreditorIBANU"
        Me.txtCreditorIBANU.Size = New System.Drawing.Size(189, 21)
        Me.txtCreditorIBANU.TabIndex = 8
        '
        'UltraLabel65
        '
        Appearance52.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel65.Appearance = Appearance52
        Me.UltraLabel65.Location = New System.Drawing.Point(6, 97)
        Me.UltraLabel65.Name = "UltraLabel65"
        Me.UltraLabel65.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel65.TabIndex = 6
        Me.UltraLabel65.Text = "IBAN"
        '
        'txtCreditorNameU
        '
        Me.txtCreditorNameU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreditorNameU.Location = New System.Drawing.Point(138, 70)
        Me.txtCreditorNameU.MaxLength = 70
        Me.txtCreditorNameU.Name = "txtCreditorNameU"
        Me.txtCreditorNameU.Size = New System.Drawing.Size(189, 21)
        Me.txtCreditorNameU.TabIndex = 7
        '
        'UltraLabel66
        '
        Appearance53.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel66.Appearance = Appearance53
        Me.UltraLabel66.Location = New System.Drawing.Point(6, 74)
        Me.UltraLabel66.Name = "UltraLabel66"
        Me.UltraLabel66.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel66.TabIndex = 4
        Me.UltraLabel66.Text = "Auftraggeber"
        '
        'UltraLabel67
        '
        Appearance54.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel67.Appearance = Appearance54
        Me.UltraLabel67.Location = New System.Drawing.Point(6, 51)
        Me.UltraLabel67.Name = "UltraLabel67"
        Me.UltraLabel67.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel67.TabIndex = 2
        Me.UltraLabel67.Text = "Buchungsgruppierung"
        '
        'UltraLabel68
        '
        Appearance55.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel68.Appearance = Appearance55
        Me.UltraLabel68.Location = New System.Drawing.Point(6, 28)
        Me.UltraLabel68.Name = "UltraLabel68"
        Me.UltraLabel68.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel68.TabIndex = 1
        Me.UltraLabel68.Text = "Referenz ID"
        '
        'txtPaymentIDU
        '
        Me.txtPaymentIDU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPaymentIDU.Location = New System.Drawing.Point(138, 24)
        Me.txtPaymentIDU.MaxLength = 35
        Me.txtPaymentIDU.Name = "txtPaymentIDU"
        Me.txtPaymentIDU.Size = New System.Drawing.Size(189, 21)
        Me.txtPaymentIDU.TabIndex = 5
        '
        'grpGroupHeaderU
        '
        Appearance56.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance56.BackColor2 = System.Drawing.Color.LightGray
        Me.grpGroupHeaderU.ContentAreaAppearance = Appearance56
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel12)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel13)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel14)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel44)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel45)
        Me.grpGroupHeaderU.Controls.Add(Me.txtInitGPtyNameU)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel46)
        Me.grpGroupHeaderU.Controls.Add(Me.txtControlSumU)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel47)
        Me.grpGroupHeaderU.Controls.Add(Me.txtNumberofTransaktionsU)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel48)
        Me.grpGroupHeaderU.Controls.Add(Me.txtCreationDateU)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel49)
        Me.grpGroupHeaderU.Controls.Add(Me.UltraLabel50)
        Me.grpGroupHeaderU.Controls.Add(Me.txtMsgIDU)
        Appearance57.BackColor = System.Drawing.Color.White
        Appearance57.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance57.FontData.BoldAsString = "True"
        Appearance57.ForeColor = System.Drawing.Color.Tomato
        Me.grpGroupHeaderU.HeaderAppearance = Appearance57
        Me.grpGroupHeaderU.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.grpGroupHeaderU.Location = New System.Drawing.Point(2, 2)
        Me.grpGroupHeaderU.Name = "grpGroupHeaderU"
        Me.grpGroupHeaderU.Size = New System.Drawing.Size(460, 143)
        Me.grpGroupHeaderU.TabIndex = 4
        Me.grpGroupHeaderU.Text = "Kenndaten"
        Me.grpGroupHeaderU.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraLabel12
        '
        Appearance58.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel12.Appearance = Appearance58
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(331, 120)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(29, 12)
        Me.UltraLabel12.TabIndex = 16
        Me.UltraLabel12.Tag = "optional"
        Me.UltraLabel12.Text = "<Nm>"
        '
        'UltraLabel13
        '
        Appearance59.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel13.Appearance = Appearance59
        Me.UltraLabel13.AutoSize = True
        Me.UltraLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(331, 97)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(48, 12)
        Me.UltraLabel13.TabIndex = 15
        Me.UltraLabel13.Tag = "optional"
        Me.UltraLabel13.Text = "<CtrlSum>"
        '
        'UltraLabel14
        '
        Appearance60.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel14.Appearance = Appearance60
        Me.UltraLabel14.AutoSize = True
        Me.UltraLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(331, 74)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(51, 12)
        Me.UltraLabel14.TabIndex = 14
        Me.UltraLabel14.Tag = "optional"
        Me.UltraLabel14.Text = "<NbOfTxs>"
        '
        'UltraLabel44
        '
        Appearance61.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel44.Appearance = Appearance61
        Me.UltraLabel44.AutoSize = True
        Me.UltraLabel44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel44.Location = New System.Drawing.Point(331, 51)
        Me.UltraLabel44.Name = "UltraLabel44"
        Me.UltraLabel44.Size = New System.Drawing.Size(52, 12)
        Me.UltraLabel44.TabIndex = 13
        Me.UltraLabel44.Tag = "optional"
        Me.UltraLabel44.Text = "<CreDtTm>"
        '
        'UltraLabel45
        '
        Appearance62.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel45.Appearance = Appearance62
        Me.UltraLabel45.AutoSize = True
        Me.UltraLabel45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel45.Location = New System.Drawing.Point(331, 28)
        Me.UltraLabel45.Name = "UltraLabel45"
        Me.UltraLabel45.Size = New System.Drawing.Size(41, 12)
        Me.UltraLabel45.TabIndex = 12
        Me.UltraLabel45.Tag = "optional"
        Me.UltraLabel45.Text = "<MsgID>"
        '
        'txtInitGPtyNameU
        '
        Me.txtInitGPtyNameU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtInitGPtyNameU.Location = New System.Drawing.Point(138, 116)
        Me.txtInitGPtyNameU.MaxLength = 70
        Me.txtInitGPtyNameU.Name = "txtInitGPtyNameU"
        Me.txtInitGPtyNameU.Size = New System.Drawing.Size(189, 21)
        Me.txtInitGPtyNameU.TabIndex = 4
        '
        'UltraLabel46
        '
        Appearance63.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel46.Appearance = Appearance63
        Me.UltraLabel46.Location = New System.Drawing.Point(6, 120)
        Me.UltraLabel46.Name = "UltraLabel46"
        Me.UltraLabel46.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel46.TabIndex = 8
        Me.UltraLabel46.Text = "Auftraggeber"
        '
        'txtControlSumU
        '
        Me.txtControlSumU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtControlSumU.Location = New System.Drawing.Point(138, 93)
        Me.txtControlSumU.Name = "txtControlSumU"
        Me.txtControlSumU.ReadOnly = True
        Me.txtControlSumU.Size = New System.Drawing.Size(189, 21)
        Me.txtControlSumU.TabIndex = 3
        '
        'UltraLabel47
        '
        Appearance64.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel47.Appearance = Appearance64
        Me.UltraLabel47.Location = New System.Drawing.Point(6, 97)
        Me.UltraLabel47.Name = "UltraLabel47"
        Me.UltraLabel47.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel47.TabIndex = 6
        Me.UltraLabel47.Text = "Kontrollsumme"
        '
        'txtNumberofTransaktionsU
        '
        Me.txtNumberofTransaktionsU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtNumberofTransaktionsU.Location = New System.Drawing.Point(138, 70)
        Me.txtNumberofTransaktionsU.MaxLength = 15
        Me.txtNumberofTransaktionsU.Name = "txtNumberofTransaktionsU"
        Me.txtNumberofTransaktionsU.ReadOnly = True
        Me.txtNumberofTransaktionsU.Size = New System.Drawing.Size(189, 21)
        Me.txtNumberofTransaktionsU.TabIndex = 2
        '
        'UltraLabel48
        '
        Appearance65.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel48.Appearance = Appearance65
        Me.UltraLabel48.Location = New System.Drawing.Point(6, 74)
        Me.UltraLabel48.Name = "UltraLabel48"
        Me.UltraLabel48.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel48.TabIndex = 4
        Me.UltraLabel48.Text = "Anzahl Transaktionen"
        '
        'txtCreationDateU
        '
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance66.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton7.Appearance = Appearance66
        Me.txtCreationDateU.ButtonsRight.Add(EditorButton7)
        Me.txtCreationDateU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreationDateU.Location = New System.Drawing.Point(138, 47)
        Me.txtCreationDateU.Name = "txtCreationDateU"
        Me.txtCreationDateU.ReadOnly = True
        Me.txtCreationDateU.Size = New System.Drawing.Size(189, 21)
        Me.txtCreationDateU.TabIndex = 1
        '
        'UltraLabel49
        '
        Appearance67.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel49.Appearance = Appearance67
        Me.UltraLabel49.Location = New System.Drawing.Point(6, 51)
        Me.UltraLabel49.Name = "UltraLabel49"
        Me.UltraLabel49.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel49.TabIndex = 2
        Me.UltraLabel49.Text = "Erstellungsdatum"
        '
        'UltraLabel50
        '
        Appearance68.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel50.Appearance = Appearance68
        Me.UltraLabel50.Location = New System.Drawing.Point(6, 28)
        Me.UltraLabel50.Name = "UltraLabel50"
        Me.UltraLabel50.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel50.TabIndex = 1
        Me.UltraLabel50.Text = "Nachrichten ID"
        '
        'txtMsgIDU
        '
        Me.txtMsgIDU.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtMsgIDU.Location = New System.Drawing.Point(138, 24)
        Me.txtMsgIDU.MaxLength = 35
        Me.txtMsgIDU.Name = "txtMsgIDU"
        Me.txtMsgIDU.Size = New System.Drawing.Size(189, 21)
        Me.txtMsgIDU.TabIndex = 0
        '
        'grpPaymentInformation
        '
        Appearance69.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance69.BackColor2 = System.Drawing.Color.LightGray
        Me.grpPaymentInformation.ContentAreaAppearance = Appearance69
        Me.grpPaymentInformation.Controls.Add(Me.lblGLinTX)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel55)
        Me.grpPaymentInformation.Controls.Add(Me.txtSepaArt)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel41)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel42)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel43)
        Me.grpPaymentInformation.Controls.Add(Me.txtFaelligkeitsdatum)
        Me.grpPaymentInformation.Controls.Add(Me.txtSequenz)
        Me.grpPaymentInformation.Controls.Add(Me.txtGlaeubigerID)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel30)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel31)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel32)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel3)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel26)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel27)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel28)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel29)
        Me.grpPaymentInformation.Controls.Add(Me.txtBatchbooking)
        Me.grpPaymentInformation.Controls.Add(Me.txtCreditorBIC)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel7)
        Me.grpPaymentInformation.Controls.Add(Me.txtCreditorIBAN)
        Me.grpPaymentInformation.Controls.Add(Me.lblIban)
        Me.grpPaymentInformation.Controls.Add(Me.txtCreditorName)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel9)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel10)
        Me.grpPaymentInformation.Controls.Add(Me.UltraLabel11)
        Me.grpPaymentInformation.Controls.Add(Me.txtPaymentID)
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance70.FontData.BoldAsString = "True"
        Me.grpPaymentInformation.HeaderAppearance = Appearance70
        Me.grpPaymentInformation.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.grpPaymentInformation.Location = New System.Drawing.Point(2, 148)
        Me.grpPaymentInformation.Name = "grpPaymentInformation"
        Me.grpPaymentInformation.Size = New System.Drawing.Size(460, 245)
        Me.grpPaymentInformation.TabIndex = 4
        Me.grpPaymentInformation.Text = "Zahlungsempfänger"
        Me.grpPaymentInformation.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'lblGLinTX
        '
        Appearance71.BackColor = System.Drawing.Color.Transparent
        Me.lblGLinTX.Appearance = Appearance71
        Me.lblGLinTX.Location = New System.Drawing.Point(136, 199)
        Me.lblGLinTX.Name = "lblGLinTX"
        Me.lblGLinTX.Size = New System.Drawing.Size(189, 16)
        Me.lblGLinTX.TabIndex = 37
        Me.lblGLinTX.Text = "in Einzeltransaktion gespeichert"
        Me.lblGLinTX.Visible = False
        '
        'UltraLabel55
        '
        Appearance72.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel55.Appearance = Appearance72
        Me.UltraLabel55.Location = New System.Drawing.Point(6, 218)
        Me.UltraLabel55.Name = "UltraLabel55"
        Me.UltraLabel55.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel55.TabIndex = 36
        Me.UltraLabel55.Text = "Lastschriftart"
        '
        'txtSepaArt
        '
        Appearance73.TextHAlignAsString = "Left"
        Me.txtSepaArt.Appearance = Appearance73
        Me.txtSepaArt.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtSepaArt.DropDownListWidth = 295
        Me.txtSepaArt.Location = New System.Drawing.Point(136, 218)
        Me.txtSepaArt.Name = "txtSepaArt"
        Me.txtSepaArt.Size = New System.Drawing.Size(189, 21)
        Me.txtSepaArt.TabIndex = 35
        '
        'UltraLabel41
        '
        Appearance74.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel41.Appearance = Appearance74
        Me.UltraLabel41.Location = New System.Drawing.Point(6, 194)
        Me.UltraLabel41.Name = "UltraLabel41"
        Me.UltraLabel41.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel41.TabIndex = 34
        Me.UltraLabel41.Text = "Gläubiger ID"
        '
        'UltraLabel42
        '
        Appearance75.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel42.Appearance = Appearance75
        Me.UltraLabel42.Location = New System.Drawing.Point(6, 148)
        Me.UltraLabel42.Name = "UltraLabel42"
        Me.UltraLabel42.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel42.TabIndex = 33
        Me.UltraLabel42.Text = "Sequenz"
        '
        'UltraLabel43
        '
        Appearance76.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel43.Appearance = Appearance76
        Me.UltraLabel43.Location = New System.Drawing.Point(6, 171)
        Me.UltraLabel43.Name = "UltraLabel43"
        Me.UltraLabel43.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel43.TabIndex = 32
        Me.UltraLabel43.Text = "Fälligkeitsdatum"
        '
        'txtFaelligkeitsdatum
        '
        Appearance77.TextHAlignAsString = "Left"
        Me.txtFaelligkeitsdatum.Appearance = Appearance77
        Me.txtFaelligkeitsdatum.DateTime = New Date(2013, 2, 7, 0, 0, 0, 0)
        Me.txtFaelligkeitsdatum.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFaelligkeitsdatum.Location = New System.Drawing.Point(136, 171)
        Me.txtFaelligkeitsdatum.Name = "txtFaelligkeitsdatum"
        Me.txtFaelligkeitsdatum.Size = New System.Drawing.Size(189, 21)
        Me.txtFaelligkeitsdatum.TabIndex = 26
        Me.txtFaelligkeitsdatum.Value = New Date(2013, 2, 7, 0, 0, 0, 0)
        '
        'txtSequenz
        '
        Appearance78.TextHAlignAsString = "Left"
        Me.txtSequenz.Appearance = Appearance78
        Me.txtSequenz.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtSequenz.Location = New System.Drawing.Point(136, 148)
        Me.txtSequenz.Name = "txtSequenz"
        Me.txtSequenz.Size = New System.Drawing.Size(189, 21)
        Me.txtSequenz.TabIndex = 25
        '
        'txtGlaeubigerID
        '
        Me.txtGlaeubigerID.DisplayStyle = CType(6, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtGlaeubigerID.Location = New System.Drawing.Point(136, 194)
        Me.txtGlaeubigerID.MaxLength = 35
        Me.txtGlaeubigerID.Name = "txtGlaeubigerID"
        Me.txtGlaeubigerID.Size = New System.Drawing.Size(189, 21)
        Me.txtGlaeubigerID.TabIndex = 27
        '
        'UltraLabel30
        '
        Appearance79.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel30.Appearance = Appearance79
        Me.UltraLabel30.AutoSize = True
        Me.UltraLabel30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel30.Location = New System.Drawing.Point(331, 199)
        Me.UltraLabel30.Name = "UltraLabel30"
        Me.UltraLabel30.Size = New System.Drawing.Size(87, 12)
        Me.UltraLabel30.TabIndex = 24
        Me.UltraLabel30.Tag = "optional"
        Me.UltraLabel30.Text = "<CdtrSchemId><Id>"
        '
        'UltraLabel31
        '
        Appearance80.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel31.Appearance = Appearance80
        Me.UltraLabel31.AutoSize = True
        Me.UltraLabel31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel31.Location = New System.Drawing.Point(331, 176)
        Me.UltraLabel31.Name = "UltraLabel31"
        Me.UltraLabel31.Size = New System.Drawing.Size(70, 12)
        Me.UltraLabel31.TabIndex = 23
        Me.UltraLabel31.Tag = "optional"
        Me.UltraLabel31.Text = "<ReqdColltnDt>"
        '
        'UltraLabel32
        '
        Appearance81.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel32.Appearance = Appearance81
        Me.UltraLabel32.AutoSize = True
        Me.UltraLabel32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel32.Location = New System.Drawing.Point(331, 153)
        Me.UltraLabel32.Name = "UltraLabel32"
        Me.UltraLabel32.Size = New System.Drawing.Size(42, 12)
        Me.UltraLabel32.TabIndex = 22
        Me.UltraLabel32.Tag = "optional"
        Me.UltraLabel32.Text = "<SeqTp>"
        '
        'UltraLabel3
        '
        Appearance82.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance82
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(331, 120)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(30, 12)
        Me.UltraLabel3.TabIndex = 21
        Me.UltraLabel3.Tag = "optional"
        Me.UltraLabel3.Text = "<BIC>"
        '
        'UltraLabel26
        '
        Appearance83.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel26.Appearance = Appearance83
        Me.UltraLabel26.AutoSize = True
        Me.UltraLabel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel26.Location = New System.Drawing.Point(331, 97)
        Me.UltraLabel26.Name = "UltraLabel26"
        Me.UltraLabel26.Size = New System.Drawing.Size(36, 12)
        Me.UltraLabel26.TabIndex = 20
        Me.UltraLabel26.Tag = "optional"
        Me.UltraLabel26.Text = "<IBAN>"
        '
        'UltraLabel27
        '
        Appearance84.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel27.Appearance = Appearance84
        Me.UltraLabel27.AutoSize = True
        Me.UltraLabel27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel27.Location = New System.Drawing.Point(331, 74)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(32, 12)
        Me.UltraLabel27.TabIndex = 19
        Me.UltraLabel27.Tag = "optional"
        Me.UltraLabel27.Text = "<Cdtr>"
        '
        'UltraLabel28
        '
        Appearance85.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel28.Appearance = Appearance85
        Me.UltraLabel28.AutoSize = True
        Me.UltraLabel28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel28.Location = New System.Drawing.Point(331, 51)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(35, 12)
        Me.UltraLabel28.TabIndex = 18
        Me.UltraLabel28.Tag = "optional"
        Me.UltraLabel28.Text = "<Grpg>"
        '
        'UltraLabel29
        '
        Appearance86.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel29.Appearance = Appearance86
        Me.UltraLabel29.AutoSize = True
        Me.UltraLabel29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel29.Location = New System.Drawing.Point(331, 28)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(54, 12)
        Me.UltraLabel29.TabIndex = 17
        Me.UltraLabel29.Tag = "optional"
        Me.UltraLabel29.Text = "<PmntInfId>"
        '
        'txtBatchbooking
        '
        Me.txtBatchbooking.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtBatchbooking.Location = New System.Drawing.Point(138, 47)
        Me.txtBatchbooking.MaxLength = 4
        Me.txtBatchbooking.Name = "txtBatchbooking"
        Me.txtBatchbooking.Size = New System.Drawing.Size(189, 21)
        Me.txtBatchbooking.TabIndex = 6
        '
        'txtCreditorBIC
        '
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance87.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance87.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton8.Appearance = Appearance87
        Me.txtCreditorBIC.ButtonsRight.Add(EditorButton8)
        Me.txtCreditorBIC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCreditorBIC.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreditorBIC.Location = New System.Drawing.Point(138, 116)
        Me.txtCreditorBIC.MaxLength = 11
        Me.txtCreditorBIC.Name = "txtCreditorBIC"
        Me.txtCreditorBIC.Size = New System.Drawing.Size(189, 21)
        Me.txtCreditorBIC.TabIndex = 9
        '
        'UltraLabel7
        '
        Appearance88.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Appearance = Appearance88
        Me.UltraLabel7.Location = New System.Drawing.Point(6, 120)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.Text = "BIC"
        '
        'txtCreditorIBAN
        '
        Appearance89.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance89.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton9.Appearance = Appearance89
        Me.txtCreditorIBAN.ButtonsRight.Add(EditorButton9)
        Me.txtCreditorIBAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCreditorIBAN.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreditorIBAN.Location = New System.Drawing.Point(138, 93)
        Me.txtCreditorIBAN.MaxLength = 34
        Me.txtCreditorIBAN.Name = "txtCreditorIBAN"
        Me.txtCreditorIBAN.Size = New System.Drawing.Size(189, 21)
        Me.txtCreditorIBAN.TabIndex = 8
        '
        'lblIban
        '
        Appearance90.BackColor = System.Drawing.Color.Transparent
        Me.lblIban.Appearance = Appearance90
        Me.lblIban.Location = New System.Drawing.Point(6, 97)
        Me.lblIban.Name = "lblIban"
        Me.lblIban.Size = New System.Drawing.Size(126, 17)
        Me.lblIban.TabIndex = 6
        Me.lblIban.Text = "IBAN"
        '
        'txtCreditorName
        '
        Me.txtCreditorName.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtCreditorName.Location = New System.Drawing.Point(138, 70)
        Me.txtCreditorName.MaxLength = 70
        Me.txtCreditorName.Name = "txtCreditorName"
        Me.txtCreditorName.Size = New System.Drawing.Size(189, 21)
        Me.txtCreditorName.TabIndex = 7
        '
        'UltraLabel9
        '
        Appearance91.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Appearance = Appearance91
        Me.UltraLabel9.Location = New System.Drawing.Point(6, 74)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel9.TabIndex = 4
        Me.UltraLabel9.Text = "Zahlungsempfänger"
        '
        'UltraLabel10
        '
        Appearance92.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel10.Appearance = Appearance92
        Me.UltraLabel10.Location = New System.Drawing.Point(6, 51)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel10.TabIndex = 2
        Me.UltraLabel10.Text = "Buchungsgruppierung"
        '
        'UltraLabel11
        '
        Appearance93.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel11.Appearance = Appearance93
        Me.UltraLabel11.Location = New System.Drawing.Point(6, 28)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel11.TabIndex = 1
        Me.UltraLabel11.Text = "Referenz ID"
        '
        'txtPaymentID
        '
        Me.txtPaymentID.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPaymentID.Location = New System.Drawing.Point(138, 24)
        Me.txtPaymentID.MaxLength = 35
        Me.txtPaymentID.Name = "txtPaymentID"
        Me.txtPaymentID.Size = New System.Drawing.Size(189, 21)
        Me.txtPaymentID.TabIndex = 5
        '
        'grpTransactionen
        '
        Appearance94.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance94.BackColor2 = System.Drawing.Color.LightGray
        Me.grpTransactionen.ContentAreaAppearance = Appearance94
        Me.grpTransactionen.Controls.Add(Me.lblGlaeubigerIDTX)
        Me.grpTransactionen.Controls.Add(Me.txtGlaeubigerIDTX)
        Me.grpTransactionen.Controls.Add(Me.txtZahlungsbetrag)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel40)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel38)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel39)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel33)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel34)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel35)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel36)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel37)
        Me.grpTransactionen.Controls.Add(Me.txtMandatDatum)
        Me.grpTransactionen.Controls.Add(Me.txtMandatID)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel19)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel20)
        Me.grpTransactionen.Controls.Add(Me.txtPflichtigerBIC)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel16)
        Me.grpTransactionen.Controls.Add(Me.txtPflichtigerIban)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel17)
        Me.grpTransactionen.Controls.Add(Me.txtPflichtigerName)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel18)
        Me.grpTransactionen.Controls.Add(Me.txtVerwendung)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel6)
        Me.grpTransactionen.Controls.Add(Me.txtEndToEnd)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel8)
        Me.grpTransactionen.Controls.Add(Me.UltraLabel15)
        Appearance95.BackColor = System.Drawing.Color.White
        Appearance95.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance95.FontData.BoldAsString = "True"
        Me.grpTransactionen.HeaderAppearance = Appearance95
        Me.grpTransactionen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.grpTransactionen.Location = New System.Drawing.Point(2, 396)
        Me.grpTransactionen.Name = "grpTransactionen"
        Me.grpTransactionen.Size = New System.Drawing.Size(460, 272)
        Me.grpTransactionen.TabIndex = 5
        Me.grpTransactionen.Text = "Einzeltransaktion"
        Me.grpTransactionen.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'lblGlaeubigerIDTX
        '
        Appearance96.BackColor = System.Drawing.Color.Transparent
        Me.lblGlaeubigerIDTX.Appearance = Appearance96
        Me.lblGlaeubigerIDTX.Location = New System.Drawing.Point(6, 243)
        Me.lblGlaeubigerIDTX.Name = "lblGlaeubigerIDTX"
        Me.lblGlaeubigerIDTX.Size = New System.Drawing.Size(126, 17)
        Me.lblGlaeubigerIDTX.TabIndex = 46
        Me.lblGlaeubigerIDTX.Text = "Gläubiger ID"
        '
        'txtGlaeubigerIDTX
        '
        Me.txtGlaeubigerIDTX.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtGlaeubigerIDTX.Location = New System.Drawing.Point(138, 239)
        Me.txtGlaeubigerIDTX.MaxLength = 70
        Me.txtGlaeubigerIDTX.Name = "txtGlaeubigerIDTX"
        Me.txtGlaeubigerIDTX.Size = New System.Drawing.Size(189, 21)
        Me.txtGlaeubigerIDTX.TabIndex = 45
        '
        'txtZahlungsbetrag
        '
        Me.txtZahlungsbetrag.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtZahlungsbetrag.Location = New System.Drawing.Point(138, 23)
        Me.txtZahlungsbetrag.MaxLength = 35
        Me.txtZahlungsbetrag.Name = "txtZahlungsbetrag"
        Me.txtZahlungsbetrag.Size = New System.Drawing.Size(189, 21)
        Me.txtZahlungsbetrag.TabIndex = 13
        '
        'UltraLabel40
        '
        Appearance97.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel40.Appearance = Appearance97
        Me.UltraLabel40.AutoSize = True
        Me.UltraLabel40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel40.Location = New System.Drawing.Point(331, 74)
        Me.UltraLabel40.Name = "UltraLabel40"
        Me.UltraLabel40.Size = New System.Drawing.Size(42, 12)
        Me.UltraLabel40.TabIndex = 44
        Me.UltraLabel40.Tag = "optional"
        Me.UltraLabel40.Text = "<RmtInf>"
        '
        'UltraLabel38
        '
        Appearance98.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel38.Appearance = Appearance98
        Me.UltraLabel38.AutoSize = True
        Me.UltraLabel38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel38.Location = New System.Drawing.Point(331, 220)
        Me.UltraLabel38.Name = "UltraLabel38"
        Me.UltraLabel38.Size = New System.Drawing.Size(56, 12)
        Me.UltraLabel38.TabIndex = 43
        Me.UltraLabel38.Tag = "optional"
        Me.UltraLabel38.Text = "<DtOfSgntr>"
        '
        'UltraLabel39
        '
        Appearance99.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel39.Appearance = Appearance99
        Me.UltraLabel39.AutoSize = True
        Me.UltraLabel39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel39.Location = New System.Drawing.Point(331, 197)
        Me.UltraLabel39.Name = "UltraLabel39"
        Me.UltraLabel39.Size = New System.Drawing.Size(43, 12)
        Me.UltraLabel39.TabIndex = 42
        Me.UltraLabel39.Tag = "optional"
        Me.UltraLabel39.Text = "<MndtId>"
        '
        'UltraLabel33
        '
        Appearance100.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel33.Appearance = Appearance100
        Me.UltraLabel33.AutoSize = True
        Me.UltraLabel33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel33.Location = New System.Drawing.Point(331, 174)
        Me.UltraLabel33.Name = "UltraLabel33"
        Me.UltraLabel33.Size = New System.Drawing.Size(124, 12)
        Me.UltraLabel33.TabIndex = 41
        Me.UltraLabel33.Tag = "optional"
        Me.UltraLabel33.Text = "<DbtrAgt><FinInstnId><BIC>"
        '
        'UltraLabel34
        '
        Appearance101.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel34.Appearance = Appearance101
        Me.UltraLabel34.AutoSize = True
        Me.UltraLabel34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel34.Location = New System.Drawing.Point(331, 151)
        Me.UltraLabel34.Name = "UltraLabel34"
        Me.UltraLabel34.Size = New System.Drawing.Size(101, 12)
        Me.UltraLabel34.TabIndex = 40
        Me.UltraLabel34.Tag = "optional"
        Me.UltraLabel34.Text = "<DbtrAcct><Id><IBAN>"
        '
        'UltraLabel35
        '
        Appearance102.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel35.Appearance = Appearance102
        Me.UltraLabel35.AutoSize = True
        Me.UltraLabel35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel35.Location = New System.Drawing.Point(331, 128)
        Me.UltraLabel35.Name = "UltraLabel35"
        Me.UltraLabel35.Size = New System.Drawing.Size(57, 12)
        Me.UltraLabel35.TabIndex = 39
        Me.UltraLabel35.Tag = "optional"
        Me.UltraLabel35.Text = "<Dbtr><Nm>"
        '
        'UltraLabel36
        '
        Appearance103.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel36.Appearance = Appearance103
        Me.UltraLabel36.AutoSize = True
        Me.UltraLabel36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel36.Location = New System.Drawing.Point(331, 51)
        Me.UltraLabel36.Name = "UltraLabel36"
        Me.UltraLabel36.Size = New System.Drawing.Size(66, 12)
        Me.UltraLabel36.TabIndex = 38
        Me.UltraLabel36.Tag = "optional"
        Me.UltraLabel36.Text = "<EndToEndId>"
        '
        'UltraLabel37
        '
        Appearance104.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel37.Appearance = Appearance104
        Me.UltraLabel37.AutoSize = True
        Me.UltraLabel37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel37.Location = New System.Drawing.Point(331, 28)
        Me.UltraLabel37.Name = "UltraLabel37"
        Me.UltraLabel37.Size = New System.Drawing.Size(51, 12)
        Me.UltraLabel37.TabIndex = 37
        Me.UltraLabel37.Tag = "optional"
        Me.UltraLabel37.Text = "<InstdAmt>"
        '
        'txtMandatDatum
        '
        Appearance105.TextHAlignAsString = "Left"
        Me.txtMandatDatum.Appearance = Appearance105
        Me.txtMandatDatum.DateTime = New Date(2013, 2, 7, 0, 0, 0, 0)
        Me.txtMandatDatum.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtMandatDatum.Location = New System.Drawing.Point(138, 216)
        Me.txtMandatDatum.Name = "txtMandatDatum"
        Me.txtMandatDatum.Size = New System.Drawing.Size(189, 21)
        Me.txtMandatDatum.TabIndex = 20
        Me.txtMandatDatum.Value = New Date(2013, 2, 7, 0, 0, 0, 0)
        '
        'txtMandatID
        '
        Me.txtMandatID.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtMandatID.Location = New System.Drawing.Point(138, 193)
        Me.txtMandatID.MaxLength = 35
        Me.txtMandatID.Name = "txtMandatID"
        Me.txtMandatID.Size = New System.Drawing.Size(189, 21)
        Me.txtMandatID.TabIndex = 19
        '
        'UltraLabel19
        '
        Appearance106.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel19.Appearance = Appearance106
        Me.UltraLabel19.Location = New System.Drawing.Point(6, 220)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel19.TabIndex = 33
        Me.UltraLabel19.Text = "Mandatsdatum"
        '
        'UltraLabel20
        '
        Appearance107.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel20.Appearance = Appearance107
        Me.UltraLabel20.Location = New System.Drawing.Point(6, 197)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel20.TabIndex = 32
        Me.UltraLabel20.Text = "Mandat ID"
        '
        'txtPflichtigerBIC
        '
        Appearance108.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance108.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance108.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton10.Appearance = Appearance108
        Me.txtPflichtigerBIC.ButtonsRight.Add(EditorButton10)
        Me.txtPflichtigerBIC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPflichtigerBIC.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPflichtigerBIC.Location = New System.Drawing.Point(138, 170)
        Me.txtPflichtigerBIC.MaxLength = 11
        Me.txtPflichtigerBIC.Name = "txtPflichtigerBIC"
        Me.txtPflichtigerBIC.Size = New System.Drawing.Size(189, 21)
        Me.txtPflichtigerBIC.TabIndex = 18
        '
        'UltraLabel16
        '
        Appearance109.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel16.Appearance = Appearance109
        Me.UltraLabel16.Location = New System.Drawing.Point(6, 174)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel16.TabIndex = 16
        Me.UltraLabel16.Text = "BIC"
        '
        'txtPflichtigerIban
        '
        Appearance110.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance110.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton11.Appearance = Appearance110
        Me.txtPflichtigerIban.ButtonsRight.Add(EditorButton11)
        Me.txtPflichtigerIban.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPflichtigerIban.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPflichtigerIban.Location = New System.Drawing.Point(138, 147)
        Me.txtPflichtigerIban.MaxLength = 34
        Me.txtPflichtigerIban.Name = "txtPflichtigerIban"
        Me.txtPflichtigerIban.Size = New System.Drawing.Size(189, 21)
        Me.txtPflichtigerIban.TabIndex = 17
        '
        'UltraLabel17
        '
        Appearance111.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel17.Appearance = Appearance111
        Me.UltraLabel17.Location = New System.Drawing.Point(6, 151)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel17.TabIndex = 14
        Me.UltraLabel17.Text = "IBAN"
        '
        'txtPflichtigerName
        '
        Appearance112.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance112.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton12.Appearance = Appearance112
        EditorButton12.Text = "A"
        Me.txtPflichtigerName.ButtonsRight.Add(EditorButton12)
        Me.txtPflichtigerName.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtPflichtigerName.Location = New System.Drawing.Point(138, 124)
        Me.txtPflichtigerName.MaxLength = 70
        Me.txtPflichtigerName.Name = "txtPflichtigerName"
        Me.txtPflichtigerName.Size = New System.Drawing.Size(189, 21)
        Me.txtPflichtigerName.TabIndex = 16
        '
        'UltraLabel18
        '
        Appearance113.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel18.Appearance = Appearance113
        Me.UltraLabel18.Location = New System.Drawing.Point(6, 128)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel18.TabIndex = 12
        Me.UltraLabel18.Text = "Zahlungspflichtiger"
        '
        'txtVerwendung
        '
        Me.txtVerwendung.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtVerwendung.Location = New System.Drawing.Point(138, 70)
        Me.txtVerwendung.MaxLength = 140
        Me.txtVerwendung.Multiline = True
        Me.txtVerwendung.Name = "txtVerwendung"
        Me.txtVerwendung.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVerwendung.Size = New System.Drawing.Size(189, 52)
        Me.txtVerwendung.TabIndex = 15
        '
        'UltraLabel6
        '
        Appearance114.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance114
        Me.UltraLabel6.Location = New System.Drawing.Point(6, 74)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel6.TabIndex = 10
        Me.UltraLabel6.Text = "Verwendungszweck"
        '
        'txtEndToEnd
        '
        Me.txtEndToEnd.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtEndToEnd.Location = New System.Drawing.Point(138, 47)
        Me.txtEndToEnd.MaxLength = 35
        Me.txtEndToEnd.Name = "txtEndToEnd"
        Me.txtEndToEnd.Size = New System.Drawing.Size(189, 21)
        Me.txtEndToEnd.TabIndex = 14
        '
        'UltraLabel8
        '
        Appearance115.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Appearance = Appearance115
        Me.UltraLabel8.Location = New System.Drawing.Point(6, 51)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel8.TabIndex = 8
        Me.UltraLabel8.Text = "Eindeutige Referenz"
        '
        'UltraLabel15
        '
        Appearance116.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel15.Appearance = Appearance116
        Me.UltraLabel15.Location = New System.Drawing.Point(6, 28)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel15.TabIndex = 7
        Me.UltraLabel15.Text = "Zahlungsbetrag"
        '
        'groupLS
        '
        Me.groupLS.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.groupLS.Controls.Add(Me.grpPaymentInformation)
        Me.groupLS.Controls.Add(Me.grpTransactionen)
        Me.groupLS.Controls.Add(Me.grpGroupHeader)
        Me.groupLS.Dock = System.Windows.Forms.DockStyle.Left
        Me.groupLS.Location = New System.Drawing.Point(635, 0)
        Me.groupLS.Name = "groupLS"
        Me.groupLS.Size = New System.Drawing.Size(462, 671)
        Me.groupLS.TabIndex = 2
        Me.groupLS.Visible = False
        '
        'm_aTreeView
        '
        Me.m_aTreeView.BackColor = System.Drawing.Color.WhiteSmoke
        Me.m_aTreeView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m_aTreeView.FullRowSelect = True
        Me.m_aTreeView.Location = New System.Drawing.Point(3, 81)
        Me.m_aTreeView.Name = "m_aTreeView"
        Me.m_aTreeView.Size = New System.Drawing.Size(362, 585)
        Me.m_aTreeView.TabIndex = 2
        '
        'groupTree
        '
        Appearance117.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance117.BackColor2 = System.Drawing.Color.LightGray
        Me.groupTree.ContentAreaAppearance = Appearance117
        Me.groupTree.Controls.Add(Me.groupWait)
        Me.groupTree.Controls.Add(Me.tvDummy)
        Me.groupTree.Controls.Add(Me.m_aTreeView)
        Me.groupTree.Controls.Add(Me.UltraGroupBox3)
        Me.groupTree.Dock = System.Windows.Forms.DockStyle.Left
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance118.FontData.BoldAsString = "True"
        Me.groupTree.HeaderAppearance = Appearance118
        Me.groupTree.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.groupTree.Location = New System.Drawing.Point(267, 0)
        Me.groupTree.Name = "groupTree"
        Me.groupTree.Size = New System.Drawing.Size(368, 671)
        Me.groupTree.TabIndex = 1
        Me.groupTree.Text = "SEPA Struktur"
        Me.groupTree.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'groupWait
        '
        Appearance119.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.groupWait.Appearance = Appearance119
        Me.groupWait.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Me.groupWait.Controls.Add(Me.bar)
        Me.groupWait.Controls.Add(Me.txtStatus)
        Me.groupWait.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.groupWait.Location = New System.Drawing.Point(8, 131)
        Me.groupWait.Name = "groupWait"
        Me.groupWait.Size = New System.Drawing.Size(351, 102)
        Me.groupWait.TabIndex = 22
        Me.groupWait.Text = "Statusmeldung"
        Me.groupWait.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.groupWait.Visible = False
        '
        'bar
        '
        Me.bar.Location = New System.Drawing.Point(4, 82)
        Me.bar.Name = "bar"
        Me.bar.Size = New System.Drawing.Size(343, 14)
        Me.bar.Style = CType(0, Infragistics.Win.UltraWinProgressBar.ProgressBarStyle)
        Me.bar.TabIndex = 1
        Me.bar.Text = "[Formatted]"
        '
        'txtStatus
        '
        Appearance120.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance120.BackColor2 = System.Drawing.Color.White
        Appearance120.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance120.TextHAlignAsString = "Center"
        Me.txtStatus.Appearance = Appearance120
        Me.txtStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtStatus.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.txtStatus.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(4, 23)
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(343, 54)
        Me.txtStatus.TabIndex = 0
        Me.txtStatus.Text = "XML Liste wird erstmalig gefüllt"
        '
        'tvDummy
        '
        Me.tvDummy.Location = New System.Drawing.Point(3, 83)
        Me.tvDummy.Name = "tvDummy"
        Me.tvDummy.Size = New System.Drawing.Size(362, 583)
        Me.tvDummy.TabIndex = 20
        Me.tvDummy.Visible = False
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.groupSuche)
        Me.UltraGroupBox3.Controls.Add(Me.btnXML)
        Me.UltraGroupBox3.Controls.Add(Me.btnExpand)
        Me.UltraGroupBox3.Controls.Add(Me.btnDelTX)
        Me.UltraGroupBox3.Controls.Add(Me.btnNeuTX)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(2, 20)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(364, 56)
        Me.UltraGroupBox3.TabIndex = 3
        '
        'groupSuche
        '
        Me.groupSuche.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.groupSuche.Controls.Add(Me.Label1)
        Me.groupSuche.Controls.Add(Me.btnSucheNaechstes)
        Me.groupSuche.Controls.Add(Me.lblTreffer)
        Me.groupSuche.Controls.Add(Me.txtSuchen)
        Me.groupSuche.Location = New System.Drawing.Point(6, 28)
        Me.groupSuche.Name = "groupSuche"
        Me.groupSuche.Size = New System.Drawing.Size(352, 28)
        Me.groupSuche.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Suche"
        '
        'btnSucheNaechstes
        '
        Me.btnSucheNaechstes.ButtonStyle = CType(23, Infragistics.Win.UIElementButtonStyle)
        Me.btnSucheNaechstes.Enabled = False
        Me.btnSucheNaechstes.Location = New System.Drawing.Point(236, 3)
        Me.btnSucheNaechstes.Name = "btnSucheNaechstes"
        Me.btnSucheNaechstes.Size = New System.Drawing.Size(105, 22)
        Me.btnSucheNaechstes.TabIndex = 31
        Me.btnSucheNaechstes.Text = "Nächstes suchen"
        Me.btnSucheNaechstes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTreffer
        '
        Me.lblTreffer.AutoSize = True
        Me.lblTreffer.Location = New System.Drawing.Point(169, 8)
        Me.lblTreffer.Name = "lblTreffer"
        Me.lblTreffer.Size = New System.Drawing.Size(10, 13)
        Me.lblTreffer.TabIndex = 32
        Me.lblTreffer.Text = "-"
        '
        'txtSuchen
        '
        Appearance121.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance121.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance121.Image = "suche.ico"
        Appearance121.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance121.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton13.Appearance = Appearance121
        Me.txtSuchen.ButtonsRight.Add(EditorButton13)
        Me.txtSuchen.DisplayStyle = CType(6, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtSuchen.ImageList = Me.ImageList1
        Me.txtSuchen.Location = New System.Drawing.Point(50, 3)
        Me.txtSuchen.MaxLength = 50
        Me.txtSuchen.Name = "txtSuchen"
        Me.txtSuchen.Size = New System.Drawing.Size(113, 21)
        Me.txtSuchen.TabIndex = 29
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder-2.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder-table.ico")
        Me.ImageList1.Images.SetKeyName(2, "recentfiles")
        Me.ImageList1.Images.SetKeyName(3, "showchecked")
        Me.ImageList1.Images.SetKeyName(4, "showunchecked")
        Me.ImageList1.Images.SetKeyName(5, "reg")
        Me.ImageList1.Images.SetKeyName(6, "hilfe")
        Me.ImageList1.Images.SetKeyName(7, "ueber")
        Me.ImageList1.Images.SetKeyName(8, "online")
        Me.ImageList1.Images.SetKeyName(9, "folder-remote-ftp.ico")
        Me.ImageList1.Images.SetKeyName(10, "druck.ico")
        Me.ImageList1.Images.SetKeyName(11, "suche.ico")
        '
        'btnXML
        '
        Me.btnXML.ButtonStyle = CType(25, Infragistics.Win.UIElementButtonStyle)
        Me.btnXML.Enabled = False
        Me.btnXML.Location = New System.Drawing.Point(240, 3)
        Me.btnXML.Name = "btnXML"
        Me.btnXML.Size = New System.Drawing.Size(56, 22)
        Me.btnXML.TabIndex = 28
        Me.btnXML.Text = "XML"
        Me.btnXML.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExpand
        '
        Me.btnExpand.ButtonStyle = CType(25, Infragistics.Win.UIElementButtonStyle)
        Me.btnExpand.Enabled = False
        Me.btnExpand.Location = New System.Drawing.Point(302, 2)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(56, 22)
        Me.btnExpand.TabIndex = 26
        Me.btnExpand.Text = "auf"
        Me.btnExpand.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDelTX
        '
        Me.btnDelTX.ButtonStyle = CType(25, Infragistics.Win.UIElementButtonStyle)
        Me.btnDelTX.Enabled = False
        Me.btnDelTX.Location = New System.Drawing.Point(68, 2)
        Me.btnDelTX.Name = "btnDelTX"
        Me.btnDelTX.Size = New System.Drawing.Size(56, 23)
        Me.btnDelTX.TabIndex = 25
        Me.btnDelTX.Text = "Löschen"
        Me.btnDelTX.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnNeuTX
        '
        Me.btnNeuTX.ButtonStyle = CType(25, Infragistics.Win.UIElementButtonStyle)
        Me.btnNeuTX.Enabled = False
        Me.btnNeuTX.Location = New System.Drawing.Point(6, 2)
        Me.btnNeuTX.Name = "btnNeuTX"
        Me.btnNeuTX.Size = New System.Drawing.Size(56, 23)
        Me.btnNeuTX.TabIndex = 24
        Me.btnNeuTX.Text = "Neu"
        Me.btnNeuTX.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDummy
        '
        Me.txtDummy.DisplayStyle = CType(6, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtDummy.Location = New System.Drawing.Point(835, 77)
        Me.txtDummy.MaxLength = 35
        Me.txtDummy.Name = "txtDummy"
        Me.txtDummy.ReadOnly = True
        Me.txtDummy.Size = New System.Drawing.Size(189, 21)
        Me.txtDummy.TabIndex = 18
        Me.txtDummy.Visible = False
        '
        'exBar
        '
        Me.exBar.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[True]
        Me.exBar.AnimationSpeed = CType(2, Infragistics.Win.UltraWinExplorerBar.AnimationSpeed)
        Me.exBar.BorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.exBar.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.exBar.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarItem1.Key = "openXML"
        Appearance122.Image = "folder-2.ico"
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance122
        UltraExplorerBarItem1.Settings.Style = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemStyle)
        UltraExplorerBarItem1.Text = "Öffnen"
        UltraExplorerBarItem2.Key = "saveXML"
        Appearance123.Image = "folder-table.ico"
        UltraExplorerBarItem2.Settings.AppearancesSmall.ActiveAppearance = Appearance123
        Appearance124.Image = "folder-table.ico"
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance124
        UltraExplorerBarItem2.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem2.Settings.Style = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemStyle)
        UltraExplorerBarItem2.Text = "Sichern"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2})
        UltraExplorerBarGroup1.Key = "datei"
        UltraExplorerBarGroup1.Settings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[True]
        UltraExplorerBarGroup1.Text = "Datei"
        UltraExplorerBarGroup2.ItemSettings.Style = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemStyle)
        UltraExplorerBarGroup2.Key = "recent"
        UltraExplorerBarGroup2.Settings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[True]
        UltraExplorerBarGroup2.Text = "zuletzt verwendet"
        UltraExplorerBarItem3.Key = "Begleitzettel"
        Appearance125.Image = "druck.ico"
        UltraExplorerBarItem3.Settings.AppearancesSmall.Appearance = Appearance125
        UltraExplorerBarItem3.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem3.Text = "Begleitzettel"
        UltraExplorerBarItem4.Key = "Inhaltsliste"
        Appearance126.Image = "druck.ico"
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance126
        UltraExplorerBarItem4.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem4.Text = "Inhaltsliste"
        UltraExplorerBarItem4.Visible = False
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem3, UltraExplorerBarItem4})
        UltraExplorerBarGroup3.Key = "Druck"
        UltraExplorerBarGroup3.Text = "Druck"
        UltraExplorerBarItem5.Key = "ibanbic"
        Appearance127.Image = "ueber"
        UltraExplorerBarItem5.Settings.AppearancesSmall.Appearance = Appearance127
        UltraExplorerBarItem5.Text = "IBAN / BIC"
        UltraExplorerBarItem6.Key = "fehler"
        Appearance128.Image = "ueber"
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance128
        UltraExplorerBarItem6.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem6.Text = "Fehlerübersicht"
        UltraExplorerBarGroup4.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem5, UltraExplorerBarItem6})
        UltraExplorerBarGroup4.Key = "Tools"
        UltraExplorerBarGroup4.Text = "Tools"
        UltraExplorerBarGroup5.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarItem7.Key = "showxmltag"
        UltraExplorerBarItem7.Settings.AppearancesSmall.Tag = False
        UltraExplorerBarItem7.Settings.ReserveImageSpace = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem7.Settings.ShowInkButton = CType(3, Infragistics.Win.ShowInkButton)
        UltraExplorerBarItem7.Settings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem7.Text = "Zeige XML Tags"
        UltraExplorerBarGroup5.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem7})
        UltraExplorerBarGroup5.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[True]
        UltraExplorerBarGroup5.ItemSettings.Style = CType(2, Infragistics.Win.UltraWinExplorerBar.ItemStyle)
        UltraExplorerBarGroup5.Key = "konfiguration"
        UltraExplorerBarGroup5.Settings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[True]
        UltraExplorerBarGroup5.Settings.BorderStyleItemArea = CType(1, Infragistics.Win.UIElementBorderStyle)
        UltraExplorerBarGroup5.Settings.ContainerHeight = 156
        UltraExplorerBarGroup5.Settings.ShowInkButton = CType(3, Infragistics.Win.ShowInkButton)
        UltraExplorerBarGroup5.Settings.Style = CType(6, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        UltraExplorerBarGroup5.Text = "Konfiguration"
        UltraExplorerBarItem8.Key = "onlineupdate"
        Appearance129.Image = "online"
        UltraExplorerBarItem8.Settings.AppearancesSmall.Appearance = Appearance129
        UltraExplorerBarItem8.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem8.Text = "Online Update"
        UltraExplorerBarItem9.Key = "blzdatei"
        Appearance130.Image = "online"
        UltraExplorerBarItem9.Settings.AppearancesSmall.Appearance = Appearance130
        UltraExplorerBarItem9.Text = "Download BLZ Datei"
        UltraExplorerBarGroup6.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem8, UltraExplorerBarItem9})
        UltraExplorerBarGroup6.Key = "online"
        UltraExplorerBarGroup6.Text = "Online"
        UltraExplorerBarItem10.Key = "hilfe"
        Appearance131.Image = "ueber"
        UltraExplorerBarItem10.Settings.AppearancesSmall.Appearance = Appearance131
        UltraExplorerBarItem10.Text = "Hilfe"
        UltraExplorerBarItem11.Key = "registrieren"
        Appearance132.Image = "reg"
        UltraExplorerBarItem11.Settings.AppearancesSmall.Appearance = Appearance132
        UltraExplorerBarItem11.Text = "Registrieren"
        UltraExplorerBarItem12.Key = "ueber"
        Appearance133.Image = "hilfe"
        UltraExplorerBarItem12.Settings.AppearancesSmall.Appearance = Appearance133
        UltraExplorerBarItem12.Text = "Über"
        UltraExplorerBarGroup7.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem10, UltraExplorerBarItem11, UltraExplorerBarItem12})
        UltraExplorerBarGroup7.Key = "hilfe"
        UltraExplorerBarGroup7.Text = "Hilfe / Registrierung"
        UltraExplorerBarGroup8.Expanded = False
        UltraExplorerBarGroup8.Key = "beenden"
        UltraExplorerBarGroup8.Settings.HeaderButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        UltraExplorerBarGroup8.Settings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup8.Text = "Beenden"
        Me.exBar.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4, UltraExplorerBarGroup5, UltraExplorerBarGroup6, UltraExplorerBarGroup7, UltraExplorerBarGroup8})
        Me.exBar.GroupSettings.BorderStyleItemArea = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.exBar.GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.[True]
        Me.exBar.GroupSettings.Style = CType(2, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.exBar.GroupSpacing = 5
        Me.exBar.ImageListSmall = Me.ImageList1
        Me.exBar.Location = New System.Drawing.Point(0, 0)
        Me.exBar.Margins.Bottom = 5
        Me.exBar.Margins.Left = 5
        Me.exBar.Margins.Right = 5
        Me.exBar.Margins.Top = 5
        Me.exBar.Name = "exBar"
        Me.exBar.NavigationAllowGroupReorder = False
        Me.exBar.ShowDefaultContextMenu = False
        Me.exBar.Size = New System.Drawing.Size(267, 671)
        Me.exBar.TabIndex = 0
        Me.exBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.ViewStyle = CType(1, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle)
        '
        'frmSepaForm
        '
        Me.ClientSize = New System.Drawing.Size(1099, 689)
        Me.Controls.Add(Me.groupUb)
        Me.Controls.Add(Me.txtDummy)
        Me.Controls.Add(Me.groupLS)
        Me.Controls.Add(Me.groupTree)
        Me.Controls.Add(Me.exBar)
        Me.Controls.Add(Me.statusBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSepaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BraneTro - Editor für SEPA-XML Dateien"
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        CType(Me.chkErsetzeBIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIBANOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoProxy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMultiDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXMLTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpGroupHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGroupHeader.ResumeLayout(False)
        Me.grpGroupHeader.PerformLayout()
        CType(Me.txtInitGPtyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtControlSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumberofTransaktions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreationDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMsgID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupUb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupUb.ResumeLayout(False)
        CType(Me.grpTransactionenU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTransactionenU.ResumeLayout(False)
        Me.grpTransactionenU.PerformLayout()
        CType(Me.txtZahlungsbetragU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPflichtigerBICU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPflichtigerIbanU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPflichtigerNameU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVerwendungU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndToEndU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPaymentInformationU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaymentInformationU.ResumeLayout(False)
        Me.grpPaymentInformationU.PerformLayout()
        CType(Me.txtFaelligkeitsdatumU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBatchbookingU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditorBICU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditorIBANU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditorNameU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentIDU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpGroupHeaderU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGroupHeaderU.ResumeLayout(False)
        Me.grpGroupHeaderU.PerformLayout()
        CType(Me.txtInitGPtyNameU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtControlSumU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumberofTransaktionsU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreationDateU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMsgIDU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPaymentInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaymentInformation.ResumeLayout(False)
        Me.grpPaymentInformation.PerformLayout()
        CType(Me.txtSepaArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaelligkeitsdatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSequenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGlaeubigerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBatchbooking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditorBIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditorIBAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditorName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpTransactionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTransactionen.ResumeLayout(False)
        Me.grpTransactionen.PerformLayout()
        CType(Me.txtGlaeubigerIDTX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZahlungsbetrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandatDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandatID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPflichtigerBIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPflichtigerIban, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPflichtigerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVerwendung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndToEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupLS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupLS.ResumeLayout(False)
        CType(Me.groupTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupTree.ResumeLayout(False)
        CType(Me.groupWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupWait.ResumeLayout(False)
        Me.groupWait.PerformLayout()
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.groupSuche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupSuche.ResumeLayout(False)
        Me.groupSuche.PerformLayout()
        CType(Me.txtSuchen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDummy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.exBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
