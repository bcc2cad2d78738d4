' STAND-IN for the outside library Subsembly.Sepa, which no package registry serves (see README.md).
' Written from how BraneTro's forms use it and from the public ISO 20022 structure of pain.001.001.03
' (credit transfer) and pain.008.001.02 (direct debit). This file: the payment initiation, its
' batches (PmtInf) and their payments (CdtTrfTxInf, DrctDbtTxInf). The base class of each level
' reads, checks and writes both kinds; the derived classes give the typed names (Debtor, ...).
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports System.Linq
Imports System.Xml

Namespace Subsembly.Sepa

' A pain.001 or pain.008 message. NumberOfTransactions and ControlSum are computed.
Public MustInherit Class SepaPaymentInitiation
    Inherits SepaMessage
    Private m_sMessageId As String

    Friend Sub New(nType As SepaMessageType, tInformationType As Type)
        MyBase.New(nType)
        PaymentInformations = New SepaPaymentInformations(tInformationType)
        Dim t As DateTime = DateTime.Now
        CreationDateTime = New DateTime(t.Year, t.Month, t.Day, t.Hour, t.Minute, t.Second)
    End Sub

    ' GrpHdr/MsgId, at most 35 characters.
    Public Property MessageIdentification As String
        Get
            Return m_sMessageId
        End Get
        Set(value As String)
            m_sMessageId = SepaCheck.Text(value, 35, "Die Nachrichtenreferenz")
        End Set
    End Property

    Public Property CreationDateTime As DateTime ' a new message: now
    Public ReadOnly Property InitiatingParty As New SepaPartyIdentification()
    Public ReadOnly Property PaymentInformations As SepaPaymentInformations

    Public ReadOnly Property NumberOfTransactions As Integer
        Get
            Return PaymentInformations.Sum(Function(p) p.NumberOfTransactions)
        End Get
    End Property

    Public ReadOnly Property ControlSum As Decimal
        Get
            Return PaymentInformations.Sum(Function(p) p.ControlSum)
        End Get
    End Property

    ' A new, empty batch of this kind; not yet added to PaymentInformations.
    Public MustOverride Function NewPaymentInformation() As SepaPaymentInformation

    Friend Overrides Sub ReadXml(e As XmlElement)
        SepaXmlIn.Locate("GrpHdr", Sub()
                                       MessageIdentification = SepaXmlIn.Text(e, "GrpHdr/MsgId")
                                       CreationDateTime = SepaXmlIn.DateOf(SepaXmlIn.Text(e, "GrpHdr/CreDtTm"))
                                       SepaXmlIn.ReadParty(SepaXmlIn.Element(e, "GrpHdr/InitgPty"), InitiatingParty)
                                   End Sub)
        Dim i As Integer = 0
        For Each aPmtInf As XmlElement In SepaXmlIn.Elements(e, "PmtInf")
            i += 1
            Dim aInfo As SepaPaymentInformation = NewPaymentInformation()
            SepaXmlIn.Locate("PmtInf " & i, Sub() aInfo.ReadXml(aPmtInf))
            PaymentInformations.Add(aInfo)
        Next
    End Sub

    Friend Overrides Sub Validate()
        SepaCheck.Need(m_sMessageId, "", "GrpHdr/MsgId", "Nachrichtenreferenz")
        If CreationDateTime = DateTime.MinValue Then SepaCheck.Missing("", "GrpHdr/CreDtTm", "Erstellungszeitpunkt")
        SepaCheck.Need(InitiatingParty.Name, "", "GrpHdr/InitgPty/Nm", "Name des Einreichers")
        If PaymentInformations.Count = 0 Then SepaCheck.Missing("", "PmtInf", "mindestens eine Zahlungsgruppe")
        For i As Integer = 0 To PaymentInformations.Count - 1
            PaymentInformations(i).Validate("PmtInf " & (i + 1))
        Next
    End Sub

    Friend Overrides Sub WriteXml(aOut As SepaXmlOut)
        aOut.Open(If(MessageType = SepaMessageType.DirectDebitPaymentInitiation, "CstmrDrctDbtInitn", "CstmrCdtTrfInitn"))
        aOut.Open("GrpHdr")
        aOut.Leaf("MsgId", m_sMessageId)
        aOut.Leaf("CreDtTm", SepaXmlOut.Time(CreationDateTime))
        aOut.Leaf("NbOfTxs", NumberOfTransactions.ToString(CultureInfo.InvariantCulture))
        aOut.Leaf("CtrlSum", SepaXmlOut.Dec(ControlSum))
        aOut.Party("InitgPty", InitiatingParty)
        aOut.Close()
        For Each aInfo As SepaPaymentInformation In PaymentInformations
            aInfo.WriteXml(aOut)
        Next
        aOut.Close()
    End Sub
