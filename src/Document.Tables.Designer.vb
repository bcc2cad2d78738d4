'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Document"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class Document
    Inherits Global.System.Data.DataSet
    
    Private tableId As IdDataTable
    
    Private tableFinInstnId As FinInstnIdDataTable
    
    Private table_pain_001_001_02 As _pain_001_001_02DataTable
    
    Private tableGrpHdr As GrpHdrDataTable
    
    Private tableInitgPty As InitgPtyDataTable
    
    Private tablePmtInf As PmtInfDataTable
    
    Private tablePmtTpInf As PmtTpInfDataTable
    
    Private tableSvcLvl As SvcLvlDataTable
    
    Private tableDbtr As DbtrDataTable
    
    Private tableDbtrAcct As DbtrAcctDataTable
    
    Private tableDbtrAgt As DbtrAgtDataTable
    
    Private tableCdtTrfTxInf As CdtTrfTxInfDataTable
    
    Private tablePmtId As PmtIdDataTable
    
    Private tableAmt As AmtDataTable
    
    Private tableInstdAmt As InstdAmtDataTable
    
    Private tableCdtrAgt As CdtrAgtDataTable
    
    Private tableCdtr As CdtrDataTable
    
    Private tableCdtrAcct As CdtrAcctDataTable
    
    Private tableRmtInf As RmtInfDataTable
    
    Private relationDbtrAcct_Id As Global.System.Data.DataRelation
    
    Private relationCdtrAcct_Id As Global.System.Data.DataRelation
    
    Private relationDbtrAgt_FinInstnId As Global.System.Data.DataRelation
    
    Private relationCdtrAgt_FinInstnId As Global.System.Data.DataRelation
    
    Private _relationpain_001_001_02_GrpHdr As Global.System.Data.DataRelation
    
    Private relationGrpHdr_InitgPty As Global.System.Data.DataRelation
    
    Private _relationpain_001_001_02_PmtInf As Global.System.Data.DataRelation
    
    Private relationPmtInf_PmtTpInf As Global.System.Data.DataRelation
    
    Private relationPmtTpInf_SvcLvl As Global.System.Data.DataRelation
    
    Private relationPmtInf_Dbtr As Global.System.Data.DataRelation
    
    Private relationPmtInf_DbtrAcct As Global.System.Data.DataRelation
    
    Private relationPmtInf_DbtrAgt As Global.System.Data.DataRelation
    
    Private relationPmtInf_CdtTrfTxInf As Global.System.Data.DataRelation
    
    Private relationCdtTrfTxInf_PmtId As Global.System.Data.DataRelation
    
    Private relationCdtTrfTxInf_Amt As Global.System.Data.DataRelation
    
    Private relationAmt_InstdAmt As Global.System.Data.DataRelation
    
    Private relationCdtTrfTxInf_CdtrAgt As Global.System.Data.DataRelation
    
    Private relationCdtTrfTxInf_Cdtr As Global.System.Data.DataRelation
    
    Private relationCdtTrfTxInf_CdtrAcct As Global.System.Data.DataRelation
    
    Private relationCdtTrfTxInf_RmtInf As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Id")) Is Nothing) Then
                MyBase.Tables.Add(New IdDataTable(ds.Tables("Id")))
            End If
            If (Not (ds.Tables("FinInstnId")) Is Nothing) Then
                MyBase.Tables.Add(New FinInstnIdDataTable(ds.Tables("FinInstnId")))
            End If
            If (Not (ds.Tables("pain.001.001.02")) Is Nothing) Then
                MyBase.Tables.Add(New _pain_001_001_02DataTable(ds.Tables("pain.001.001.02")))
            End If
            If (Not (ds.Tables("GrpHdr")) Is Nothing) Then
                MyBase.Tables.Add(New GrpHdrDataTable(ds.Tables("GrpHdr")))
            End If
            If (Not (ds.Tables("InitgPty")) Is Nothing) Then
                MyBase.Tables.Add(New InitgPtyDataTable(ds.Tables("InitgPty")))
            End If
            If (Not (ds.Tables("PmtInf")) Is Nothing) Then
                MyBase.Tables.Add(New PmtInfDataTable(ds.Tables("PmtInf")))
            End If
            If (Not (ds.Tables("PmtTpInf")) Is Nothing) Then
                MyBase.Tables.Add(New PmtTpInfDataTable(ds.Tables("PmtTpInf")))
            End If
            If (Not (ds.Tables("SvcLvl")) Is Nothing) Then
                MyBase.Tables.Add(New SvcLvlDataTable(ds.Tables("SvcLvl")))
            End If
            If (Not (ds.Tables("Dbtr")) Is Nothing) Then
                MyBase.Tables.Add(New DbtrDataTable(ds.Tables("Dbtr")))
            End If
            If (Not (ds.Tables("DbtrAcct")) Is Nothing) Then
                MyBase.Tables.Add(New DbtrAcctDataTable(ds.Tables("DbtrAcct")))
            End If
            If (Not (ds.Tables("DbtrAgt")) Is Nothing) Then
                MyBase.Tables.Add(New DbtrAgtDataTable(ds.Tables("DbtrAgt")))
            End If
            If (Not (ds.Tables("CdtTrfTxInf")) Is Nothing) Then
                MyBase.Tables.Add(New CdtTrfTxInfDataTable(ds.Tables("CdtTrfTxInf")))
            End If
            If (Not (ds.Tables("PmtId")) Is Nothing) Then
                MyBase.Tables.Add(New PmtIdDataTable(ds.Tables("PmtId")))
            End If
            If (Not (ds.Tables("Amt")) Is Nothing) Then
                MyBase.Tables.Add(New AmtDataTable(ds.Tables("Amt")))
            End If
            If (Not (ds.Tables("InstdAmt")) Is Nothing) Then
                MyBase.Tables.Add(New InstdAmtDataTable(ds.Tables("InstdAmt")))
            End If
            If (Not (ds.Tables("CdtrAgt")) Is Nothing) Then
                MyBase.Tables.Add(New CdtrAgtDataTable(ds.Tables("CdtrAgt")))
            End If
            If (Not (ds.Tables("Cdtr")) Is Nothing) Then
                MyBase.Tables.Add(New CdtrDataTable(ds.Tables("Cdtr")))
            End If
            If (Not (ds.Tables("CdtrAcct")) Is Nothing) Then
                MyBase.Tables.Add(New CdtrAcctDataTable(ds.Tables("CdtrAcct")))
            End If
            If (Not (ds.Tables("RmtInf")) Is Nothing) Then
                MyBase.Tables.Add(New RmtInfDataTable(ds.Tables("RmtInf")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Id() As IdDataTable
        Get
            Return Me.tableId
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FinInstnId() As FinInstnIdDataTable
        Get
            Return Me.tableFinInstnId
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _pain_001_001_02() As _pain_001_001_02DataTable
        Get
            Return Me.table_pain_001_001_02
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GrpHdr() As GrpHdrDataTable
        Get
            Return Me.tableGrpHdr
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InitgPty() As InitgPtyDataTable
        Get
            Return Me.tableInitgPty
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PmtInf() As PmtInfDataTable
        Get
            Return Me.tablePmtInf
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PmtTpInf() As PmtTpInfDataTable
        Get
            Return Me.tablePmtTpInf
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SvcLvl() As SvcLvlDataTable
        Get
            Return Me.tableSvcLvl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dbtr() As DbtrDataTable
        Get
            Return Me.tableDbtr
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DbtrAcct() As DbtrAcctDataTable
        Get
            Return Me.tableDbtrAcct
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DbtrAgt() As DbtrAgtDataTable
        Get
            Return Me.tableDbtrAgt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CdtTrfTxInf() As CdtTrfTxInfDataTable
        Get
            Return Me.tableCdtTrfTxInf
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PmtId() As PmtIdDataTable
        Get
            Return Me.tablePmtId
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Amt() As AmtDataTable
        Get
            Return Me.tableAmt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InstdAmt() As InstdAmtDataTable
        Get
            Return Me.tableInstdAmt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CdtrAgt() As CdtrAgtDataTable
        Get
            Return Me.tableCdtrAgt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Cdtr() As CdtrDataTable
        Get
            Return Me.tableCdtr
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CdtrAcct() As CdtrAcctDataTable
        Get
            Return Me.tableCdtrAcct
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RmtInf() As RmtInfDataTable
        Get
            Return Me.tableRmtInf
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Document = CType(MyBase.Clone,Document)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Id")) Is Nothing) Then
                MyBase.Tables.Add(New IdDataTable(ds.Tables("Id")))
            End If
            If (Not (ds.Tables("FinInstnId")) Is Nothing) Then
                MyBase.Tables.Add(New FinInstnIdDataTable(ds.Tables("FinInstnId")))
            End If
            If (Not (ds.Tables("pain.001.001.02")) Is Nothing) Then
                MyBase.Tables.Add(New _pain_001_001_02DataTable(ds.Tables("pain.001.001.02")))
            End If
            If (Not (ds.Tables("GrpHdr")) Is Nothing) Then
                MyBase.Tables.Add(New GrpHdrDataTable(ds.Tables("GrpHdr")))
            End If
            If (Not (ds.Tables("InitgPty")) Is Nothing) Then
                MyBase.Tables.Add(New InitgPtyDataTable(ds.Tables("InitgPty")))
            End If
            If (Not (ds.Tables("PmtInf")) Is Nothing) Then
                MyBase.Tables.Add(New PmtInfDataTable(ds.Tables("PmtInf")))
            End If
            If (Not (ds.Tables("PmtTpInf")) Is Nothing) Then
                MyBase.Tables.Add(New PmtTpInfDataTable(ds.Tables("PmtTpInf")))
            End If
            If (Not (ds.Tables("SvcLvl")) Is Nothing) Then
                MyBase.Tables.Add(New SvcLvlDataTable(ds.Tables("SvcLvl")))
            End If
            If (Not (ds.Tables("Dbtr")) Is Nothing) Then
                MyBase.Tables.Add(New DbtrDataTable(ds.Tables("Dbtr")))
            End If
            If (Not (ds.Tables("DbtrAcct")) Is Nothing) Then
                MyBase.Tables.Add(New DbtrAcctDataTable(ds.Tables("DbtrAcct")))
            End If
            If (Not (ds.Tables("DbtrAgt")) Is Nothing) Then
                MyBase.Tables.Add(New DbtrAgtDataTable(ds.Tables("DbtrAgt")))
            End If
            If (Not (ds.Tables("CdtTrfTxInf")) Is Nothing) Then
                MyBase.Tables.Add(New CdtTrfTxInfDataTable(ds.Tables("CdtTrfTxInf")))
            End If
            If (Not (ds.Tables("PmtId")) Is Nothing) Then
                MyBase.Tables.Add(New PmtIdDataTable(ds.Tables("PmtId")))
            End If
            If (Not (ds.Tables("Amt")) Is Nothing) Then
                MyBase.Tables.Add(New AmtDataTable(ds.Tables("Amt")))
            End If
            If (Not (ds.Tables("InstdAmt")) Is Nothing) Then
                MyBase.Tables.Add(New InstdAmtDataTable(ds.Tables("InstdAmt")))
            End If
            If (Not (ds.Tables("CdtrAgt")) Is Nothing) Then
                MyBase.Tables.Add(New CdtrAgtDataTable(ds.Tables("CdtrAgt")))
            End If
            If (Not (ds.Tables("Cdtr")) Is Nothing) Then
                MyBase.Tables.Add(New CdtrDataTable(ds.Tables("Cdtr")))
            End If
            If (Not (ds.Tables("CdtrAcct")) Is Nothing) Then
                MyBase.Tables.Add(New CdtrAcctDataTable(ds.Tables("CdtrAcct")))
            End If
            If (Not (ds.Tables("RmtInf")) Is Nothing) Then
                MyBase.Tables.Add(New RmtInfDataTable(ds.Tables("RmtInf")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(initTable As Boolean)
        Me.tableId = CType(MyBase.Tables("Id"),IdDataTable)
        If (initTable = true) Then
            If (Not (Me.tableId) Is Nothing) Then
                Me.tableId.InitVars
            End If
        End If
        Me.tableFinInstnId = CType(MyBase.Tables("FinInstnId"),FinInstnIdDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFinInstnId) Is Nothing) Then
                Me.tableFinInstnId.InitVars
            End If
        End If
        Me.table_pain_001_001_02 = CType(MyBase.Tables("pain.001.001.02"),_pain_001_001_02DataTable)
        If (initTable = true) Then
            If (Not (Me.table_pain_001_001_02) Is Nothing) Then
                Me.table_pain_001_001_02.InitVars
            End If
        End If
        Me.tableGrpHdr = CType(MyBase.Tables("GrpHdr"),GrpHdrDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGrpHdr) Is Nothing) Then
                Me.tableGrpHdr.InitVars
            End If
        End If
        Me.tableInitgPty = CType(MyBase.Tables("InitgPty"),InitgPtyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInitgPty) Is Nothing) Then
                Me.tableInitgPty.InitVars
            End If
        End If
        Me.tablePmtInf = CType(MyBase.Tables("PmtInf"),PmtInfDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePmtInf) Is Nothing) Then
                Me.tablePmtInf.InitVars
            End If
        End If
        Me.tablePmtTpInf = CType(MyBase.Tables("PmtTpInf"),PmtTpInfDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePmtTpInf) Is Nothing) Then
                Me.tablePmtTpInf.InitVars
            End If
        End If
        Me.tableSvcLvl = CType(MyBase.Tables("SvcLvl"),SvcLvlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSvcLvl) Is Nothing) Then
                Me.tableSvcLvl.InitVars
            End If
        End If
        Me.tableDbtr = CType(MyBase.Tables("Dbtr"),DbtrDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDbtr) Is Nothing) Then
                Me.tableDbtr.InitVars
            End If
        End If
        Me.tableDbtrAcct = CType(MyBase.Tables("DbtrAcct"),DbtrAcctDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDbtrAcct) Is Nothing) Then
                Me.tableDbtrAcct.InitVars
            End If
        End If
        Me.tableDbtrAgt = CType(MyBase.Tables("DbtrAgt"),DbtrAgtDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDbtrAgt) Is Nothing) Then
                Me.tableDbtrAgt.InitVars
            End If
        End If
        Me.tableCdtTrfTxInf = CType(MyBase.Tables("CdtTrfTxInf"),CdtTrfTxInfDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCdtTrfTxInf) Is Nothing) Then
                Me.tableCdtTrfTxInf.InitVars
            End If
        End If
        Me.tablePmtId = CType(MyBase.Tables("PmtId"),PmtIdDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePmtId) Is Nothing) Then
                Me.tablePmtId.InitVars
            End If
        End If
        Me.tableAmt = CType(MyBase.Tables("Amt"),AmtDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAmt) Is Nothing) Then
                Me.tableAmt.InitVars
            End If
        End If
        Me.tableInstdAmt = CType(MyBase.Tables("InstdAmt"),InstdAmtDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInstdAmt) Is Nothing) Then
                Me.tableInstdAmt.InitVars
            End If
        End If
        Me.tableCdtrAgt = CType(MyBase.Tables("CdtrAgt"),CdtrAgtDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCdtrAgt) Is Nothing) Then
                Me.tableCdtrAgt.InitVars
            End If
        End If
        Me.tableCdtr = CType(MyBase.Tables("Cdtr"),CdtrDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCdtr) Is Nothing) Then
                Me.tableCdtr.InitVars
            End If
        End If
        Me.tableCdtrAcct = CType(MyBase.Tables("CdtrAcct"),CdtrAcctDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCdtrAcct) Is Nothing) Then
                Me.tableCdtrAcct.InitVars
            End If
        End If
        Me.tableRmtInf = CType(MyBase.Tables("RmtInf"),RmtInfDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRmtInf) Is Nothing) Then
                Me.tableRmtInf.InitVars
            End If
        End If
        Me.relationDbtrAcct_Id = Me.Relations("DbtrAcct_Id")
        Me.relationCdtrAcct_Id = Me.Relations("CdtrAcct_Id")
        Me.relationDbtrAgt_FinInstnId = Me.Relations("DbtrAgt_FinInstnId")
        Me.relationCdtrAgt_FinInstnId = Me.Relations("CdtrAgt_FinInstnId")
        Me._relationpain_001_001_02_GrpHdr = Me.Relations("pain.001.001.02_GrpHdr")
        Me.relationGrpHdr_InitgPty = Me.Relations("GrpHdr_InitgPty")
        Me._relationpain_001_001_02_PmtInf = Me.Relations("pain.001.001.02_PmtInf")
        Me.relationPmtInf_PmtTpInf = Me.Relations("PmtInf_PmtTpInf")
        Me.relationPmtTpInf_SvcLvl = Me.Relations("PmtTpInf_SvcLvl")
        Me.relationPmtInf_Dbtr = Me.Relations("PmtInf_Dbtr")
        Me.relationPmtInf_DbtrAcct = Me.Relations("PmtInf_DbtrAcct")
        Me.relationPmtInf_DbtrAgt = Me.Relations("PmtInf_DbtrAgt")
        Me.relationPmtInf_CdtTrfTxInf = Me.Relations("PmtInf_CdtTrfTxInf")
        Me.relationCdtTrfTxInf_PmtId = Me.Relations("CdtTrfTxInf_PmtId")
        Me.relationCdtTrfTxInf_Amt = Me.Relations("CdtTrfTxInf_Amt")
        Me.relationAmt_InstdAmt = Me.Relations("Amt_InstdAmt")
        Me.relationCdtTrfTxInf_CdtrAgt = Me.Relations("CdtTrfTxInf_CdtrAgt")
        Me.relationCdtTrfTxInf_Cdtr = Me.Relations("CdtTrfTxInf_Cdtr")
        Me.relationCdtTrfTxInf_CdtrAcct = Me.Relations("CdtTrfTxInf_CdtrAcct")
        Me.relationCdtTrfTxInf_RmtInf = Me.Relations("CdtTrfTxInf_RmtInf")
    End Sub
    
End Class
