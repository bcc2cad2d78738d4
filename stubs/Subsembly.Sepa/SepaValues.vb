' STAND-IN for the outside library Subsembly.Sepa, which no package registry serves (see README.md).
' Written from how BraneTro's forms use it (frmSepaForm*.vb, frmIbanCalc.vb) and from the public
' ISO 20022 message structure, with only the members those forms use. This file: SepaTriState,
' SepaIBAN (form, mod-97 check sum, building an IBAN), SepaBIC, the party with its postal address,
' and the checks that make setters throw on what a SEPA file can't hold.
Imports System.Collections.ObjectModel
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace Subsembly.Sepa

' A flag that may also be left out; the callers use both name sets.
Public Enum SepaTriState
    Unset = 0
    Undefined = 0
    [False] = 1
    No = 1
    [True] = 2
    Yes = 2
End Enum

' An IBAN in electronic form, or an empty holder (IBAN is Nothing).
Public NotInheritable Class SepaIBAN
    Private Shared ReadOnly s_aForm As New Regex("^[A-Z]{2}[0-9]{2}[A-Z0-9]{11,30}$")
    ' IBAN lengths of the SEPA countries; other countries are only checked for the form.
    Private Const Lengths As String = "AD24 AT20 BE16 BG22 CH21 CY28 CZ24 DE22 DK18 EE20 ES24 FI18 FR27 GB22 GI23 GR27 " &
        "HR21 HU28 IE22 IS26 IT27 LI21 LT20 LU20 LV21 MC27 MT31 NL18 NO15 PL28 PT25 RO24 SE24 SI19 SK24 SM27 VA22"

    ' Nothing or "" give an empty holder; text that is no IBAN in form (see Capture) throws; a
    ' wrong check sum is accepted, IsValid tells.
    Public Sub New(sIBAN As String)
        If String.IsNullOrEmpty(sIBAN) Then Return
        If Not s_aForm.IsMatch(sIBAN) Then Throw New ArgumentException("'" & sIBAN & "' ist keine IBAN (2 Buchstaben, 2 Prüfziffern, 11 bis 30 Buchstaben oder Ziffern).")
        IBAN = sIBAN
    End Sub

    ' Builds the IBAN with its check digits. DE: bank code 8 digits, account up to 10 digits
    ' (padded with zeros). Input that makes no IBAN throws ArgumentException.
    Public Sub New(sCountryCode As String, sBankCode As String, sAccountNumber As String)
        Dim sCountry As String = If(Capture(sCountryCode), "")
        Dim sBank As String = If(Capture(sBankCode), ""), sAccount As String = If(Capture(sAccountNumber), "")
        If Not Regex.IsMatch(sCountry, "^[A-Z]{2}$") Then Throw New ArgumentException("Ungültiger Ländercode '" & sCountryCode & "'.")
        If sAccount = "" OrElse Not Regex.IsMatch(sBank & sAccount, "^[A-Z0-9]+$") Then Throw New ArgumentException("Bankleitzahl und Kontonummer: nur Buchstaben und Ziffern, Kontonummer nicht leer.")
        If sCountry = "DE" Then
            If Not Regex.IsMatch(sBank, "^[0-9]{8}$") Then Throw New ArgumentException("Eine deutsche Bankleitzahl hat 8 Ziffern: '" & sBankCode & "'.")
            If Not Regex.IsMatch(sAccount, "^[0-9]{1,10}$") OrElse sAccount.Trim("0"c) = "" Then Throw New ArgumentException("Eine deutsche Kontonummer hat 1 bis 10 Ziffern und ist nicht 0: '" & sAccountNumber & "'.")
            sAccount = sAccount.PadLeft(10, "0"c)
        End If
        Dim sBBAN As String = sBank & sAccount, nLength As Integer = LengthOf(sCountry)
        If (nLength > 0 AndAlso sBBAN.Length + 4 <> nLength) OrElse sBBAN.Length < 11 OrElse sBBAN.Length > 30 Then
            Throw New ArgumentException("Bankleitzahl und Kontonummer ergeben keine IBAN der richtigen Länge für " & sCountry & ".")
        End If
        IBAN = sCountry & (98 - Mod97(sBBAN & sCountry & "00")).ToString("00") & sBBAN
    End Sub

    Public ReadOnly Property IBAN As String

    Friend ReadOnly Property IsEmpty As Boolean
        Get
            Return IBAN Is Nothing
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return If(IBAN, "")
    End Function

    ' Typed text to electronic form: blanks removed, upper case. Nothing stays Nothing.
    Public Shared Function Capture(sText As String) As String
        If sText Is Nothing Then Return Nothing
        Dim sb As New StringBuilder()
        For Each c As Char In sText
            If Not Char.IsWhiteSpace(c) Then sb.Append(Char.ToUpperInvariant(c))
        Next
        Return sb.ToString()
    End Function

    ' True for an IBAN (after Capture) in form, of its country's length, with a right mod-97
    ' check sum. Never throws.
    Public Shared Function IsValid(sIBAN As String) As Boolean
        Dim s As String = Capture(sIBAN)
        If s Is Nothing OrElse Not s_aForm.IsMatch(s) Then Return False
        Dim nLength As Integer = LengthOf(s.Substring(0, 2))
        Return (nLength = 0 OrElse s.Length = nLength) AndAlso Mod97(s.Substring(4) & s.Substring(0, 4)) = 1
    End Function

    Private Shared Function LengthOf(sCountry As String) As Integer
        Dim i As Integer = Lengths.IndexOf(sCountry, StringComparison.Ordinal)
        Return If(i < 0 OrElse i Mod 5 <> 0, 0, Integer.Parse(Lengths.Substring(i + 2, 2)))
    End Function

    ' ISO 13616: the number the text stands for (letters A = 10 ... Z = 35), modulo 97.
    Private Shared Function Mod97(s As String) As Integer
        Dim n As Integer = 0
        For Each c As Char In s
            n = If(Char.IsDigit(c), (n * 10 + AscW(c) - 48) Mod 97, (n * 100 + AscW(c) - 55) Mod 97)
        Next
        Return n
    End Function