End Class

' pain.001: SEPA credit transfer (Überweisung).
Public NotInheritable Class SepaCreditTransferPaymentInitiation
    Inherits SepaPaymentInitiation

    Public Sub New()
        MyBase.New(SepaMessageType.CreditTransferPaymentInitiation, GetType(SepaCreditTransferPaymentInformation))
    End Sub

    Public Overrides Function NewPaymentInformation() As SepaPaymentInformation
        Return New SepaCreditTransferPaymentInformation()
    End Function
End Class

' pain.008: SEPA direct debit (Lastschrift).
Public NotInheritable Class SepaDirectDebitPaymentInitiation
    Inherits SepaPaymentInitiation

    Public Sub New()
        MyBase.New(SepaMessageType.DirectDebitPaymentInitiation, GetType(SepaDirectDebitPaymentInformation))
    End Sub

    Public Overrides Function NewPaymentInformation() As SepaPaymentInformation
        Return New SepaDirectDebitPaymentInformation()
    End Function
End Class

' The batches of a message; only batches of its kind go in.
Public Class SepaPaymentInformations
    Inherits Collection(Of SepaPaymentInformation)
    Private ReadOnly m_tItemType As Type

    Friend Sub New(tItemType As Type)
        m_tItemType = tItemType
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As SepaPaymentInformation)
        MyBase.InsertItem(index, SepaCheck.Item(item, m_tItemType))
    End Sub
End Class

' The payments of a batch; only payments of its kind go in.
Public Class SepaTransactionInformations
    Inherits Collection(Of SepaTransactionInformation)
    Private ReadOnly m_tItemType As Type

    Friend Sub New(tItemType As Type)
        m_tItemType = tItemType
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As SepaTransactionInformation)
        MyBase.InsertItem(index, SepaCheck.Item(item, m_tItemType))
    End Sub
End Class

