Option Strict Off
Option Explicit On
Friend Class CDlgPwd
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
	End Sub

    '/**
    'Function:		isOK
    'Description:	Tell how the password dialog was closed the last time it was shown.
    'Called By: Modify_CANNew, Modify_CANOld
    'Return:        1: closed with OK
    '0: closed with Cancel or the close box
    '*/
    Public Function isOK() As Integer
        ' ShowDialog sets DialogResult anew each time; the buttons set it as they close.
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            isOK = 1
        Else
            isOK = 0
        End If
    End Function
End Class
