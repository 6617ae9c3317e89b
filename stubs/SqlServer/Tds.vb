' Stand-in for the local SQL Server: a TDS listener on 127.0.0.1 that answers what SqlClient sends
' (PRELOGIN, LOGIN7, SQL batches, RPC calls of sp_executesql) and hands each statement to the
' PostgreSQL database e_kheyrie, whose schema e_kheyrie.sql gives what the program's SQL uses.
' Usage: SqlServer <port> [Npgsql connection string]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

Module Tds

    Dim Pg_Connection As String = "Host=127.0.0.1;Database=e_kheyrie;Username=postgres;Password=postgres"

    Sub Main(ByVal Args As String())
        If Args.Length > 1 Then Pg_Connection = Args(1)
        Dim Listener As New TcpListener(IPAddress.Loopback, CInt(Args(0)))
        Listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & Args(0))
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Dim Worker As New Threading.Thread(Sub() Serve(Client)) With {.IsBackground = True}
            Worker.Start()
        Loop
    End Sub

    Sub Serve(ByVal Client As TcpClient)
        Try
            Using Stream As NetworkStream = Client.GetStream(), Pg As New NpgsqlConnection(Pg_Connection)
                Pg.Open()
                Do
                    Dim Type As Byte
                    Dim Data As Byte() = Read_Message(Stream, Type)
                    If Data Is Nothing Then Return
                    ' Message types other than these five get no reply and the loop waits for the
                    ' next one, whereas SQL Server answers each request it accepts, such as
                    ' transaction manager requests.
                    Select Case Type
                        Case &H12 : Send(Stream, PreLogin_Reply())
                        Case &H10 : Send(Stream, Login_Reply())
                        Case &H1 : Send(Stream, Execute(Pg, Batch_Text(Data), New List(Of NpgsqlParameter), False))
                        Case &H3 : Rpc(Stream, Pg, Data)
                        Case &H6 : Send(Stream, Done(&HFD, &H20, 0))
                    End Select
                Loop
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

#Region " Packets"
    ''' <summary>A whole message: the packets up to the one marked end of message.</summary>
    Function Read_Message(ByVal Stream As Stream, ByRef Type As Byte) As Byte()
        Dim Message As New MemoryStream
        Do
            Dim Header As Byte() = Read_Exactly(Stream, 8)
            If Header Is Nothing Then Return Nothing
            Type = Header(0)
            Message.Write(Read_Exactly(Stream, (Header(2) * 256 + Header(3)) - 8))
            If (Header(1) And 1) = 1 Then Return Message.ToArray
        Loop
    End Function

    Function Read_Exactly(ByVal Stream As Stream, ByVal Count As Integer) As Byte()
        Dim Buffer(Count - 1) As Byte
        Dim Done As Integer
        While Done < Count
            Dim N As Integer = Stream.Read(Buffer, Done, Count - Done)
            If N = 0 Then Return Nothing
            Done += N
        End While
        Return Buffer
    End Function

    Sub Send(ByVal Stream As Stream, ByVal Payload As Byte())
        Const Size As Integer = 4096 - 8
        Dim Offset As Integer, Id As Byte = 1
        Do
            Dim Length As Integer = Math.Min(Size, Payload.Length - Offset)
            Dim Last As Boolean = Offset + Length >= Payload.Length
            Stream.Write({4, If(Last, 1, 0), CByte((Length + 8) >> 8), CByte((Length + 8) And 255), 0, 0, Id, 0})
            Stream.Write(Payload, Offset, Length)
            Offset += Length
            Id = CByte((Id + 1) And 255)
            If Last Then Return
        Loop
    End Sub
#End Region

#Region " Login"
    Function PreLogin_Reply() As Byte()
        ' VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS, then their values.
        Return {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF,
                15, 0, 7, &HD0, 0, 0, 2, 0, 0, 0, 0, 0, 0}
    End Function

    ''' <summary>
    ''' Every LOGIN7 is accepted without looking at its user, password or database, and the database
    ''' is always reported as E_Kheyrie; SQL Server checks the login and answers a failed one with
    ''' an error token.
    ''' </summary>
    Function Login_Reply() As Byte()
        Dim Out As New MemoryStream, W As New BinaryWriter(Out)
        Env_Change(W, 1, Var_B("E_Kheyrie"), Var_B("master"))
        Env_Change(W, 7, {5, 9, 4, &HD0, 0, &H34}, {0})
        Env_Change(W, 4, Var_B("4096"), Var_B("4096"))
        Dim Ack As Byte() = New Byte() {1, &H74, 0, 0, 4}.Concat(Var_B("Microsoft SQL Server")).Concat({15, 0, 7, &HD0}).ToArray
        W.Write(CByte(&HAD)) : W.Write(CUShort(Ack.Length)) : W.Write(Ack)
        W.Write(Done(&HFD, 0, 0))
        Return Out.ToArray
    End Function

    Sub Env_Change(ByVal W As BinaryWriter, ByVal Type As Byte, ByVal New_Value As Byte(), ByVal Old_Value As Byte())
        W.Write(CByte(&HE3)) : W.Write(CUShort(1 + New_Value.Length + Old_Value.Length))
        W.Write(Type) : W.Write(New_Value) : W.Write(Old_Value)
    End Sub
