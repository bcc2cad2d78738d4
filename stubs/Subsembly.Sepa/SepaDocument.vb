' STAND-IN for the outside library Subsembly.Sepa, which no package registry serves (see README.md).
' Written from how BraneTro's forms use it and from the public ISO 20022 message structure. This
' file: the document (reading a file with System.Xml, writing it in its own namespace), the message
' info (namespace, schema file), the message base class, the camt messages (recognised, kept as
' they are) and the XML reading and writing helpers. Only the fields the program edits are kept:
' elements outside them (InstrId, UltmtDbtr, Purp, structured RmtInf, ...) are not written back.
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Text
Imports System.Xml

Namespace Subsembly.Sepa

' The kind of a message; the number is the one in its ISO name (pain.001, camt.054).
Public Enum SepaMessageType
    CreditTransferPaymentInitiation = 1
    DirectDebitPaymentInitiation = 8
    BankToCustomerAccountReport = 52
    BankToCustomerStatement = 53
    BankToCustomerDebitCreditNotification = 54
End Enum

' The versions SepaMessageInfo.Create knows; the name is the ISO version.
Public Enum SepaWellKnownMessageInfos
    Pain_001_001_03
    Pain_001_003_03
    Pain_008_001_02
    Pain_008_003_02
    Camt_052_001_02
    Camt_053_001_02
    Camt_054_001_02
End Enum

' Which message a document holds: type, XML namespace, schema location.
Public NotInheritable Class SepaMessageInfo
    ' Without sSchemaLocation it is the namespace and the schema file named after the version
    ' at the namespace's end, e.g. "urn:...:pain.001.001.03 pain.001.001.03.xsd".
    Friend Sub New(nType As SepaMessageType, sNamespace As String, sSchemaLocation As String)
        MessageType = nType
        XmlNamespace = If(sNamespace, "")
        If SepaCheck.IsBlank(sSchemaLocation) Then
            Dim sVersion As String = XmlNamespace.Substring(XmlNamespace.LastIndexOfAny({":"c, "$"c}) + 1)
            If Not sVersion.StartsWith("pain.") AndAlso Not sVersion.StartsWith("camt.") Then
                sVersion = If(nType = SepaMessageType.CreditTransferPaymentInitiation, "pain.001.001.03",
                           If(nType = SepaMessageType.DirectDebitPaymentInitiation, "pain.008.001.02", "camt.0" & CInt(nType) & ".001.02"))
            End If
            sSchemaLocation = If(XmlNamespace = "", "", XmlNamespace & " ") & sVersion & ".xsd"
        End If
        XmlSchemaLocation = sSchemaLocation
    End Sub

    ' The info of a well-known version, in the ISO namespace of that version.
    Public Shared Function Create(nWellKnownMessageInfo As SepaWellKnownMessageInfos) As SepaMessageInfo
        If Not [Enum].IsDefined(GetType(SepaWellKnownMessageInfos), nWellKnownMessageInfo) Then Throw New ArgumentOutOfRangeException("nWellKnownMessageInfo")
        Dim sVersion As String = nWellKnownMessageInfo.ToString().ToLowerInvariant().Replace("_"c, "."c)
        Return New SepaMessageInfo(CType(Integer.Parse(sVersion.Substring(5, 3)), SepaMessageType), "urn:iso:std:iso:20022:tech:xsd:" & sVersion, Nothing)
    End Function

    Public ReadOnly Property MessageType As SepaMessageType
    Public ReadOnly Property XmlNamespace As String
    Public ReadOnly Property XmlSchemaLocation As String

    ' A new, empty message of this type.
    Public Function NewMessage() As SepaMessage
        Select Case MessageType
            Case SepaMessageType.CreditTransferPaymentInitiation : Return New SepaCreditTransferPaymentInitiation()
            Case SepaMessageType.DirectDebitPaymentInitiation : Return New SepaDirectDebitPaymentInitiation()
            Case SepaMessageType.BankToCustomerAccountReport : Return New SepaBankToCustomerAccountReport()
            Case SepaMessageType.BankToCustomerStatement : Return New SepaBankToCustomerStatement()
            Case Else : Return New SepaBankToCustomerDebitCreditNotification()
        End Select
    End Function
End Class

