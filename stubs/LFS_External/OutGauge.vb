' Stand-in for the LFS_External library, which can't be had here: it receives the game's OutGauge
' telemetry and hands on only the members RevLimiter reads (Car and RPM).
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace Packets
    ''' <summary>
    ''' One OutGauge datagram. Little-endian: Time uint32 at byte 0, Car 4 characters at 4, Flags
    ''' uint16 at 8, Gear at 10, PLID at 11, Speed float at 12, RPM float at 16 (92 bytes, 96 with
    ''' the optional ID).
    ''' </summary>
    Public Class OutGaugePack
        Public Car As String
        Public RPM As Single

        Public Sub New(ByVal data As Byte())
            Car = Encoding.ASCII.GetString(data, 4, 4).TrimEnd(Chr(0))
            RPM = BitConverter.ToSingle(data, 16)
        End Sub
    End Class
End Namespace

Namespace OutGauge
    Public Class OutGaugeInterface
        Private ReadOnly port As Integer

        Public Event OutGauge_Received(ByVal og As Packets.OutGaugePack)

        Public Sub New(ByVal port As Integer)
            Me.port = port
        End Sub

        ''' <summary>Receives datagrams on the port on a background thread, an event for each.</summary>
        Public Sub Listen()
            Dim client As New UdpClient(port)
            Dim receiver As New Thread(
                Sub()
                    Dim sender As New IPEndPoint(IPAddress.Any, 0)
                    Do
                        Dim data As Byte() = client.Receive(sender)
                        If data.Length = 92 Or data.Length = 96 Then RaiseEvent OutGauge_Received(New Packets.OutGaugePack(data))
                    Loop
                End Sub)
            receiver.IsBackground = True
            receiver.Start()
        End Sub
    End Class
End Namespace
