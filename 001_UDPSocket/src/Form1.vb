Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Public Class Form1


    Dim m_sClient As Socket = Nothing        'UDP客户端SOKET
    Dim m_ipeDst As IPEndPoint

    Private Sub BUTTON_CONNECT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTTON_CONNECT.Click
        Dim Port As Integer = Integer.Parse(TEXT_SRCPORT.Text)               '获取端口
        Dim DstPort As Integer = Integer.Parse(TEXT_PORT.Text)               '获取端口
        Dim ip As IPAddress = IPAddress.Parse(TEXT_IP.Text)                  '获取IP
        m_ipeDst = New IPEndPoint(ip, DstPort)
        Dim ipeSrc As IPEndPoint = New IPEndPoint(IPAddress.Any, Port)

        ' A second connect stops the timer and closes the first socket, which still holds its
        ' local port.
        Timer1.Enabled = False
        If m_sClient IsNot Nothing Then m_sClient.Close()
        m_sClient = New Socket(AddressFamily.InterNetwork, _
                               SocketType.Dgram, _
                               ProtocolType.Udp)        '创建套接字
        m_sClient.Bind(ipeSrc)
        ' Non-blocking, so each tick's ReceiveFrom does not stall the UI; when nothing has
        ' arrived it throws a SocketException (WouldBlock), which the tick's Catch ignores.
        m_sClient.Blocking = False              '设置非阻塞,每轮调用Receive不等待
        ' The timer is started only after Bind, so Tick always has a socket.
        Timer1.Enabled = True
    End Sub
    
    Private Sub BUTTON_SEND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTTON_SEND.Click
        Dim strMsg As String = TEXT_SEND.Text
        Dim msgbuf As Byte() = ASCIIEncoding.ASCII.GetBytes(strMsg)                   '将字符串转化为字节数组,即编码
        ' Nothing is sent before BUTTON_CONNECT has made the socket.
        If m_sClient Is Nothing Then Exit Sub
        m_sClient.SendTo(msgbuf, msgbuf.Length, SocketFlags.None, m_ipeDst)           '转化为字节流方式发送
    End Sub
    
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' VB array bounds are inclusive, so this buffer holds 1025 bytes.
        Dim recvbuff As Byte() = New Byte(1024) {}
        Try

            Dim ipeSrc As IPEndPoint = New IPEndPoint(IPAddress.Any, 0)
            Dim eptempSrc As EndPoint = ipeSrc
            ' Reads at most one datagram per tick.
            Dim nRead As Integer = m_sClient.ReceiveFrom(recvbuff, eptempSrc)     '接收数据包
            Dim szBuf As String = ASCIIEncoding.ASCII.GetString(recvbuff, 0, nRead)       '将字节数组转化为字符串(字节流转化为规定编码)
            richTextBox1.AppendText(szBuf)

        Catch sExcept As SocketException
            ' WouldBlock only says that nothing has arrived; any other error is shown, one at a time.
            If sExcept.SocketErrorCode <> SocketError.WouldBlock Then
                Timer1.Enabled = False
                MsgBox(sExcept.Message)
                Timer1.Enabled = True
            End If
        End Try
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If m_sClient IsNot Nothing Then m_sClient.Close()
    End Sub
End Class