' A batch (PmtInf). Its own party, account and agent are the debtor's in a credit transfer and
' the creditor's in a direct debit; the derived classes name them.
Public MustInherit Class SepaPaymentInformation
    Private ReadOnly m_bDD As Boolean
    Private m_sId, m_sLocalInstrument As String
    Private m_nBatchBooking As SepaTriState = SepaTriState.Unset
    Friend m_tDate As DateTime = DateTime.Today ' a new batch: today; read without one: MinValue
    Friend ReadOnly m_aParty As New SepaPartyIdentification()
    Friend m_aIBAN As New SepaIBAN(Nothing)
    Friend m_aBIC As New SepaBIC(Nothing)
    Friend m_sSequenceType, m_sCreditorSchemeId As String ' direct debit only

    Friend Sub New(bDirectDebit As Boolean, tTransactionType As Type)
        m_bDD = bDirectDebit
        TransactionInformations = New SepaTransactionInformations(tTransactionType)
    End Sub

    ' PmtInfId, at most 35 characters.
    Public Property PaymentInformationIdentification As String
        Get
            Return m_sId
        End Get
        Set(value As String)
            m_sId = SepaCheck.Text(value, 35, "Die Referenz der Zahlungsgruppe")
        End Set
    End Property

    ' BtchBookg; Unset leaves it out.
    Public Property BatchBooking As SepaTriState
        Get
            Return m_nBatchBooking
        End Get
        Set(value As SepaTriState)
            If value < SepaTriState.Unset OrElse value > SepaTriState.Yes Then Throw New ArgumentOutOfRangeException("value")
            m_nBatchBooking = value
        End Set
    End Property

    ' PmtTpInf/LclInstrm/Cd: CORE, COR1 or B2B for a direct debit.
    Public Property LocalInstrumentCode As String
        Get
            Return m_sLocalInstrument
        End Get
        Set(value As String)
            m_sLocalInstrument = SepaCheck.Text(value, 35, "Die Lastschriftart")
        End Set
    End Property

    Public ReadOnly Property TransactionInformations As SepaTransactionInformations

    Public ReadOnly Property NumberOfTransactions As Integer
        Get
            Return TransactionInformations.Count
        End Get
    End Property

    Public ReadOnly Property ControlSum As Decimal
        Get
            Return TransactionInformations.Sum(Function(t) t.Amount)
        End Get
    End Property

    ' A new, empty payment of this kind; not yet added to TransactionInformations.
    Public MustOverride Function NewTransactionInformation() As SepaTransactionInformation

    Friend Shared Function Holder(a As SepaIBAN) As SepaIBAN
        Return If(a, New SepaIBAN(Nothing))
    End Function

    Friend Shared Function Holder(a As SepaBIC) As SepaBIC
        Return If(a, New SepaBIC(Nothing))
    End Function

    ' The element name in a credit transfer or in a direct debit.
    Private Function N(sCreditTransfer As String, sDirectDebit As String) As String
        Return If(m_bDD, sDirectDebit, sCreditTransfer)
    End Function

    Friend Sub ReadXml(e As XmlElement)
        PaymentInformationIdentification = SepaXmlIn.Text(e, "PmtInfId")
        BatchBooking = SepaXmlIn.TriStateOf(SepaXmlIn.Text(e, "BtchBookg"))
        LocalInstrumentCode = SepaXmlIn.Text(e, "PmtTpInf/LclInstrm/Cd")
        m_tDate = SepaXmlIn.DateOf(SepaXmlIn.Text(e, N("ReqdExctnDt", "ReqdColltnDt")))
        SepaXmlIn.ReadParty(SepaXmlIn.Element(e, N("Dbtr", "Cdtr")), m_aParty)
        m_aIBAN = SepaXmlIn.IBANOf(e, N("DbtrAcct", "CdtrAcct"))
        m_aBIC = SepaXmlIn.BICOf(e, N("DbtrAgt", "CdtrAgt"))
        If m_bDD Then
            m_sSequenceType = SepaCheck.SequenceType(SepaXmlIn.Text(e, "PmtTpInf/SeqTp"))
            m_sCreditorSchemeId = SepaCheck.SchemeId(SepaXmlIn.Text(e, "CdtrSchmeId/Id/PrvtId/Othr/Id"))
        End If
        Dim sTag As String = N("CdtTrfTxInf", "DrctDbtTxInf"), i As Integer = 0
        For Each aTxInf As XmlElement In SepaXmlIn.Elements(e, sTag)
            i += 1
            Dim aTx As SepaTransactionInformation = NewTransactionInformation()
            SepaXmlIn.Locate(sTag & " " & i, Sub() aTx.ReadXml(aTxInf))
            TransactionInformations.Add(aTx)
        Next
    End Sub

    Friend Sub Validate(sWhere As String)
        SepaCheck.Need(m_sId, sWhere, "PmtInfId", "Referenz der Zahlungsgruppe")
        If m_tDate = DateTime.MinValue Then SepaCheck.Missing(sWhere, N("ReqdExctnDt", "ReqdColltnDt"), N("Ausführungsdatum", "Fälligkeitsdatum"))
        SepaCheck.Need(m_aParty.Name, sWhere, N("Dbtr/Nm", "Cdtr/Nm"), N("Name des Auftraggebers", "Name des Zahlungsempfängers"))
        If m_aIBAN.IsEmpty Then SepaCheck.Missing(sWhere, N("DbtrAcct/Id/IBAN", "CdtrAcct/Id/IBAN"), N("IBAN des Auftraggebers", "IBAN des Zahlungsempfängers"))
        If m_bDD Then
            SepaCheck.Need(m_sLocalInstrument, sWhere, "PmtTpInf/LclInstrm/Cd", "Lastschriftart (CORE, COR1 oder B2B)")
            SepaCheck.Need(m_sSequenceType, sWhere, "PmtTpInf/SeqTp", "Sequenztyp (FRST, RCUR, OOFF oder FNAL)")
        End If
        Dim sTag As String = N("CdtTrfTxInf", "DrctDbtTxInf")
        If TransactionInformations.Count = 0 Then SepaCheck.Missing(sWhere, sTag, N("mindestens eine Überweisung", "mindestens eine Lastschrift"))
        For i As Integer = 0 To TransactionInformations.Count - 1
            TransactionInformations(i).Validate(sWhere & ", " & sTag & " " & (i + 1), m_bDD AndAlso m_sCreditorSchemeId Is Nothing)
        Next
    End Sub

    Friend Sub WriteXml(aOut As SepaXmlOut)
        aOut.Open("PmtInf")
        aOut.Leaf("PmtInfId", m_sId)
        aOut.Leaf("PmtMtd", N("TRF", "DD"))
        If m_nBatchBooking <> SepaTriState.Unset Then aOut.Leaf("BtchBookg", If(m_nBatchBooking = SepaTriState.Yes, "true", "false"))
        aOut.Leaf("NbOfTxs", NumberOfTransactions.ToString(CultureInfo.InvariantCulture))
        aOut.Leaf("CtrlSum", SepaXmlOut.Dec(ControlSum))
        aOut.Open("PmtTpInf")
        aOut.Leaf("SvcLvl/Cd", "SEPA")
        aOut.LeafIf("LclInstrm/Cd", m_sLocalInstrument)
        If m_bDD Then aOut.Leaf("SeqTp", m_sSequenceType)
        aOut.Close()
        aOut.Leaf(N("ReqdExctnDt", "ReqdColltnDt"), SepaXmlOut.Day(m_tDate))
        aOut.Party(N("Dbtr", "Cdtr"), m_aParty)
        aOut.Leaf(N("DbtrAcct", "CdtrAcct") & "/Id/IBAN", m_aIBAN.IBAN)
        aOut.Agent(N("DbtrAgt", "CdtrAgt"), m_aBIC, True)
        aOut.Leaf("ChrgBr", "SLEV")
        If m_sCreditorSchemeId IsNot Nothing Then aOut.SchemeId("CdtrSchmeId", m_sCreditorSchemeId)
        For Each aTx As SepaTransactionInformation In TransactionInformations
            aTx.WriteXml(aOut)
        Next
        aOut.Close()
    End Sub