' A SEPA XML document: its message info and the one message it holds.
Public NotInheritable Class SepaDocument
    Private Const Xsi As String = "http://www.w3.org/2001/XMLSchema-instance"

    Public Sub New(aMessageInfo As SepaMessageInfo, aMessage As SepaMessage)
        If aMessageInfo Is Nothing Then Throw New ArgumentNullException("aMessageInfo")
        If aMessage Is Nothing Then Throw New ArgumentNullException("aMessage")
        If aMessage.MessageType <> aMessageInfo.MessageType Then Throw New ArgumentException("Die Nachricht passt nicht zur Nachrichtenart.", "aMessage")
        MessageInfo = aMessageInfo
        Message = aMessage
    End Sub

    Public ReadOnly Property MessageInfo As SepaMessageInfo
    Public ReadOnly Property Message As SepaMessage

    Public ReadOnly Property MessageType As SepaMessageType
        Get
            Return MessageInfo.MessageType
        End Get
    End Property

    ' Reads a file. Nothing for well-formed XML that is no pain.001, pain.008 or camt.052/053/054
    ' (any version); malformed XML throws XmlException, a value the message can't hold throws
    ' FormatException saying where.
    Public Shared Function NewDocument(sFileName As String) As SepaDocument
        Dim aXml As New XmlDocument()
        Using aReader As XmlReader = XmlReader.Create(sFileName, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit})
            aXml.Load(aReader)
        End Using
        Dim aRoot As XmlElement = aXml.DocumentElement
        If aRoot.LocalName <> "Document" Then Return Nothing
        Dim aElement As XmlElement = SepaXmlIn.Elements(aRoot, Nothing).FirstOrDefault()
        If aElement Is Nothing Then Return Nothing
        Dim nType As SepaMessageType
        Select Case aElement.LocalName
            Case "CstmrCdtTrfInitn" : nType = SepaMessageType.CreditTransferPaymentInitiation
            Case "CstmrDrctDbtInitn" : nType = SepaMessageType.DirectDebitPaymentInitiation
            Case "BkToCstmrAcctRpt" : nType = SepaMessageType.BankToCustomerAccountReport
            Case "BkToCstmrStmt" : nType = SepaMessageType.BankToCustomerStatement
            Case "BkToCstmrDbtCdtNtfctn" : nType = SepaMessageType.BankToCustomerDebitCreditNotification
            Case Else : Return Nothing
        End Select
        ' The file's own schemaLocation is kept when it names the document's namespace.
        Dim sLocation As String = String.Join(" ", aRoot.GetAttribute("schemaLocation", Xsi).Split(CType(Nothing, Char()), StringSplitOptions.RemoveEmptyEntries))
        If aRoot.NamespaceURI = "" OrElse Not sLocation.StartsWith(aRoot.NamespaceURI & " ") Then sLocation = Nothing
        Dim aInfo As New SepaMessageInfo(nType, aRoot.NamespaceURI, sLocation)
        Dim aMessage As SepaMessage = aInfo.NewMessage()
        aMessage.ReadXml(aElement)
        Return New SepaDocument(aInfo, aMessage)
    End Function

    ' Writes UTF-8 XML (no BOM) into the stream, which stays open.
    Public Sub WriteDocument(aStream As Stream)
        If aStream Is Nothing Then Throw New ArgumentNullException("aStream")
        Using aWriter As XmlWriter = XmlWriter.Create(aStream, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True, .CloseOutput = False})
            WriteDocumentXml(aWriter)
        End Using
    End Sub

    ' Writes the document in its namespace with NbOfTxs and CtrlSum computed. An empty
    ' required field throws InvalidOperationException naming it, before anything is written.
    Public Sub WriteDocumentXml(aWriter As XmlWriter)
        If aWriter Is Nothing Then Throw New ArgumentNullException("aWriter")
        Message.Validate()
        Dim bStarted As Boolean = (aWriter.WriteState = WriteState.Start)
        If bStarted Then aWriter.WriteStartDocument()
        aWriter.WriteStartElement("Document", MessageInfo.XmlNamespace)
        If MessageInfo.XmlNamespace <> "" Then
            aWriter.WriteAttributeString("xmlns", "xsi", Nothing, Xsi)
            aWriter.WriteAttributeString("xsi", "schemaLocation", Xsi, MessageInfo.XmlSchemaLocation)
        End If
        Message.WriteXml(New SepaXmlOut(aWriter, MessageInfo.XmlNamespace))
        aWriter.WriteEndElement()
        If bStarted Then aWriter.WriteEndDocument()
        aWriter.Flush()
    End Sub
