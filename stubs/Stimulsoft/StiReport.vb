' Stand-in for Stimulsoft Reports' StiReport: a report file names its alias and description;
' Render lays the registered table out as lines of text, which the viewer shows and Print prints.
Imports System.Drawing.Printing
Imports System.Xml.Linq

Namespace Stimulsoft.Report

    Public Class StiReport
        Inherits System.ComponentModel.Component

        Public Event Rendered As EventHandler

        Public Property EngineVersion As Engine.StiEngineVersion
        Public Property ReferencedAssemblies As String()
        Public Property ReportAlias As String
        Public Property ReportDescription As String
        Public Property ReportGuid As String
        Public Property ReportName As String
        Public Property ReportSource As String
        Public Property ReportUnit As StiReportUnitType
        Public Property ScriptLanguage As StiReportLanguageType
        Public Property UseProgressInThread As Boolean

        ''' <summary>The file of the last Load.</summary>
        Public Property ReportFile As String
        ''' <summary>The rendered report: the alias, then the column names, then one line a row.</summary>
        Public ReadOnly Property RenderedLines As New List(Of String)

        Private Data As DataTable

        Public Sub RegData(ByVal Table As DataTable)
            Data = Table
        End Sub

        Public Sub Load(ByVal Path As String)
            ' Only ReportAlias and ReportDescription are read from the file, whereas Stimulsoft's
            ' Load reads the whole template, with its pages, bands and data sources.
            Dim Doc As XDocument = XDocument.Load(Path)
            ReportFile = Path
            ReportAlias = Doc.Root.Element("ReportAlias").Value
            ReportDescription = Doc.Root.Element("ReportDescription").Value
        End Sub

        Public Sub ScriptUpdate()
        End Sub

        ''' <summary>
        ''' This is empty here, whereas Stimulsoft's Compile builds the report script into an
        ''' assembly.
        ''' </summary>
        Public Sub Compile()
        End Sub

        ''' <summary>
        ''' The template takes no part in rendering: each row becomes one tab-joined line, whereas
        ''' Stimulsoft renders pages from the report's bands.
        ''' </summary>
        Public Sub Render()
            RenderedLines.Clear()
            RenderedLines.Add(ReportAlias)
            If Data IsNot Nothing Then
                RenderedLines.Add(Join(Data.Columns.Cast(Of DataColumn).Select(Function(C) C.ColumnName).ToArray, vbTab))
                For Each Row As DataRow In Data.Rows
                    RenderedLines.Add(Join(Row.ItemArray.Select(Function(V) V.ToString).ToArray, vbTab))
                Next
            End If
            RaiseEvent Rendered(Me, EventArgs.Empty)
        End Sub

        Public Sub Print(ByVal ShowPrintDialog As Boolean)
            Dim Doc As New PrintDocument
            Dim Line As Integer
            AddHandler Doc.PrintPage, Sub(S, E)
                                          Dim Font As New Font(FontFamily.GenericSansSerif, 9)
                                          Dim Y As Single = E.MarginBounds.Top
                                          While Line < RenderedLines.Count AndAlso Y < E.MarginBounds.Bottom
                                              E.Graphics.DrawString(RenderedLines(Line), Font, Brushes.Black, E.MarginBounds.Left, Y)
                                              Y += Font.GetHeight(E.Graphics)
                                              Line += 1
                                          End While
                                          E.HasMorePages = Line < RenderedLines.Count
                                      End Sub
            If ShowPrintDialog Then
                Using Dialog As New PrintDialog With {.Document = Doc}
                    If Dialog.ShowDialog <> DialogResult.OK Then Return
                End Using
            End If
            Doc.Print()
        End Sub

        ''' <summary>A plain editor of the loaded report file that saves back to it.</summary>
        Public Sub Design()
            Using Editor As New Form With {.Text = ReportFile, .Width = 600, .Height = 400}
                Dim Box As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .Text = IO.File.ReadAllText(ReportFile)}
                Dim Save As New Button With {.Text = "Save", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                Editor.Controls.Add(Box)
                Editor.Controls.Add(Save)
                If Editor.ShowDialog = DialogResult.OK Then IO.File.WriteAllText(ReportFile, Box.Text)
            End Using
        End Sub
    End Class

    Public Enum StiReportUnitType
        Centimeters
    End Enum

    Public Enum StiReportLanguageType
        CSharp
    End Enum

End Namespace

Namespace Stimulsoft.Report.Engine
    Public Enum StiEngineVersion
        EngineV2
    End Enum
End Namespace