End Class

' A credit transfer batch: the debtor (Auftraggeber) pays.
Public NotInheritable Class SepaCreditTransferPaymentInformation
    Inherits SepaPaymentInformation

    Public Sub New()
        MyBase.New(False, GetType(SepaCreditTransferTransactionInformation))
    End Sub

    Public ReadOnly Property Debtor As SepaPartyIdentification
        Get
            Return m_aParty
        End Get
    End Property

    Public Property DebtorAccountIBAN As SepaIBAN ' never Nothing: Nothing stores an empty holder
        Get
            Return m_aIBAN
        End Get
        Set(value As SepaIBAN)
            m_aIBAN = Holder(value)
        End Set
    End Property

    Public Property DebtorAgentBIC As SepaBIC ' empty: written as Othr/Id NOTPROVIDED
        Get
            Return m_aBIC
        End Get
        Set(value As SepaBIC)
            m_aBIC = Holder(value)
        End Set
    End Property

    Public Property RequestedExecutionDate As DateTime ' MinValue: unset
        Get
            Return m_tDate
        End Get
        Set(value As DateTime)
            m_tDate = value
        End Set
    End Property

    Public Overrides Function NewTransactionInformation() As SepaTransactionInformation
        Return New SepaCreditTransferTransactionInformation()
    End Function
