Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
	'窗体重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _ListView_Dev_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListView_Dev_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListView_Dev_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListView_Dev_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents ListView_Dev As System.Windows.Forms.ListView
	Public WithEvents CAN_1_WORK_MODE As System.Windows.Forms.TextBox
    Public WithEvents CAN_1_BAUD As System.Windows.Forms.TextBox
    Public WithEvents DSP_PORT_1 As System.Windows.Forms.TextBox
    Public WithEvents DSP_IP_1 As System.Windows.Forms.TextBox
    Public WithEvents WORK_PORT As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Text_Name As System.Windows.Forms.TextBox
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'注意:以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ListView_Dev = New System.Windows.Forms.ListView
        Me._ListView_Dev_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
        Me._ListView_Dev_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
        Me._ListView_Dev_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader
        Me._ListView_Dev_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.CAN_1_WORK_MODE = New System.Windows.Forms.TextBox
        Me.CAN_1_BAUD = New System.Windows.Forms.TextBox
        Me.DSP_PORT_1 = New System.Windows.Forms.TextBox
        Me.DSP_IP_1 = New System.Windows.Forms.TextBox
        Me.WORK_PORT = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me._Label3_0 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text_Name = New System.Windows.Forms.TextBox
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ListView_Dev.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'ListView_Dev
        '
        Me.ListView_Dev.Columns.Add(Me._ListView_Dev_ColumnHeader_1)
        Me.ListView_Dev.Columns.Add(Me._ListView_Dev_ColumnHeader_2)
        Me.ListView_Dev.Columns.Add(Me._ListView_Dev_ColumnHeader_3)
        Me.ListView_Dev.Columns.Add(Me._ListView_Dev_ColumnHeader_4)
        Me.ListView_Dev.Location = New System.Drawing.Point(16, 88)
        Me.ListView_Dev.Name = "ListView_Dev"
        Me.ListView_Dev.Size = New System.Drawing.Size(313, 233)
        Me.ListView_Dev.TabIndex = 17
        Me.ListView_Dev.View = System.Windows.Forms.View.Details
        Me.ListView_Dev.LabelWrap = True
        Me.ListView_Dev.HideSelection = True
        Me.ListView_Dev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView_Dev.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_Dev.LabelEdit = True
        Me.ListView_Dev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        '_ListView_Dev_ColumnHeader_1
        '
        Me._ListView_Dev_ColumnHeader_1.Text = "IP"
        Me._ListView_Dev_ColumnHeader_1.Width = 170
        '
        '_ListView_Dev_ColumnHeader_2
        '
        Me._ListView_Dev_ColumnHeader_2.Text = "TYPE"
        Me._ListView_Dev_ColumnHeader_2.Width = 95
        '
        '_ListView_Dev_ColumnHeader_3
        '
        Me._ListView_Dev_ColumnHeader_3.Text = "MAC"
        Me._ListView_Dev_ColumnHeader_3.Width = 170
        '
        '_ListView_Dev_ColumnHeader_4
        '
        Me._ListView_Dev_ColumnHeader_4.Text = "PORT"
        Me._ListView_Dev_ColumnHeader_4.Width = 170
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.CAN_1_WORK_MODE)
        Me.Frame2.Controls.Add(Me.CAN_1_BAUD)
        Me.Frame2.Controls.Add(Me.DSP_PORT_1)
        Me.Frame2.Controls.Add(Me.DSP_IP_1)
        Me.Frame2.Controls.Add(Me.WORK_PORT)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me._Label3_0)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Text = "CAN-1配置"
        Me.Frame2.Size = New System.Drawing.Size(201, 209)
        Me.Frame2.Location = New System.Drawing.Point(352, 88)
        Me.Frame2.TabIndex = 6
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Enabled = True
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Visible = True
        Me.Frame2.Name = "Frame2"
        '
        'CAN_1_WORK_MODE
        '
        Me.CAN_1_WORK_MODE.AutoSize = False
        Me.CAN_1_WORK_MODE.Size = New System.Drawing.Size(97, 19)
        Me.CAN_1_WORK_MODE.Location = New System.Drawing.Point(96, 168)
        Me.CAN_1_WORK_MODE.TabIndex = 16
        Me.CAN_1_WORK_MODE.AcceptsReturn = True
        Me.CAN_1_WORK_MODE.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.CAN_1_WORK_MODE.BackColor = System.Drawing.SystemColors.Window
        Me.CAN_1_WORK_MODE.CausesValidation = True
        Me.CAN_1_WORK_MODE.Enabled = True
        Me.CAN_1_WORK_MODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CAN_1_WORK_MODE.HideSelection = True
        Me.CAN_1_WORK_MODE.ReadOnly = False
        Me.CAN_1_WORK_MODE.Maxlength = 0
        Me.CAN_1_WORK_MODE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CAN_1_WORK_MODE.MultiLine = False
        Me.CAN_1_WORK_MODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CAN_1_WORK_MODE.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.CAN_1_WORK_MODE.TabStop = True
        Me.CAN_1_WORK_MODE.Visible = True
        Me.CAN_1_WORK_MODE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CAN_1_WORK_MODE.Name = "CAN_1_WORK_MODE"
        '
        'CAN_1_BAUD
        '
        Me.CAN_1_BAUD.AutoSize = False
        Me.CAN_1_BAUD.Size = New System.Drawing.Size(97, 19)
        Me.CAN_1_BAUD.Location = New System.Drawing.Point(96, 128)
        Me.CAN_1_BAUD.TabIndex = 15
        Me.CAN_1_BAUD.AcceptsReturn = True
        Me.CAN_1_BAUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.CAN_1_BAUD.BackColor = System.Drawing.SystemColors.Window
        Me.CAN_1_BAUD.CausesValidation = True
        Me.CAN_1_BAUD.Enabled = True
        Me.CAN_1_BAUD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CAN_1_BAUD.HideSelection = True
        Me.CAN_1_BAUD.ReadOnly = False
        Me.CAN_1_BAUD.Maxlength = 0
        Me.CAN_1_BAUD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CAN_1_BAUD.MultiLine = False
        Me.CAN_1_BAUD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CAN_1_BAUD.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.CAN_1_BAUD.TabStop = True
        Me.CAN_1_BAUD.Visible = True
        Me.CAN_1_BAUD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CAN_1_BAUD.Name = "CAN_1_BAUD"
        '
        'DSP_PORT_1
        '
        Me.DSP_PORT_1.AutoSize = False
        Me.DSP_PORT_1.Size = New System.Drawing.Size(97, 19)
        Me.DSP_PORT_1.Location = New System.Drawing.Point(96, 88)
        Me.DSP_PORT_1.TabIndex = 14
        Me.DSP_PORT_1.AcceptsReturn = True
        Me.DSP_PORT_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.DSP_PORT_1.BackColor = System.Drawing.SystemColors.Window
        Me.DSP_PORT_1.CausesValidation = True
        Me.DSP_PORT_1.Enabled = True
        Me.DSP_PORT_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DSP_PORT_1.HideSelection = True
        Me.DSP_PORT_1.ReadOnly = False
        Me.DSP_PORT_1.Maxlength = 0
        Me.DSP_PORT_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DSP_PORT_1.MultiLine = False
        Me.DSP_PORT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DSP_PORT_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DSP_PORT_1.TabStop = True
        Me.DSP_PORT_1.Visible = True
        Me.DSP_PORT_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DSP_PORT_1.Name = "DSP_PORT_1"
        '
        'DSP_IP_1
        '
        Me.DSP_IP_1.AutoSize = False
        Me.DSP_IP_1.Size = New System.Drawing.Size(97, 19)
        Me.DSP_IP_1.Location = New System.Drawing.Point(96, 56)
        Me.DSP_IP_1.TabIndex = 13
        Me.DSP_IP_1.AcceptsReturn = True
        Me.DSP_IP_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.DSP_IP_1.BackColor = System.Drawing.SystemColors.Window
        Me.DSP_IP_1.CausesValidation = True
        Me.DSP_IP_1.Enabled = True
        Me.DSP_IP_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DSP_IP_1.HideSelection = True
        Me.DSP_IP_1.ReadOnly = False
        Me.DSP_IP_1.Maxlength = 0
        Me.DSP_IP_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DSP_IP_1.MultiLine = False
        Me.DSP_IP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DSP_IP_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DSP_IP_1.TabStop = True
        Me.DSP_IP_1.Visible = True
        Me.DSP_IP_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DSP_IP_1.Name = "DSP_IP_1"
        '
        'WORK_PORT
        '
        Me.WORK_PORT.AutoSize = False
        Me.WORK_PORT.Size = New System.Drawing.Size(97, 19)
        Me.WORK_PORT.Location = New System.Drawing.Point(96, 24)
        Me.WORK_PORT.TabIndex = 12
        Me.WORK_PORT.AcceptsReturn = True
        Me.WORK_PORT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.WORK_PORT.BackColor = System.Drawing.SystemColors.Window
        Me.WORK_PORT.CausesValidation = True
        Me.WORK_PORT.Enabled = True
        Me.WORK_PORT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.WORK_PORT.HideSelection = True
        Me.WORK_PORT.ReadOnly = False
        Me.WORK_PORT.Maxlength = 0
        Me.WORK_PORT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.WORK_PORT.MultiLine = False
        Me.WORK_PORT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WORK_PORT.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.WORK_PORT.TabStop = True
        Me.WORK_PORT.Visible = True
        Me.WORK_PORT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.WORK_PORT.Name = "WORK_PORT"
        '
        'Label6
        '
        Me.Label6.Text = "CAN波特率"
        Me.Label6.Size = New System.Drawing.Size(105, 17)
        Me.Label6.Location = New System.Drawing.Point(8, 128)
        Me.Label6.TabIndex = 11
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Enabled = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.UseMnemonic = True
        Me.Label6.Visible = True
        Me.Label6.AutoSize = False
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        Me.Label5.Text = "CAN工作模式"
        Me.Label5.Size = New System.Drawing.Size(89, 17)
        Me.Label5.Location = New System.Drawing.Point(8, 168)
        Me.Label5.TabIndex = 10
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Enabled = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.UseMnemonic = True
        Me.Label5.Visible = True
        Me.Label5.AutoSize = False
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        Me.Label4.Text = "目标端口1"
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.TabIndex = 9
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Enabled = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = False
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        '
        '_Label3_0
        '
        Me._Label3_0.Text = "目标IP1"
        Me._Label3_0.Size = New System.Drawing.Size(73, 17)
        Me._Label3_0.Location = New System.Drawing.Point(8, 56)
        Me._Label3_0.TabIndex = 8
        Me._Label3_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Enabled = True
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.UseMnemonic = True
        Me._Label3_0.Visible = True
        Me._Label3_0.AutoSize = False
        Me._Label3_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label3_0.Name = "_Label3_0"
        '
        'Label2
        '
        Me.Label2.Text = "工作端口"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.TabIndex = 7
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        '
        'Text_Name
        '
        Me.Text_Name.AutoSize = False
        Me.Text_Name.Size = New System.Drawing.Size(97, 25)
        Me.Text_Name.Location = New System.Drawing.Point(400, 56)
        Me.Text_Name.TabIndex = 4
        Me.Text_Name.AcceptsReturn = True
        Me.Text_Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text_Name.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Name.CausesValidation = True
        Me.Text_Name.Enabled = True
        Me.Text_Name.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text_Name.HideSelection = True
        Me.Text_Name.ReadOnly = False
        Me.Text_Name.Maxlength = 0
        Me.Text_Name.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text_Name.MultiLine = False
        Me.Text_Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text_Name.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text_Name.TabStop = True
        Me.Text_Name.Visible = True
        Me.Text_Name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text_Name.Name = "Text_Name"
        '
        'Command3
        '
        Me.Command3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command3.Text = "提交更改"
        Me.Command3.Size = New System.Drawing.Size(97, 25)
        Me.Command3.Location = New System.Drawing.Point(328, 16)
        Me.Command3.TabIndex = 2
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.CausesValidation = True
        Me.Command3.Enabled = True
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.TabStop = True
        Me.Command3.Name = "Command3"
        '
        'Command2
        '
        Me.Command2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command2.Text = "获取详细信息"
        Me.Command2.Size = New System.Drawing.Size(97, 25)
        Me.Command2.Location = New System.Drawing.Point(192, 16)
        Me.Command2.TabIndex = 1
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.CausesValidation = True
        Me.Command2.Enabled = True
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.TabStop = True
        Me.Command2.Name = "Command2"
        '
        'Command1
        '
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command1.Text = "广播搜索"
        Me.Command1.Size = New System.Drawing.Size(97, 25)
        Me.Command1.Location = New System.Drawing.Point(56, 16)
        Me.Command1.TabIndex = 0
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.CausesValidation = True
        Me.Command1.Enabled = True
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.TabStop = True
        Me.Command1.Name = "Command1"
        '
        'Label8
        '
        Me.Label8.Text = "注：更改参数时不要填入空字符串。关于更多配置参数的信息，请查看《ZNetAdv配置函数库使用手册》。"
        Me.Label8.Size = New System.Drawing.Size(209, 49)
        Me.Label8.Location = New System.Drawing.Point(336, 312)
        Me.Label8.TabIndex = 5
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Enabled = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.UseMnemonic = True
        Me.Label8.Visible = True
        Me.Label8.AutoSize = False
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label8.Name = "Label8"
        '
        'Label1
        '
        Me.Label1.Text = "名称:"
        Me.Label1.Size = New System.Drawing.Size(41, 17)
        Me.Label1.Location = New System.Drawing.Point(360, 64)
        Me.Label1.TabIndex = 3
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(570, 372)
        Me.Location = New System.Drawing.Point(208, 182)
        Me.Controls.Add(Me.ListView_Dev)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Text_Name)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "Form1"
        Me.Frame2.ResumeLayout(False)
        Me.ListView_Dev.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        '_Label3_0
        Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region
End Class
