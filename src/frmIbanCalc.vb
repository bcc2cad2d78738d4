' Shows a modal dialog that builds an IBAN from a country code, bank code and account number with
' the Subsembly sepa library, and takes a BIC from a bank list. The constructor loads country
' codes from countrycodes.txt and, if bank data is present, fills the bank list from sepadata.dat
' before showing itself. Because New blocks until the dialog closes, the caller reads
' berechneIBAN, berechneBIC and CancelEingabe once New returns. Each edit runs ShowIban, which
' uses the countryShort value set when the country changes.
Imports System.IO
Imports Subsembly
Imports System.Text
Public Class frmIbanCalc

  Private isCancel As Boolean
  Private mIBAN As String
  Private mBIC As String
  Private countryShort As String
  Private blzLength As Integer
  Private ktoLength As Integer
  Private mBankDateninstalled As Boolean
  Private mBics() As String

  Public Property BankDatenInstalliert() As Boolean
    Get
      Return mBankDateninstalled
    End Get
    Private Set(ByVal value As Boolean)
      mBankDateninstalled = value
    End Set
  End Property
  Public Property CancelEingabe() As Boolean
    Get
      Return isCancel
    End Get
    Private Set(ByVal value As Boolean)
      isCancel = value
    End Set
  End Property

  Public Property berechneBIC() As String
    Get
      Return mBIC
    End Get
    Private Set(ByVal value As String)
      mBIC = value
    End Set
  End Property
  Public Property berechneIBAN() As String
    Get
      Return mIBAN
    End Get
    Private Set(ByVal value As String)
      mIBAN = value
    End Set
  End Property

  Public Sub New(ByVal Bankdatenvorhanden As Boolean)
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()
    ReadCodes()
    mBankDateninstalled = Bankdatenvorhanden
    FillBlz()
    ' ShowDialog blocks here, so the result properties are final by the time the constructor
    ' returns.
    Me.ShowDialog()
  End Sub

  Private Sub FillBlz()
    If Not mBankDateninstalled Then
      txtBLZ.Clear()
      Return
    End If
    Dim uPath As String = Application.StartupPath
    If Not uPath.EndsWith("\") Then
      uPath &= "\"
    End If
    Dim uDataFile As String = uPath & "sepadata.dat"
    Dim felder() As String
    Dim i As Integer = 0
    If File.Exists(uDataFile) Then
      Dim fa() As String = File.ReadAllLines(uDataFile, Encoding.UTF7)
      For Each z As String In fa
        ' Each line needs at least five tab-separated fields; felder(4) holds the BIC, and felder(0),
        ' felder(1) and felder(3) form the list text.
        felder = Split(z, vbTab)
        ' This keeps the form responsive while a long data file is read line by line.
        Application.DoEvents()
        ' Lines with an empty BIC add no list item, so the list indexes and mBics indexes stay
        ' matched.
        If felder(4).Length > 0 Then
          ' mBics grows by one entry per added item, in the order the items are added.
          ReDim Preserve mBics(i)
          mBics(i) = felder(4)
          i = i + 1
          txtBLZ.Items.Add(felder(0) & " " & felder(1) & "(" & felder(3) & ")")
        End If
      Next
      If i > 0 Then
        txtBLZ.SelectedIndex = 0
        txtBLZ.Focus()
      End If
    Else
      txtBLZ.Clear()
    End If
  End Sub

  Private Sub frmIbanCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' The saved full country text is restored, falling back to "DE - Deutschland", whose first two
    ' characters give "DE".
    txtCountryCode.Text = GetSetting("BraneTro", "Konfiguration", "CountryCode", "DE - Deutschland")
  End Sub

  Private Sub ReadCodes()
    Dim uPath As String = Application.StartupPath
    Dim uDataFile As String = String.Empty
    If Not uPath.EndsWith("\") Then
      uPath &= "\"
    End If
    uDataFile = uPath & "countrycodes.txt"
    If File.Exists(uDataFile) Then
      Dim fa() As String = File.ReadAllLines(uDataFile, Encoding.UTF7)
      Dim z As String
      For Each z In fa
        txtCountryCode.Items.Add(z)
      Next
    Else
      txtCountryCode.Clear()
    End If
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    isCancel = True
    Me.Close()
  End Sub

  Private Sub txtKto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKto.KeyPress
    Dim a As Integer = Asc(e.KeyChar)
    ' Codes 48 to 57 are the digits 0 to 9, and 8 is Backspace, so all other keys are dropped.
    If ((a >= 48) AndAlso (a <= 57)) OrElse (a = 8) Then
    Else
      e.Handled = True
    End If
  End Sub

  Private Sub txtBlz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Dim a As Integer = Asc(e.KeyChar)
    If ((a >= 48) AndAlso (a <= 57)) OrElse (a = 8) Then
    Else
      e.Handled = True
    End If
  End Sub

  Private Sub txtBlz_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ShowIban()
  End Sub

  Private Sub ShowIban()
    ' The bank code is the first 8 characters of the entry, so an item such as "12345678 Name(X)"
    ' yields "12345678".
    If txtBLZ.Text.Length < 8 Then
      Exit Sub
    End If
    Dim country = countryShort
    Dim blz = txtBLZ.Text.Substring(0, 8)
    Dim kto = txtKto.Text
    Try
      ' The constructor throws on input it cannot turn into an IBAN, and the catch shows an error
      ' text in the IBAN field.
      Dim iban = New sepa.SepaIBAN(country, blz, kto)
      mIBAN = iban.IBAN
      txtIBAN.Text = mIBAN
      Dim iban2 As sepa.SepaIBAN = New sepa.SepaIBAN(mIBAN)
    Catch ex As Exception
      txtIBAN.Text = "Ungültige Eingaben"
    End Try
    ' The error text fails IsValid, so the accept button is only enabled while the field holds a
    ' valid IBAN.
    btnGetIban.Enabled = sepa.SepaIBAN.IsValid(txtIBAN.Text)
  End Sub


  Private Sub txtCountryCode_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountryCode.ValueChanged
    ' The first two characters become the country code, and the full text is saved so the next
    ' Load restores it.
    If txtCountryCode.Text.Length > 2 Then
      countryShort = txtCountryCode.Text.Substring(0, 2)
      SaveSetting("BraneTro", "Konfiguration", "CountryCode", txtCountryCode.Text)
    End If
  End Sub
  Private Sub txtKto_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKto.ValueChanged
    ShowIban()
  End Sub

  Private Sub btnGetIban_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetIban.Click
    ' Clearing the cancel flag tells the caller to take the IBAN and BIC.
    isCancel = False
    Me.Close()
  End Sub

  Private Sub txtBLZ_AfterDropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBLZ.AfterDropDown
    ShowIban()
  End Sub

  Private Sub txtBLZ_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBLZ.ValueChanged
    ShowIban()
    ' SelectedIndex is below zero when the typed text matches no item, and then no BIC is set.
    If txtBLZ.SelectedIndex >= 0 Then
      txtBIC.Text = mBics(txtBLZ.SelectedIndex)
      mBIC = txtBIC.Text
    Else
      txtBIC.Clear()
      mBIC = ""
    End If
    btnGetIban.Enabled = sepa.SepaIBAN.IsValid(txtIBAN.Text)

  End Sub
End Class
