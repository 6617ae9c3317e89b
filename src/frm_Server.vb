Imports System.IO
Public Class frm_Server

    ''' <summary>
    ''' Web service proxy used by every server call on this form; the Load handler sets its Url and
    ''' Timeout before any button can use it.
    ''' </summary>
    Dim M_Madad As New Madad_Service.Madad
    ''' <summary>
    ''' Filled by Get_Info when the user connects. Later it supplies Code_Company to cmdOpenData,
    ''' Code_User and Pass to cmdSend, and is handed to frm_Kheyrie.
    ''' </summary>
    Dim User_Object As New Madad_Service.UserObject
    ''' <summary>
    ''' Institution code read from the local Setting table by Get_Code_KH. It is written into the
    ''' query text as literal values and passed to Send_List.
    ''' </summary>
    Dim Code_KH As Int64
    ''' <summary>
    ''' Rows loaded from the local database for the first tab. View, file export, send and print all
    ''' read this table, and each load starts from a new empty table, so a failed load leaves zero
    ''' rows.
    ''' </summary>
    Dim DBL As New DataTable
    ''' <summary>
    ''' Dbs_Find and Dbs_List back the find and list grids. DBL_Create takes them ByRef and replaces
    ''' them with a new table on every request, so printing always reads the latest result.
    ''' </summary>
    Dim Dbs_Find As New DataTable("ListFind")
    Dim Dbs_List As New DataTable("ListMadad")

    Public Sub New()
        ' Mdl_Download.Main runs before InitializeComponent, so it runs before any control on this
        ' form exists.
        Mdl_Download.Main()
        InitializeComponent()
    End Sub

    Private Sub frm_Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The timeout is in milliseconds, so 300000 allows five minutes per call. Medate holds the
        ' current date that cmdConect_Click later compares with Credit_Time.
        M_Madad.Url = My.Settings.MadadServer_Madad_Service_Madad
        M_Madad.Timeout = 300000

        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        Medate = Mdl_Date_Load(Now)

        ' Loading local data is disabled for the session when the local connection cannot be
        ' opened.
        If _Conect() = False Then cmdOpenData.Enabled = False
        Mdl_Wait_Remove(Me)

        ' Index 0 of CMB_List is later sent to Get_BlackList as True.
        ComboBox1.SelectedIndex = 0
        CMB_List.SelectedIndex = 0
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        End
    End Sub

#Region " Open Data"
    ''' <summary>
    ''' Resolves the institution code, warns when it differs from the server's company code, loads
    ''' the joined people and case rows into DBL, and then enables view, file and, if already
    ''' connected, send.
    ''' </summary>
    Private Sub cmdOpenData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenData.Click
        DBL = New DataTable

        If Get_Code_KH(Code_KH) = False Then Return
        ' Code_Company is only filled by a successful connect, so loading before connecting
        ' compares against an unfilled object. Answering Yes keeps the local code.
        If Code_KH <> User_Object.Code_Company Then
            If MsgBox("کد موسسه شما دارای مغایرت است؛ مایل به ادامه کار هستید؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        End If

        Dim _select As String = Nothing
        ' Code_AM is built as text and then cast to bigint: the institution code, then Code_M
        ' passed through dbo.Get_Zero with width 7, then the first two characters of the old
        ' Code_AM.
        _select = _select & " SELECT TOP 100 Percent Cast('" & Code_KH & "' + dbo.Get_Zero(M_Madad.Code_M, 7) + LEFT(Code_AM, 2) As Bigint) AS  Code_AM"
        _select = _select & " ,M_Madad.Code_M, Date_E, Date_P, AD_Mantaghe.Name_AM AS ADD_M, Name_M_Elat, Name_M_Maskan, Name_M_Natije, Name_M_Parvandeh, Name_M_Poshesh, M_Sahm.Name_M_Sahm as Name_M_Sahm_P ,M_Madad.BGN,isnull(BMT,'') AS BMT,M_Nesbat.ID_M_Nesbat, Jens, Vajed, M_Afrad.Name_AM, Fame_AM, Father_AM "
        _select = _select & " ,N_SHN, S_SHN, C_SHN, Mohal_AM, M_Afrad.Date_T, Code_Meli,Name_M_Nesbat, Name_M_Din, M_Sahm2.Name_M_Sahm, Name_M_Jesm, Name_M_Meliat,Name_M_Tahol, Name_M_Tahsilat, Name_M_Vaziat "
        ' Code_KH is also emitted as the last column, so every exported or sent line carries the
        ' institution code.
        _select = _select & " ," & Code_KH & " AS Code_KH FROM M_Afrad INNER JOIN M_Din ON M_Afrad.ID_M_Din = M_Din.ID_M_Din"
        _select = _select & " INNER JOIN M_Jesm ON M_Afrad.ID_M_Jesm = M_Jesm.ID_M_Jesm"
        _select = _select & " INNER JOIN M_Meliat ON M_Afrad.ID_M_Meliat = M_Meliat.ID_M_Meliat"
        _select = _select & " INNER JOIN M_Nesbat ON M_Afrad.ID_M_Nesbat = M_Nesbat.ID_M_Nesbat"
        _select = _select & " INNER JOIN M_Sahm M_Sahm2 ON M_Afrad.ID_M_Sahm = M_Sahm2.ID_M_Sahm"
        _select = _select & " INNER JOIN M_Tahol ON M_Afrad.ID_M_Tahol = M_Tahol.ID_M_Tahol"
        _select = _select & " INNER JOIN M_Tahsilat ON M_Afrad.ID_M_Tahsilat = M_Tahsilat.ID_M_Tahsilat"
        _select = _select & " INNER JOIN M_Vaziat ON M_Afrad.ID_M_Vaziat = M_Vaziat.ID_M_Vaziat"
        _select = _select & " INNER JOIN M_Madad ON M_Afrad.Code_M = M_Madad.Code_M"
        ' Every join is INNER, so a person or case whose lookup id has no matching row is left out
        ' of the result.
        _select = _select & " INNER JOIN M_Elat ON M_Madad.ID_M_Elat = M_Elat.ID_M_Elat INNER JOIN M_Sahm ON M_Madad.ID_M_Sahm = M_Sahm.ID_M_Sahm INNER JOIN M_Poshesh ON M_Madad.ID_M_Poshesh = M_Poshesh.ID_M_Poshesh INNER JOIN M_Maskan ON M_Madad.ID_M_Maskan = M_Maskan.ID_M_Maskan INNER JOIN M_Parvandeh ON M_Madad.ID_M_Parvandeh = M_Parvandeh.ID_M_Parvandeh INNER JOIN AD_Koche ON M_Madad.ID_AKx = AD_Koche.ID_AKx INNER JOIN AD_Mantaghe ON AD_Koche.ID_AM = AD_Mantaghe.ID_AM INNER JOIN M_Natije ON M_Madad.ID_M_Natije = M_Natije.ID_M_Natije"
        ' Ordering by case and then person keeps the members of one case next to each other in the
        ' tab-separated text.
        _select = _select & " Order By M_Madad.Code_M,M_Afrad.Code_AM"

        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        ' On failure the overlay is removed and DBL stays the empty table created above.
        If _Open_Data(DBL, _select) = False Then
            Mdl_Wait_Remove(Me)
            Return
        End If
        Mdl_Wait_Remove(Me)

        lblNum.Text = DBL.Rows.Count & " نفر"
        If DBL.Rows.Count = 0 Then Return

        cmdView.Enabled = True
        cmdFile.Enabled = True
        ' cmdConect is disabled only after a connect with a valid account, so send is enabled here
        ' only if that has already happened. Otherwise cmdConect_Click enables it by copying
        ' cmdView.Enabled.
        If cmdConect.Enabled = False Then cmdSend.Enabled = True
    End Sub
#End Region

#Region " View Data"
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        SMA(DBL, DGW_Send)
    End Sub
#End Region

    ''' <summary>
    ''' The version check runs first. Empty credentials jump to E without a message. Get_Info
    ''' returns 0 on success and fills User_Object; any other code is shown through
    ''' Error_Description.
    ''' </summary>
    Private Sub cmdConect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConect.Click
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        If Get_Version() = False Then
            GoTo E
        End If
        If txtUser.Text.Trim = "" Or txtPass.Text.Trim = "" Then GoTo E
        Try
            ' The user name is trimmed before sending, but the password is sent as typed.
            Dim Result As Int64 = M_Madad.Get_Info(txtUser.Text.Trim, txtPass.Text, User_Object)
            Mdl_Wait_Remove(Me)
            If Result = 0 Then
                ' The account counts as inactive when Status is False or Credit_Time is earlier
                ' than Medate. Server actions are disabled, but cmdConect stays enabled so the
                ' user can retry.
                If User_Object.Status = False Or User_Object.Credit_Time < Medate Then
                    lblDate.ForeColor = Color.Maroon
                    lblName.ForeColor = Color.Maroon
                    cmdSend.Enabled = False
                    cmdFind.Enabled = False
                    cmd_List.Enabled = False
                    CMB_List.Enabled = False
                Else
                    ' Send only becomes available if rows were already loaded, because cmdView is
                    ' enabled only after a non-empty load.
                    cmdSend.Enabled = cmdView.Enabled
                    cmdFind.Enabled = True
                    cmd_List.Enabled = True
                    cmdConect.Enabled = False
                    CMB_List.Enabled = True
                End If
                lblName.Text = User_Object.Name_User
                lblCo.Text = User_Object.Name_Company
                lblDate.Text = User_Object.Credit_Time
                lbl_Num_P.Text = User_Object.Num_Madad

                ' The message count is put before the label text. The button is only enabled when
                ' the count is above zero and is never disabled here.
                cmdMessage.Text = User_Object.Message & "پیام جدید"
                If User_Object.Message > 0 Then cmdMessage.Enabled = True
            Else
                MsgBox(M_Madad.Error_Description(Result))
            End If
        Catch ex As Exception
            ' The overlay is removed in the catch and again at E. As a result, every exit path,
            ' including both early GoTo jumps, passes through a removal.
            Mdl_Wait_Remove(Me)
            MsgBox(ex.Message)
        End Try
E:
        Mdl_Wait_Remove(Me)
    End Sub

#Region " File"
    Private Sub cmdFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFile.Click
        Dim Savefile_Dialog As New SaveFileDialog
        ' Each slash in Medate becomes an underscore, because slashes cannot appear in a file
        ' name.
        Dim FileName As String = txtUser.Text & "_" & Medate.Replace("/", "_")
        Savefile_Dialog.CreatePrompt = False
        Savefile_Dialog.CheckFileExists = False
        Savefile_Dialog.CheckPathExists = True
        Savefile_Dialog.OverwritePrompt = True
        Savefile_Dialog.FileName = FileName
        Savefile_Dialog.Filter = "Eshare Send File Format|*.ESFF"
        Savefile_Dialog.Title = "ذخیره اطلاعات در فایل"

        Select Case Savefile_Dialog.ShowDialog
            Case Windows.Forms.DialogResult.OK
                Try
                    ' Zip receives the default name rather than the chosen path as its first
                    ' argument, the same tab-separated text that cmdSend uploads, and the path the
                    ' user picked. Failures are reported in a message box.
                    Zip(FileName, Save_List_String, Savefile_Dialog.FileName)
                    MsgBox("ذخیره با موفقیت انجام شد" & vbNewLine & Savefile_Dialog.FileName)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Case Windows.Forms.DialogResult.Cancel
        End Select
    End Sub
#End Region

#Region " Find"
    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        ' The trimmed text needs at least three characters: "ab" is rejected and "abc" is
        ' searched.
        If txt_find.Text.Trim.Length < 3 Then
            MsgBox("برای جستجو بیشتر از 2 حرف باید انتخاب شود")
            txt_find.Focus()
            Return
        End If
        Dim List_Madad() As Madad_Service.MadadObject = Nothing
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        ' The combo index chooses the search mode and the check box is passed as a flag. The
        ' service fills List_Madad, and DBL_Create either shows it or shows the error for Result.
        Dim Result As Int64 = M_Madad.Find_Madad(txtUser.Text, txtPass.Text, ComboBox1.SelectedIndex, txt_find.Text.Trim, CheckBox1.Checked, List_Madad)
        DBL_Create(DGW_Find, Dbs_Find, List_Madad, Result)
        Mdl_Wait_Remove(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Builds a fresh 11-column table and fills it from the service objects when result is 0. It
    ''' then binds the table to the grid and sets the widths; any other result shows the service
    ''' error text. Dbs is ByRef, so the caller's field is replaced.
    ''' </summary>
    Private Sub DBL_Create(ByVal DGW_ As DataGridView, ByRef Dbs As DataTable, ByVal List_Madad() As Madad_Service.MadadObject, ByVal result As Integer)
        Dbs = New DataTable("ListMadad")
        Dbs.Columns.Add("کد مددجو")
        Dbs.Columns.Add("نام")
        Dbs.Columns.Add("نام خانوادگی")
        Dbs.Columns.Add("کد ملی")
        Dbs.Columns.Add("شناسنامه")
        Dbs.Columns.Add("سریال")
        Dbs.Columns.Add("نام پدر")
        Dbs.Columns.Add("نوع پرونده")
        Dbs.Columns.Add("وضعیت")
        Dbs.Columns.Add("کد خیریه")
        Dbs.Columns.Add("نام خیریه")

        If result = 0 Then
            ' With a zero result but no list, the field keeps the new empty table and the grid is
            ' not rebound.
            If List_Madad Is Nothing Then Return
            For i As Integer = 0 To List_Madad.Length - 1
                Dim Ns_DRB As DataRow = Dbs.NewRow
                ' Mid from position 7 drops the first six characters. The Int64 conversion removes
                ' leading zeros, and the next line drops the last two digits. For example, Code
                ' "12345600078901" becomes 78901 and then 789.
                Dim Code_M As Int64 = Mid(List_Madad(i).Code, 7)
                Code_M = Mid(Code_M, 1, Code_M.ToString.Length - 2)
                Ns_DRB(0) = Code_M
                Ns_DRB(1) = List_Madad(i).Name
                Ns_DRB(2) = List_Madad(i).Family
                Ns_DRB(3) = List_Madad(i).Code_Meli
                Ns_DRB(4) = List_Madad(i).Serial
                Ns_DRB(5) = List_Madad(i).Serial_S
                Ns_DRB(6) = List_Madad(i).Father
                Ns_DRB(7) = List_Madad(i).Parvande
                Ns_DRB(8) = List_Madad(i).Status
                Ns_DRB(9) = List_Madad(i).Code_Kheyrie
                Ns_DRB(10) = List_Madad(i).Name_Kheyrie
                Dbs.Rows.Add(Ns_DRB)
            Next
            SMA(Dbs, DGW_)

            ' Widths are set by position and depend on the 11 columns added above. Column 9, the
            ' charity code, is hidden, and column 10 gets the widest width.
            DGW_.Columns(0).Width = 60
            DGW_.Columns(1).Width = 80
            DGW_.Columns(2).Width = 120
            DGW_.Columns(3).Width = 90
            DGW_.Columns(4).Width = 80
            DGW_.Columns(5).Width = 60
            DGW_.Columns(6).Width = 60
            DGW_.Columns(7).Width = 100
            DGW_.Columns(8).Width = 50
            DGW_.Columns(10).Width = 180
            DGW_.Columns(9).Visible = False
        Else
            MsgBox(M_Madad.Error_Description(result))
        End If
    End Sub

#Region " Send"
    ''' <summary>
    ''' Refuses an empty DBL, then asks the server whether the institution exists. It zips the same
    ''' text the file export writes and uploads it with the row count. Only a Send_List result of 0
    ''' counts as success.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        If DBL.Rows.Count = 0 Then
            MsgBox("هیچ اطلاعاتی برای ارسال یافت نشد")
            Return
        End If

        Dim Name_Kh As String = Nothing
        ' This check uses User_Object's stored credentials and Code_KH multiplied by 17. Send_List
        ' below uses the text box credentials and the plain code. A result of zero or below stops
        ' the send.
        Dim Result As Int64 = M_Madad.Get_Kheyrie_Name(User_Object.Code_User, User_Object.Pass, Code_KH * 17, Name_Kh)
        If Result <= 0 Then
            MsgBox("کد موسسه شما در سرور تعریف نشده است")
            Return
        End If

        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        Dim _ZIP() As Byte = Zip(Save_List_String)
        ' When Zip returns Nothing, the send stops without a message after the overlay is removed.
        If _ZIP Is Nothing Then
            Mdl_Wait_Remove(Me)
            Return
        End If

        Dim _Result As Int32 = M_Madad.Send_List(txtUser.Text, txtPass.Text, Code_KH, DBL.Rows.Count, _ZIP)
        Mdl_Wait_Remove(Me)
        If _Result = 0 Then
            MsgBox("ارسال با موفقیت انجام شد")
        Else
            MsgBox(M_Madad.Error_Description(_Result))
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Joins each row's values with tabs and the rows with new lines, in the SELECT column order,
    ''' with Code_AM first and Code_KH last. An empty DBL gives a zero-length array and so an empty
    ''' string.
    ''' </summary>
    Private Function Save_List_String() As String
        Dim List(DBL.Rows.Count - 1) As String

        For R As Integer = 0 To DBL.Rows.Count - 1
            List(R) = Join(DBL.Rows(R).ItemArray, vbTab)
        Next
        Return Join(List, vbNewLine)
    End Function

    Private Sub cmdMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage.Click
        Dim List_Message() As Madad_Service.MessageObject = Nothing
        Dim Result As Integer = M_Madad.Get_Message(txtUser.Text, txtPass.Text.Trim, List_Message)
        ' Unlike the other calls, any non-negative result is treated as success here. Each message
        ' is shown in its own box in list order; the table built alongside is not displayed.
        If Result >= 0 Then
            Dim Dbs_Message As New DataTable("Message")
            Dbs_Message.Columns.Add("تاریخ")
            Dbs_Message.Columns.Add("ساعت")
            Dbs_Message.Columns.Add("متن")

            If List_Message Is Nothing Then Exit Sub
            For I As Integer = 0 To List_Message.Length - 1
                Dim DRB As DataRow = Dbs_Message.NewRow
                DRB(0) = List_Message(I).Date_Event
                DRB(1) = List_Message(I).Time_Event
                DRB(2) = List_Message(I).Matn_Event
                Dbs_Message.Rows.Add(DRB)
                MsgBox(List_Message(I).Matn_Event)
            Next
        Else
            MsgBox(M_Madad.Error_Description(Result))
        End If
    End Sub

#Region " Get BlackList"
    Private Sub cmd_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_List.Click
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        Dim List_Madad() As Madad_Service.MadadObject = Nothing
        ' The Boolean passed is True for the first CMB_List entry and False for every other entry.
        Dim Result As Int64 = M_Madad.Get_BlackList(txtUser.Text, txtPass.Text, CMB_List.SelectedIndex = 0, List_Madad)
        DBL_Create(DGW_List, Dbs_List, List_Madad, Result)
        Mdl_Wait_Remove(Me)
    End Sub
#End Region

#Region " Get Code Kh From Kheyrie.Set"
    ''' <summary>
    ''' Adds a nullable Code_Kh column to Setting when the syscolumns lookup finds none, then reads
    ''' it with Isnull so a missing value reads as 0. It returns True only for a positive code;
    ''' Return Nothing in a Boolean function yields False.
    ''' </summary>
    Private Function Get_Code_KH(ByRef _Code_KH As Int64) As Boolean
        If _find_Dual_Data("Select Name from E_Kheyrie.dbo.syscolumns WHERE Name = N'Code_Kh'", Nothing, Nothing) = Nothing Then
            _Sql_Command("Alter Table E_Kheyrie.dbo.Setting Add Code_Kh int null", True, "", Nothing)
        End If

        _Code_KH = _find_Dual_Data("Select Isnull(Code_Kh,0) FROM E_Kheyrie.dbo.Setting", Nothing, Nothing)
        If _Code_KH = 0 Then
            MsgBox("کد شناسه موسسه نا معتبر است")
            ' frm_Kheyrie needs the proxy and the filled User_Object, so it is only reached after
            ' a connect has disabled cmdConect.
            If cmdConect.Enabled = True Then
                MsgBox("برای دریافت شناسه موسسه ابتدا باید به سرور متصل شود")
                Return Nothing
            End If
            Dim _Kh As New frm_Kheyrie(M_Madad, User_Object)
            ' The setting is read again after frm_Kheyrie is created, and the new value decides
            ' the result.
            _Code_KH = _find_Dual_Data("Select Isnull(Code_Kh,0) FROM E_Kheyrie.dbo.Setting", Nothing, Nothing)
        End If
        If _Code_KH > 0 Then Return True

        Return Nothing
    End Function

#End Region

    Private Sub cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print.Click
        ' The selected tab picks the source table, and an empty table prints nothing. The find and
        ' list tabs share the "Find" report key because both tables come from DBL_Create with the
        ' same columns.
        Select Case TabControl1.SelectedTab.Name
            Case TabPage1.Name
                If DBL.Rows.Count = 0 Then Exit Sub
                Dim _View As New frm_View(DBL, "Madad", "گزارش")
            Case TabPage2.Name
                If Dbs_Find.Rows.Count = 0 Then Exit Sub
                Dim _View As New frm_View(Dbs_Find, "Find", "گزارش جستجوی مددجویان - " & txt_find.Text)

            Case TabPage3.Name
                If Dbs_List.Rows.Count = 0 Then Exit Sub
                Dim _View As New frm_View(Dbs_List, "Find", "گزارش - " & CMB_List.Text)
        End Select
    End Sub

    Private Sub txt_find_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_find.KeyPress
        ' Enter in the search box runs the same handler as the Find button.
        If e.KeyChar = vbCr Then
            cmdFind_Click(cmdFind, Nothing)
        End If
    End Sub

    Private Sub txtPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress
        If e.KeyChar = vbCr Then
            ' Enter in the password box connects, just like the connect button.
            cmdConect_Click(cmdConect, Nothing)
        End If
    End Sub

    Private Sub txtUser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUser.KeyPress
        If e.KeyChar = vbCr Then
            txtPass.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Compares the local Revision with the first dotted part of the server version. If Revision is
    ''' lower, it offers a download and always returns False, which blocks connecting. Otherwise a
    ''' Revision lower than the second part offers an optional download and still returns True. For
    ''' example, server "5.3" with revision 4 blocks, and revision 5 passes.
    ''' </summary>
    Public Function Get_Version() As Boolean
        Dim _Result As String = M_Madad.Get_Version

        ' Comparing a String with Nothing in VB is also true for an empty string, so an empty
        ' reply fails the check as well.
        If _Result = Nothing Then
            Return False
        End If

        If My.Application.Info.Version.Revision < Split(_Result, ".")(0) Then
            If MsgBox("نسخه شما قدیمی تر از سرور می باشد - آخرین نسخه دانلود شود؟", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical) = MsgBoxResult.Cancel Then
                Return False
            End If

            Mdl_Download.MDL_Download_File(M_Madad.Get_Update_Url)
            Return False
        Else
            If My.Application.Info.Version.Revision < Split(_Result, ".")(1) Then
                If MsgBox("نسخه شما قدیمی تر از سرور می باشد - آخرین نسخه دانلود شود؟", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical) = MsgBoxResult.Ok Then
                    Mdl_Download.MDL_Download_File(M_Madad.Get_Update_Url)
                End If
                Return True
            End If
            Return True
        End If
    End Function
End Class
