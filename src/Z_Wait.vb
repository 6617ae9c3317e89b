' A user control that shows a caption and keeps its own record of its background color. zCaption
' reads and writes Label1's text directly. zBackColor stores the color, which is SteelBlue until
' first set, and applies it to BackColor. Its getter returns only the stored copy, so direct
' BackColor changes are not seen through it.
<ToolboxBitmap("ico.ico")> _
Partial Public Class Z_Wait
    Inherits UserControl

    Private Def_BackColor As Color = Color.SteelBlue

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    '''  زمینه کنترل
    ''' </summary>
    Public Property zBackColor() As System.Drawing.Color
        Get
            Return Def_BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Def_BackColor = value
            Me.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' برچسب
    ''' </summary>
    Public Property zCaption() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value

        End Set
    End Property
    ''' <summary>
    ''' متن راهنمای کنترل
    ''' </summary>
    Public zToolTip As String


    ''' <summary>
    ''' متن عنوان کنترل
    ''' </summary>
    Public Tool_Title As String

End Class