End Class

' A BIC, "NOTPROVIDED", or an empty holder (BIC is Nothing) for IBAN-only payments.
Public NotInheritable Class SepaBIC
    Friend Const NotProvided As String = "NOTPROVIDED"
    Private Shared ReadOnly s_aForm As New Regex("^[A-Z]{6}[A-Z2-9][A-NP-Z0-9]([A-Z0-9]{3})?$")

    ' Nothing or blank give an empty holder; otherwise 8 or 11 characters (trimmed, upper
    ' case), or it throws. The form is checked by IsValid.
    Public Sub New(sBIC As String)
        If sBIC Is Nothing OrElse sBIC.Trim() = "" Then Return
        Dim s As String = sBIC.Trim().ToUpperInvariant()
        If s.Length <> 8 AndAlso s.Length <> 11 Then Throw New ArgumentException("'" & sBIC & "' ist kein BIC: ein BIC hat 8 oder 11 Zeichen.")
        BIC = s
    End Sub

    Public ReadOnly Property BIC As String

    Friend ReadOnly Property IsEmpty As Boolean
        Get
            Return BIC Is Nothing
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return If(BIC, "")
    End Function

    ' True for NOTPROVIDED and for bank (4 letters), country (2 letters), location (2) and an
    ' optional branch (3). Nothing is not valid. Never throws.
    Public Shared Function IsValid(sBIC As String) As Boolean
        If sBIC Is Nothing Then Return False
        Dim s As String = sBIC.Trim().ToUpperInvariant()
        Return s = NotProvided OrElse s_aForm.IsMatch(s)
    End Function
End Class

' A party (initiating party, debtor, creditor): name and postal address.
Public Class SepaPartyIdentification
    Private m_sName As String

    ' At most 70 characters.
    Public Property Name As String
        Get
            Return m_sName
        End Get
        Set(value As String)
            m_sName = SepaCheck.Text(value, 70, "Der Name")
        End Set
    End Property

    Public ReadOnly Property PostalAddress As New SepaPostalAddress()
End Class

