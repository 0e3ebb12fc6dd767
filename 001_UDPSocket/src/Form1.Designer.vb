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
        Me.components = New System.ComponentModel.Container
        Me.TEXT_SRCPORT = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.richTextBox1 = New System.Windows.Forms.RichTextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.TEXT_PORT = New System.Windows.Forms.TextBox
        Me.TEXT_IP = New System.Windows.Forms.TextBox
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.TEXT_SEND = New System.Windows.Forms.TextBox
        Me.BUTTON_SEND = New System.Windows.Forms.Button
        Me.BUTTON_CONNECT = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'TEXT_SRCPORT
        '
        Me.TEXT_SRCPORT.Location = New System.Drawing.Point(230, 51)
        Me.TEXT_SRCPORT.Name = "TEXT_SRCPORT"
        Me.TEXT_SRCPORT.Size = New System.Drawing.Size(74, 21)
        Me.TEXT_SRCPORT.TabIndex = 24
        Me.TEXT_SRCPORT.Text = "0"
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(171, 54)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(53, 12)
        Me.label5.TabIndex = 23
        Me.label5.Text = "本地端口"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(278, 21)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(59, 12)
        Me.label4.TabIndex = 22
        Me.label4.Text = "UDP客户端"
        '
        'richTextBox1
        '
        Me.richTextBox1.Location = New System.Drawing.Point(12, 216)
        Me.richTextBox1.Name = "richTextBox1"
        Me.richTextBox1.Size = New System.Drawing.Size(282, 143)
        Me.richTextBox1.TabIndex = 21
        Me.richTextBox1.Text = ""
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(10, 201)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(65, 12)
        Me.label3.TabIndex = 20
        Me.label3.Text = "数据接收区"
        '
        'TEXT_PORT
        '
        Me.TEXT_PORT.Location = New System.Drawing.Point(78, 45)
        Me.TEXT_PORT.Name = "TEXT_PORT"
        Me.TEXT_PORT.Size = New System.Drawing.Size(87, 21)
        Me.TEXT_PORT.TabIndex = 19
        '
        'TEXT_IP
        '
        Me.TEXT_IP.Location = New System.Drawing.Point(78, 18)
        Me.TEXT_IP.Name = "TEXT_IP"
        Me.TEXT_IP.Size = New System.Drawing.Size(87, 21)
        Me.TEXT_IP.TabIndex = 18
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(21, 49)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(53, 12)
        Me.label2.TabIndex = 17
        Me.label2.Text = "远程端口"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(21, 21)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(41, 12)
        Me.label1.TabIndex = 16
        Me.label1.Text = "远程IP"
        '
        'TEXT_SEND
        '
        Me.TEXT_SEND.Location = New System.Drawing.Point(12, 118)
        Me.TEXT_SEND.Name = "TEXT_SEND"
        Me.TEXT_SEND.Size = New System.Drawing.Size(282, 21)
        Me.TEXT_SEND.TabIndex = 15
        '
        'BUTTON_SEND
        '
        Me.BUTTON_SEND.Location = New System.Drawing.Point(12, 145)
        Me.BUTTON_SEND.Name = "BUTTON_SEND"
        Me.BUTTON_SEND.Size = New System.Drawing.Size(75, 23)
        Me.BUTTON_SEND.TabIndex = 14
        Me.BUTTON_SEND.Text = "发送"
        Me.BUTTON_SEND.UseVisualStyleBackColor = True
        '
        'BUTTON_CONNECT
        '
        Me.BUTTON_CONNECT.Location = New System.Drawing.Point(12, 74)
        Me.BUTTON_CONNECT.Name = "BUTTON_CONNECT"
        Me.BUTTON_CONNECT.Size = New System.Drawing.Size(75, 23)
        Me.BUTTON_CONNECT.TabIndex = 13
        Me.BUTTON_CONNECT.Text = "连接"
        Me.BUTTON_CONNECT.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 368)
        Me.Controls.Add(Me.TEXT_SRCPORT)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.richTextBox1)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.TEXT_PORT)
        Me.Controls.Add(Me.TEXT_IP)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.TEXT_SEND)
        Me.Controls.Add(Me.BUTTON_SEND)
        Me.Controls.Add(Me.BUTTON_CONNECT)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TEXT_SRCPORT As System.Windows.Forms.TextBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents richTextBox1 As System.Windows.Forms.RichTextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents TEXT_PORT As System.Windows.Forms.TextBox
    Private WithEvents TEXT_IP As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents TEXT_SEND As System.Windows.Forms.TextBox
    Private WithEvents BUTTON_SEND As System.Windows.Forms.Button
    Private WithEvents BUTTON_CONNECT As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
