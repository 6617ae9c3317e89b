Imports System.Net
Module Mdl_Download
    Public Sub MDL_Download_File(ByVal _Url As String)
        ' For example, a _Url of "files/App.exe" gives DirectoryPath\New_App.exe, so the download
        ' sits beside the running executable and does not overwrite it.
        Dim desPath As String = My.Application.Info.DirectoryPath & "\New_" & getFileName(_Url)

        Dim wc As New WebClient
        Try
            wc.DownloadFile(_Url, desPath)
            ' The downloaded copy is started with the argument "Move", and this process then ends
            ' at once, so the copy's Main can wait for it to exit and then replace its file.
            Shell("New_" & getFileName(_Url) & " Move")
            End
            My.Computer.FileSystem.MoveFile(desPath, desPath)
        Catch ex As Exception
            MsgBox("خطا در دانلود فایل" & vbCrLf & ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Returns the text after the last "/"; a URL ending in "/" gives an empty name, and a string
    ''' with no "/" is returned whole.
    ''' </summary>
    Private Function getFileName(ByVal url As String) As String
        Dim arrList() As String = Split(url, "/")
        Return arrList(arrList.Length - 1)
    End Function

    ''' <summary>
    ''' Runs the two update steps: with "Move" the New_ copy replaces the old executable and
    ''' restarts it with "Del", and with "Del" that restarted executable removes the New_ copy; any
    ''' other argument does nothing.
    ''' </summary>
    Sub Main()
        Try
            Dim FileNew, FileOld, Param As String
            FileNew = My.Application.Info.DirectoryPath & "\New_" & My.Application.Info.AssemblyName & ".exe" ' مسیر فایل جدید
            FileOld = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"  ' مسیر فایل قدیمی
            Param = Command() ' دستور ارسال شده
            If Param.Trim = "Move" Then          '__________________ اسم و مسیر فایل پارامتر ارسال شده
                ' Every process with the old executable's name is waited on, so its file is no
                ' longer locked when Kill deletes it.
                For Each Old_Process As Process In Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(FileOld))
                    Old_Process.WaitForExit()    '_صبر تا بسته شدن نسخه قدیمی
                Next
                Kill(FileOld)                    '_پاک کردن فایل قدیمی
                My.Computer.FileSystem.CopyFile(FileNew, FileOld)  '_ کپی کردن ورژن جدید
                ' Ending right after the launch lets the "Del" instance's wait on New_ processes
                ' finish and its Kill succeed.
                Shell(FileOld & " Del")
                End
            ElseIf Param.Trim = "Del" Then
                For Each New_Process As Process In Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(FileNew))
                    New_Process.WaitForExit()    '_صبر تا بسته شدن نسخه جدید
                Next
                Kill(FileNew)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            End
        End Try
    End Sub
End Module
