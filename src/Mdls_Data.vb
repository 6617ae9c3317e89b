Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Module Mdls_Data

    Public Medate As String
    ''' <summary>
    ''' This is the one connection every command of this module runs on; it stays Nothing until
    ''' _Conect has run, so _Conect must come before _Open_Data, _find_Dual_Data and _Sql_Command.
    ''' </summary>
    Public Conn As SqlConnection

#Region " Wait"
    Public Sub Mdl_Wait(ByVal _Form As Form, ByVal _Text As String)
        Dim _Wait As New Z_Wait
        _Wait.zCaption = _Text
        _Form.Controls.Add(_Wait)
        ' The control is centred in the client area: a client 800 wide and a control 200 wide give
        ' X = 300. Refresh paints it at once, so it shows even while the UI thread stays busy
        ' afterwards.
        _Wait.Location = New Point((_Form.ClientSize.Width - _Wait.Width) \ 2, (_Form.ClientSize.Height - _Wait.Height) \ 2)
        _Wait.BringToFront()
        _Wait.Refresh()
    End Sub

    Public Sub Mdl_Wait_Remove(ByVal _Form As Form)
        ' ToArray copies the matches first, since removing from Controls while iterating over it
        ' would break the loop; every Z_Wait is removed, so several Mdl_Wait calls are all undone.
        For Each _Wait As Z_Wait In _Form.Controls.OfType(Of Z_Wait).ToArray
            _Form.Controls.Remove(_Wait)
            _Wait.Dispose()
        Next
    End Sub
#End Region

    ''' <summary>
    ''' تاریخ شمسی yyyy/MM/dd
    ''' </summary>
    Public Function Mdl_Date_Load(ByVal _Date As Date) As String
        Dim PC As New PersianCalendar
        ' The year is written as it is, while month and day are padded to two digits, so month 7
        ' gives 07.
        Return PC.GetYear(_Date) & "/" & PC.GetMonth(_Date).ToString("00") & "/" & PC.GetDayOfMonth(_Date).ToString("00")
    End Function

#Region " Data"
    Public Function _Conect() As Boolean
        Try
            Conn = New SqlConnection(My.Settings.E_KheyrieConnectionString)
            Conn.Open()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Private Function _Command(ByVal _Sql As String, ByVal Param_Name As String, ByVal Param_Value As Object) As SqlCommand
        Dim Cmd As New SqlCommand(_Sql, Conn)
        ' In Visual Basic, Nothing <> "" is False, so the Nothing that _Open_Data passes adds no
        ' parameter; at most one parameter can be bound.
        If Param_Name <> "" Then Cmd.Parameters.AddWithValue(Param_Name, Param_Value)
        Return Cmd
    End Function

    Public Function _Open_Data(ByVal Dbs As DataTable, ByVal _Sql As String) As Boolean
        Try
            Dim Adp As New SqlDataAdapter(_Command(_Sql, Nothing, Nothing))
            Adp.Fill(Dbs)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Public Function _find_Dual_Data(ByVal _Sql As String, ByVal Param_Name As String, ByVal Param_Value As Object) As Object
        Try
            Dim Value As Object = _Command(_Sql, Param_Name, Param_Value).ExecuteScalar
            ' A NULL value, no row at all and a failure all come back as Nothing, so callers
            ' cannot tell them apart.
            If IsDBNull(Value) Then Return Nothing
            Return Value
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    Public Function _Sql_Command(ByVal _Sql As String, ByVal Show_Error As Boolean, ByVal Param_Name As String, ByVal Param_Value As Object) As Boolean
        Try
            _Command(_Sql, Param_Name, Param_Value).ExecuteNonQuery()
            Return True
        Catch ex As Exception
            If Show_Error Then MsgBox(ex.Message)
            Return False
        End Try
    End Function
#End Region

    Public Sub SMA(ByVal Dbs As DataTable, ByVal DGW As DataGridView)
        DGW.DataSource = Dbs
    End Sub

#Region " Zip"
    Public Sub Zip(ByVal FileName As String, ByVal _Text As String, ByVal _Path As String)
        ' The file name comes before the text here, the reverse of the other overload. If that
        ' overload fails, it shows its message and returns Nothing, which WriteAllBytes rejects
        ' with an exception.
        File.WriteAllBytes(_Path, Zip(_Text, FileName))
    End Sub

    Public Function Zip(ByVal _Text As String, Optional ByVal FileName As String = "List") As Byte()
        Try
            Using MS As New MemoryStream
                Using Archive As New ZipArchive(MS, ZipArchiveMode.Create)
                    ' UTF8Encoding(False) writes no byte order mark, so the entry begins with the
                    ' text itself.
                    Using Writer As New StreamWriter(Archive.CreateEntry(FileName).Open, New UTF8Encoding(False))
                        Writer.Write(_Text)
                    End Using
                End Using
                ' ToArray comes after the archive is disposed because the archive writes its
                ' central directory at that point; MemoryStream.ToArray still works on the stream
                ' the archive closed.
                Return MS.ToArray
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
#End Region
End Module
