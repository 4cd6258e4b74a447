' Stand-in for the ReportViewer control (Microsoft.Reporting.WinForms), a report renderer that
' can't be had here. It reads the local report's data set and fields from the .rdlc, binds the data
' source whose name is the data set's, and shows the fields of each row in a grid.
Imports System.Collections.Generic
Imports System.Data
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Me.Name = name
            Value = dataSourceValue
        End Sub

        Public ReadOnly Property Name() As String
        Public ReadOnly Property Value() As Object
    End Class

    Public Class LocalReport
        Public Property ReportPath() As String
        Public ReadOnly Property DataSources() As New List(Of ReportDataSource)
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Friend ReadOnly Message As New Label With {.Dock = DockStyle.Top, .AutoSize = True}

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(Message)
        End Sub

        Public ReadOnly Property LocalReport() As New LocalReport

        Public Sub RefreshReport()
            Dim ns As XNamespace
            Dim report As XElement = XDocument.Load(LocalReport.ReportPath).Root
            ns = report.Name.Namespace
            Dim dataSet As XElement = report.Descendants(ns + "DataSet").First()
            Dim setName As String = dataSet.Attribute("Name").Value
            Grid.Columns.Clear()
            Grid.Rows.Clear()
            Message.Text = ""
            Dim fields As New List(Of String)
            For Each field As XElement In dataSet.Descendants(ns + "Field")
                fields.Add(field.Element(ns + "DataField").Value)
                Grid.Columns.Add(field.Attribute("Name").Value, field.Attribute("Name").Value)
            Next
            Dim source As ReportDataSource = LocalReport.DataSources.FirstOrDefault(Function(d) d.Name = setName)
            If source Is Nothing OrElse source.Value Is Nothing Then
                Message.Text = "A data source instance has not been supplied for the data source '" & setName & "'."
                Return
            End If
            ' Only a DataTable is accepted as the source value here; a list or BindingSource,
            ' which the library's ReportViewer also binds, fails the cast. Only the report's first
            ' data set is read.
            For Each row As DataRow In CType(source.Value, DataTable).Rows
                Grid.Rows.Add(fields.Select(Function(f) row(f)).ToArray())
            Next
        End Sub
    End Class
End Namespace
