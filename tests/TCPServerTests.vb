Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Xunit

''' <summary>
''' Starts TCPServer's form on a free loopback port and checks, with real TcpClient connections,
''' that it lists each connected client, shows what each one sends, sends the send box text to every
''' client, and removes a client from the list whether it closes normally or resets. The list
''' entries are the clients' local endpoints, which are each connection's remote end as the server
''' sees it. WaitFor runs the message loop while polling, so the form can handle events while the
''' test waits.
''' </summary>
Public Class TCPServerTests
    <Fact>
    Public Sub ServesSeveralClientsAndDropsTheOneThatCloses()
        Dim port As Integer
        ' Port 0 lets the system choose a free port; the listener is stopped again so the server
        ' can bind that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Using form As New TCPServer.Form1()
            form.Show()
            Find(Of TextBox)(form, "textBox_port").Text = port.ToString()
            Find(Of Button)(form, "button_StartServer").PerformClick()

            Dim clients As ListBox = Find(Of ListBox)(form, "listBox_client")
            Dim received As RichTextBox = Find(Of RichTextBox)(form, "richTextBox1")
            Dim a As New TcpClient(), b As New TcpClient()
            a.Connect(IPAddress.Loopback, port)
            b.Connect(IPAddress.Loopback, port)
            Dim nameA As String = a.Client.LocalEndPoint.ToString()
            Dim nameB As String = b.Client.LocalEndPoint.ToString()
            Assert.True(WaitFor(Function() clients.Items.Contains(nameA) AndAlso clients.Items.Contains(nameB)))

            a.GetStream().Write(Encoding.ASCII.GetBytes("from-a"), 0, 6)
            Assert.True(WaitFor(Function() received.Text.Contains("from-a")))
            b.GetStream().Write(Encoding.ASCII.GetBytes("from-b"), 0, 6)
            Assert.True(WaitFor(Function() received.Text.Contains("from-b")))

            Find(Of TextBox)(form, "textBox_send").Text = "to-all"
            Find(Of Button)(form, "button_send").PerformClick()
            For Each client As TcpClient In {a, b}
                client.ReceiveTimeout = 5000
                Dim buffer(5) As Byte
                Dim count As Integer = 0
                ' Read may return fewer bytes than asked, so it loops until all six arrive; the
                ' timeout turns a missing reply into an exception.
                Do While count < 6
                    count += client.GetStream().Read(buffer, count, 6 - count)
                Loop
                Assert.Equal("to-all", Encoding.ASCII.GetString(buffer))
            Next

            a.Close()
            Assert.True(WaitFor(Function() Not clients.Items.Contains(nameA)))
            ' A client that resets its connection is dropped as well, and the server goes on.
            Dim c As New TcpClient()
            c.Connect(IPAddress.Loopback, port)
            Dim nameC As String = c.Client.LocalEndPoint.ToString()
            Assert.True(WaitFor(Function() clients.Items.Contains(nameC)))
            ' A zero linger time makes Close reset the connection instead of shutting it down
            ' normally.
            c.Client.LingerState = New LingerOption(True, 0)
            c.Client.Close()
            Assert.True(WaitFor(Function() Not clients.Items.Contains(nameC)))
            ' Only b is left, so the list holds exactly its name.
            Assert.Equal(New Object() {nameB}, clients.Items.Cast(Of Object)().ToArray())
            b.Close()
            Assert.True(WaitFor(Function() clients.Items.Count = 0))
        End Using
    End Sub
End Class
