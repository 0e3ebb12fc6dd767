Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CDlgPwd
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
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	'注意:以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Text = "设备密码:"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.Location = New System.Drawing.Point(16, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Name = "Label1"
        '
        'Text1
        '
        Me.Text1.Size = New System.Drawing.Size(129, 21)
        Me.Text1.Location = New System.Drawing.Point(88, 16)
        Me.Text1.PasswordChar = "*"c
        Me.Text1.TabIndex = 1
        Me.Text1.Name = "Text1"
        '
        'Command1
        '
        Me.Command1.Text = "确定"
        Me.Command1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Command1.Size = New System.Drawing.Size(73, 25)
        Me.Command1.Location = New System.Drawing.Point(40, 56)
        Me.Command1.TabIndex = 2
        Me.Command1.Name = "Command1"
        '
        'Command2
        '
        Me.Command2.Text = "取消"
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.Size = New System.Drawing.Size(73, 25)
        Me.Command2.Location = New System.Drawing.Point(128, 56)
        Me.Command2.TabIndex = 3
        Me.Command2.Name = "Command2"
        '
        'CDlgPwd
        '
        Me.AcceptButton = Me.Command1
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(240, 96)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "密码"
        Me.Name = "CDlgPwd"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
