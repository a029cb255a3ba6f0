' Stand-in for the Report Viewer control (Microsoft.Reporting.WinForms), which no package
' registry here serves. It renders no .rdlc report: RefreshReport shows, as plain text, each
' parameter's name and value and then one line per row of each data source, with the public
' property values of that row, so that the reports the program computes can be read on screen.
Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly Rapport As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

        Public ReadOnly Property LocalReport As New LocalReport
        Public Property DocumentMapCollapsed As Boolean
        Public Property ShowDocumentMapButton As Boolean

        Public Sub New()
            Controls.Add(Rapport)
        End Sub

        Public Sub RefreshReport()
            Dim regels As New List(Of String)
            For Each parameter As ReportParameter In LocalReport.Parameters
                regels.Add(parameter.Name & ": " & parameter.Value)
            Next
            For Each bron As ReportDataSource In LocalReport.DataSources
                For Each rij As Object In CType(bron.Value, IEnumerable)
                    regels.Add(String.Join("   ", rij.GetType().GetProperties().Select(Function(p) p.Name & ": " & Convert.ToString(p.GetValue(rij, Nothing)))))
                Next
            Next
            Rapport.Text = String.Join(Environment.NewLine, regels)
        End Sub
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public ReadOnly Property Parameters As New List(Of ReportParameter)
        Public Property DisplayName As String
        Public Property ReportEmbeddedResource As String

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each parameter As ReportParameter In parameters
                Me.Parameters.RemoveAll(Function(p) p.Name = parameter.Name)
                Me.Parameters.Add(parameter)
            Next
        End Sub
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportParameter
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

End Namespace
