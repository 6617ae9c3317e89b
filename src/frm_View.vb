Imports Stimulsoft.Report
Imports Stimulsoft.Report.Viewer
Imports System
Imports System.Data
Public Class frm_View

    'Report Data Variables
    Private cRpt_Name As String   'Report Name
    ''' <summary>
    ''' This table is registered with StiReport in Frm_Load before any template is loaded into it.
    ''' </summary>
    Private cRpt_Dataset As DataTable 'Report Dataset

    'Report Name Values
    Private zRPT_Name(20) As String

    '--------------------------------------------------------------
    '------------------------ Form Design -------------------------
    '--------------------------------------------------------------
    Public Sub New(ByVal Rpt_Dataset As DataTable, ByVal Rpt_Name As String, ByVal Report_Caption As String)
        ' This call is required by the Windows Form Designer.

        Me.cRpt_Dataset = Rpt_Dataset
        Me.cRpt_Name = Rpt_Name
        InitializeComponent()
        Me.Text = Report_Caption
        ' Add any initialization after the InitializeComponent() call.
        ShowDialog()
        ' ShowDialog blocks until the form closes, so the constructor returns only after the
        ' report has been viewed and the form disposed.
        Dispose()
    End Sub
    Private Sub frmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    'Exit Form
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Dispose()
    End Sub


#Region "Form_Handlers"

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Mdls_Data.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        StiReport.RegData(cRpt_Dataset)
        ' Errors raised from here on are skipped, so a failure inside L_Data still lets the wait
        ' notice be removed.
        On Error Resume Next
        L_Data()
        Mdls_Data.Mdl_Wait_Remove(Me)


    End Sub
    ''' <summary>
    ''' Each .mrt file in the SReport folder is loaded into StiReport only to read its description;
    ''' files whose description equals cRpt_Name are listed by alias in CBM_Rpt, and zRPT_Name keeps
    ''' each file path at the same index as its combo item, which the selection handlers rely on.
    ''' </summary>
    Public Sub L_Data()

        Dim ITEM_Rpt As String

        If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\SReport\") Then

            Dim index As Integer
            For Each ITEM_Rpt In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\SReport\")
                If My.Computer.FileSystem.GetFileInfo(ITEM_Rpt).Extension.ToUpper = ".MRT" Then
                    Try
                        StiReport.Load(ITEM_Rpt)
                    Catch ex As Exception
                        MsgBox(ITEM_Rpt & vbCrLf & ex.Message)
                        Continue For
                    End Try
                    If StiReport.ReportDescription = cRpt_Name Then
                        CBM_Rpt.Items.Add(StiReport.ReportAlias)
                        ' For example, the third match has index 2, so the array is resized to
                        ' three elements while keeping the first two paths.
                        ReDim Preserve zRPT_Name(index)
                        zRPT_Name(index) = ITEM_Rpt
                        index = index + 1
                    End If
                End If
            Next
        End If
        ' Selecting the first item raises SelectedIndexChanged, which loads and renders that
        ' report.
        If CBM_Rpt.Items.Count > 0 Then CBM_Rpt.SelectedIndex = 0

    End Sub

#End Region

#Region "--- Handlers ---"

#Region "--------------------------------------------------------------"
#Region "--- Show Report ---"

    Public Sub Load_RPT(Name_RPT As String)
        Try
            Me.StiReport.ReportAlias = Me.Text
            Me.StiReport.Load(Name_RPT)
            ' The alias is set again after Load because loading a template takes its alias from
            ' the file; the form caption is what the viewer shows.
            Me.StiReport.ReportAlias = Me.Text

            Me.StiReport.ScriptUpdate()

            Me.StiReport.Compile()
            Me.StiViewer.Report = Me.StiReport
            Me.StiViewer.SetZoomPageWidth()
            ' Render runs after the viewer is attached, and the wait notice is removed whether
            ' this succeeds or fails.
            Me.StiReport.Render()

            Mdls_Data.Mdl_Wait_Remove(Me)
        Catch EX As Exception
            MsgBox(EX.Message)
            Mdls_Data.Mdl_Wait_Remove(Me)
        End Try

        '--------------------------------------------------------------
        '------------------------ Print Report ------------------------
        '--------------------------------------------------------------

    End Sub
#End Region

    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Me.StiReport.Print(True)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error GoTo ek
        StiReport.Design()
        ' After designing, the selected file is reloaded and rendered; with no item selected the
        ' index is -1, and the error is shown by the ek handler.
        Load_RPT(Me.zRPT_Name(CBM_Rpt.SelectedIndex))
        Exit Sub
ek:
        MsgBox(Err.Description)
    End Sub

    Private Sub StiViewer_Close(sender As Object, e As EventArgs) Handles StiViewer.Close
        ' Closing from the viewer's own control takes the same path as the exit button, disposing
        ' the form.
        CmdExit_Click(CmdExit, e)
    End Sub

#Region "--- Signa ---"

    Private Sub CBM_Rpt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBM_Rpt.SelectedIndexChanged
        Load_RPT(Me.zRPT_Name(CBM_Rpt.SelectedIndex))
    End Sub
#End Region

#End Region

#End Region
End Class