' The unstructured postal address: country and up to 7 lines of at most 70 characters.
Public Class SepaPostalAddress
    Private m_sCountry As String

    Public Property Country As String
        Get
            Return m_sCountry
        End Get
        Set(value As String)
            If value <> "" AndAlso Not Regex.IsMatch(value, "^[A-Z]{2}$") Then Throw New ArgumentException("Ländercode aus 2 Großbuchstaben erwartet: '" & value & "'.")
            m_sCountry = If(value = "", Nothing, value)
        End Set
    End Property

    Public ReadOnly Property AddressLines As New SepaAddressLines()

    Friend ReadOnly Property IsEmpty As Boolean
        Get
            Return m_sCountry Is Nothing AndAlso AddressLines.Count = 0
        End Get
    End Property
End Class

Public Class SepaAddressLines
    Inherits Collection(Of String)

    Protected Overrides Sub InsertItem(index As Integer, item As String)
        If Count >= 7 Then Throw New ArgumentException("Eine Adresse hat höchstens 7 Zeilen.")
        MyBase.InsertItem(index, SepaCheck.Text(SepaCheck.NotEmpty(item), 70, "Eine Adresszeile"))
    End Sub
End Class

' Checks shared by setters, collections and writing.
Friend Module SepaCheck
    ' The text unchanged; ArgumentException when longer than nMax or not storable in XML.
    Function Text(sValue As String, nMax As Integer, sWhat As String) As String
        If sValue Is Nothing Then Return Nothing
        If sValue.Length > nMax Then Throw New ArgumentException(String.Format("{0} darf höchstens {1} Zeichen lang sein, hat aber {2}.", sWhat, nMax, sValue.Length))
        Try
            XmlConvert.VerifyXmlChars(sValue)
        Catch ex As XmlException
            Throw New ArgumentException(sWhat & " enthält ein Zeichen, das XML nicht aufnehmen kann.", ex)
        End Try
        Return sValue
    End Function

    Function NotEmpty(s As String) As String
        If String.IsNullOrEmpty(s) Then Throw New ArgumentException("Eine Adresszeile darf nicht leer sein.")
        Return s
    End Function

    ' FRST, RCUR, OOFF or FNAL (stored upper case); Nothing or "" give Nothing; else throws.
    Function SequenceType(sValue As String) As String
        If String.IsNullOrEmpty(sValue) Then Return Nothing
        Dim s As String = sValue.Trim().ToUpperInvariant()
        If Array.IndexOf({"FRST", "RCUR", "OOFF", "FNAL"}, s) < 0 Then Throw New ArgumentException("Der Sequenztyp muss FRST, RCUR, OOFF oder FNAL sein, nicht '" & sValue & "'.")
        Return s
    End Function

    ' A creditor scheme id of at most 35 characters; "" gives Nothing.
    Function SchemeId(sValue As String) As String
        Return If(sValue = "", Nothing, Text(sValue, 35, "Die Gläubiger-ID"))
    End Function

    ' Only items of the collection's kind, never Nothing.
    Function Item(Of T)(aItem As T, tType As Type) As T
        If aItem Is Nothing Then Throw New ArgumentNullException("item")
        If Not tType.IsInstanceOfType(aItem) Then Throw New ArgumentException(aItem.GetType().Name & " passt hier nicht, erwartet wird " & tType.Name & ".")
        Return aItem
    End Function

    Function IsBlank(s As String) As Boolean
        Return s Is Nothing OrElse s.Trim() = ""
    End Function

    ' The InvalidOperationException of a required field: sWhat names it, sWhere and sPath
    ' locate it. The ". " lets frmSepaForm.getErrorCode cut the message.
    Sub Missing(sWhere As String, sPath As String, sWhat As String)
        Throw New InvalidOperationException(String.Format("Pflichtangabe fehlt: {0} ({1}{2}). Ohne sie kann die SEPA-Datei nicht geschrieben werden.",
                                                          sWhat, If(sWhere = "", "", sWhere & ": "), sPath))
    End Sub

    Sub Need(sValue As String, sWhere As String, sPath As String, sWhat As String)
        If IsBlank(sValue) Then Missing(sWhere, sPath, sWhat)
    End Sub
End Module

End Namespace