End Class

' The message inside a document; MessageType tells which.
Public MustInherit Class SepaMessage
    Friend Sub New(nType As SepaMessageType)
        MessageType = nType
    End Sub

    Public ReadOnly Property MessageType As SepaMessageType

    Friend MustOverride Sub ReadXml(aElement As XmlElement)
    Friend MustOverride Sub Validate()
    Friend MustOverride Sub WriteXml(aOut As SepaXmlOut)
End Class

' A camt message: only recognised, not read. Its XML is kept and written back unchanged.
Public MustInherit Class SepaBankToCustomerMessage
    Inherits SepaMessage
    Private m_aXml As XmlElement

    Friend Sub New(nType As SepaMessageType)
        MyBase.New(nType)
    End Sub

    Friend Overrides Sub ReadXml(aElement As XmlElement)
        m_aXml = aElement
    End Sub

    Friend Overrides Sub Validate()
        If m_aXml Is Nothing Then Throw New InvalidOperationException("Eine neue camt-Nachricht ist leer; camt wird nur gelesen und unverändert geschrieben.")
    End Sub

    Friend Overrides Sub WriteXml(aOut As SepaXmlOut)
        m_aXml.WriteTo(aOut.Writer)
    End Sub
End Class

Public NotInheritable Class SepaBankToCustomerAccountReport ' camt.052
    Inherits SepaBankToCustomerMessage
    Public Sub New()
        MyBase.New(SepaMessageType.BankToCustomerAccountReport)
    End Sub
End Class

Public NotInheritable Class SepaBankToCustomerStatement ' camt.053
    Inherits SepaBankToCustomerMessage
    Public Sub New()
        MyBase.New(SepaMessageType.BankToCustomerStatement)
    End Sub
End Class

Public NotInheritable Class SepaBankToCustomerDebitCreditNotification ' camt.054
    Inherits SepaBankToCustomerMessage
    Public Sub New()
        MyBase.New(SepaMessageType.BankToCustomerDebitCreditNotification)
    End Sub
End Class

' Reading: child elements by local name (any namespace), values as trimmed text.
Friend Module SepaXmlIn
    ' The child elements with that name (all for Nothing).
    Function Elements(e As XmlElement, sName As String) As List(Of XmlElement)
        Dim aList As New List(Of XmlElement)
        If e IsNot Nothing Then
            For Each n As XmlNode In e.ChildNodes
                If n.NodeType = XmlNodeType.Element AndAlso (sName Is Nothing OrElse n.LocalName = sName) Then aList.Add(CType(n, XmlElement))
            Next
        End If
        Return aList
    End Function

    ' The element at the path "A/B/C" below e, or Nothing.
    Function Element(e As XmlElement, sPath As String) As XmlElement
        For Each sName As String In sPath.Split("/"c)
            e = Elements(e, sName).FirstOrDefault()
        Next
        Return e
    End Function

    ' The text at the path, or Nothing without such element.
    Function Text(e As XmlElement, sPath As String) As String
        Dim x As XmlElement = Element(e, sPath)
        Return If(x Is Nothing, Nothing, x.InnerText.Trim())
    End Function

    Function DateOf(s As String) As DateTime
        ' The wall-clock time as written; an offset (+01:00, Z) is dropped, not converted.
        Return If(SepaCheck.IsBlank(s), DateTime.MinValue, XmlConvert.ToDateTimeOffset(s).DateTime)
    End Function

    Function AmountOf(s As String) As Decimal
        Return If(SepaCheck.IsBlank(s), 0D, Decimal.Parse(s, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture))
    End Function

    Function TriStateOf(s As String) As SepaTriState
        If SepaCheck.IsBlank(s) Then Return SepaTriState.Unset
        Return If(XmlConvert.ToBoolean(s), SepaTriState.Yes, SepaTriState.No)
    End Function

    ' The IBAN of an account element such as "DbtrAcct"; empty holder without one.
    Function IBANOf(e As XmlElement, sAccount As String) As SepaIBAN
        Return New SepaIBAN(SepaIBAN.Capture(Text(e, sAccount & "/Id/IBAN")))
    End Function

    ' The BIC of an agent element such as "DbtrAgt": FinInstnId/BIC (or BICFI), or Othr/Id
    ' NOTPROVIDED; empty holder without one.
    Function BICOf(e As XmlElement, sAgent As String) As SepaBIC
        Dim s As String = If(Text(e, sAgent & "/FinInstnId/BIC"), Text(e, sAgent & "/FinInstnId/BICFI"))
        If s Is Nothing AndAlso Text(e, sAgent & "/FinInstnId/Othr/Id") = SepaBIC.NotProvided Then s = SepaBIC.NotProvided
        Return New SepaBIC(s)
    End Function

    Sub ReadParty(e As XmlElement, aParty As SepaPartyIdentification)
        If e Is Nothing Then Return
        aParty.Name = Text(e, "Nm")
        aParty.PostalAddress.Country = Text(e, "PstlAdr/Ctry")
        For Each aLine As XmlElement In Elements(Element(e, "PstlAdr"), "AdrLine")
            aParty.PostalAddress.AddressLines.Add(aLine.InnerText.Trim())
        Next
    End Sub

    ' Runs one read step; a value the model refuses becomes a FormatException saying where,
    ' e.g. "PmtInf 2: DrctDbtTxInf 3: ...".
    Sub Locate(sWhere As String, aRead As Action)
        Try
            aRead()
        Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
            Throw New FormatException(sWhere & ": " & ex.Message, ex)
        End Try
    End Sub
