' STAND-IN for the report viewer Microsoft.Reporting.WinForms, which no registry serves.
' Written from its one caller (frmDruckListe), with only the members it uses. It renders nothing:
' it reads the .rdlc named by LocalReport.ReportPath, and for each data set that the report names
' (DataSets/DataSet) it shows, in a grid under the report's name, the fields that the report
' declares there (Fields/Field) and uses (=Fields!Name.Value), taken from the data source of the
' same name. A DataField may be a path of nested tables, e.g. "DbtrAcct/Id/IBAN": each step
' follows the parent/child relation to the table of that name (first child row), the last step
' names the column. No layout, no expressions, no formatting, no printing, no export.
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class LocalReport
        Public Property ReportPath As String
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport

        Private ReadOnly panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True,
            .FlowDirection = FlowDirection.TopDown, .WrapContents = False}

        Public Sub New()
            Controls.Add(panel)
            AddHandler panel.Resize, Sub() FitGrids()
        End Sub

        Private Sub FitGrids()
            For Each grid As DataGridView In panel.Controls.OfType(Of DataGridView)()
                grid.Width = Math.Max(200, panel.ClientSize.Width - 25)
            Next
        End Sub

        ''' <summary>Reads the report file and shows its data sets anew.</summary>
        Public Sub RefreshReport()
            panel.Controls.Clear()
            Dim report As XmlElement
            Try
                Dim doc As New XmlDocument()
                doc.Load(LocalReport.ReportPath)
                report = doc.DocumentElement
            Catch ex As Exception
                AddLabel("Bericht kann nicht geladen werden: " & LocalReport.ReportPath & " (" & ex.Message & ")", 10, FontStyle.Bold)
                Return
            End Try

            Dim title As String = Path.GetFileName(LocalReport.ReportPath)
            Dim description As XmlElement = Child(report, "Description")
            If description IsNot Nothing Then title &= " - " & description.InnerText
            AddLabel(title, 12, FontStyle.Bold)

            ' Field names used in expressions anywhere in the report.
            Dim used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each m As Match In Regex.Matches(report.OuterXml, "Fields!(\w+)\.Value")
                used.Add(m.Groups(1).Value)
            Next

            Dim dataSets As XmlElement = Child(report, "DataSets")
            If dataSets Is Nothing Then Return
            For Each dataSet As XmlElement In Children(dataSets, "DataSet")
                ShowDataSet(dataSet, used)
            Next
        End Sub

        Private Sub ShowDataSet(dataSet As XmlElement, used As HashSet(Of String))
            Dim name As String = dataSet.GetAttribute("Name")
            Dim fields As New List(Of KeyValuePair(Of String, String))
            Dim fieldsElement As XmlElement = Child(dataSet, "Fields")
            If fieldsElement IsNot Nothing Then
                For Each f As XmlElement In Children(fieldsElement, "Field")
                    Dim fieldName As String = f.GetAttribute("Name")
                    Dim dataField As XmlElement = Child(f, "DataField")
                    fields.Add(New KeyValuePair(Of String, String)(fieldName, If(dataField Is Nothing, fieldName, dataField.InnerText.Trim())))
                Next
            End If
            If fields.Any(Function(f) used.Contains(f.Key)) Then fields = fields.Where(Function(f) used.Contains(f.Key)).ToList()

            Dim source As ReportDataSource = LocalReport.DataSources.FirstOrDefault(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
            Dim table As DataTable = If(source Is Nothing, Nothing, TryCast(source.Value, DataTable))

            Dim grid As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells,
                .BackgroundColor = SystemColors.Window, .ScrollBars = ScrollBars.Horizontal}
            grid.DefaultCellStyle.SelectionBackColor = SystemColors.Window
            grid.DefaultCellStyle.SelectionForeColor = SystemColors.WindowText
            For Each f In fields
                grid.Columns.Add(f.Key, f.Key)
            Next
            If table IsNot Nothing Then
                For Each row As DataRow In table.Rows
                    grid.Rows.Add(fields.Select(Function(f) FieldValue(row, f.Value)).ToArray())
                Next
            End If

            AddLabel(name & If(table Is Nothing, " (keine Daten)", ""), 9, FontStyle.Regular)
            grid.Height = grid.ColumnHeadersHeight + grid.Rows.Cast(Of DataGridViewRow).Sum(Function(r) r.Height) + 20
            panel.Controls.Add(grid)
            FitGrids()
        End Sub

        ''' <summary>The column of that name, or the value at the end of a path of nested tables;
        ''' empty when there is none.</summary>
        Private Shared Function FieldValue(row As DataRow, dataField As String) As Object
            If row.Table.Columns.Contains(dataField) Then Return row(dataField)
            Dim steps As String() = dataField.Split("/"c)
            For i As Integer = 0 To steps.Length - 2
                Dim stepName As String = steps(i)
                Dim relation As DataRelation = row.Table.ChildRelations.Cast(Of DataRelation)().
                    FirstOrDefault(Function(r) r.ChildTable.TableName = stepName)
                If relation Is Nothing Then Return DBNull.Value
                Dim children As DataRow() = row.GetChildRows(relation)
                If children.Length = 0 Then Return DBNull.Value
                row = children(0)
            Next
            Dim column As String = steps(steps.Length - 1)
            Return If(row.Table.Columns.Contains(column), row(column), DBNull.Value)
        End Function

        Private Sub AddLabel(text As String, size As Single, style As FontStyle)
            panel.Controls.Add(New Label With {.Text = text, .AutoSize = True, .Font = New Font(Font.FontFamily, size, style),
                .Margin = New Padding(3, 8, 3, 3), .MaximumSize = New Size(Math.Max(200, panel.ClientSize.Width - 25), 0)})
        End Sub

        Private Shared Function Children(parent As XmlElement, localName As String) As IEnumerable(Of XmlElement)
            Return parent.ChildNodes.OfType(Of XmlElement)().Where(Function(e) e.LocalName = localName)
        End Function

        Private Shared Function Child(parent As XmlElement, localName As String) As XmlElement
            Return Children(parent, localName).FirstOrDefault()
        End Function
    End Class

End Namespace
