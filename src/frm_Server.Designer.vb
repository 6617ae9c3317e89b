<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Server
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Server))
        Me.cmdConect = New System.Windows.Forms.Button
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.cmdOpenData = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdMessage = New System.Windows.Forms.Button
        Me.lbl_Num_P = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblCo = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdFile = New System.Windows.Forms.Button
        Me.cmdView = New System.Windows.Forms.Button
        Me.lblNum = New System.Windows.Forms.Label
        Me.cmdSend = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmd_Print = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DGW_Send = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.txt_find = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdFind = New System.Windows.Forms.Button
        Me.DGW_Find = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.CMB_List = New System.Windows.Forms.ComboBox
        Me.cmd_List = New System.Windows.Forms.Button
        Me.DGW_List = New System.Windows.Forms.DataGridView
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGW_Send, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGW_Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DGW_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdConect
        '
        Me.cmdConect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConect.Location = New System.Drawing.Point(611, 20)
        Me.cmdConect.Name = "cmdConect"
        Me.cmdConect.Size = New System.Drawing.Size(121, 56)
        Me.cmdConect.TabIndex = 0
        Me.cmdConect.Text = "اتصال به سرور"
        Me.cmdConect.UseVisualStyleBackColor = True
        '
        'txtUser
        '
        Me.txtUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtUser.Location = New System.Drawing.Point(738, 22)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(95, 22)
        Me.txtUser.TabIndex = 1
        '
        'txtPass
        '
        Me.txtPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPass.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPass.Location = New System.Drawing.Point(738, 52)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(95, 22)
        Me.txtPass.TabIndex = 2
        '
        'cmdOpenData
        '
        Me.cmdOpenData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpenData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenData.Location = New System.Drawing.Point(774, 7)
        Me.cmdOpenData.Name = "cmdOpenData"
        Me.cmdOpenData.Size = New System.Drawing.Size(139, 39)
        Me.cmdOpenData.TabIndex = 7
        Me.cmdOpenData.Text = "ایجاد اطلاعات"
        Me.cmdOpenData.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdMessage)
        Me.GroupBox1.Controls.Add(Me.lbl_Num_P)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblCo)
        Me.GroupBox1.Controls.Add(Me.lblDate)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtUser)
        Me.GroupBox1.Controls.Add(Me.txtPass)
        Me.GroupBox1.Controls.Add(Me.cmdConect)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(927, 82)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'cmdMessage
        '
        Me.cmdMessage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMessage.Enabled = False
        Me.cmdMessage.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdMessage.Location = New System.Drawing.Point(7, 52)
        Me.cmdMessage.Name = "cmdMessage"
        Me.cmdMessage.Size = New System.Drawing.Size(91, 26)
        Me.cmdMessage.TabIndex = 21
        Me.cmdMessage.Text = "مشاهده پیامها"
        Me.cmdMessage.UseVisualStyleBackColor = True
        '
        'lbl_Num_P
        '
        Me.lbl_Num_P.ForeColor = System.Drawing.Color.DarkGreen
        Me.lbl_Num_P.Location = New System.Drawing.Point(7, 22)
        Me.lbl_Num_P.Name = "lbl_Num_P"
        Me.lbl_Num_P.Size = New System.Drawing.Size(80, 29)
        Me.lbl_Num_P.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(82, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 29)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "تعداد پرونده:"
        '
        'lblCo
        '
        Me.lblCo.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblCo.Location = New System.Drawing.Point(7, 47)
        Me.lblCo.Name = "lblCo"
        Me.lblCo.Size = New System.Drawing.Size(515, 29)
        Me.lblCo.TabIndex = 16
        '
        'lblDate
        '
        Me.lblDate.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblDate.Location = New System.Drawing.Point(183, 22)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(122, 29)
        Me.lblDate.TabIndex = 15
        '
        'lblName
        '
        Me.lblName.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblName.Location = New System.Drawing.Point(393, 22)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(142, 29)
        Me.lblName.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(305, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 29)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "تاریخ اعتبار:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(519, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 29)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "نام موسسه:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(532, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 29)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "نام کاربر:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(839, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 29)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "رمز عبور:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(839, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 29)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "کد کاریر:"
        '
        'cmdFile
        '
        Me.cmdFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFile.Enabled = False
        Me.cmdFile.Location = New System.Drawing.Point(21, 7)
        Me.cmdFile.Name = "cmdFile"
        Me.cmdFile.Size = New System.Drawing.Size(169, 39)
        Me.cmdFile.TabIndex = 20
        Me.cmdFile.Text = "ذخیره اطلاعات در فایل"
        Me.cmdFile.UseVisualStyleBackColor = True
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdView.Enabled = False
        Me.cmdView.Location = New System.Drawing.Point(391, 7)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(169, 39)
        Me.cmdView.TabIndex = 19
        Me.cmdView.Text = "مشاهده اطلاعات"
        Me.cmdView.UseVisualStyleBackColor = True
        '
        'lblNum
        '
        Me.lblNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNum.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblNum.Location = New System.Drawing.Point(570, 12)
        Me.lblNum.Name = "lblNum"
        Me.lblNum.Size = New System.Drawing.Size(98, 29)
        Me.lblNum.TabIndex = 18
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSend.Enabled = False
        Me.cmdSend.Location = New System.Drawing.Point(206, 7)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(169, 39)
        Me.cmdSend.TabIndex = 9
        Me.cmdSend.Text = "ارسال اطلاعات"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(668, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 29)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "تعداد مددجو:"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Location = New System.Drawing.Point(6, 18)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(105, 39)
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cmd_Print)
        Me.GroupBox4.Controls.Add(Me.cmdExit)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 503)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(927, 63)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        '
        'cmd_Print
        '
        Me.cmd_Print.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Print.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Print.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Print.Location = New System.Drawing.Point(812, 18)
        Me.cmd_Print.Name = "cmd_Print"
        Me.cmd_Print.Size = New System.Drawing.Size(105, 39)
        Me.cmd_Print.TabIndex = 12
        Me.cmd_Print.Text = "چاپ"
        Me.cmd_Print.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(13, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(927, 410)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdFile)
        Me.TabPage1.Controls.Add(Me.DGW_Send)
        Me.TabPage1.Controls.Add(Me.cmdView)
        Me.TabPage1.Controls.Add(Me.lblNum)
        Me.TabPage1.Controls.Add(Me.cmdSend)
        Me.TabPage1.Controls.Add(Me.cmdOpenData)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(919, 368)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ارسال اطلاعات"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DGW_Send
        '
        Me.DGW_Send.AllowUserToAddRows = False
        Me.DGW_Send.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        Me.DGW_Send.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW_Send.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW_Send.ColumnHeadersHeight = 35
        Me.DGW_Send.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW_Send.Location = New System.Drawing.Point(5, 50)
        Me.DGW_Send.MultiSelect = False
        Me.DGW_Send.Name = "DGW_Send"
        Me.DGW_Send.ReadOnly = True
        Me.DGW_Send.RowHeadersWidth = 25
        Me.DGW_Send.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW_Send.RowTemplate.Height = 25
        Me.DGW_Send.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW_Send.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW_Send.Size = New System.Drawing.Size(910, 310)
        Me.DGW_Send.TabIndex = 23
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.txt_find)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.cmdFind)
        Me.TabPage2.Controls.Add(Me.DGW_Find)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(919, 368)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "جستجو"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(62, 11)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox1.TabIndex = 27
        Me.CheckBox1.Text = "جستجو در همه شهرها"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txt_find
        '
        Me.txt_find.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_find.Location = New System.Drawing.Point(345, 8)
        Me.txt_find.MaxLength = 50
        Me.txt_find.Name = "txt_find"
        Me.txt_find.Size = New System.Drawing.Size(359, 36)
        Me.txt_find.TabIndex = 26
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"نام مددجو", "کد ملی مددجو", "شماره شناسنامه مددجو"})
        Me.ComboBox1.Location = New System.Drawing.Point(710, 8)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 37)
        Me.ComboBox1.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(837, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 29)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "جستجو در:"
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFind.Enabled = False
        Me.cmdFind.Location = New System.Drawing.Point(238, 7)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(101, 39)
        Me.cmdFind.TabIndex = 23
        Me.cmdFind.Text = "جستجو"
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'DGW_Find
        '
        Me.DGW_Find.AllowUserToAddRows = False
        Me.DGW_Find.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Azure
        Me.DGW_Find.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGW_Find.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW_Find.ColumnHeadersHeight = 35
        Me.DGW_Find.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW_Find.Location = New System.Drawing.Point(5, 50)
        Me.DGW_Find.MultiSelect = False
        Me.DGW_Find.Name = "DGW_Find"
        Me.DGW_Find.ReadOnly = True
        Me.DGW_Find.RowHeadersWidth = 25
        Me.DGW_Find.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW_Find.RowTemplate.Height = 25
        Me.DGW_Find.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW_Find.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW_Find.Size = New System.Drawing.Size(910, 310)
        Me.DGW_Find.TabIndex = 22
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CMB_List)
        Me.TabPage3.Controls.Add(Me.cmd_List)
        Me.TabPage3.Controls.Add(Me.DGW_List)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(919, 368)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "دریافت لیست سیاه"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CMB_List
        '
        Me.CMB_List.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMB_List.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_List.FormattingEnabled = True
        Me.CMB_List.Items.AddRange(New Object() {"بر اساس کد ملی", "بر اساس سریال شناسنامه"})
        Me.CMB_List.Location = New System.Drawing.Point(708, 7)
        Me.CMB_List.Name = "CMB_List"
        Me.CMB_List.Size = New System.Drawing.Size(205, 37)
        Me.CMB_List.TabIndex = 28
        '
        'cmd_List
        '
        Me.cmd_List.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_List.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_List.Enabled = False
        Me.cmd_List.Location = New System.Drawing.Point(601, 6)
        Me.cmd_List.Name = "cmd_List"
        Me.cmd_List.Size = New System.Drawing.Size(101, 39)
        Me.cmd_List.TabIndex = 26
        Me.cmd_List.Text = "جستجو"
        Me.cmd_List.UseVisualStyleBackColor = True
        '
        'DGW_List
        '
        Me.DGW_List.AllowUserToAddRows = False
        Me.DGW_List.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Azure
        Me.DGW_List.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGW_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW_List.ColumnHeadersHeight = 35
        Me.DGW_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW_List.Location = New System.Drawing.Point(5, 50)
        Me.DGW_List.MultiSelect = False
        Me.DGW_List.Name = "DGW_List"
        Me.DGW_List.ReadOnly = True
        Me.DGW_List.RowHeadersWidth = 25
        Me.DGW_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW_List.RowTemplate.Height = 25
        Me.DGW_List.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW_List.Size = New System.Drawing.Size(910, 310)
        Me.DGW_List.TabIndex = 23
        '
        'frm_Server
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(953, 579)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Server"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "اتصال به سامانه ملی مددجویان"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DGW_Send, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DGW_Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DGW_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdConect As System.Windows.Forms.Button
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpenData As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblCo As System.Windows.Forms.Label
    Friend WithEvents lblNum As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents cmdFile As System.Windows.Forms.Button
    Friend WithEvents lbl_Num_P As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents cmdMessage As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_find As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents DGW_Find As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents DGW_Send As System.Windows.Forms.DataGridView
    Friend WithEvents DGW_List As System.Windows.Forms.DataGridView
    Friend WithEvents CMB_List As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_List As System.Windows.Forms.Button
    Friend WithEvents cmd_Print As System.Windows.Forms.Button

End Class
