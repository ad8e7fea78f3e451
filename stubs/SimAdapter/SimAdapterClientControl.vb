' Stand-in for the SimAdapter client library's control, which can't be had. Connect joins a
' SimAdapter server over UDP with the line "CONNECT <Password>"; each line the server sends back
' is one telemetry sample, raised as ReceivingData on the control's UI thread.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class SimAdapterClientControl
    Inherits System.Windows.Forms.UserControl

    Public Property ServerIP As IPAddress
    Public Property ServerPort As Short
    Public Property ClientPort As Short
    Public Property Password As String = ""

    Public Event ReceivingData(ByVal sender As Object, ByVal e As ReceivingDataEventArgs)

    Private client As UdpClient

    Public Sub Connect()
        client = New UdpClient(ClientPort)
        Send("CONNECT " & Password)
        Dim reader As New Thread(AddressOf Receive)
        reader.IsBackground = True
        reader.Start()
    End Sub

    Public Sub Disconnect()
        Send("DISCONNECT")
        client.Close()
    End Sub

    Private Sub Send(ByVal line As String)
        Dim bytes = Encoding.ASCII.GetBytes(line & vbLf)
        client.Send(bytes, bytes.Length, New IPEndPoint(ServerIP, ServerPort))
    End Sub

    ' Reads datagrams until Disconnect closes the socket. A datagram may hold several samples, one
    ' a line.
    Private Sub Receive()
        Dim sender As IPEndPoint = Nothing
        Try
            Do
                Dim text = Encoding.ASCII.GetString(client.Receive(sender))
                For Each line In text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim e As New ReceivingDataEventArgs(line)
                    BeginInvoke(New Action(Sub() RaiseEvent ReceivingData(Me, e)))
                Next
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

End Class
