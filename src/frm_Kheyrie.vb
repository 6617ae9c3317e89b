''' <summary>
''' A dialog that looks up a charity code on the Madad service and, once the user confirms it,
''' stores it in the local Setting table. The constructor shows the dialog modally and then disposes
''' it, so constructing it is all a caller does. Find must succeed before Save is enabled, and
''' Code_KH carries the code that Find looked up over to Save.
''' </summary>
Public Class frm_Kheyrie

    Dim M_Madad As Madad_Service.Madad
    Dim User_Object As Madad_Service.UserObject
    Dim Code_KH As Int64

    Public Sub New(ByVal _Madad As Madad_Service.Madad, ByVal _User As Madad_Service.UserObject)
        InitializeComponent()
        M_Madad = _Madad
        User_Object = _User
        txtCode.Text = User_Object.Code_Company
        ShowDialog()
        Dispose()
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        cmdSave.Enabled = False
        lblName.Text = ""
        If Not IsNumeric(txtCode.Text) Then Return

        Code_KH = CLng(txtCode.Text)
        Dim Name_Kh As String = Nothing
        ' The service gets the code multiplied by 17, so 100001 is sent as 1700017; the Madad stub
        ' divides it back and answers 0 for codes not divisible by 17.
        Dim Result As Int64 = M_Madad.Get_Kheyrie_Name(User_Object.Code_User, User_Object.Pass, Code_KH * 17, Name_Kh)
        If Result <= 0 Then
            MsgBox("کد موسسه شما در سرور تعریف نشده است")
            Return
        End If
        lblName.Text = Name_Kh
        cmdSave.Enabled = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If MsgBox("کد موسسه " & Code_KH & " - " & lblName.Text & " ثبت شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        ' The Update has no Where, so it sets Code_Kh on every row of Setting.
        If _Sql_Command("Update E_Kheyrie.dbo.Setting Set Code_Kh = @Code_Kh", True, "@Code_Kh", Code_KH) Then Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub
End Class
