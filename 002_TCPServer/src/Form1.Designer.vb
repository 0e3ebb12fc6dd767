<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.label3 = New System.Windows.Forms.Label
        Me.richTextBox1 = New System.Windows.Forms.RichTextBox
        Me.textBox_send = New System.Windows.Forms.TextBox
        Me.button_send = New System.Windows.Forms.Button
        Me.label2 = New System.Windows.Forms.Label
        Me.textBox_port = New System.Windows.Forms.TextBox
        Me.label1 = New System.Windows.Forms.Label
        Me.button_StartServer = New System.Windows.Forms.Button
        Me.listBox_client = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(36, 206)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(65, 12)
        Me.label3.TabIndex = 17
        Me.label3.Text = "数据接收区"
        '
        'richTextBox1
        '
        Me.richTextBox1.Location = New System.Drawing.Point(36, 229)
        Me.richTextBox1.Name = "richTextBox1"
        Me.richTextBox1.Size = New System.Drawing.Size(266, 132)
        Me.richTextBox1.TabIndex = 16
        Me.richTextBox1.Text = ""
        '
        'textBox_send
        '
        Me.textBox_send.Location = New System.Drawing.Point(36, 163)
        Me.textBox_send.Name = "textBox_send"
        Me.textBox_send.Size = New System.Drawing.Size(199, 21)
        Me.textBox_send.TabIndex = 15
        Me.textBox_send.Text = "1234567890abc"
        '
        'button_send
        '
        Me.button_send.Location = New System.Drawing.Point(241, 163)
        Me.button_send.Name = "button_send"
        Me.button_send.Size = New System.Drawing.Size(75, 23)
        Me.button_send.TabIndex = 14
        Me.button_send.Text = "发送"
        Me.button_send.UseVisualStyleBackColor = True
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.label2.Location = New System.Drawing.Point(36, 52)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(77, 12)
        Me.label2.TabIndex = 13
        Me.label2.Text = "连接上的客户"
        '
        'textBox_port
        '
        Me.textBox_port.Location = New System.Drawing.Point(115, 14)
        Me.textBox_port.Name = "textBox_port"
        Me.textBox_port.Size = New System.Drawing.Size(100, 21)
        Me.textBox_port.TabIndex = 12
        Me.textBox_port.Text = "4400"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(26, 23)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(65, 12)
        Me.label1.TabIndex = 11
        Me.label1.Text = "服务器端口"
        '
        'button_StartServer
        '
        Me.button_StartServer.Location = New System.Drawing.Point(229, 12)
        Me.button_StartServer.Name = "button_StartServer"
        Me.button_StartServer.Size = New System.Drawing.Size(75, 23)
        Me.button_StartServer.TabIndex = 10
        Me.button_StartServer.Text = "启动服务"
        Me.button_StartServer.UseVisualStyleBackColor = True
        '
        'listBox_client
        '
        Me.listBox_client.FormattingEnabled = True
        Me.listBox_client.ItemHeight = 12
        Me.listBox_client.Location = New System.Drawing.Point(36, 67)
        Me.listBox_client.Name = "listBox_client"
        Me.listBox_client.Size = New System.Drawing.Size(268, 76)
        Me.listBox_client.TabIndex = 9
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 375)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.richTextBox1)
        Me.Controls.Add(Me.textBox_send)
        Me.Controls.Add(Me.button_send)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.textBox_port)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.button_StartServer)
        Me.Controls.Add(Me.listBox_client)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents richTextBox1 As System.Windows.Forms.RichTextBox
    Private WithEvents textBox_send As System.Windows.Forms.TextBox
    Private WithEvents button_send As System.Windows.Forms.Button
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents textBox_port As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents button_StartServer As System.Windows.Forms.Button
    Private WithEvents listBox_client As System.Windows.Forms.ListBox

End Class
