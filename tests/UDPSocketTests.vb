Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Xunit

''' <summary>
''' Checks UDPSocket's form against a loopback UdpClient peer: after Connect it sends the send box
''' text to the remote IP and port, and it appends each datagram that reaches the local port to its
''' text box.
''' </summary>
Public Class UDPSocketTests
    <Fact>
    Public Sub SendsToTheRemotePortAndShowsDatagramsThatReachTheLocalPort()
        Dim localPort As Integer
        ' Binding to port 0 finds a free port, released at the end of the Using so the form can
        ' bind it.
        Using probe As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            localPort = CType(probe.Client.LocalEndPoint, IPEndPoint).Port
        End Using
        Using peer As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0)), form As New UDPSocket.Form1()
            form.Show()
            ' Sending before connecting does nothing.
            Find(Of Button)(form, "BUTTON_SEND").PerformClick()
            Find(Of TextBox)(form, "TEXT_SRCPORT").Text = localPort.ToString()
            Find(Of TextBox)(form, "TEXT_IP").Text = "127.0.0.1"
            Find(Of TextBox)(form, "TEXT_PORT").Text = CType(peer.Client.LocalEndPoint, IPEndPoint).Port.ToString()
            Find(Of Button)(form, "BUTTON_CONNECT").PerformClick()

            Find(Of TextBox)(form, "TEXT_SEND").Text = "hello"
            Find(Of Button)(form, "BUTTON_SEND").PerformClick()
            peer.Client.ReceiveTimeout = 5000
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Assert.Equal("hello", Encoding.ASCII.GetString(peer.Receive(from)))

            Dim target As New IPEndPoint(IPAddress.Loopback, localPort)
            peer.Send(Encoding.ASCII.GetBytes("one;"), 4, target)
            peer.Send(Encoding.ASCII.GetBytes("two;"), 4, target)
            Dim received As RichTextBox = Find(Of RichTextBox)(form, "richTextBox1")
            ' Waits for both four-byte datagrams; the result is not asserted, but the next line
            ' fails if either is missing or they arrive out of order.
            WaitFor(Function() received.Text.Length >= 8)
            Assert.Equal("one;two;", received.Text)
        End Using
    End Sub
End Class
