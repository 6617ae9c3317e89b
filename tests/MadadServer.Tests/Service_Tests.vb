''' <summary>Connect, the update check, Send, Find, Black list, Messages and frm_Kheyrie against the Madad service stand-in.</summary>
Public Class Service_Tests

    <Fact>
    Sub Connect_Fills_The_Account_And_Leaves_The_Expired_One_Locked()
        ' Valid:=False keeps the account's end date at 1404/12/29, so it counts as expired. Using
        ' closes the form and kills the service process.
        Using Service As New Own_Service(Valid:=False), Form As frm_Server = Service.Open_Server()
            ' Connect returns the texts of the message boxes it raised. Empty means the login
            ' opened no box.
            Assert.Empty(Connect(Form, "1001", "1234"))
            Assert.Equal({"احمد محمدی", "موسسه خیریه امید", "1404/12/29", "0", "2پیام جدید"},
                         {Form.lblName.Text, Form.lblCo.Text, Form.lblDate.Text, Form.lbl_Num_P.Text, Form.cmdMessage.Text})
            Assert.Equal(Color.Maroon, Form.lblDate.ForeColor)
            ' An expired account leaves Find, List and Send off, while Connect and Messages stay
            ' on, so the user can retry or read the notices.
            Assert.False(Form.cmdFind.Enabled Or Form.cmd_List.Enabled Or Form.cmdSend.Enabled)
            Assert.True(Form.cmdConect.Enabled And Form.cmdMessage.Enabled)
        End Using
    End Sub

    <Fact>
    Sub Connect_With_A_Wrong_Password_Shows_The_Server_Error_And_With_An_Empty_Field_Does_Nothing()
        Using Service As New Own_Service, Form As frm_Server = Service.Open_Server()
            ' The wrong password gives exactly one box, holding the server's error text.
            Assert.Equal({"کد کاربر یا رمز عبور اشتباه است"}, Connect(Form, "1001", "9999"))
            ' A password of only a space opens no box and leaves the name label empty, so
            ' whitespace counts as an empty field.
            Assert.Empty(Connect(Form, "1001", " "))
            Assert.Equal("", Form.lblName.Text)
        End Using
    End Sub

    <Fact>
    Sub Get_Version_Goes_On_Asks_Or_Stops_As_The_Server_Version_Says()
        Using Service As New Own_Service, Form As frm_Server = Service.Open_Server()
            Dim Result As Boolean
            ' With the version set to Revision.Revision the program is current: no box, and
            ' Get_Version returns True.
            Assert.Empty(Dialogs(Sub() Result = Form.Get_Version()))
            Assert.True(Result)
            ' Older than the latest only: it offers the update and goes on.
            Service.Set_Version(Revision & "." & (Revision + 1))
            Assert.Single(Dialogs(Sub() Result = Form.Get_Version(), Replies:={DialogResult.Cancel}))
            Assert.True(Result)
            ' Older than the minimum: declining stops the connection.
            Service.Set_Version((Revision + 1) & "." & (Revision + 1))
            Assert.Equal({"نسخه شما قدیمی تر از سرور می باشد - آخرین نسخه دانلود شود؟"}, Dialogs(Sub() Result = Form.Get_Version(), Replies:={DialogResult.Cancel}))
            Assert.False(Result)
        End Using
    End Sub

    <Fact>
    Sub Send_Then_Find_And_Black_List_Find_The_People_Sent()
        Using Service As New Own_Service, Form As frm_Server = Service.Open_Server()
            ' Gives the charity the code 100001, which the service knows.
            Set_Code(100001)
            Assert.Empty(Connect(Form, "1001", "1234"))
            Assert.True(Form.cmdFind.Enabled And Form.cmd_List.Enabled)
            Assert.False(Form.cmdConect.Enabled)
            ' Opening the data loads the list that Send then uploads.
            Dialogs(Sub() Form.cmdOpenData.PerformClick())
            Assert.Equal({"ارسال با موفقیت انجام شد"}, Dialogs(Sub() Form.cmdSend.PerformClick()))

            Form.TabControl1.SelectedTab = Form.TabPage2
            Form.txt_find.Text = "ای"
            ' A two-letter term is refused with a box and no search.
            Assert.Equal({"برای جستجو بیشتر از 2 حرف باید انتخاب شود"}, Dialogs(Sub() Form.cmdFind.PerformClick()))
            Form.txt_find.Text = "احمدی"
            Form.cmdFind.PerformClick()
            ' Each expected row is code, name and charity joined by "|", as Rows builds it.
            Assert.Equal({"1|فاطمه|موسسه خیریه امید", "5|فاطمه|موسسه نیکوکاری مهر"}, Rows(Form.DGW_Find))
            Form.ComboBox1.SelectedIndex = 2
            Form.txt_find.Text = "2261"
            Form.cmdFind.PerformClick()
            Assert.Equal({"1|علی|موسسه خیریه امید", "5|علی|موسسه نیکوکاری مهر"}, Rows(Form.DGW_Find))

            ' By national code both shared people; by ID serial one of them, whose serial differs in the other list.
            Form.TabControl1.SelectedTab = Form.TabPage3
            Form.cmd_List.PerformClick()
            ' Four rows come back with the first list option.
            Assert.Equal(4, Form.DGW_List.Rows.Count)
            Form.CMB_List.SelectedIndex = 1
            Form.cmd_List.PerformClick()
            Assert.Equal({"1|فاطمه|موسسه خیریه امید", "5|فاطمه|موسسه نیکوکاری مهر"}, Rows(Form.DGW_List))
        End Using
    End Sub

    <Fact>
    Sub Send_Of_A_Charity_The_Server_Does_Not_Know_Or_Of_A_Wrong_Count_Is_Refused()
        Using Service As New Own_Service, Form As frm_Server = Service.Open_Server()
            ' The service does not know code 100009, so Send is refused.
            Set_Code(100009)
            Connect(Form, "1001", "1234")
            ' Yes answers the question that opening the data asks for this code.
            Dialogs(Sub() Form.cmdOpenData.PerformClick(), Replies:={DialogResult.Yes})
            Assert.Equal({"کد موسسه شما در سرور تعریف نشده است"}, Dialogs(Sub() Form.cmdSend.PerformClick()))

            Dim Madad As New Madad_Service.Madad With {.Url = Global.MadadServer.My.MySettings.Default.MadadServer_Madad_Service_Madad}
            ' Calls the service directly, with the same URL the program uses. The count is 3 but
            ' the zipped list has two lines, so the returned code maps to the count-mismatch text.
            Dim Result As Integer = Madad.Send_List(1001, "1234", 100001, 3, Zip("1" & vbNewLine & "2"))
            Assert.Equal("تعداد مددجویان با لیست ارسالی برابر نیست", Madad.Error_Description(Result))
        End Using
    End Sub

    <Fact>
    Sub Messages_Are_Shown_Each_In_A_Box()
        Using Service As New Own_Service(Valid:=False), Form As frm_Server = Service.Open_Server()
            Connect(Form, "1001", "1234")
            ' Each of the expired account's two messages gets its own box, in the service's order.
            Assert.Equal({"لطفا لیست مددجویان را تا پایان ماه ارسال کنید", "اعتبار حساب شما به پایان رسیده است"}, Dialogs(Sub() Form.cmdMessage.PerformClick()))
        End Using
    End Sub

    <Fact>
    Sub Open_Data_Without_A_Code_Gets_It_From_The_Server_Through_frm_Kheyrie()
        Using Service As New Own_Service, Form As frm_Server = Service.Open_Server()
            ' Dropping Code_Kh leaves the program with no charity code, so Open Data hands
            ' frm_Kheyrie to the handler below.
            _Sql_Command("Alter Table E_Kheyrie.dbo.Setting Drop Column Code_Kh", False, "", Nothing)
            Connect(Form, "1001", "1234")
            Dim Unknown As List(Of String) = Nothing, Name As String = Nothing
            Dim Texts As List(Of String) = Dialogs(Sub() Form.cmdOpenData.PerformClick(),
                Sub(Kheyrie)
                    Dim Code As TextBox = Find(Of TextBox)(Kheyrie, "txtCode")
                    Assert.Equal("100001", Code.Text)
                    ' An unknown code gives the server's error and keeps Save disabled, so no
                    ' wrong code can be stored.
                    Code.Text = "999999"
                    Unknown = Dialogs(Sub() Find(Of Button)(Kheyrie, "cmdFind").PerformClick())
                    Assert.False(Find(Of Button)(Kheyrie, "cmdSave").Enabled)
                    Code.Text = "100001"
                    Find(Of Button)(Kheyrie, "cmdFind").PerformClick()
                    Name = Find(Of Label)(Kheyrie, "lblName").Text
                    ' Yes confirms the save, which writes 100001 into Setting, as the next
                    ' assertions check.
                    Dialogs(Sub() Find(Of Button)(Kheyrie, "cmdSave").PerformClick(), Replies:={DialogResult.Yes})
                End Sub)
            Assert.Equal({"کد شناسه موسسه نا معتبر است"}, Texts)
            Assert.Equal({"کد موسسه شما در سرور تعریف نشده است"}, Unknown)
            Assert.Equal("موسسه خیریه امید", Name)
            Assert.Equal(100001, _find_Dual_Data("Select Code_Kh From E_Kheyrie.dbo.Setting", Nothing, Nothing))

            ' Once the code is stored, a second Open Data raises no box and loads seven people.
            Assert.Empty(Dialogs(Sub() Form.cmdOpenData.PerformClick()))
            Assert.Equal("7 نفر", Form.lblNum.Text)
        End Using
    End Sub

    ''' <summary>Code, name and charity of each row of a result grid.</summary>
    Shared Function Rows(ByVal Grid As DataGridView) As String()
        ' Columns 0, 1 and 10 are the code, name and charity compared above. A grid with no rows
        ' gives an empty array.
        Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(R) String.Join("|", R.Cells(0).Value, R.Cells(1).Value, R.Cells(10).Value)).ToArray
    End Function
End Class
