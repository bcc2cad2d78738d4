Option Strict Off
Option Explicit On

Partial Public Class Document
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "Document"
        Me.Prefix = ""
        Me.Namespace = "urn:swift:xsd:$pain.001.002.02"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableId = New IdDataTable()
        MyBase.Tables.Add(Me.tableId)
        Me.tableFinInstnId = New FinInstnIdDataTable()
        MyBase.Tables.Add(Me.tableFinInstnId)
        Me.table_pain_001_001_02 = New _pain_001_001_02DataTable()
        MyBase.Tables.Add(Me.table_pain_001_001_02)
        Me.tableGrpHdr = New GrpHdrDataTable()
        MyBase.Tables.Add(Me.tableGrpHdr)
        Me.tableInitgPty = New InitgPtyDataTable()
        MyBase.Tables.Add(Me.tableInitgPty)
        Me.tablePmtInf = New PmtInfDataTable()
        MyBase.Tables.Add(Me.tablePmtInf)
        Me.tablePmtTpInf = New PmtTpInfDataTable()
        MyBase.Tables.Add(Me.tablePmtTpInf)
        Me.tableSvcLvl = New SvcLvlDataTable()
        MyBase.Tables.Add(Me.tableSvcLvl)
        Me.tableDbtr = New DbtrDataTable()
        MyBase.Tables.Add(Me.tableDbtr)
        Me.tableDbtrAcct = New DbtrAcctDataTable()
        MyBase.Tables.Add(Me.tableDbtrAcct)
        Me.tableDbtrAgt = New DbtrAgtDataTable()
        MyBase.Tables.Add(Me.tableDbtrAgt)
        Me.tableCdtTrfTxInf = New CdtTrfTxInfDataTable()
        MyBase.Tables.Add(Me.tableCdtTrfTxInf)
        Me.tablePmtId = New PmtIdDataTable()
        MyBase.Tables.Add(Me.tablePmtId)
        Me.tableAmt = New AmtDataTable()
        MyBase.Tables.Add(Me.tableAmt)
        Me.tableInstdAmt = New InstdAmtDataTable()
        MyBase.Tables.Add(Me.tableInstdAmt)
        Me.tableCdtrAgt = New CdtrAgtDataTable()
        MyBase.Tables.Add(Me.tableCdtrAgt)
        Me.tableCdtr = New CdtrDataTable()
        MyBase.Tables.Add(Me.tableCdtr)
        Me.tableCdtrAcct = New CdtrAcctDataTable()
        MyBase.Tables.Add(Me.tableCdtrAcct)
        Me.tableRmtInf = New RmtInfDataTable()
        MyBase.Tables.Add(Me.tableRmtInf)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("DbtrAcct_Id", New Global.System.Data.DataColumn() {Me.tableDbtrAcct.DbtrAcct_IdColumn}, New Global.System.Data.DataColumn() {Me.tableId.DbtrAcct_IdColumn})
        Me.tableId.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtrAcct_Id", New Global.System.Data.DataColumn() {Me.tableCdtrAcct.CdtrAcct_IdColumn}, New Global.System.Data.DataColumn() {Me.tableId.CdtrAcct_IdColumn})
        Me.tableId.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("DbtrAgt_FinInstnId", New Global.System.Data.DataColumn() {Me.tableDbtrAgt.DbtrAgt_IdColumn}, New Global.System.Data.DataColumn() {Me.tableFinInstnId.DbtrAgt_IdColumn})
        Me.tableFinInstnId.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtrAgt_FinInstnId", New Global.System.Data.DataColumn() {Me.tableCdtrAgt.CdtrAgt_IdColumn}, New Global.System.Data.DataColumn() {Me.tableFinInstnId.CdtrAgt_IdColumn})
        Me.tableFinInstnId.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("pain.001.001.02_GrpHdr", New Global.System.Data.DataColumn() {Me.table_pain_001_001_02._pain_001_001_02_IdColumn}, New Global.System.Data.DataColumn() {Me.tableGrpHdr._pain_001_001_02_IdColumn})
        Me.tableGrpHdr.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("GrpHdr_InitgPty", New Global.System.Data.DataColumn() {Me.tableGrpHdr.GrpHdr_IdColumn}, New Global.System.Data.DataColumn() {Me.tableInitgPty.GrpHdr_IdColumn})
        Me.tableInitgPty.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("pain.001.001.02_PmtInf", New Global.System.Data.DataColumn() {Me.table_pain_001_001_02._pain_001_001_02_IdColumn}, New Global.System.Data.DataColumn() {Me.tablePmtInf._pain_001_001_02_IdColumn})
        Me.tablePmtInf.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("PmtInf_PmtTpInf", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tablePmtTpInf.PmtInf_IdColumn})
        Me.tablePmtTpInf.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("PmtTpInf_SvcLvl", New Global.System.Data.DataColumn() {Me.tablePmtTpInf.PmtTpInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableSvcLvl.PmtTpInf_IdColumn})
        Me.tableSvcLvl.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("PmtInf_Dbtr", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableDbtr.PmtInf_IdColumn})
        Me.tableDbtr.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("PmtInf_DbtrAcct", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableDbtrAcct.PmtInf_IdColumn})
        Me.tableDbtrAcct.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("PmtInf_DbtrAgt", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableDbtrAgt.PmtInf_IdColumn})
        Me.tableDbtrAgt.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("PmtInf_CdtTrfTxInf", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.PmtInf_IdColumn})
        Me.tableCdtTrfTxInf.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtTrfTxInf_PmtId", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tablePmtId.CdtTrfTxInf_IdColumn})
        Me.tablePmtId.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtTrfTxInf_Amt", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableAmt.CdtTrfTxInf_IdColumn})
        Me.tableAmt.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("Amt_InstdAmt", New Global.System.Data.DataColumn() {Me.tableAmt.Amt_IdColumn}, New Global.System.Data.DataColumn() {Me.tableInstdAmt.Amt_IdColumn})
        Me.tableInstdAmt.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtTrfTxInf_CdtrAgt", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtrAgt.CdtTrfTxInf_IdColumn})
        Me.tableCdtrAgt.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtTrfTxInf_Cdtr", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtr.CdtTrfTxInf_IdColumn})
        Me.tableCdtr.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtTrfTxInf_CdtrAcct", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtrAcct.CdtTrfTxInf_IdColumn})
        Me.tableCdtrAcct.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("CdtTrfTxInf_RmtInf", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableRmtInf.CdtTrfTxInf_IdColumn})
        Me.tableRmtInf.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationDbtrAcct_Id = New Global.System.Data.DataRelation("DbtrAcct_Id", New Global.System.Data.DataColumn() {Me.tableDbtrAcct.DbtrAcct_IdColumn}, New Global.System.Data.DataColumn() {Me.tableId.DbtrAcct_IdColumn}, false)
        Me.relationDbtrAcct_Id.Nested = true
        Me.Relations.Add(Me.relationDbtrAcct_Id)
        Me.relationCdtrAcct_Id = New Global.System.Data.DataRelation("CdtrAcct_Id", New Global.System.Data.DataColumn() {Me.tableCdtrAcct.CdtrAcct_IdColumn}, New Global.System.Data.DataColumn() {Me.tableId.CdtrAcct_IdColumn}, false)
        Me.relationCdtrAcct_Id.Nested = true
        Me.Relations.Add(Me.relationCdtrAcct_Id)
        Me.relationDbtrAgt_FinInstnId = New Global.System.Data.DataRelation("DbtrAgt_FinInstnId", New Global.System.Data.DataColumn() {Me.tableDbtrAgt.DbtrAgt_IdColumn}, New Global.System.Data.DataColumn() {Me.tableFinInstnId.DbtrAgt_IdColumn}, false)
        Me.relationDbtrAgt_FinInstnId.Nested = true
        Me.Relations.Add(Me.relationDbtrAgt_FinInstnId)
        Me.relationCdtrAgt_FinInstnId = New Global.System.Data.DataRelation("CdtrAgt_FinInstnId", New Global.System.Data.DataColumn() {Me.tableCdtrAgt.CdtrAgt_IdColumn}, New Global.System.Data.DataColumn() {Me.tableFinInstnId.CdtrAgt_IdColumn}, false)
        Me.relationCdtrAgt_FinInstnId.Nested = true
        Me.Relations.Add(Me.relationCdtrAgt_FinInstnId)
        Me._relationpain_001_001_02_GrpHdr = New Global.System.Data.DataRelation("pain.001.001.02_GrpHdr", New Global.System.Data.DataColumn() {Me.table_pain_001_001_02._pain_001_001_02_IdColumn}, New Global.System.Data.DataColumn() {Me.tableGrpHdr._pain_001_001_02_IdColumn}, false)
        Me._relationpain_001_001_02_GrpHdr.Nested = true
        Me.Relations.Add(Me._relationpain_001_001_02_GrpHdr)
        Me.relationGrpHdr_InitgPty = New Global.System.Data.DataRelation("GrpHdr_InitgPty", New Global.System.Data.DataColumn() {Me.tableGrpHdr.GrpHdr_IdColumn}, New Global.System.Data.DataColumn() {Me.tableInitgPty.GrpHdr_IdColumn}, false)
        Me.relationGrpHdr_InitgPty.Nested = true
        Me.Relations.Add(Me.relationGrpHdr_InitgPty)
        Me._relationpain_001_001_02_PmtInf = New Global.System.Data.DataRelation("pain.001.001.02_PmtInf", New Global.System.Data.DataColumn() {Me.table_pain_001_001_02._pain_001_001_02_IdColumn}, New Global.System.Data.DataColumn() {Me.tablePmtInf._pain_001_001_02_IdColumn}, false)
        Me._relationpain_001_001_02_PmtInf.Nested = true
        Me.Relations.Add(Me._relationpain_001_001_02_PmtInf)
        Me.relationPmtInf_PmtTpInf = New Global.System.Data.DataRelation("PmtInf_PmtTpInf", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tablePmtTpInf.PmtInf_IdColumn}, false)
        Me.relationPmtInf_PmtTpInf.Nested = true
        Me.Relations.Add(Me.relationPmtInf_PmtTpInf)
        Me.relationPmtTpInf_SvcLvl = New Global.System.Data.DataRelation("PmtTpInf_SvcLvl", New Global.System.Data.DataColumn() {Me.tablePmtTpInf.PmtTpInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableSvcLvl.PmtTpInf_IdColumn}, false)
        Me.relationPmtTpInf_SvcLvl.Nested = true
        Me.Relations.Add(Me.relationPmtTpInf_SvcLvl)
        Me.relationPmtInf_Dbtr = New Global.System.Data.DataRelation("PmtInf_Dbtr", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableDbtr.PmtInf_IdColumn}, false)
        Me.relationPmtInf_Dbtr.Nested = true
        Me.Relations.Add(Me.relationPmtInf_Dbtr)
        Me.relationPmtInf_DbtrAcct = New Global.System.Data.DataRelation("PmtInf_DbtrAcct", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableDbtrAcct.PmtInf_IdColumn}, false)
        Me.relationPmtInf_DbtrAcct.Nested = true
        Me.Relations.Add(Me.relationPmtInf_DbtrAcct)
        Me.relationPmtInf_DbtrAgt = New Global.System.Data.DataRelation("PmtInf_DbtrAgt", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableDbtrAgt.PmtInf_IdColumn}, false)
        Me.relationPmtInf_DbtrAgt.Nested = true
        Me.Relations.Add(Me.relationPmtInf_DbtrAgt)
        Me.relationPmtInf_CdtTrfTxInf = New Global.System.Data.DataRelation("PmtInf_CdtTrfTxInf", New Global.System.Data.DataColumn() {Me.tablePmtInf.PmtInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.PmtInf_IdColumn}, false)
        Me.relationPmtInf_CdtTrfTxInf.Nested = true
        Me.Relations.Add(Me.relationPmtInf_CdtTrfTxInf)
        Me.relationCdtTrfTxInf_PmtId = New Global.System.Data.DataRelation("CdtTrfTxInf_PmtId", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tablePmtId.CdtTrfTxInf_IdColumn}, false)
        Me.relationCdtTrfTxInf_PmtId.Nested = true
        Me.Relations.Add(Me.relationCdtTrfTxInf_PmtId)
        Me.relationCdtTrfTxInf_Amt = New Global.System.Data.DataRelation("CdtTrfTxInf_Amt", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableAmt.CdtTrfTxInf_IdColumn}, false)
        Me.relationCdtTrfTxInf_Amt.Nested = true
        Me.Relations.Add(Me.relationCdtTrfTxInf_Amt)
        Me.relationAmt_InstdAmt = New Global.System.Data.DataRelation("Amt_InstdAmt", New Global.System.Data.DataColumn() {Me.tableAmt.Amt_IdColumn}, New Global.System.Data.DataColumn() {Me.tableInstdAmt.Amt_IdColumn}, false)
        Me.relationAmt_InstdAmt.Nested = true
        Me.Relations.Add(Me.relationAmt_InstdAmt)
        Me.relationCdtTrfTxInf_CdtrAgt = New Global.System.Data.DataRelation("CdtTrfTxInf_CdtrAgt", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtrAgt.CdtTrfTxInf_IdColumn}, false)
        Me.relationCdtTrfTxInf_CdtrAgt.Nested = true
        Me.Relations.Add(Me.relationCdtTrfTxInf_CdtrAgt)
        Me.relationCdtTrfTxInf_Cdtr = New Global.System.Data.DataRelation("CdtTrfTxInf_Cdtr", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtr.CdtTrfTxInf_IdColumn}, false)
        Me.relationCdtTrfTxInf_Cdtr.Nested = true
        Me.Relations.Add(Me.relationCdtTrfTxInf_Cdtr)
        Me.relationCdtTrfTxInf_CdtrAcct = New Global.System.Data.DataRelation("CdtTrfTxInf_CdtrAcct", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableCdtrAcct.CdtTrfTxInf_IdColumn}, false)
        Me.relationCdtTrfTxInf_CdtrAcct.Nested = true
        Me.Relations.Add(Me.relationCdtTrfTxInf_CdtrAcct)
        Me.relationCdtTrfTxInf_RmtInf = New Global.System.Data.DataRelation("CdtTrfTxInf_RmtInf", New Global.System.Data.DataColumn() {Me.tableCdtTrfTxInf.CdtTrfTxInf_IdColumn}, New Global.System.Data.DataColumn() {Me.tableRmtInf.CdtTrfTxInf_IdColumn}, false)
        Me.relationCdtTrfTxInf_RmtInf.Nested = true
        Me.Relations.Add(Me.relationCdtTrfTxInf_RmtInf)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeId() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFinInstnId() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerialize_pain_001_001_02() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeGrpHdr() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeInitgPty() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePmtInf() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePmtTpInf() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSvcLvl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDbtr() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDbtrAcct() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDbtrAgt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCdtTrfTxInf() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePmtId() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeAmt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeInstdAmt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCdtrAgt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCdtr() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCdtrAcct() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeRmtInf() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Document = New Document()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class IdDataTable
        Inherits Global.System.Data.TypedTableBase(Of IdRow)
        
        Private columnIBAN As Global.System.Data.DataColumn
        
        Private columnDbtrAcct_Id As Global.System.Data.DataColumn
        
        Private columnCdtrAcct_Id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Id"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event IdRowChanging As IdRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event IdRowChanged As IdRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event IdRowDeleting As IdRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event IdRowDeleted As IdRowChangeEventHandler
        
    End Class
    
    
End Class