#End Region

#Region " Statements"
    Function Batch_Text(ByVal Data As Byte()) As String
        Dim Headers As Integer = BitConverter.ToInt32(Data, 0)
        Return Encoding.Unicode.GetString(Data, Headers, Data.Length - Headers)
    End Function

    ''' <summary>sp_executesql: the statement, its declarations, then the values of its parameters.</summary>
    Sub Rpc(ByVal Stream As Stream, ByVal Pg As NpgsqlConnection, ByVal Data As Byte())
        ' Every RPC is read as sp_executesql: the first value is taken as the statement and the
        ' second, the declarations, is skipped. SQL Server runs whatever procedure the request
        ' names.
        Dim Rd As New BinaryReader(New MemoryStream(Data))
        Rd.ReadBytes(Rd.ReadInt32() - 4)
        Dim Name_Length As UShort = Rd.ReadUInt16()
        Rd.ReadBytes(If(Name_Length = &HFFFF, 2, Name_Length * 2))
        Rd.ReadUInt16()
        Dim Values As New List(Of NpgsqlParameter)
        While Rd.BaseStream.Position < Rd.BaseStream.Length
            Dim Name As String = Encoding.Unicode.GetString(Rd.ReadBytes(Rd.ReadByte() * 2))
            Rd.ReadByte()
            Values.Add(New NpgsqlParameter(Name.TrimStart("@"c), Read_Value(Rd)))
        End While
        Send(Stream, Execute(Pg, Values(0).Value, Values.Skip(2).ToList, True))
    End Sub

    Function Read_Value(ByVal Rd As BinaryReader) As Object
        Dim Type As Byte = Rd.ReadByte()
        Select Case Type
            Case &H26, &H68, &H6D ' INTN, BITN, FLTN
                Rd.ReadByte()
                Select Case Rd.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 1 : Return If(Type = &H68, CObj(Rd.ReadByte() <> 0), Rd.ReadByte())
                    Case 2 : Return Rd.ReadInt16()
                    Case 4 : Return If(Type = &H6D, CObj(Rd.ReadSingle()), Rd.ReadInt32())
                    Case Else : Return If(Type = &H6D, CObj(Rd.ReadDouble()), Rd.ReadInt64())
                End Select
            Case &HE7 ' NVARCHAR, PLP when its size is max
                Dim Max As UShort = Rd.ReadUInt16()
                Rd.ReadBytes(5)
                If Max <> &HFFFF Then
                    Dim Length As UShort = Rd.ReadUInt16()
                    Return If(Length = &HFFFF, DBNull.Value, CObj(Encoding.Unicode.GetString(Rd.ReadBytes(Length))))
                End If
                If Rd.ReadUInt64() = ULong.MaxValue Then Return DBNull.Value
                Dim Text As New MemoryStream
                Dim Chunk As UInteger = Rd.ReadUInt32()
                While Chunk > 0
                    Text.Write(Rd.ReadBytes(CInt(Chunk)))
                    Chunk = Rd.ReadUInt32()
                End While
                Return Encoding.Unicode.GetString(Text.ToArray)
        End Select
        ' Any other parameter type, dates and decimals among them, throws and ends the connection,
        ' whereas SQL Server reads every TDS type.
        Throw New NotSupportedException("TDS type " & Type)
    End Function

    ''' <summary>Runs one statement; its rows, or its row count, or its error as TDS tokens.</summary>
    Function Execute(ByVal Pg As NpgsqlConnection, ByVal Sql As String, ByVal Params As List(Of NpgsqlParameter), ByVal Is_Rpc As Boolean) As Byte()
        Dim Out As New MemoryStream, W As New BinaryWriter(Out)
        Dim Final As Byte = If(Is_Rpc, &HFE, &HFD)
        Dim Count As Long
        Try
            ' Apart from removing TOP 100 Percent, the text reaches PostgreSQL unchanged, so
            ' names, functions and errors are PostgreSQL's, not SQL Server's.
            Using Cmd As New NpgsqlCommand(Regex.Replace(Sql, "\bTOP\s+100\s+Percent\b", "", RegexOptions.IgnoreCase), Pg)
                Cmd.Parameters.AddRange(Params.ToArray)
                Using R As NpgsqlDataReader = Cmd.ExecuteReader()
                    If R.FieldCount > 0 Then
                        Write_Rows(W, R, Sql, Count)
                    Else
                        Count = Math.Max(R.RecordsAffected, 0)
                    End If
                End Using
            End Using
            If Is_Rpc Then
                W.Write(Done(&HFF, &H10, Count))
                W.Write(CByte(&H79)) : W.Write(0)
            End If
            W.Write(Done(Final, &H10, Count))
        Catch ex As Exception
            Dim Message As Byte() = Encoding.Unicode.GetBytes(ex.Message)
            ' Every failure goes out as error 50000, state 1, class 16 with the PostgreSQL
            ' message, whereas SQL Server sends the number and state of the actual error.
            Dim Body As Byte() = BitConverter.GetBytes(50000).Concat({1, 16}).Concat(BitConverter.GetBytes(CUShort(ex.Message.Length))).Concat(Message) _
                .Concat(Var_B("E_Kheyrie")).Concat(Var_B("")).Concat(BitConverter.GetBytes(1)).ToArray
            W.Write(CByte(&HAA)) : W.Write(CUShort(Body.Length)) : W.Write(Body)
            W.Write(Done(Final, 2, 0))
        End Try
        Return Out.ToArray
    End Function

    ''' <summary>COLMETADATA and ROW tokens: integers as 8-byte INTN, booleans as BITN, the rest as NVARCHAR.</summary>
    Sub Write_Rows(ByVal W As BinaryWriter, ByVal R As NpgsqlDataReader, ByVal Sql As String, ByRef Count As Long)
        Dim Types(R.FieldCount - 1) As Type
        W.Write(CByte(&H81)) : W.Write(CUShort(R.FieldCount))
        For I As Integer = 0 To R.FieldCount - 1
            Types(I) = R.GetFieldType(I)
            W.Write(0) : W.Write(CUShort(1))
            Select Case Type.GetTypeCode(Types(I))
                ' Integer columns of any width go out as 8-byte INTN, so SqlClient reads them as
                ' Int64. Everything else goes out as nvarchar cut to 4000 characters, whereas SQL
                ' Server sends each column's own type.
                Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64 : W.Write({&H26, 8})
                Case TypeCode.Boolean : W.Write({&H68, 1})
                Case Else : W.Write({&HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34})
            End Select
            ' PostgreSQL folds names to lower case: take their spelling from the statement.
            Dim Name As Match = Regex.Match(Sql, "\b" & Regex.Escape(R.GetName(I)) & "\b", RegexOptions.IgnoreCase)
            W.Write(Var_B(If(Name.Success, Name.Value, R.GetName(I))))
        Next
        While R.Read()
            W.Write(CByte(&HD1))
            For I As Integer = 0 To R.FieldCount - 1
                Dim Value As Object = R.GetValue(I)
                Select Case Type.GetTypeCode(Types(I))
                    Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Boolean
                        If IsDBNull(Value) Then
                            W.Write(CByte(0))
                        ElseIf TypeOf Value Is Boolean Then
                            W.Write(New Byte() {1, If(Value, 1, 0)})
                        Else
                            W.Write(CByte(8)) : W.Write(CLng(Value))
                        End If
                    Case Else
                        If IsDBNull(Value) Then
                            W.Write(CUShort(&HFFFF))
                        Else
                            Dim Text As Byte() = Encoding.Unicode.GetBytes(Left(Value.ToString, 4000))
                            W.Write(CUShort(Text.Length)) : W.Write(Text)
                        End If
                End Select
            Next
            Count += 1
        End While
    End Sub

    Function Done(ByVal Token As Byte, ByVal Status As UShort, ByVal Count As Long) As Byte()
        Return {Token}.Concat(BitConverter.GetBytes(Status)).Concat({&HC1, 0}).Concat(BitConverter.GetBytes(Count)).ToArray
    End Function

    ''' <summary>B_VARCHAR: the length in characters, then UTF-16.</summary>
    Function Var_B(ByVal Text As String) As Byte()
        Return {CByte(Text.Length)}.Concat(Encoding.Unicode.GetBytes(Text)).ToArray
    End Function
#End Region
End Module
