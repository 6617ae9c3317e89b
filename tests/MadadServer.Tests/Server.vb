''' <summary>frm_Server as the program starts it, pointed at a Madad service stand-in.</summary>
Module Server

    ''' <summary>The repository, above the tests' output folder.</summary>
    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."))

    ''' <summary>The program's Revision, which Get_Version compares with the server's version.</summary>
    Public ReadOnly Revision As Integer = Global.MadadServer.My.MyProject.Application.Info.Version.Revision

    ''' <summary>Points the setting at the stand-in on that port (the test command starts one on 8085), then opens frm_Server.</summary>
    Function Open_Server(Optional ByVal Port As Integer = 8085) As frm_Server
        Global.MadadServer.My.MySettings.Default("MadadServer_Madad_Service_Madad") = "http://127.0.0.1:" & Port & "/Webservice/madad.asmx"
        Dim Form As New frm_Server
        Form.Show()
        Return Form
    End Function

    Function Connect(ByVal Form As frm_Server, ByVal User As String, ByVal Pass As String) As List(Of String)
        Form.txtUser.Text = User
        Form.txtPass.Text = Pass
        Return Dialogs(Sub() Form.cmdConect.PerformClick())
    End Function

    ''' <summary>Gives E_Kheyrie's Setting the column Code_Kh with that code, through the program's own data functions.</summary>
    Sub Set_Code(ByVal Code As Long)
        _Sql_Command("Alter Table E_Kheyrie.dbo.Setting Add Code_Kh int null", False, "", Nothing)
        _Sql_Command("Update E_Kheyrie.dbo.Setting Set Code_Kh = @Code", True, "@Code", Code)
    End Sub

    ''' <summary>Every control under the parent.</summary>
    Function All(Of T As Control)(ByVal Parent As Control) As IEnumerable(Of T)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(All(Of Control)(C))).OfType(Of T)()
    End Function
End Module

''' <summary>
''' A Madad service stand-in of the test's own on port 8095: the shipped data, with account 1001
''' valid until 1499/01/01 when asked, the version given (at first the Revision of this process,
''' whose entry assembly is the test runner), and a fresh copy of the shipped lists.
''' </summary>
Class Own_Service
    Implements IDisposable

    Const Port As Integer = 8095
    ReadOnly Folder As String = Root & "/stubs/MadadService/"
    ReadOnly Data_File As String = Path.GetTempFileName
    ReadOnly Service As Process
    ReadOnly Valid As Boolean

    Sub New(Optional ByVal Valid As Boolean = True)
        Me.Valid = Valid
        Dim Lists As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(Lists)
        For Each List As String In Directory.GetFiles(Folder & "Lists")
            File.Copy(List, Path.Combine(Lists, Path.GetFileName(List)))
        Next
        Set_Version(Revision & "." & Revision)
        Service = Process.Start(New ProcessStartInfo("dotnet", String.Join(" ", Folder & "bin/Debug/net10.0/MadadService.dll", Port, Data_File, Lists, "MadadServer.exe")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Service.StandardOutput.ReadLine()
    End Sub

    Sub Set_Version(ByVal Version As String)
        File.WriteAllText(Data_File, File.ReadAllText(Folder & "madad.xml").Replace("Version=""1.1""", "Version=""" & Version & """").Replace("1404/12/29", If(Valid, "1499/01/01", "1404/12/29")))
    End Sub

    Function Open_Server() As frm_Server
        Return Server.Open_Server(Port)
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Service.Kill()
    End Sub
End Class
