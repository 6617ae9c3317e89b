' Stand-in for Stimulsoft Reports' viewer: shows the rendered lines of its report, and a close
' button that raises Close; as a dialog's button it also ends the dialog (Cancel), so that
' Mono re-enables the owner when the form is disposed from that event.
Namespace Stimulsoft.Report.Viewer

    Public Enum StiPageViewMode
        [Single]
    End Enum

    Public Class StiViewerControl
        Inherits UserControl

        Public Shadows Event Close As EventHandler

        Public Property PageViewMode As StiPageViewMode
        Public Property ShowZoom As Boolean

        Public ReadOnly Page As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .WordWrap = False}
        Public ReadOnly CloseButton As New Button With {.Text = "X", .Dock = DockStyle.Top, .DialogResult = DialogResult.Cancel}
        Private _Report As StiReport

        Public Sub New()
            Controls.Add(Page)
            Controls.Add(CloseButton)
            AddHandler CloseButton.Click, Sub() RaiseEvent Close(Me, EventArgs.Empty)
        End Sub

        Public Property Report As StiReport
            Get
                Return _Report
            End Get
            Set(ByVal value As StiReport)
                If _Report IsNot Nothing Then RemoveHandler _Report.Rendered, AddressOf Show_Report
                _Report = value
                If _Report IsNot Nothing Then AddHandler _Report.Rendered, AddressOf Show_Report
            End Set
        End Property

        Private Sub Show_Report(ByVal sender As Object, ByVal e As EventArgs)
            Page.Lines = _Report.RenderedLines.ToArray
        End Sub

        Public Sub SetZoomPageWidth()
        End Sub
    End Class

End Namespace
