Imports Microsoft.Reporting.WinForms

''' <summary>
''' Shows a report (repBegleitL.rdlc / repBegleitU.rdlc beside the program) over the tables of the
''' DataSet that DruckReport read from ~tmp.prn. Every table is handed on as a data source under its
''' own name; the report picks the ones it names. The form shows itself modally from the
''' constructor, so the caller may delete ~tmp.prn as soon as the constructor has returned.
''' </summary>
Public Class frmDruckListe

    Public Sub New(ByVal dsData As DataSet, ByVal reportName As String)
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Me.Text = "Druck - " & reportName
        Me.ReportViewer1.LocalReport.ReportPath = IO.Path.Combine(Application.StartupPath, reportName)
        For Each table As DataTable In dsData.Tables
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource(table.TableName, table))
        Next

        Me.ShowDialog()
    End Sub

    Private Sub frmDruckListe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ReportViewer1.RefreshReport()
    End Sub

End Class
