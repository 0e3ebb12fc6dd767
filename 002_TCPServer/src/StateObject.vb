Imports System
Imports System.Net.Sockets
Imports System.Text
Public Class StateObject
    Public workSocket As Socket = Nothing
    ''' <summary>
    ''' The client's remote endpoint, as listed on connect.
    ''' </summary>
    Public clientName As String
    Public Const BufferSize As Integer = 1024
    ''' <summary>
    ''' The VB bound is inclusive, so this holds 1025 bytes.
    ''' </summary>
    Public buffer(BufferSize) As Byte
    Public sb As New StringBuilder()
End Class
