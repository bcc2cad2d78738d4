Imports System.IO
Imports System.Xml
Imports Subsembly.Sepa

Namespace druckBericht
    ''' <summary>
    ''' Reads a SEPA file into myDataset for the reports and checks its transactions on the way:
    ''' each invalid IBAN or BIC and each empty amount becomes a line "field;value" in
    ''' errorlist.err in the temp folder, which CheckErrors offers in the error window.
    ''' </summary>
    Public Class Druckdocument
        Private mDataset As DataSet

        Public ReadOnly Property myDataset() As DataSet
            Get
                Return mDataset
            End Get
        End Property

        Public Sub New(ByVal fileName As String)
            mDataset = New DataSet
            mDataset.ReadXml(fileName)
            PruefeTransaktionen(fileName)
        End Sub

        Private Sub PruefeTransaktionen(ByVal fileName As String)
            Dim doc As New XmlDocument
            doc.Load(fileName)
            Dim fehler As New List(Of String)
            For Each tx As XmlNode In doc.SelectNodes("//*[local-name()='CdtTrfTxInf' or local-name()='DrctDbtTxInf']")
                For Each iban As XmlNode In tx.SelectNodes(".//*[local-name()='IBAN']")
                    If Not SepaIBAN.IsValid(iban.InnerText) Then fehler.Add("invalidiban;" & iban.InnerText)
                Next
                For Each bic As XmlNode In tx.SelectNodes(".//*[local-name()='BIC']")
                    If Not SepaBIC.IsValid(bic.InnerText) Then fehler.Add("invalidbic;" & bic.InnerText)
                Next
                Dim betrag As XmlNode = tx.SelectSingleNode(".//*[local-name()='InstdAmt']")
                If betrag Is Nothing OrElse betrag.InnerText.Trim.Length = 0 Then fehler.Add("invalidamount;")
            Next
            If fehler.Count > 0 Then
                File.WriteAllLines(Path.Combine(Path.GetTempPath, "errorlist.err"), fehler.ToArray)
            End If
        End Sub
    End Class
End Namespace
