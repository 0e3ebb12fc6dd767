' A Windows Forms TCP server that listens on the first address the local host name resolves to and
' the port typed by the user. Each accepted client's endpoint is shown in a list box, and its
' received bytes are appended as ASCII text to a rich text box. The send button writes the send
' box's text to every connected client. The start handler begins accepting, OnAccepted records
' each client, re-arms the accept and starts a ReadCallback loop, and that loop either shows the
' data or removes the client. Callbacks run off the UI thread, so the three helpers marshal to it
' through Invoke.
Imports System.Net
Imports System.Net.Sockets

Public Class Form1
    ''' <summary>
    ''' These delegates match the helper signatures so that each helper can re-call itself on the UI
    ''' thread.
    ''' </summary>
    Delegate Sub AddClientToList(ByVal strName As String)
    Delegate Sub DeleteClientFromList(ByVal strName As String)
    Delegate Sub AddRecvToText(ByVal strName As String)
    ' Socket callback threads add and remove clients while the UI thread sends to them.
    Private m_aryClients As ArrayList = ArrayList.Synchronized(New ArrayList)
    ''' <summary>
    ''' The listening socket, replaced on each start.
    ''' </summary>
    Private m_sServer As Socket

    Private Sub button_StartServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_StartServer.Click
        Dim aryLocalAddr() As IPAddress = Nothing
        ' Port text that is not a number does not start the server.
        Dim port As Integer
        If Not Integer.TryParse(textBox_port.Text, port) Then
            Return
        End If

        Try
            'IP address  
            Dim strHostName As String = System.Net.Dns.GetHostName()
            ' Any lookup failure is swallowed and leaves the address array Nothing, so the start
            ' is abandoned below.
            Dim iphostentry As IPHostEntry = System.Net.Dns.GetHostByName(strHostName)
            aryLocalAddr = iphostentry.AddressList
        Catch ex As Exception
        End Try

        If aryLocalAddr Is Nothing Then
            Return
        End If

        If aryLocalAddr.Length < 1 Then
            Return
        End If

        ' Starting again closes the socket of the previous start.
        If m_sServer IsNot Nothing Then m_sServer.Close()
        m_sServer = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
        m_sServer.Bind(New System.Net.IPEndPoint(aryLocalAddr(0), port))
        ' Up to 10 connections may wait in the queue before they are accepted.
        m_sServer.Listen(10)
        ' The listening socket is passed as state so that OnAccepted ends the accept on the socket
        ' that began it.
        m_sServer.BeginAccept(New AsyncCallback(AddressOf OnAccepted), m_sServer)

    End Sub

    Protected Overridable Sub OnAccepted(ByVal ar As IAsyncResult)
        Dim sListen As Socket = CType(ar.AsyncState, Socket)
        Dim sock As Socket
        Try
            sock = sListen.EndAccept(ar)
        Catch ex As ObjectDisposedException
            ' The listening socket was closed by a new start.
            Return
        End Try
        m_aryClients.Add(sock)

        AddClientToListBox(sock.RemoteEndPoint.ToString())

        Dim state As StateObject = New StateObject
        state.workSocket = sock
        state.clientName = sock.RemoteEndPoint.ToString()
        ' Each accept re-arms exactly one further accept, so one accept is always pending while
        ' the server runs.
        m_sServer.BeginAccept(New AsyncCallback(AddressOf OnAccepted), m_sServer)
        ' In VB, buffer(BufferSize) declares 1025 elements, so reading up to 1024 bytes from
        ' offset 0 stays in range.
        sock.BeginReceive(state.buffer, 0, StateObject.BufferSize, SocketFlags.None, AddressOf ReadCallback, state)
    End Sub
    Protected  Overridable Sub ReadCallback(ByVal ar As IAsyncResult) 
        Dim state As StateObject = CType(ar.AsyncState, StateObject)
        Dim sock As Socket = state.workSocket
        Dim bytesRead As Integer = 0
        Try
            bytesRead = sock.EndReceive(ar)
        Catch ex As SocketException
            ' A reset connection is handled as a closed one.
        End Try
        ' A graceful close returns 0 bytes, and a caught reset leaves the count at 0.
        If bytesRead = 0 Then
            ' The endpoint kept at accept is used, because a reset or closed socket has none.
            DeleteClientFromListBox(state.clientName)
            m_aryClients.Remove(sock)
            sock.Close()
        Else
            ' Each chunk is decoded on its own, so a 3000-byte message is appended in three or
            ' more pieces. Invoke waits until the text is shown before the next receive starts,
            ' which keeps the pieces in order.
            AddRecvToTextBox(System.Text.Encoding.ASCII.GetString(state.buffer, 0, bytesRead))
            sock.BeginReceive(state.buffer, 0, StateObject.BufferSize, SocketFlags.None, AddressOf ReadCallback, state)
        End If
    End Sub

    Protected Sub AddClientToListBox(ByVal s As String)
        If (listBox_client.InvokeRequired) Then
            Dim d As New AddClientToList(AddressOf AddClientToListBox)
            ' Invoke blocks the callback thread until the UI thread has run the call.
            Me.Invoke(d, New Object(0) {s})
        Else
            ' Newest clients go to the top of the list.
            listBox_client.Items.Insert(0, s)
        End If
    End Sub

    Protected Sub DeleteClientFromListBox(ByVal s As String)
        If (listBox_client.InvokeRequired) Then
            Dim d As New DeleteClientFromList(AddressOf DeleteClientFromListBox)
            Me.Invoke(d, New Object(0) {s})
        Else
            ' This removes the entry matching the endpoint text that was inserted on accept.
            listBox_client.Items.RemoveAt(listBox_client.Items.IndexOf(s))
        End If
    End Sub

    Protected Sub AddRecvToTextBox(ByVal s As String)
        If (richTextBox1.InvokeRequired) Then
            Dim d As New AddRecvToText(AddressOf AddRecvToTextBox)
            Me.Invoke(d, New Object(0) {s})
        Else
            richTextBox1.AppendText(s)
        End If
    End Sub


    Private Sub button_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_send.Click
        Dim datagram As Byte() = System.Text.Encoding.ASCII.GetBytes(textBox_send.Text)
        ' ToArray takes a snapshot, so callbacks adding or removing clients do not disturb the
        ' loop.
        For Each sock As Socket In m_aryClients.ToArray()
            ' A client that has just reset its connection does not stop the others'; its
            ' receive callback removes it.
            Try
                sock.Send(datagram)
            Catch ex As SocketException
            End Try
        Next
    End Sub
End Class
