' Stand-in for the national Madad SOAP service: an HTTP listener on 127.0.0.1 at
' /Webservice/madad.asmx that answers the SOAP 1.1 document/literal messages of the program's proxy
' (Madad_Service/Madad.vb) from its data file, read at each request, and keeps the lists it receives in a folder, one file
' a charity. It also serves the program file that Get_Update_Url names.
' Usage: MadadService <port> <data file> <lists folder> <program file>
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Xml.Linq

Module Service

    ReadOnly Ns As XNamespace = "http://webservice.aidnet.example/"
    ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Dim Data As XElement
    Dim Data_File, Lists_Folder, Program_File, Prefix As String

    Sub Main(ByVal Args As String())
        Data_File = Args(1)
        Lists_Folder = Args(2)
        Program_File = Args(3)
        Prefix = "http://127.0.0.1:" & Args(0) & "/"
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(Prefix)
        Listener.Start()
        Console.WriteLine("Madad service stand-in on " & Prefix)
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Try
                Answer(Context)
            Catch ex As Exception
                Console.WriteLine(ex)
                Context.Response.StatusCode = 500
            End Try
            Context.Response.Close()
        Loop
    End Sub

    Sub Answer(ByVal Context As HttpListenerContext)
        Dim Bytes As Byte()
        Data = XElement.Load(Data_File)
        If Context.Request.HttpMethod = "GET" Then
            Bytes = File.ReadAllBytes(Program_File)
        Else
            Dim Request As XElement = XElement.Load(Context.Request.InputStream).Element(Soap + "Body").Elements.First
            Dim Reply As New XElement(Soap + "Envelope", New XElement(Soap + "Body",
                New XElement(Ns + (Request.Name.LocalName & "Response"), Operation(Request.Name.LocalName, Request))))
            Context.Response.ContentType = "text/xml; charset=utf-8"
            Bytes = Text.Encoding.UTF8.GetBytes(Reply.ToString(SaveOptions.DisableFormatting))
        End If
        Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
    End Sub

    ''' <summary>The elements of the reply: the result, then the ByRef arguments.</summary>
    Function Operation(ByVal Name As String, ByVal R As XElement) As Object()
        Select Case Name
            Case "Get_Version" : Return {E("Get_VersionResult", Data.@Version)}
            Case "Get_Update_Url" : Return {E("Get_Update_UrlResult", Prefix & Path.GetFileName(Program_File))}
            Case "Error_Description" : Return {E("Error_DescriptionResult", Data.Elements("Error").FirstOrDefault(Function(X) X.@Code = P(R, "Erro_Code"))?.@Text)}
        End Select

        Dim User As XElement = Data.Elements("Account").FirstOrDefault(Function(A) A.@Code_User = P(R, "Code_User") AndAlso A.@Pass = P(R, "Password"))
        If User Is Nothing Then Return {E(Name & "Result", -1)}
        Dim Messages = Data.Elements("Message").Where(Function(M) M.@Code_User = User.@Code_User)
        Select Case Name
            Case "Get_Info"
                Dim Company As XElement = Charity(User.@Code_Company)
                Return {E("Get_InfoResult", 0), E("User_Obj", E("Code_User", User.@Code_User), E("Name_User", User.@Name_User),
                    E("Name_Company", Company.@Name), E("Code_Company", Company.@Code), E("Credit_Time", User.@Credit_Time), E("Status", User.@Status),
                    E("Num_Madad", People().Where(Function(F) F(33) = Company.@Code).Count), E("Message", Messages.Count), E("Pass", User.@Pass))}

            Case "Get_Kheyrie_Name"
                Dim Code As Long = CLng(P(R, "Code_Kheyrie"))
                Dim Found As XElement = If(Code Mod 17 = 0, Charity(Code \ 17), Nothing)
                If Found Is Nothing Then Return {E("Get_Kheyrie_NameResult", 0)}
                Return {E("Get_Kheyrie_NameResult", 1), E("Name_Kheyrie", Found.@Name)}

            Case "Send_List"
                Dim Lines As String()
                Try
                    Using Archive As New ZipArchive(New MemoryStream(Convert.FromBase64String(P(R, "List_Madad")))), Reader As New StreamReader(Archive.Entries(0).Open)
                        Lines = Reader.ReadToEnd.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    End Using
                Catch ex As Exception
                    Return {E("Send_ListResult", -4)}
                End Try
                If Charity(P(R, "Code_Kheyrie")) Is Nothing Then Return {E("Send_ListResult", -2)}
                If Lines.Length <> CLng(P(R, "Count_Madad")) Then Return {E("Send_ListResult", -3)}
                File.WriteAllLines(Path.Combine(Lists_Folder, P(R, "Code_Kheyrie") & ".txt"), Lines)
                Return {E("Send_ListResult", 0)}

            Case "Find_Madad"
                ' Name_Madad: name or family holds the text; Meli_Madad: national code; Serial_Madad: ID number.
                Dim Text As String = P(R, "txtFind")
                Dim Column As Integer = {16, 24, 19}(Array.IndexOf({"Name_Madad", "Meli_Madad", "Serial_Madad"}, P(R, "Noe_Find")))
                Dim City As String = Charity(User.@Code_Company).@City
                Dim Found = People.Where(Function(F) (P(R, "Is_All_City") = "true" OrElse Charity(F(33))?.@City = City) AndAlso
                    If(Column = 16, F(16).Contains(Text) OrElse F(17).Contains(Text), F(Column) = Text))
                Return {E("Find_MadadResult", 0), E("List_Madad", Found.Select(AddressOf Madad_Object))}

            Case "Get_BlackList"
                ' The people whose national code, or ID serial, stands in the lists of two or more charities.
                Dim Key As Integer = If(P(R, "IS_Meli") = "true", 24, 20)
                Dim Found = People.Where(Function(F) F(Key) <> "").GroupBy(Function(F) F(Key)).
                    Where(Function(G) G.Select(Function(F) F(33)).Distinct.Count >= 2).SelectMany(Function(G) G)
                Return {E("Get_BlackListResult", 0), E("List_Madad", Found.Select(AddressOf Madad_Object))}

            Case "Get_Message"
                Return {E("Get_MessageResult", Messages.Count), E("Message", Messages.Select(Function(M) E("MessageObject",
                    E("Matn_Event", M.@Matn_Event), E("Date_Event", M.@Date_Event), E("Time_Event", M.@Time_Event))))}
        End Select
        Throw New NotSupportedException(Name)
    End Function

    ''' <summary>Every person of the lists received: the fields of a line, in the order of Open Data's query.</summary>
    Function People() As List(Of String())
        Return Directory.GetFiles(Lists_Folder, "*.txt").SelectMany(AddressOf File.ReadAllLines).
            Where(Function(L) L <> "").Select(Function(L) L.Split(vbTab)).ToList
    End Function

    Function Madad_Object(ByVal F As String()) As XElement
        Return E("MadadObject", E("Code", F(0)), E("Name", F(16)), E("Family", F(17)), E("Code_Meli", F(24)), E("Serial", F(19)),
            E("Serial_S", F(20)), E("Father", F(18)), E("Parvande", F(8)), E("Status", F(32)), E("Code_Kheyrie", F(33)),
            E("Name_Kheyrie", Charity(F(33))?.@Name))
    End Function

    Function Charity(ByVal Code As String) As XElement
        Return Data.Elements("Charity").FirstOrDefault(Function(C) C.@Code = Code)
    End Function

    Function P(ByVal Request As XElement, ByVal Name As String) As String
        Return Request.Element(Ns + Name)?.Value
    End Function

    Function E(ByVal Name As String, ParamArray Content As Object()) As XElement
        Return New XElement(Ns + Name, Content)
    End Function
End Module