End Module

' Writing: elements in the document's namespace; a path "A/B/C" opens nested elements.
Friend NotInheritable Class SepaXmlOut
    Friend ReadOnly Writer As XmlWriter
    Private ReadOnly m_sNamespace As String

    Friend Sub New(aWriter As XmlWriter, sNamespace As String)
        Writer = aWriter
        m_sNamespace = sNamespace
    End Sub

    Function Open(sPath As String) As Integer
        Dim aNames As String() = sPath.Split("/"c)
        For Each sName As String In aNames
            Writer.WriteStartElement(sName, m_sNamespace)
        Next
        Return aNames.Length
    End Function

    Sub Close(Optional nCount As Integer = 1)
        For i As Integer = 1 To nCount
            Writer.WriteEndElement()
        Next
    End Sub

    Sub Leaf(sPath As String, sValue As String)
        Dim n As Integer = Open(sPath)
        Writer.WriteString(sValue)
        Close(n)
    End Sub

    ' The leaf only for a value that is not blank.
    Sub LeafIf(sPath As String, sValue As String)
        If Not SepaCheck.IsBlank(sValue) Then Leaf(sPath, sValue)
    End Sub

    Sub Amount(sPath As String, nAmount As Decimal)
        Dim n As Integer = Open(sPath)
        Writer.WriteAttributeString("Ccy", "EUR")
        Writer.WriteString(Dec(nAmount))
        Close(n)
    End Sub

    Sub Party(sName As String, aParty As SepaPartyIdentification)
        Open(sName)
        LeafIf("Nm", aParty.Name)
        If Not aParty.PostalAddress.IsEmpty Then
            Open("PstlAdr")
            LeafIf("Ctry", aParty.PostalAddress.Country)
            For Each sLine As String In aParty.PostalAddress.AddressLines
                Leaf("AdrLine", sLine)
            Next
            Close()
        End If
        Close()
    End Sub

    ' An agent: its BIC; Othr/Id NOTPROVIDED for NOTPROVIDED and, where required, for none.
    Sub Agent(sName As String, aBIC As SepaBIC, bRequired As Boolean)
        If aBIC.IsEmpty AndAlso Not bRequired Then Return
        If aBIC.IsEmpty OrElse aBIC.BIC = SepaBIC.NotProvided Then
            Leaf(sName & "/FinInstnId/Othr/Id", SepaBIC.NotProvided)
        Else
            Leaf(sName & "/FinInstnId/BIC", aBIC.BIC)
        End If
    End Sub

    Sub SchemeId(sName As String, sId As String)
        Dim n As Integer = Open(sName & "/Id/PrvtId/Othr")
        Leaf("Id", sId)
        Leaf("SchmeNm/Prtry", "SEPA")
        Close(n)
    End Sub

    Shared Function Dec(n As Decimal) As String
        Return n.ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    Shared Function Day(t As DateTime) As String
        Return t.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    Shared Function Time(t As DateTime) As String
        Return t.ToString(If(t.Millisecond = 0, "yyyy-MM-dd'T'HH:mm:ss", "yyyy-MM-dd'T'HH:mm:ss.fff"), CultureInfo.InvariantCulture)
    End Function
End Class

End Namespace
