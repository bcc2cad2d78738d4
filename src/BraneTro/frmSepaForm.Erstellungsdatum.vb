' Handles the editor buttons on the SEPA form's creation-date and debtor-name boxes. Each
' creation-date handler seeds an Erstellungsdatum.Angaben from the box's text, or from the current
' moment when the text can't be used. It passes that to frmCreateDate and writes the result back
' unless Abbruch is set; the vSEPA handler then runs _CheckuPaymentInitiationCreateDate.
' GetIso8601Date renders a DateTime with milliseconds and the local UTC offset.
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports System.Xml.XPath
Imports System.Xml.Schema


Imports BraneTro.Routinen
Imports Point = System.Drawing.Point

Namespace BraneTro
Partial Public Class frmSepaForm
    Inherits System.Windows.Forms.Form

#Region "Creation-Date Button"

#Region "DTAZV"
    Private Sub txtCreationDate_EditorButtonClick(ByVal sender As Object, _
                                                  ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
    Handles txtCreationDate.EditorButtonClick
        Dim Zeitangaben As Erstellungsdatum.Angaben
        Dim cvDate As DateTime

        Dim frmCreateDate As frmCreateDate
        Dim strCreateDate As String

        Try
            ' Converting the text to DateTime throws when it isn't a valid date, so the catch
            ' substitutes the current moment before any slicing happens.
            cvDate = txtCreationDate.Text
            ' Only a 19-character text is split: characters 0 to 9 become Datum and 11 to 18
            ' become Zeit, skipping the separator at index 10.
            If txtCreationDate.Text.Length = 19 Then
                Zeitangaben.Datum = txtCreationDate.Text.Substring(0, 10)
                Zeitangaben.Zeit = txtCreationDate.Text.Substring(11, 8)
            Else
                Zeitangaben.Datum = Now.ToShortDateString
                Zeitangaben.Zeit = Now.ToLongTimeString
            End If
        Catch ex As Exception
            Zeitangaben.Datum = Now.ToShortDateString
            Zeitangaben.Zeit = Now.ToLongTimeString
        End Try

        ' The dialog is built from the seeded values and its Zeitangaben are read back at once;
        ' Abbruch decides whether the box changes.
        frmCreateDate = New frmCreateDate(Zeitangaben)
        Zeitangaben = frmCreateDate.Zeitangaben
        If Not Zeitangaben.Abbruch Then
            ' Date and time are joined by string concatenation, so both render in the current
            ' culture's formats.
            strCreateDate = Zeitangaben.Datum & " " & CType(Zeitangaben.Zeit.ToLongTimeString, DateTime)
            txtCreationDate.Text = strCreateDate
        End If
    End Sub

    Public Function GetIso8601Date(ByVal time As DateTime) As String
        Dim iso8601 As String = time.ToString("yyyy-MM-ddTHH:mm:ss.fff")
        ' The offset is taken for the given time, not for now, so a daylight-saving change between
        ' the two is reflected.
        Dim span As TimeSpan = TimeZone.CurrentTimeZone.GetUtcOffset(time)
        ' The offset always carries its sign, e.g. UTC gives "+00:00" and UTC-3:30 gives "-03:30".
        If span >= TimeSpan.Zero Then

            iso8601 += "+"
        Else
            iso8601 += "-"
        End If
        ' For a negative offset both Hours and Minutes are negative, e.g. -3 and -30, so Math.Abs
        ' yields 03:30 after the sign.
        iso8601 += String.Format("{0:00}:{1:00}", Math.Abs(span.Hours), Math.Abs(span.Minutes))
        Return iso8601
    End Function

#End Region

#Region "vSEPA"
    Private Sub txtCreationDateU_EditorButtonClick(ByVal sender As Object,
                                                   ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
    Handles txtCreationDateU.EditorButtonClick
        Dim Zeitangaben As Erstellungsdatum.Angaben

        Dim frmCreateDate As frmCreateDate
        Dim strCreateDate As String

        Try
            ' There is no DateTime conversion first, so a 19-character text that doesn't convert
            ' reaches the catch only when assigning Datum or Zeit.
            If txtCreationDateU.Text.Length = 19 Then
                Zeitangaben.Datum = txtCreationDateU.Text.Substring(0, 10)
                Zeitangaben.Zeit = txtCreationDateU.Text.Substring(11, 8)
            Else
                Zeitangaben.Datum = Now.ToShortDateString
                Zeitangaben.Zeit = Now.ToLongTimeString
            End If
        Catch ex As Exception
            Zeitangaben.Datum = Now.ToShortDateString
            Zeitangaben.Zeit = Now.ToLongTimeString
        End Try

        frmCreateDate = New frmCreateDate(Zeitangaben)
        Zeitangaben = frmCreateDate.Zeitangaben
        If Not Zeitangaben.Abbruch Then
            strCreateDate = Zeitangaben.Datum & " " & CType(Zeitangaben.Zeit.ToLongTimeString, DateTime)
            txtCreationDateU.Text = strCreateDate
            _CheckuPaymentInitiationCreateDate()
        End If

    End Sub
#End Region


#End Region

#Region "Pflichtiger Adress Button"
    Private Sub txtPflichtigerName_EditorButtonClick(ByVal sender As Object,
                                                     ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
    Handles txtPflichtigerName.EditorButtonClick
        Dim cBuilder As String
        ' Concatenating onto the unassigned String treats Nothing as empty, so Length is 0 when
        ' Tag is Nothing.
        cBuilder = cBuilder & Me.txtPflichtigerName.Tag
        If cBuilder.Length > 0 Then MsgBox(cBuilder, MsgBoxStyle.Information, "Adress Line(s)")
    End Sub
#End Region

#Region "vSEPA"
    Private Sub txtPflichtigerNameU_EditorButtonClick(ByVal sender As Object,
                                                      ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
    Handles txtPflichtigerNameU.EditorButtonClick
        Dim cBuilder As String
        cBuilder = cBuilder & Me.txtPflichtigerNameU.Tag
        If cBuilder.Length > 0 Then MsgBox(cBuilder, MsgBoxStyle.Information, "Adress Line(s)")

    End Sub
#End Region

End Class

End Namespace
