Imports System.Net
Imports System.Net.Sockets
Public Class modWoL

    ''' <summary>
    ''' Returns a zeroed 102-byte buffer: six header bytes plus sixteen copies of the six-byte
    ''' hardware address.
    ''' </summary>
    Private Shared Function GetPacket() As Byte()
        'Packet(0 ... 5) = 255
        'Data = 255
        'Packet(n * 6  + i) = Packet(i) where n = 1 ... 16, i=0 ... 5

        'Creates the empty packet
        Dim packet(101) As Byte
        Return packet
    End Function

    ''' <summary>
    ''' Aims the client at the address from the WoLAddress setting on UDP port 40000; a malformed
    ''' setting makes IPAddress.Parse throw.
    ''' </summary>
    Private Shared Sub WakeUpConect(ByVal client As UdpClient)
        'Reconnects...
        client.Connect(IPAddress.Parse(My.Settings.WoLAddress), 40000)
    End Sub

    Private Shared Sub SubmitWOLPacket(ByVal client As UdpClient, ByVal packet() As Byte)
        'Send the magick packet
        client.Send(packet, packet.Length)
    End Sub

    Private Shared Sub WakeUpPacketBuild(ByVal mac() As Byte, ByVal packet() As Byte, ByVal c As Integer, ByVal j As Integer)
        'Data = 255
        'Packet(n * 6  + i) = Packet(i) where n = 1 ... 16, i=0 ... 5
        packet(c * 6 + j) = mac(j)
    End Sub

    ''' <summary>
    ''' Takes the hardware address as six hex strings, one per byte (for example, "1A" becomes 26),
    ''' and sends the wake packet. A value above FF makes CByte fail with an overflow.
    ''' </summary>
    Public Shared Sub PacketSend(ByVal mac1 As String, ByVal mac2 As String, ByVal mac3 As String, ByVal mac4 As String, ByVal mac5 As String, ByVal mac6 As String)
        Dim mac As Byte() = New Byte(5) {}
        mac(0) = CByte(MacConvert(mac1))
        mac(1) = CByte(MacConvert(mac2))
        mac(2) = CByte(MacConvert(mac3))
        mac(3) = CByte(MacConvert(mac4))
        mac(4) = CByte(MacConvert(mac5))
        mac(5) = CByte(MacConvert(mac6))
        WakeUp(mac)
    End Sub

    Private Shared Function MacConvert(ByVal MacToConvert) As Long
        Return Long.Parse(MacToConvert, System.Globalization.NumberStyles.HexNumber)
    End Function

    Private Shared Sub CreatePacketHeader(ByVal packet() As Byte, ByVal i As Integer)
        packet(i) = 255
    End Sub

    ''' <summary>
    ''' Fills bytes 0 to 5 with 255, then copies the address into each following six-byte block.
    ''' Block c = 1 covers bytes 6 to 11, and c = 16 covers bytes 96 to 101, the last byte of the
    ''' buffer.
    ''' </summary>
    Private Shared Sub WakeUp(ByVal mac() As Byte)
        Dim j As Integer
        Dim c As Integer

        Using client As New UdpClient()

            WakeUpConect(client)
            Dim packet As Byte() = GetPacket()
            For i = 0 To 5
                CreatePacketHeader(packet, i)
            Next

            For c = 1 To 16
                For j = 0 To 5
                    WakeUpPacketBuild(mac, packet, c, j)
                Next
                j = 0
            Next
            SubmitWOLPacket(client, packet)
        End Using
    End Sub
End Class