End Class

' A direct debit batch: the creditor (Zahlungsempfänger) collects. A new one is CORE, FRST.
Public NotInheritable Class SepaDirectDebitPaymentInformation
    Inherits SepaPaymentInformation

    Public Sub New()
        MyBase.New(True, GetType(SepaDirectDebitTransactionInformation))
        LocalInstrumentCode = "CORE"
        m_sSequenceType = "FRST"
    End Sub

    Public ReadOnly Property Creditor As SepaPartyIdentification
        Get
            Return m_aParty
        End Get
    End Property

    Public Property CreditorAccountIBAN As SepaIBAN ' never Nothing: Nothing stores an empty holder
        Get
            Return m_aIBAN
        End Get
        Set(value As SepaIBAN)
            m_aIBAN = Holder(value)
        End Set
    End Property

    Public Property CreditorAgentBIC As SepaBIC ' empty: written as Othr/Id NOTPROVIDED
        Get
            Return m_aBIC
        End Get
        Set(value As SepaBIC)
            m_aBIC = Holder(value)
        End Set
    End Property

    Public Property RequestedCollectionDate As DateTime ' MinValue: unset
        Get
            Return m_tDate
        End Get
        Set(value As DateTime)
            m_tDate = value
        End Set
    End Property

    ' PmtTpInf/SeqTp: FRST, RCUR, OOFF or FNAL; other text throws.
    Public Property SequenceType As String
        Get
            Return m_sSequenceType
        End Get
        Set(value As String)
            m_sSequenceType = SepaCheck.SequenceType(value)
        End Set
    End Property

    ' CdtrSchmeId of the batch (at most 35 characters, "" stored as Nothing). Nothing: each
    ' payment carries its own.
    Public Property CreditorSchemeIdentification As String
        Get
            Return m_sCreditorSchemeId
        End Get
        Set(value As String)
            m_sCreditorSchemeId = SepaCheck.SchemeId(value)
        End Set
    End Property

    Public Overrides Function NewTransactionInformation() As SepaTransactionInformation
        Return New SepaDirectDebitTransactionInformation()
    End Function
End Class

