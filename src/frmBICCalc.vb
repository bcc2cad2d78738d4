''' <summary>
''' Loads a tab-separated data file from the startup folder into the txtBLZ list and keeps each
''' added line's fifth field in mBics at the same index, so picking an item shows that value in
''' txtIBAN. The constructor fills the list and then shows the form modally, so callers read BIC and
''' CancelEingabe once construction returns. Confirming copies the shown value into BIC. Closing the
''' window another way leaves isCancel False and BIC unset.
''' </summary>
Public Class frmBICCalc
    Private mBankDateninstalled As Boolean
    Private isCancel As Boolean
    Private mBIC As String
    Private mBics() As String


    Public Property BIC() As String
        Get
            Return mBIC
        End Get
        Private Set(ByVal value As String)
            mBIC = value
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

    Public Property BankDatenInstalliert() As Boolean
        Get
            Return mBankDateninstalled
        End Get
        Private Set(ByVal value As Boolean)
            mBankDateninstalled = value
        End Set
    End Property

    Public Sub New(ByVal Bankdatenvorhanden As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mBankDateninstalled = Bankdatenvorhanden
        FillBlz()
        ' ShowDialog blocks until the form closes, so everything after it runs on a closed form.
        Me.ShowDialog()
        txtBLZ.Focus()

    End Sub

    Private Sub frmBICCalc_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FillBlz()
        If Not mBankDateninstalled Then
            txtBLZ.Clear()
        Else
            Dim mBankenFile As String = Application.StartupPath
            ' Adds the separator only when the path lacks one, so the file name never joins the
            ' folder name directly.
            If Not (mBankenFile.EndsWith("\")) Then mBankenFile = mBankenFile & "\"
            mBankenFile = mBankenFile & "sepadata.dat"
            Dim felder() As String
            Dim mCount As Integer
            Dim zeile As String
            If IO.File.Exists(mBankenFile) Then
                Dim mLines() As String = IO.File.ReadAllLines(mBankenFile, System.Text.Encoding.UTF7)
                For Each zeile In mLines
                    felder = Split(zeile, vbTab)
                    Application.DoEvents()
                    ' Every line needs at least five tab-separated fields or felder(4) throws. Lines
                    ' with an empty fifth field add no item.
                    If felder(4).Length > 0 Then
                        ' Grows the array by one slot. mCount is both the next free index and the
                        ' item count; after three items, indices 0 to 2 are filled.
                        ReDim Preserve mBics(mCount)
                        ' mBics gets one entry per added item, in file order.
                        mBics(mCount) = felder(4)
                        mCount += 1
                        With txtBLZ
                            .Items.Add(felder(0) & " " & felder(1) & "(" & felder(3) & ")")

                        End With
                    End If
                Next
                ' With no items added, nothing is selected and txtIBAN stays empty.
                If mCount > 0 Then
                    txtBLZ.SelectedIndex = 0
                    txtBLZ.Focus()
                End If
            Else
                txtBLZ.Clear()
            End If
        End If

    End Sub

    Private Sub txtBLZ_ValueChanged(sender As Object, e As EventArgs) Handles txtBLZ.ValueChanged
        Debug.Print(txtBLZ.SelectedIndex)
        If txtBLZ.SelectedIndex >= 0 Then
            ' The index is valid in mBics because the list items and mBics were filled together.
            txtIBAN.Text = mBics(txtBLZ.SelectedIndex)
        Else
            txtIBAN.Clear()
        End If
        ' The button can only confirm a non-empty value.
        btnGetIban.Enabled = txtIBAN.Text.Length > 0

    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        isCancel = True
        Me.Close()
    End Sub

    Private Sub btnGetIban_Click(sender As Object, e As EventArgs) Handles btnGetIban.Click
        ' Resets the flag so an earlier cancel does not carry over.
        isCancel = False
        mBIC = txtIBAN.Text
        Me.Close()
    End Sub

    Private Sub frmBICCalc_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txtBLZ.Focus()
    End Sub
End Class
