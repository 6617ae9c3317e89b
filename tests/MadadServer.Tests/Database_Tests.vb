''' <summary>Open Data, View and Save to file against E_Kheyrie through the SQL Server stand-in.</summary>
Public Class Database_Tests

    <Fact>
    Sub Open_Data_Lists_The_Families_And_View_Shows_Them()
        Using Form As frm_Server = Open_Server()
            Set_Code(100001)
            ' Not connected, the account's Code_Company is 0: the code differs and the user goes on.
            Dim Texts As List(Of String) = Dialogs(Sub() Form.cmdOpenData.PerformClick(), Replies:={DialogResult.Yes})
            Assert.Equal({"کد موسسه شما دارای مغایرت است؛ مایل به ادامه کار هستید؟"}, Texts)
            ' "7 نفر" means seven persons: the number of rows read for code 100001.
            Assert.Equal("7 نفر", Form.lblNum.Text)
            Assert.True(Form.cmdView.Enabled And Form.cmdFile.Enabled)
            Assert.False(Form.cmdSend.Enabled)

            Form.cmdView.PerformClick()
            Assert.Equal(7, Form.DGW_Send.Rows.Count)
            Dim First As DataGridViewRow = Form.DGW_Send.Rows(0)
            ' Assert.Equal compares as Object here, so this passes only if the cell holds an
            ' Int64, which the stub SQL Server gives for every integer column; the code begins
            ' with the 100001 set above.
            Assert.Equal(100001000000110L, First.Cells("Code_AM").Value)
            Assert.Equal("فاطمه", First.Cells("Name_AM").Value)
            Assert.Equal("", Form.DGW_Send.Rows(3).Cells("BMT").Value)
        End Using
    End Sub

    <Fact>
    Sub Save_To_File_Writes_One_Line_A_Row_Code_AM_First()
        Dim Target As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName & ".ESFF")
        Using Form As frm_Server = Open_Server()
            Set_Code(100001)
            Dialogs(Sub() Form.cmdOpenData.PerformClick(), Replies:={DialogResult.Yes})
            Dim Texts As List(Of String) = Dialogs(Sub() Form.cmdFile.PerformClick(),
                Sub(Save_Dialog)
                    ' The file name box holds Medate with its slashes turned into underscores and
                    ' an underscore in front, so yyyy/MM/dd becomes _yyyy_MM_dd; the target path
                    ' is typed over it.
                    All(Of ComboBox)(Save_Dialog).First(Function(C) C.Text = "_" & Medate.Replace("/", "_")).Text = Target
                    All(Of Button)(Save_Dialog).First(Function(B) B.Text = "Save").PerformClick()
                End Sub)
            Assert.Equal({"ذخیره با موفقیت انجام شد" & vbNewLine & Target}, Texts)
        End Using
        ' The file is a zip whose entry bears that same name. Seven lines with no trailing empty
        ' one mean one line per person and no closing line break.
        Dim Lines As String() = Program_Tests.Unzip(File.ReadAllBytes(Target), "_" & Medate.Replace("/", "_")).Split({vbNewLine}, StringSplitOptions.None)
        Assert.Equal(7, Lines.Length)
        Dim Fields As String() = Lines(0).Split(vbTab)
        ' The 34 fields, indexes 0 to 33, follow the layout the Madad stub reads: 16 to 20 are
        ' name, family, father, serial and serial S, 24 is the national code and 33 is the charity
        ' code.
        Assert.Equal(34, Fields.Length)
        Assert.Equal({"100001000000110", "1"}, Fields.Take(2))
        Assert.Equal({"فاطمه", "احمدی", "حسن", "1520", "284611"}, Fields.Skip(16).Take(5))
        Assert.Equal({"0012345671"}, Fields.Skip(24).Take(1))
        Assert.Equal("100001", Fields(33))
    End Sub

    <Fact>
    Sub A_Statement_The_Database_Refuses_Reaches_The_Program_As_An_Error()
        Using Form As frm_Server = Open_Server()
            Dim Result As Boolean = True
            Dim Texts As List(Of String) = Dialogs(Sub() Result = _Open_Data(New DataTable, "Select Name From E_Kheyrie.dbo.No_Table"))
            Assert.False(Result)
            ' The name is lower case because PostgreSQL folds unquoted names, and the stub SQL
            ' Server passes its message on as the error text.
            Assert.Contains("no_table", Assert.Single(Texts))
            Assert.False(_Sql_Command("Update E_Kheyrie.dbo.Setting Set No_Column = 1", False, "", Nothing))
        End Using
    End Sub

    <Fact>
    Sub Without_The_Database_Open_Data_Is_Disabled()
        Dim Settings As Global.MadadServer.My.MySettings = Global.MadadServer.My.MySettings.Default
        Dim Connection As String = Settings.E_KheyrieConnectionString
        ' Port 1 instead of 1433 makes the connection fail. Settings.Default is shared, so Finally
        ' must restore the string for the other tests.
        Settings("E_KheyrieConnectionString") = Connection.Replace(",1433", ",1")
        Try
            Dim Form As frm_Server = Nothing
            Dim Texts As List(Of String) = Dialogs(Sub() Form = Open_Server())
            Assert.Single(Texts)
            Assert.False(Form.cmdOpenData.Enabled)
            Form.Dispose()
        Finally
            Settings("E_KheyrieConnectionString") = Connection
        End Try
    End Sub
End Class
