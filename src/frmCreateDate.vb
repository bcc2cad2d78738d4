''' <summary>
''' Modal dialog that lets the user edit the date and time held in an Angaben value and reports
''' whether the edit was confirmed. The constructor fills both editors and then blocks in
''' ShowDialog, so the caller reads the outcome through Zeitangaben only after the form has closed.
''' Load marks the result as cancelled, so closing the window any other way also counts as a cancel.
''' Only the OK button clears Abbruch and writes the edited date and time back.
''' </summary>
Public Class frmCreateDate
    Private mZeitangaben As Routinen.Erstellungsdatum.Angaben
    Public Property Zeitangaben() As Routinen.Erstellungsdatum.Angaben
        Get
            Return mZeitangaben
        End Get
        Set(ByVal value As Routinen.Erstellungsdatum.Angaben)
            mZeitangaben = value
        End Set
    End Property

    Public Sub New(Zeitangaben As Routinen.Erstellungsdatum.Angaben)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mZeitangaben = Zeitangaben
        txtDatum.Text = mZeitangaben.Datum
        txtZeit.Text = mZeitangaben.Zeit.ToLongTimeString
        Me.ShowDialog()

    End Sub


    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        With mZeitangaben
            .Abbruch = False
            .Datum = CDate(txtDatum.Value)
            .Zeit = CDate(txtZeit.Value)
        End With
        Me.Close()
    End Sub

    Private Sub frmCreateDate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        With mZeitangaben
            .Abbruch = True
        End With
    End Sub

    Private Sub btnAbbruch_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbruch.Click
        mZeitangaben.Abbruch = True
        Me.Close()
    End Sub

    Private Sub txtZeit_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtZeit.ValueChanged

    End Sub

    Private Sub txtZeit_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtZeit.EditorButtonClick
        ' Fills the time editor with the current local time in long time format.
        txtZeit.Value = Now.ToLongTimeString
    End Sub
End Class
