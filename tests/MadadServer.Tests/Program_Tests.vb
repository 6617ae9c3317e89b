''' <summary>Start and exit, the Persian date, Zip, and the report window.</summary>
Public Class Program_Tests

    <Fact>
    Sub Start_Opens_The_Window_And_Exit_Ends_The_Program()
        ' Runs the built program under mono from the test output folder, so that MadadServer.exe
        ' is found beside the test assembly.
        Dim Program As Process = Process.Start(New ProcessStartInfo("mono", "MadadServer.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            ' Click_Window polls the X windows once a second, up to 60 times, and clicks the one
            ' named by the button's text; it throws TimeoutException if that window never shows.
            Click_Window("خروج")
            ' WaitForExit returns False if the program still runs after 30 seconds, which fails
            ' the test.
            Assert.True(Program.WaitForExit(30000))
        Finally
            ' Kills a program left running, so a failed run leaves no window behind for later
            ' tests.
            If Not Program.HasExited Then Program.Kill()
        End Try
    End Sub

    <Fact>
    Sub Persian_Date_Has_Leading_Zeros()
        Assert.Equal("1405/09/25", Mdl_Date_Load(New Date(2026, 12, 16)))
        ' The second date checks that a one-digit month and day are both padded to two digits.
        Assert.Equal("1399/01/01", Mdl_Date_Load(New Date(2020, 3, 20)))
    End Sub

    <Fact>
    Sub Zip_Writes_The_Text_As_One_Entry_To_File_And_Bytes()
        Dim Path As String = IO.Path.GetTempFileName
        ' The three-argument Zip writes the archive to the path.
        Zip("user_1405_09_25", "1" & vbTab & "علی", Path)
        ' Unzip also checks that the archive holds exactly one entry, named as the first argument.
        Assert.Equal("1" & vbTab & "علی", Unzip(File.ReadAllBytes(Path), "user_1405_09_25"))
        ' The one-argument Zip returns the archive bytes, and Nothing skips the entry-name check.
        Assert.Equal("2" & vbTab & "زهرا", Unzip(Zip("2" & vbTab & "زهرا"), Nothing))
    End Sub

    <Fact>
    Sub Report_Window_Lists_The_Fitting_Reports_Renders_The_Rows_Prints_And_Closes()
        Dim Table As New DataTable
        Table.Columns.Add("نام")
        Table.Rows.Add("علی")
        Table.Rows.Add("زهرا")
        ' The printer stand-in, CUPS's PDF printer, writes each printed job as a PDF into $HOME/PDF.
        Dim Pdf_Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Counts the PDFs already there, so the wait loop below notices only a new one.
        Dim Printed As Integer = Directory.CreateDirectory(Pdf_Folder).GetFiles("*.pdf").Length
        Dim Reports As String() = Nothing, Lines As String() = Nothing
        Dialogs(Sub()
                    ' The handler sees only forms that become visible while this step runs, so the
                    ' window has to be shown within this call.
                    Dim View As New frm_View(Table, "Find", "گزارش")
                End Sub,
                Sub(F)
                    ' The handler gets both the report window and the print dialog that cmdPrint
                    ' opens, and the cast tells them apart.
                    Dim View As frm_View = TryCast(F, frm_View)
                    If View Is Nothing Then
                        ' The print dialog: OK prints.
                        F.AcceptButton.PerformClick()
                        Return
                    End If
                    Reports = View.CBM_Rpt.Items.Cast(Of String).ToArray
                    Lines = View.StiViewer.Page.Lines
                    ' The clicks are queued to run after this timer tick returns, not inside it.
                    View.BeginInvoke(Sub()
                                         View.cmdPrint.PerformClick()
                                         View.StiViewer.CloseButton.PerformClick()
                                     End Sub)
                End Sub)
        Assert.Equal({"نتیجه جستجو"}, Reports)
        ' The viewer's lines are the title, then the column header, then each row in table order.
        Assert.Equal({"گزارش", "نام", "علی", "زهرا"}, Lines)
        ' Lets the closed report window go, so that no other test finds its buttons.
        Application.DoEvents()
        ' Waits up to 60 × 500 ms, that is 30 seconds, for the printed file.
        For Wait As Integer = 1 To 60
            If Directory.GetFiles(Pdf_Folder, "*.pdf").Length > Printed Then Return
            Threading.Thread.Sleep(500)
        Next
        Assert.Fail("No PDF printed")
    End Sub

    Shared Function Unzip(ByVal Bytes As Byte(), ByVal Entry_Name As String) As String
        Using Archive As New ZipArchive(New MemoryStream(Bytes))
            Assert.Single(Archive.Entries)
            If Entry_Name IsNot Nothing Then Assert.Equal(Entry_Name, Archive.Entries(0).Name)
            Using Reader As New StreamReader(Archive.Entries(0).Open)
                Return Reader.ReadToEnd
            End Using
        End Using
    End Function
End Class
