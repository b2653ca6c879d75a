Imports System.Diagnostics
Imports ReaderSetting

''' <summary>
''' ASI4API's frames: what it sends, and how it takes what comes back.
''' </summary>
Public Class ProtocolTests

    <Fact>
    Public Sub AFrameIsStxAddressCommandLengthDataEtxSumCr()
        Using unit As New Unit()
            Dim api As New ASI4API()
            Dim sent As Byte() = Nothing
            ' TX packets are caught as they leave, cut to their reported size.
            api.OnIOPacket = Sub(type, packet, size, status, time)
                                 If type = ASI4API.PacketType.TX_PACKET Then sent = packet.Take(size).ToArray()
                             End Sub
            Assert.True(api.Open("COM3"))
            Try
                Assert.Equal(0, api.Buzzer(100, 1, 0))
            Finally
                api.Close()
            End Try
            ' The frame is STX, address 0, command 42h, length 2, data 64h (100) and 1, then ETX.
            ' The sum is 2+0+42h+2+64h+1+3 = AEh, and CR ends the frame.
            Assert.Equal(New Byte() {&H2, &H0, &H42, &H2, &H64, &H1, &H3, &HAE, &HD}, sent)
            Assert.Contains("BUZZER 100 1", unit.Log)
        End Using
    End Sub

    <Fact>
    Public Sub AReplyWithABadSumOrANakIsRefused()
        ' A bare line: what the test writes on PEER comes to the program on COM9.
        File.Delete("COM9")
        File.Delete("PEER")
        Dim line As Process = Process.Start(New ProcessStartInfo("socat", "PTY,link=COM9,raw,echo=0 PTY,link=PEER,raw,echo=0") With {.UseShellExecute = False})
        Try
            WaitUntil(Function() File.Exists("COM9") AndAlso File.Exists("PEER"))
            Dim api As New ASI4API()
            Assert.True(api.Open("COM9"))
            Using peer As FileStream = File.Open("PEER", FileMode.Open, FileAccess.Write)
                Dim reply = Function(frame As Byte()) As Integer
                                peer.Write(frame, 0, frame.Length)
                                peer.Flush()
                                Return api.RecvPacket(1000)
                            End Function
                ' Here the right sum would be 2+30h+1+55h+3 = 8Bh, but the frame carries 00.
                Assert.Equal(CInt(ASI4API.AsiStatus.STS_SUM_ERR), reply({&H2, &H0, &H30, &H1, &H55, &H3, &H0, &HD}))
                ' The sum, 2+31h+0+3 = 36h, is correct, but the command byte is NAK (31h).
                Assert.Equal(CInt(ASI4API.AsiStatus.STS_RCV_NAK), reply({&H2, &H0, &H31, &H0, &H3, &H36, &HD}))
                ' This is a well-formed ACK with two data bytes and sum 6Ah. It comes back as 2,
                ' matching those bytes, which GetRecvData then hands over.
                Assert.Equal(2, reply({&H2, &H0, &H30, &H2, &H11, &H22, &H3, &H6A, &HD}))
                Dim data As Byte() = Nothing
                Assert.Equal(2, api.GetRecvData(data))
                Assert.Equal(New Byte() {&H11, &H22}, data)
            End Using
            api.Close()
        Finally
            line.Kill()
        End Try
    End Sub
End Class