' A payment (CdtTrfTxInf, DrctDbtTxInf). The other party, account and agent are the
' creditor's in a credit transfer and the debtor's in a direct debit.
Public MustInherit Class SepaTransactionInformation
    Private ReadOnly m_bDD As Boolean
    Private Shared ReadOnly Cents As New Decimal(0, 0, 0, False, 2) ' 0.00
    Private m_nAmount As Decimal = Cents
    Private m_sEndToEndId, m_sRemittance As String
    Friend ReadOnly m_aParty As New SepaPartyIdentification()
    Friend m_aIBAN As New SepaIBAN(Nothing)
    Friend m_aBIC As New SepaBIC(Nothing)
    Friend m_sMandateId, m_sCreditorSchemeId As String ' direct debit only
    Friend m_tMandateDate As DateTime = DateTime.MinValue

    Friend Sub New(bDirectDebit As Boolean)
        m_bDD = bDirectDebit
    End Sub

    ' InstdAmt in EUR, 0 while unset; negative, over 999999999.99 or more than 2 decimals throws.
    Public Property Amount As Decimal
        Get
            Return m_nAmount
        End Get
        Set(value As Decimal)
            If value < 0D OrElse value > 999999999.99D OrElse Decimal.Round(value, 2) <> value Then
                Throw New ArgumentOutOfRangeException("value", value, "Der Betrag muss zwischen 0 und 999999999,99 liegen und hat höchstens 2 Nachkommastellen.")
            End If
            m_nAmount = value + Cents ' always 2 decimals, so sums show as 12,30 and not 12,3
        End Set
    End Property

    ' PmtId/EndToEndId, at most 35 characters.
    Public Property EndToEndId As String
        Get
            Return m_sEndToEndId
        End Get
        Set(value As String)
            m_sEndToEndId = SepaCheck.Text(value, 35, "Die Ende-zu-Ende-Referenz")
        End Set
    End Property

    ' RmtInf/Ustrd, at most 140 characters.
    Public Property RemittanceInformation As String
        Get
            Return m_sRemittance
        End Get
        Set(value As String)
            m_sRemittance = SepaCheck.Text(value, 140, "Der Verwendungszweck")
        End Set
    End Property

    Private Function N(sCreditTransfer As String, sDirectDebit As String) As String
        Return If(m_bDD, sDirectDebit, sCreditTransfer)
    End Function

    Friend Sub ReadXml(e As XmlElement)
        EndToEndId = SepaXmlIn.Text(e, "PmtId/EndToEndId")
        Amount = SepaXmlIn.AmountOf(SepaXmlIn.Text(e, N("Amt/InstdAmt", "InstdAmt")))
        RemittanceInformation = SepaXmlIn.Text(e, "RmtInf/Ustrd")
        SepaXmlIn.ReadParty(SepaXmlIn.Element(e, N("Cdtr", "Dbtr")), m_aParty)
        m_aIBAN = SepaXmlIn.IBANOf(e, N("CdtrAcct", "DbtrAcct"))
        m_aBIC = SepaXmlIn.BICOf(e, N("CdtrAgt", "DbtrAgt"))
        If m_bDD Then
            m_sMandateId = SepaCheck.Text(SepaXmlIn.Text(e, "DrctDbtTx/MndtRltdInf/MndtId"), 35, "Die Mandatsreferenz")
            m_tMandateDate = SepaXmlIn.DateOf(SepaXmlIn.Text(e, "DrctDbtTx/MndtRltdInf/DtOfSgntr"))
            m_sCreditorSchemeId = SepaCheck.SchemeId(SepaXmlIn.Text(e, "DrctDbtTx/CdtrSchmeId/Id/PrvtId/Othr/Id"))
        End If
    End Sub

    ' bNeedSchemeId: the batch has no creditor scheme id, so the payment needs one.
    Friend Sub Validate(sWhere As String, bNeedSchemeId As Boolean)
        SepaCheck.Need(m_sEndToEndId, sWhere, "PmtId/EndToEndId", "Ende-zu-Ende-Referenz")
        If m_nAmount <= 0D Then SepaCheck.Missing(sWhere, N("Amt/InstdAmt", "InstdAmt"), "Betrag (größer als 0)")
        SepaCheck.Need(m_aParty.Name, sWhere, N("Cdtr/Nm", "Dbtr/Nm"), N("Name des Zahlungsempfängers", "Name des Zahlungspflichtigen"))
        If m_aIBAN.IsEmpty Then SepaCheck.Missing(sWhere, N("CdtrAcct/Id/IBAN", "DbtrAcct/Id/IBAN"), N("IBAN des Zahlungsempfängers", "IBAN des Zahlungspflichtigen"))
        If Not m_bDD Then Return
        SepaCheck.Need(m_sMandateId, sWhere, "DrctDbtTx/MndtRltdInf/MndtId", "Mandatsreferenz")
        If m_tMandateDate = DateTime.MinValue Then SepaCheck.Missing(sWhere, "DrctDbtTx/MndtRltdInf/DtOfSgntr", "Datum der Mandatsunterschrift")
        If bNeedSchemeId AndAlso m_sCreditorSchemeId Is Nothing Then SepaCheck.Missing(sWhere, "DrctDbtTx/CdtrSchmeId", "Gläubiger-ID (weder bei der Zahlungsgruppe noch bei der Lastschrift)")
    End Sub

    Friend Sub WriteXml(aOut As SepaXmlOut)
        aOut.Open(N("CdtTrfTxInf", "DrctDbtTxInf"))
        aOut.Leaf("PmtId/EndToEndId", m_sEndToEndId)
        aOut.Amount(N("Amt/InstdAmt", "InstdAmt"), m_nAmount)
        If m_bDD Then
            aOut.Open("DrctDbtTx/MndtRltdInf")
            aOut.Leaf("MndtId", m_sMandateId)
            aOut.Leaf("DtOfSgntr", SepaXmlOut.Day(m_tMandateDate))
            aOut.Close()
            If m_sCreditorSchemeId IsNot Nothing Then aOut.SchemeId("CdtrSchmeId", m_sCreditorSchemeId)
            aOut.Close()
        End If
        aOut.Agent(N("CdtrAgt", "DbtrAgt"), m_aBIC, m_bDD)
        aOut.Party(N("Cdtr", "Dbtr"), m_aParty)
        aOut.Leaf(N("CdtrAcct", "DbtrAcct") & "/Id/IBAN", m_aIBAN.IBAN)
        aOut.LeafIf("RmtInf/Ustrd", m_sRemittance)
        aOut.Close()
    End Sub
