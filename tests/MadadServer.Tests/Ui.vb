Imports System.Reflection

''' <summary>
''' Runs a step of the program while a timer answers the dialogs it opens: each message box is
''' recorded and answered with the next of the given replies (Cancel when they run out); any other
''' form is handed to the given handler.
''' </summary>
Module Ui

    Public Function Dialogs(ByVal Step_ As Action, Optional ByVal On_Form As Action(Of Form) = Nothing, Optional ByVal Replies As DialogResult() = Nothing) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Answers As New Queue(Of DialogResult)(If(Replies, {}))
        Dim Seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim Tick As New Timer With {.Interval = 200}
        AddHandler Tick.Tick, Sub()
                                  For Each F As Form In Application.OpenForms.Cast(Of Form).ToArray
                                      If Seen.Contains(F) OrElse Not F.Visible Then Continue For
                                      Dim Message As FieldInfo = F.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                      If Message IsNot Nothing Then
                                          Texts.Add(Message.GetValue(F))
                                          F.DialogResult = If(Answers.Count > 0, Answers.Dequeue, DialogResult.Cancel)
                                      Else
                                          Seen.Add(F)
                                          On_Form?.Invoke(F)
                                      End If
                                  Next
                              End Sub
        Tick.Start()
        Try
            Step_()
        Finally
            Tick.Dispose()
        End Try
        Return Texts
    End Function

    ''' <summary>The control of that name anywhere on the form.</summary>
    Public Function Find(Of T As Control)(ByVal Parent As Control, ByVal Name As String) As T
        Return Parent.Controls.Find(Name, True).OfType(Of T).First
    End Function
End Module

Module Commands
    ''' <summary>Runs a command of this machine and returns what it printed.</summary>
    Public Function Run(ByVal File_Name As String, ByVal Arguments As String) As String
        Using P As Process = Process.Start(New ProcessStartInfo(File_Name, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim Output As String = P.StandardOutput.ReadToEnd
            P.WaitForExit()
            Return Output
        End Using
    End Function

    ''' <summary>Clicks the X window of that name: Mono gives each control a window named by its text.</summary>
    Public Sub Click_Window(ByVal Name As String)
        For Try_ As Integer = 1 To 60
            For Each Id As String In Run("xdotool", "search --name .").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If Run("xdotool", "getwindowname " & Id).Trim = Name Then
                    Run("xdotool", "mousemove --window " & Id & " 5 5 click 1")
                    Return
                End If
            Next
            Threading.Thread.Sleep(1000)
        Next
        Throw New TimeoutException(Name)
    End Sub
End Module
