' Stand-in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms): a read-only text box that shows the
' plain-text rendering of the report given as ReportSource, and shows it again whenever that report changes.
Imports CrystalDecisions.CrystalReports.Engine

Namespace Global.CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
    End Enum

    Public Class CrystalReportViewer
        Inherits TextBox

        Private WithEvents report As ReportDocument
        Private source As Object

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = System.Windows.Forms.ScrollBars.Both
            WordWrap = False
            Font = New Font(FontFamily.GenericMonospace, 9)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property ToolPanelView As ToolPanelViewType
        Public Property AllowedExportFormats As Integer

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                report = TryCast(value, ReportDocument)
                ShowReport()
            End Set
        End Property

        Private Sub ShowReport() Handles report.Changed
            Text = If(report Is Nothing, "", report.Render())
        End Sub
    End Class

End Namespace
