''' <summary>
''' Lists the lines of errorlist.err; choosing one selects the transaction that holds the value in
''' the open main window (SucheDaten). The window shows itself when it is made.
''' </summary>
Public Class frmFehler

    Private mIsOpen As Boolean

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return mIsOpen
        End Get
    End Property

    Public Sub New(ByVal fehlerListe As String)
        InitializeComponent()
        For Each zeile As String In IO.File.ReadAllLines(fehlerListe)
            Dim teile() As String = Split(zeile, ";", 2)
            If teile.Length = 2 Then lstFehler.Items.Add(New ListViewItem(teile))
        Next
        Me.Show()
        mIsOpen = True
    End Sub

    Private Sub lstFehler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstFehler.SelectedIndexChanged
        If lstFehler.SelectedItems.Count = 0 Then Exit Sub
        Dim eintrag As ListViewItem = lstFehler.SelectedItems(0)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is Global.BraneTro.BraneTro.frmSepaForm Then
                DirectCast(f, Global.BraneTro.BraneTro.frmSepaForm).SucheDaten(eintrag.SubItems(1).Text, eintrag.Text)
                Exit For
            End If
        Next
    End Sub

    Private Sub frmFehler_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        mIsOpen = False
    End Sub
End Class
