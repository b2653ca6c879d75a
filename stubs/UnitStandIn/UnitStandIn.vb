' Stand-in for the RFID reader/writer unit that ASI4API talks to on a serial port. It is a device,
' so it is not rebuilt: this console program reads the unit's frames on stdin and answers on
' stdout, and socat joins it to a pty linked as the COM port's name:
'   socat PTY,link=COM3,raw,echo=0 EXEC:"mono UnitStandIn.exe COM3 serial tags.txt 110 131125 0402 04D8 F101"
' Arguments: port, starting mode (serial or hid), tags file, firmware version, firmware date,
' model code, USB vendor id and product id (all three in hex).
' The tags file holds the tags in the field, one a line: kind (15693, 14443A or FeliCa), UID in
' hex as the screens show it, then its blocks (pages for 14443A) as 8 hex digits each. Tags and
' the 112 setting bytes are kept in memory; each command handled, the reading switch included, is
' logged on stderr. Until it has been sent settings (F1) it has none to give, and refuses F2
' (NAK). While in HID mode (see stubs/SwitchKeyboardSerial) the unit does not answer.
Module UnitStandIn

    Private Const STX As Byte = &H2, ETX As Byte = &H3, CR As Byte = &HD, ACK As Byte = &H30, NAK As Byte = &H31

    Private Class Tag
        Public Kind As String
        Public Uid As Byte()
        Public Blocks As New List(Of Byte())
        Public Dsfid As Byte
    End Class

    Private m_Tags As New List(Of Tag)
    Private m_Settings As Byte()
    Private m_Version, m_Date As String
    Private m_Model As UShort
    Private m_Unplugged As Boolean

    Function Main(ByVal args() As String) As Integer
        Dim port As String = args(0)
        m_Version = args(3)
        m_Date = args(4)
        m_Model = Convert.ToUInt16(args(5), 16)
        Dim hidPath As String = ("\\?\hid#vid_" & args(6) & "&pid_" & args(7) & "#" & port).ToLower()
        For Each line As String In File.ReadAllLines(args(2))
            Dim f() As String = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If f.Length = 0 OrElse f(0).StartsWith("#") Then Continue For
            Dim t As New Tag With {.Kind = f(0).ToUpper(), .Uid = HexBytes(f(1))}
            For i As Integer = 2 To f.Length - 1
                t.Blocks.Add(HexBytes(f(i)))
            Next
            m_Tags.Add(t)
        Next

        Using units As RegistryKey = Registry.LocalMachine.CreateSubKey(SwitchingKeyboardSerial.UNITS_KEY)
            units.SetValue(port, hidPath)
        End Using
        If args(1).ToLower() = "serial" Then SwitchingKeyboardSerial.SwitchKeyboardToSerial(hidPath)
        Log("START " & port & " " & args(1))
        ' socat passes SIGTERM on to the stand-in when it stops. _exit, because Environment.Exit
        ' may wait for ever on the main thread's read.
        Dim signals() As UnixSignal = {New UnixSignal(Signum.SIGTERM), New UnixSignal(Signum.SIGINT)}
        Dim watcher As New Threading.Thread(Sub()
                                                UnixSignal.WaitAny(signals)
                                                Unplug(port)
                                                Syscall._exit(0)
                                            End Sub)
        watcher.IsBackground = True
        watcher.Start()
        Serve(Console.OpenStandardInput(), Console.OpenStandardOutput(), Convert.ToInt32(args(6), 16), hidPath)
        Unplug(port)
        Return 0
    End Function

    ' Removes what the start added to the registry, once: the end of stdin and the signal may
    ' both come.
    Private Sub Unplug(ByVal port As String)
        SyncLock m_Tags
            If m_Unplugged Then Return
            m_Unplugged = True
            SwitchingKeyboardSerial.SwitchSerialToKeyboard(port)
            Using units As RegistryKey = Registry.LocalMachine.CreateSubKey(SwitchingKeyboardSerial.UNITS_KEY)
                units.DeleteValue(port, False)
            End Using
            Log("STOP " & port)
        End SyncLock
    End Sub

    ' Reads frames until stdin ends: STX, address, command, length, data, ETX, SUM, CR.
    Private Sub Serve(ByVal input As Stream, ByVal output As Stream, ByVal vendorId As Integer, ByVal hidPath As String)
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            If b <> STX Then Continue Do
            Dim head As Byte() = ReadBytes(input, 3)
            If head Is Nothing Then Exit Do
            Dim body As Byte() = ReadBytes(input, head(2) + 3)
            If body Is Nothing Then Exit Do
            If SwitchingKeyboardSerial.GetHidDeviceList(vendorId).Exists(Function(d) d.HidPath = hidPath) Then Continue Do

            Dim data(head(2) - 1) As Byte
            Array.Copy(body, data, data.Length)
            Dim sum As Integer = STX + ETX + head.Sum(Function(x) CInt(x)) + data.Sum(Function(x) CInt(x))
            Dim reply As Byte() = Nothing
            Try
                If body(data.Length) = ETX AndAlso body(data.Length + 1) = (sum And &HFF) AndAlso body(data.Length + 2) = CR Then
                    reply = Answer(head(1), data)
                Else
                    Log("MALFORMED")
                End If
            Catch ex As Exception
                ' A command too short for what it asks is refused like a malformed frame.
                Log("MALFORMED " & ex.Message)
            End Try
            Dim frame As Byte() = MakeFrame(head(0), If(reply Is Nothing, NAK, ACK), If(reply, New Byte() {}))
            output.Write(frame, 0, frame.Length)
            output.Flush()
        Loop
    End Sub

    Private Function ReadBytes(ByVal input As Stream, ByVal count As Integer) As Byte()
        Dim buf(count - 1) As Byte
        Dim n As Integer = 0
        Do While n < count
            Dim r As Integer = input.Read(buf, n, count - n)
            If r <= 0 Then Return Nothing
            n += r
        Loop
        Return buf
    End Function

    Private Function MakeFrame(ByVal addr As Byte, ByVal cmd As Byte, ByVal data As Byte()) As Byte()
        Dim frame As New List(Of Byte) From {STX, addr, cmd, CByte(data.Length)}
        frame.AddRange(data)
        frame.Add(ETX)
        frame.Add(CByte(frame.Sum(Function(x) CInt(x)) And &HFF))
        frame.Add(CR)
        Return frame.ToArray()
    End Function

    ' The reply's data for an ACK, or Nothing for a NAK.
    Private Function Answer(ByVal cmd As Byte, ByVal d As Byte()) As Byte()
        Select Case cmd
            Case &H4F   ' GetControl
                If d(0) = &H90 Then
                    Log("VERSION")
                    Return Concat({&H90}, Text.Encoding.ASCII.GetBytes(m_Version & m_Date))
                ElseIf d(0) = &H92 Then
                    Log("MODEL")
                    Return New Byte() {&H92, CByte(m_Model >> 8), CByte(m_Model And &HFF)}
                End If
            Case &H4E   ' SetControl
                If d(0) = &H9E Then
                    Log("RF " & d(1))
                    Return New Byte() {&H9E}
                End If
            Case &H42
                Log("BUZZER " & d(0) & " " & d(1))
                Return New Byte() {}
            Case &H78
                Return Iso15693(d)
            Case &H81   ' Multi_Polling: the first tag in the field, of whatever kind
                If d(0) = &H1 AndAlso m_Tags.Count > 0 Then
                    Dim t As Tag = m_Tags(0)
                    Log("POLL " & Hex(t.Uid))
                    Select Case t.Kind
                        Case "15693"
                            Return Concat({&H1, 0, 1}, Lsb(t.Uid), Memory(t, 0, 2))
                        Case "FELICA"
                            Return Concat({&H1, 0, 2, d(3), d(4), 0, CByte(t.Uid.Length)}, t.Uid)
                        Case "14443A"
                            Dim id(11) As Byte
                            Array.Copy(t.Uid, id, t.Uid.Length)
                            Return Concat({&H1, 0, 3}, id, {0})
                    End Select
                End If
            Case &H83   ' Type A, on the first 14443A tag
                Dim t As Tag = m_Tags.Find(Function(x) x.Kind = "14443A")
                If t Is Nothing Then Return Nothing
                If d(0) = &H20 AndAlso d(2) + 4 <= t.Blocks.Count Then
                    Log("TYPEA READ " & d(2))
                    Return Concat({&H20, 16}, Memory(t, d(2), 4))
                ElseIf d(0) = &H22 AndAlso d(1) < t.Blocks.Count Then
                    t.Blocks(d(1)) = d.Skip(2).Take(4).ToArray()
                    Log("TYPEA WRITE " & d(1) & " " & Hex(t.Blocks(d(1))))
                    Return New Byte() {&H22}
                End If
            Case &HF0
                Log("HANDSHAKE")
                Return New Byte() {}
            Case &HF1
                m_Settings = d
                Log("SETTINGS " & Hex(d))
                Return New Byte() {}
            Case &HF2
                If m_Settings IsNot Nothing Then
                    Log("GET SETTINGS")
                    Return m_Settings
                End If
            Case &HF3
                Log(If(d(0) = 1, "READING STOPPED", "READING RESUMED"))
                Return New Byte() {}
        End Select
        Log("NAK " & Hex({cmd}) & " " & Hex(d))
        Return Nothing
    End Function

    ' ISO15693 commands (78h) on the first 15693 tag, or on the tag whose UID the frame names.
    Private Function Iso15693(ByVal d As Byte()) As Byte()
        Dim uidAt As Integer
        Select Case d(0)
            Case &H1 : uidAt = -1
            Case &H20 : uidAt = If((d(2) And 1) = 1, 3, -1)
            Case &H23 : uidAt = If((d(3) And 1) = 1, 4, -1)
            Case &H21 : uidAt = If(d(6) = 1, 7, -1)
            Case &H29 : uidAt = If(d(2) = 1, 3, -1)
            Case Else : Return Nothing
        End Select
        Dim t As Tag = m_Tags.Find(Function(x) x.Kind = "15693" AndAlso (uidAt < 0 OrElse Lsb(x.Uid).SequenceEqual(d.Skip(uidAt).Take(8))))
        If t Is Nothing Then
            Log("NO TAG")
            Return Nothing
        End If
        Select Case d(0)
            Case &H1
                Log("INVENTORY " & Hex(t.Uid))
                Return Concat({&H1, t.Dsfid}, Lsb(t.Uid))
            Case &H20, &H23
                Dim count As Integer = If(d(0) = &H20, 1, d(2))
                If d(1) + count > t.Blocks.Count Then Return Nothing
                Log("READ " & d(1) & " " & count)
                Return Concat({d(0)}, Memory(t, d(1), count))
            Case &H21
                If d(1) >= t.Blocks.Count Then Return Nothing
                t.Blocks(d(1)) = d.Skip(2).Take(4).ToArray()
                Log("WRITE " & d(1) & " " & Hex(t.Blocks(d(1))))
                Return New Byte() {&H21}
            Case Else
                t.Dsfid = d(1)
                Log("DSFID " & Hex({d(1)}))
                Return New Byte() {&H29}
        End Select
    End Function

    Private Function Memory(ByVal t As Tag, ByVal first As Integer, ByVal count As Integer) As Byte()
        Return t.Blocks.Skip(first).Take(count).SelectMany(Function(b) b).ToArray()
    End Function

    Private Function Concat(ParamArray parts()() As Byte) As Byte()
        Return parts.SelectMany(Function(p) p).ToArray()
    End Function

    Private Function Lsb(ByVal uid As Byte()) As Byte()
        Return uid.Reverse().ToArray()
    End Function

    Private Function HexBytes(ByVal s As String) As Byte()
        Return Enumerable.Range(0, s.Length \ 2).Select(Function(i) Convert.ToByte(s.Substring(i * 2, 2), 16)).ToArray()
    End Function

    Private Function Hex(ByVal b As Byte()) As String
        Return BitConverter.ToString(b).Replace("-", "")
    End Function

    Private Sub Log(ByVal s As String)
        Console.Error.WriteLine(s)
    End Sub

End Module