End Class

' A credit transfer payment to the creditor (Zahlungsempfänger).
Public NotInheritable Class SepaCreditTransferTransactionInformation
    Inherits SepaTransactionInformation

    Public Sub New()
        MyBase.New(False)
    End Sub

    Public ReadOnly Property Creditor As SepaPartyIdentification
        Get
            Return m_aParty
        End Get
    End Property

    Public Property CreditorAccountIBAN As SepaIBAN ' never Nothing: Nothing stores an empty holder
        Get
            Return m_aIBAN
        End Get
        Set(value As SepaIBAN)
            m_aIBAN = SepaPaymentInformation.Holder(value)
        End Set
    End Property

    Public Property CreditorAgentBIC As SepaBIC ' empty: CdtrAgt left out
        Get
            Return m_aBIC
        End Get
        Set(value As SepaBIC)
            m_aBIC = SepaPaymentInformation.Holder(value)
        End Set
    End Property
End Class

' A direct debit payment from the debtor (Zahlungspflichtiger), under a mandate.
Public NotInheritable Class SepaDirectDebitTransactionInformation
    Inherits SepaTransactionInformation

    Public Sub New()
        MyBase.New(True)
    End Sub

    Public ReadOnly Property Debtor As SepaPartyIdentification
        Get
            Return m_aParty
        End Get
    End Property

    Public Property DebtorAccountIBAN As SepaIBAN ' never Nothing: Nothing stores an empty holder
        Get
            Return m_aIBAN
        End Get
        Set(value As SepaIBAN)
            m_aIBAN = SepaPaymentInformation.Holder(value)
        End Set
    End Property

    Public Property DebtorAgentBIC As SepaBIC ' empty: written as Othr/Id NOTPROVIDED
        Get
            Return m_aBIC
        End Get
        Set(value As SepaBIC)
            m_aBIC = SepaPaymentInformation.Holder(value)
        End Set
    End Property

    ' DrctDbtTx/MndtRltdInf/MndtId, at most 35 characters.
    Public Property MandateIdentification As String
        Get
            Return m_sMandateId
        End Get
        Set(value As String)
            m_sMandateId = SepaCheck.Text(value, 35, "Die Mandatsreferenz")
        End Set
    End Property

    Public Property MandateDateOfSignature As DateTime ' MinValue while unset
        Get
            Return m_tMandateDate
        End Get
        Set(value As DateTime)
            m_tMandateDate = value
        End Set
    End Property

    ' DrctDbtTx/CdtrSchmeId of this payment (at most 35 characters, "" stored as Nothing).
    Public Property CreditorSchemeIdentification As String
        Get
            Return m_sCreditorSchemeId
        End Get
        Set(value As String)
            m_sCreditorSchemeId = SepaCheck.SchemeId(value)
        End Set
    End Property
End Class

End Namespace
