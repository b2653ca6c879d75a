' Sets up the reader settings form, finds and opens its serial port, and converts between the
' form's controls and a settings image of 28 blocks. Each block is an 8-digit hex string holding 4
' bytes. On load, the form fills its control arrays, lists the ports, restores the saved port and
' sound choice, and builds the map grid and item panels before applying defaults. Start encodes
' the controls into m_BlockData through EditBlockData, opens AsiRw through ComOpen and begins the
' background run. DispBlockData does the reverse, turning saved blocks back into control values.
' ProcessEnabled is the shared flag that the Stop button and form closing clear.
Imports System.Collections.Specialized
Imports System.IO.Ports
Imports Microsoft.Win32

Partial Public Class frmRWSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form cannot close while BackgroundWorker1 is still running. Each pass clears
    ''' ProcessEnabled and pumps messages, so the worker can see the flag and its completion can be
    ''' processed before the close goes on.
    ''' </summary>
    Private Sub frmRWSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        While BackgroundWorker1.IsBusy
            ProcessEnabled = False
            System.Windows.Forms.Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' The order of the steps here matters. The control arrays must be filled before InitItem uses
    ''' them, and PortScan must fill cmbComPort before LoadIniFile can match the saved port name.
    ''' InitMap and InitItem must run before DispMap draws the grid.
    ''' </summary>
    Private Sub frmRWSetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim strDummy() As String
        strDummy = Split(System.Windows.Forms.Application.ProductVersion, ".")
        Text = "TF-AMI2450 Setting Tool  Ver." & strDummy(0) & "." & CInt(strDummy(1)).ToString("00") & "." & CInt(strDummy(2)).ToString("0")
        m_ItemConfig(0) = ItemConfig1
        m_ItemConfig(1) = ItemConfig2
        m_ItemConfig(2) = ItemConfig3
        m_ItemConfig(3) = ItemConfig4
        m_ItemConfig(4) = ItemConfig5
        m_ItemConfig(5) = ItemConfig6
        m_ItemConfig(6) = ItemConfig7
        m_ItemConfig(7) = ItemConfig8
        m_ItemConfig(8) = ItemConfig9
        m_ItemConfig(9) = ItemConfig10
        m_ItemSelect(0) = optSelect01
        m_ItemSelect(1) = optSelect02
        m_ItemSelect(2) = optSelect03
        m_ItemSelect(3) = optSelect04
        m_ItemSelect(4) = optSelect05
        m_ItemSelect(5) = optSelect06
        m_ItemSelect(6) = optSelect07
        m_ItemSelect(7) = optSelect08
        m_ItemSelect(8) = optSelect09
        m_ItemSelect(9) = optSelect10
        ' Index 10 holds the extra option optSelect00, after the ten item options at indices 0 to
        ' 9.
        m_ItemSelect(10) = optSelect00
        ' AsiRw starts with fixed values, but ComOpen later opens it on the port and line settings
        ' chosen on the form.
        AsiRw = New ASI4API("COM1", 38400)
        PortScan()
        txtMessage.Text = ""
        LoadIniFile()
        InitMap()
        InitItem()
        InitForm()
        DispMap(1, 0)
        numItemCount.Value = 1
    End Sub

    ''' <summary>
    ''' Sets each combo box to its starting entry by list index, so the lists' item order must keep
    ''' these meanings. For example, baud index 1 and data bit index 1 give 9600 baud and 8 data
    ''' bits through the mappings in ComOpen.
    ''' </summary>
    Public Sub InitForm()
        cmbBaudRate.SelectedIndex = 1
        numCheckUID.Value = 3
        cmbUID.SelectedIndex = 0
        cmbTerminate.SelectedIndex = 1
        cmbHex.SelectedIndex = 0
        cmbFeliCa.SelectedIndex = 0
        cmbDelimit.SelectedIndex = 3
        cmbBuzzer.SelectedIndex = 6
        cmbDataBit.SelectedIndex = 1
        cmbStopBit.SelectedIndex = 0
        cmbParity.SelectedIndex = 0
        cmbFlow.SelectedIndex = 0
        cmbVol.SelectedIndex = 2
        cmbInyo.SelectedIndex = 0
        cmbBaudRate2.SelectedIndex = 1
        cmbDataBit2.SelectedIndex = 1
        cmbStopBit2.SelectedIndex = 0
        cmbParity2.SelectedIndex = 0
        cmbFlow2.SelectedIndex = 0
        chkDlmtChar.Checked = False
        txtMessage.Text = ""
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The sound player is built once, here, from the embedded resource.
        m_Player1 = New System.Media.SoundPlayer(My.Resources.Pi)               'サウンドをセット
        Dim i As Integer
        ' Default map: item i starts at position i*4 and is 1 byte long. For example, item 3 is at
        ' position 12. InitItem later changes the first item's length to 13.
        For i = 0 To 9
            m_Map(i, 0) = i * 4
            m_Map(i, 1) = 1
        Next
        m_Code(0) = 0
        m_Code(1) = 0
        m_Code(2) = 0
        m_Code(3) = 0
        m_Code(4) = 0
        m_Code(5) = 0
        m_Code(6) = 0
        m_Code(7) = 0
    End Sub



    ''' <summary>
    ''' Lists serial ports from the registry's SERIALCOMM map and returns how many were added. The
    ''' first port whose device name starts with "silabser" is selected; if there is none, the last
    ''' entry is selected.
    ''' </summary>
    Private Function EnumSerialPorts() As Integer
        Dim dictOrderByNumber As New StringDictionary
        Dim AsiRw As New ASI4API
        Dim nCount As Integer = 0
        Dim nDef As Integer = -1
        Dim strPort As String

        cmbComPort.Items.Clear()

        ' シリアルポートのリストを作成する
        Using regkey As RegistryKey = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            If regkey IsNot Nothing Then
                For Each strValueName As String In regkey.GetValueNames()
                    Try
                        ' Value names that begin with "\Device\VCom" are skipped entirely and are
                        ' not counted.
                        If Mid(strValueName, 1, 12) <> "\Device\VCom" Then
                            Dim strSerialPortName As String = regkey.GetValue(strValueName).ToString().ToUpper()

                            nCount = nCount + 1
                            ' Drops the first 8 characters, which is the length of "\Device\". For
                            ' example, "\Device\Serial0" gives "Serial0".
                            strPort = Mid(strValueName, 9, Len(strValueName) - 8)
                            ' The name is padded with spaces so that Mid always has 8 characters
                            ' to compare, even for names shorter than that.
                            If (Mid(strPort + Space(8), 1, 8)).ToLower = "silabser" Then
                                'USB変換
                                strPort = strSerialPortName.ToUpper + " <USB> " + strPort
                                ' nDef keeps the 1-based position of the first USB entry only.
                                ' Later USB entries do not change it.
                                If nDef = -1 Then
                                    nDef = nCount
                                End If
                            Else
                                strPort = strSerialPortName.ToUpper + " - " + strPort
                            End If
                            ' Each entry starts with the port name followed by a space. ComOpen
                            ' relies on this, because it takes the first space-separated token,
                            ' for example "COM3", as the port to open.
                            cmbComPort.Items.Add(strPort)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                regkey.Close()
            End If
        End Using
        If nDef = -1 Then
            ' If the list is empty, Count - 1 is -1, which leaves the combo box with no selection.
            cmbComPort.SelectedIndex = cmbComPort.Items.Count - 1
        Else
            cmbComPort.SelectedIndex = nDef - 1
        End If
        Return cmbComPort.Items.Count

    End Function
    Private Sub PortScan()
        ' The wait cursor is shown and messages are pumped around the scan, so the cursor actually
        ' updates while the registry is read.
        Me.UseWaitCursor = True
        System.Windows.Forms.Application.DoEvents()
        EnumSerialPorts()
        System.Windows.Forms.Application.DoEvents()
        Me.UseWaitCursor = False
    End Sub
    ''' <summary>
    ''' Opens AsiRw on the port picked in cmbComPort and returns True on success. Without
    ''' chkSetSerial, it uses 9600 baud, no parity, 8 data bits, 1 stop bit and no flow control;
    ''' with it, the second set of serial combo boxes supplies these values.
    ''' </summary>
    Private Function ComOpen() As Boolean
        Dim nBaudRate As Integer = 9600
        Dim eParity As Parity = Parity.None
        Dim nDataBit As Integer = 8
        Dim nStopBit As Integer = 1
        Dim nFlowCtrl As Integer = 0
        Dim nFlag As Integer
        Dim strPort() As String
        Dim nArry(6) As Integer

        With AsiRw
            Try
                .OnIOPacket = Nothing
                strPort = cmbComPort.Text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If strPort.Length < 1 Then
                    MsgBox("リーダライタが接続されていません。")
                    Return False
                End If
                If chkSetSerial.Checked = True Then
                    nArry(0) = 4800
                    nArry(1) = 9600
                    nArry(2) = 14400
                    nArry(3) = 19200
                    nArry(4) = 38400
                    nArry(5) = 57600
                    nArry(6) = 115200
                    ' The list index picks the rate from nArry, so cmbBaudRate2 must list exactly
                    ' these seven rates in this order. For example, index 4 gives 38400.
                    nBaudRate = nArry(cmbBaudRate2.SelectedIndex)
                    If cmbParity2.SelectedIndex = 1 Then
                        eParity = Parity.Even
                    ElseIf cmbParity2.SelectedIndex = 2 Then
                        eParity = Parity.Odd
                    End If
                    ' The list index is offset to give the value: data bit index 1 gives 8 bits,
                    ' and stop bit index 0 gives 1 stop bit.
                    nDataBit = cmbDataBit2.SelectedIndex + 7
                    nStopBit = cmbStopBit2.SelectedIndex + 1
                    nFlowCtrl = cmbFlow2.SelectedIndex
                End If

                nFlag = 0
                ' Open is tried up to 11 times, 100 ms apart. After the eleventh failure nFlag
                ' reaches 11, which ends the loop and is treated as failure below. Success on any
                ' attempt leaves nFlag at 10 or less.
                While Not .Open(strPort(0), nBaudRate, eParity, nDataBit, nStopBit, nFlowCtrl)
                    Threading.Thread.Sleep(100)
                    My.Application.DoEvents()
                    nFlag = nFlag + 1
                    If nFlag > 10 Then
                        Exit While
                    End If
                End While
                If nFlag > 10 Then
                    txtMessage.Text = "リーダライタが利用できません"
                    MsgBox("リーダライタが使用できません。")
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("ASISeries Port (" + .PortName + ") Can't Open", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End With
        Return False
    End Function

    ''' <summary>
    ''' Returns False instead of raising if Close throws.
    ''' </summary>
    Private Function ComClose() As Boolean
        Try
            AsiRw.Close()
            Return True
        Catch ex As Exception

        End Try
        Return False
    End Function
    ''' <summary>
    ''' Formats the UID as 16 uppercase hex digits, padded with leading zeros; for example, 255
    ''' becomes "00000000000000FF".
    ''' </summary>
    Public Function UID2Hex(ByVal uid As ULong) As String
        UID2Hex = uid.ToString("X16")
    End Function

    Private Sub cmdScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScan.Click
        PortScan()
    End Sub

#Region "フォーム読み込み処理"


    ''' <summary>
    ''' Fills the controls from settings blocks 1 to 23, the reverse of EditBlockData; blocks 0 and
    ''' 24 to 27 are not read. Each block is split into four bytes from hex digit pairs. If any
    ''' block is short or holds non-hex text, the exception is swallowed: controls set so far keep
    ''' their new values and the rest are left unchanged.
    ''' </summary>
    Private Sub DispBlockData(ByVal BlockData() As String)
        Dim i, j, k As Integer
        Dim bData1, bData2, bData3, bData4 As Byte
        Dim strData As String
        Dim strTemp As String
        Dim nBytes As Integer
        Dim nCount As Integer
        Dim chData As Byte

        Try
            k = 0
            i = 1
            bData1 = Convert.ToByte(Mid(BlockData(i), 1, 2), 16)
            bData2 = Convert.ToByte(Mid(BlockData(i), 3, 2), 16)
            bData3 = Convert.ToByte(Mid(BlockData(i), 5, 2), 16)
            bData4 = Convert.ToByte(Mid(BlockData(i), 7, 2), 16)
            numCheckUID.Value = bData1
            ' Block 1 holds the check value, the no-duplicates flag and whether FeliCa is read.
            ' Only an exact 1 checks the flag, and any nonzero third byte selects FeliCa.
            If bData2 = 1 Then
                chkNoSame.Checked = True
            Else
                chkNoSame.Checked = False
            End If
            If bData3 = 0 Then
                cmbFeliCa.SelectedIndex = 0
            Else
                cmbFeliCa.SelectedIndex = 1
            End If
            i = i + 1
            bData1 = Convert.ToByte(Mid(BlockData(i), 1, 2), 16)
            bData2 = Convert.ToByte(Mid(BlockData(i), 3, 2), 16)
            bData3 = Convert.ToByte(Mid(BlockData(i), 5, 2), 16)
            bData4 = Convert.ToByte(Mid(BlockData(i), 7, 2), 16)
            ' The UID mode is split across two blocks. A nonzero byte here gives mode 1, and the
            ' second byte of block 3 raises it to 2, mirroring how EditBlockData writes it.
            If bData1 = 0 Then
                cmbUID.SelectedIndex = 0
            Else
                cmbUID.SelectedIndex = 1
            End If
            numItemCount.Value = bData2
            nCount = bData2
            chkDlmtChar.Checked = False
            txtDlmtChar.Text = ""
            ' Values 0, 59, 44 and 32 select delimiter entries 0 to 3. Any other value is shown as
            ' a custom character in txtDlmtChar instead.
            Select Case bData3
                Case 0
                    cmbDelimit.SelectedIndex = 0
                Case 59
                    cmbDelimit.SelectedIndex = 1
                Case 44
                    cmbDelimit.SelectedIndex = 2
                Case 32
                    cmbDelimit.SelectedIndex = 3
                Case Else
                    cmbDelimit.SelectedIndex = 0
                    chkDlmtChar.Checked = True
                    txtDlmtChar.Text = Chr(bData3)
            End Select
            cmbTerminate.SelectedIndex = bData4
            i = i + 1
            bData1 = Convert.ToByte(Mid(BlockData(i), 1, 2), 16)
            bData2 = Convert.ToByte(Mid(BlockData(i), 3, 2), 16)
            bData3 = Convert.ToByte(Mid(BlockData(i), 5, 2), 16)
            bData4 = Convert.ToByte(Mid(BlockData(i), 7, 2), 16)
            cmbHex.SelectedIndex = bData1
            If cmbUID.SelectedIndex > 0 Then
                If bData2 = 1 Then
                    cmbUID.SelectedIndex = 2
                End If
            End If
            numUIDPos.Value = bData3
            ' With UID output off the length byte is 0, below the box's minimum.
            If bData4 < numUIDBytes.Minimum Then bData4 = CByte(numUIDBytes.Minimum)
            numUIDBytes.Value = bData4
            i = i + 1
            bData1 = Convert.ToByte(Mid(BlockData(i), 1, 2), 16)
            bData2 = Convert.ToByte(Mid(BlockData(i), 3, 2), 16)
            bData3 = Convert.ToByte(Mid(BlockData(i), 5, 2), 16)
            bData4 = Convert.ToByte(Mid(BlockData(i), 7, 2), 16)
            ' Block 1 told whether FeliCa is read; this byte is the output order, the list index
            ' less one, as EditBlockData writes it.
            If cmbFeliCa.SelectedIndex > 0 Then
                cmbFeliCa.SelectedIndex = bData1 + 1
            End If
            cmbBaudRate.SelectedIndex = bData2
            ' The third byte packs the serial settings as flow in bits 7–6, parity in bits 5–4,
            ' data bits in bits 3–2 and stop bits in bits 1–0. For example, &H44 gives flow 1,
            ' parity 0, data bit index 1 and stop bit index 0.
            cmbFlow.SelectedIndex = (bData3 And &HC0) >> 6
            cmbParity.SelectedIndex = (bData3 And &H30) >> 4
            cmbDataBit.SelectedIndex = (bData3 And &HC) >> 2
            cmbStopBit.SelectedIndex = bData3 And &H3
            ' Item j is read from blocks 2j+5 and 2j+6, so items 0 to 7 use blocks 5 to 20. Items
            ' at or beyond the count in block 2 are skipped, but i still advances past their
            ' blocks.
            For j = 0 To 7
                If j < nCount Then
                    m_ItemConfig(j).SetSettingHex(BlockData(i + 1) & BlockData(i + 2))
                End If
                i = i + 2
            Next
            ' The prefix is up to 8 character codes stored across blocks 21 and 22. Decoding stops
            ' at the first zero byte, so "41420000" followed by "00000000" gives "AB".
            strTemp = BlockData(21) & BlockData(22)
            strData = ""
            For nBytes = 1 To Len(strTemp) \ 2
                chData = Convert.ToByte(Mid(strTemp, nBytes * 2 - 1, 2), 16)
                If chData = 0 Then
                    Exit For
                End If
                strData += Chr(chData)
            Next
            txtPrefix.Text = strData
            If strData.Trim() = "" Then
                chkPreFix.Checked = False
            Else
                chkPreFix.Checked = True
            End If
            ' Jumps straight to block 23, which holds the buzzer, volume and the cmbInyo
            ' selection.
            i = 23
            bData1 = Convert.ToByte(Mid(BlockData(i), 1, 2), 16)
            bData2 = Convert.ToByte(Mid(BlockData(i), 3, 2), 16)
            bData3 = Convert.ToByte(Mid(BlockData(i), 5, 2), 16)
            bData4 = Convert.ToByte(Mid(BlockData(i), 7, 2), 16)
            cmbBuzzer.SelectedIndex = bData1
            cmbVol.SelectedIndex = bData2
            Select Case bData3
                Case 0
                    cmbInyo.SelectedIndex = 0
                Case 34
                    cmbInyo.SelectedIndex = 1
                Case 39
                    cmbInyo.SelectedIndex = 2
                Case Else
                    cmbInyo.SelectedIndex = 0
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds settings blocks 0 to 27 from the controls as hex strings, writing them into the
    ''' caller's array, which must have at least 28 entries. It returns False, and shows a message,
    ''' when the delimiter or prefix text is not allowed; in that case the array may already be
    ''' partly rewritten.
    ''' </summary>
    Private Function EditBlockData(ByRef BlockData() As String) As Boolean
        Dim bData1, bData2, bData3, bData4 As Byte
        Dim i As Integer
        Dim nCount As Integer
        Dim strTemp As String
        Dim strTemp1 As String
        Dim nSum As Integer = 0

        ' CType raises an exception if numCheckUID holds a value above 255.
        bData1 = CType(numCheckUID.Value, Byte)
        If chkNoSame.Checked Then
            bData2 = 1
        Else
            bData2 = 0
        End If
        If cmbFeliCa.SelectedIndex = 0 Then
            bData3 = 0
        Else
            bData3 = 1
        End If
        bData4 = 0
        BlockData(1) = bData1.ToString("X2") & bData2.ToString("X2") & bData3.ToString("X2") & bData4.ToString("X2")

        If cmbUID.SelectedIndex = 0 Then
            bData1 = 0
        Else
            bData1 = 1
        End If
        nCount = CType(numItemCount.Value, Integer)
        bData2 = CType(numItemCount.Value, Byte)
        ' A custom delimiter overrides cmbDelimit. Only its first character is stored, because Asc
        ' reads just the first character.
        If chkDlmtChar.Checked = True Then
            If txtDlmtChar.Text.Trim() = "" Then
                MsgBox("区切り文字が未入力です。")
                txtDlmtChar.Focus()
                Return False
            End If
            strTemp1 = txtDlmtChar.Text
            If Asc(strTemp1) > 127 Or IsFullWidth(strTemp1) = True Then
                MsgBox("区切り文字は半角英数記号のみです")
                Return False
            End If
            bData3 = CType(Asc(txtDlmtChar.Text), Byte)
        Else
            Select Case cmbDelimit.SelectedIndex
                Case 0
                    bData3 = 0
                Case 1
                    bData3 = &H3B
                Case 2
                    bData3 = &H2C
                Case 3
                    bData3 = &H20
                Case Else
                    bData3 = 0
            End Select
        End If
        ' The terminator byte is the list index itself, which is the same index DispBlockData
        ' restores.
        bData4 = CType(cmbTerminate.SelectedIndex, Byte)
        BlockData(2) = bData1.ToString("X2") & bData2.ToString("X2") & bData3.ToString("X2") & bData4.ToString("X2")

        bData1 = CType(cmbHex.SelectedIndex, Byte)
        If cmbUID.SelectedIndex = 2 Then
            bData2 = 1
        Else
            bData2 = 0
        End If

        bData3 = CType(numUIDPos.Value, Byte)
        If cmbUID.SelectedIndex = 0 Then
            bData4 = 0
        Else
            ' The UID length is fixed at 8 bytes whenever UID output is on, whatever numUIDBytes
            ' shows.
            bData4 = 8
        End If
        BlockData(3) = bData1.ToString("X2") & bData2.ToString("X2") & bData3.ToString("X2") & bData4.ToString("X2")

        If cmbFeliCa.SelectedIndex = 0 Then
            bData1 = 0
        Else
            ' Stored as the list index minus one, since index 0 already means FeliCa is off
            ' through block 1.
            bData1 = CType(cmbFeliCa.SelectedIndex - 1, Byte)
        End If
        bData2 = CType(cmbBaudRate.SelectedIndex, Byte)
        ' Packs the serial settings into one byte using the bit layout that DispBlockData unpacks.
        ' For example, parity 1, data bit 1, stop 0 and flow 0 give &H14.
        bData3 = CType(cmbParity.SelectedIndex, Byte) << 4 Or CType(cmbDataBit.SelectedIndex, Byte) << 2 Or CType(cmbStopBit.SelectedIndex, Byte) Or CType(cmbFlow.SelectedIndex, Byte) << 6
        bData4 = 0
        BlockData(4) = bData1.ToString("X2") & bData2.ToString("X2") & bData3.ToString("X2") & bData4.ToString("X2")

        ' Each item's 16-digit SettingHex is split into two blocks. Items beyond numItemCount are
        ' zero-filled, so only the counted items carry data.
        For i = 0 To 7
            If i < nCount Then
                strTemp = m_ItemConfig(i).SettingHex()
                BlockData(i * 2 + 5) = Mid(strTemp, 1, 8)
                BlockData(i * 2 + 6) = Mid(strTemp, 9, 8)
            Else
                BlockData(i * 2 + 5) = "00000000"
                BlockData(i * 2 + 6) = "00000000"
            End If
        Next
        strTemp = ""
        txtPrefix.Text = txtPrefix.Text.Trim()
        ' Trimming removes surrounding spaces, so the prefix can never start or end with a space.
        Dim c() As Char = (txtPrefix.Text + " ").Trim().ToCharArray()
        BlockData(21) = ""
        BlockData(22) = ""
        ' At most 8 characters are stored: the first 4 go into block 21 and the next 4 into block
        ' 22, with unused places padded with "00". For example, "AB" becomes "41420000" and
        ' "00000000"; characters past the eighth are dropped.
        For i = 0 To 7
            If i < c.Length And chkPreFix.Checked = True Then
                Dim strInput As String = New String(c)
                ' This rejects the whole prefix if any character code is above 127 or IsFullWidth flags
                ' the string, and nothing is written to the port.
                If Asc(c(i)) > 127 Or IsFullWidth(strInput) = True Then
                    MsgBox("プレフィックスデータは半角英数記号のみです")
                    Return False
                End If
                strTemp = Asc(c(i)).ToString("X2")
            Else
                strTemp = "00"
            End If
            If i < 4 Then
                BlockData(21) = BlockData(21) + strTemp
            Else
                BlockData(22) = BlockData(22) + strTemp
            End If
        Next
        bData1 = CType(cmbBuzzer.SelectedIndex, Byte)
        bData2 = CType(cmbVol.SelectedIndex, Byte)
        Select Case cmbInyo.SelectedIndex
            Case 0
                bData3 = 0
            Case 1
                bData3 = 34
            Case 2
                bData3 = 39
            Case Else
                bData3 = 0
        End Select
        bData4 = 0
        BlockData(23) = bData1.ToString("X2") & bData2.ToString("X2") & bData3.ToString("X2") & bData4.ToString("X2")
        ' Blocks 24 to 27 are always zero and are left out of the checksum.
        BlockData(24) = "00000000"
        BlockData(25) = "00000000"
        BlockData(26) = "00000000"
        BlockData(27) = "00000000"

        bData1 = 1
        ' The checksum adds every byte of blocks 1 to 23 and keeps the low 8 bits. For example, a
        ' total of &H1A3 is stored as &HA3, in the third byte of block 0, after the fixed bytes 1
        ' and &H5C.
        For i = 1 To 23
            nSum = nSum + Convert.ToInt32(Mid(BlockData(i), 1, 2), 16)
            nSum = nSum + Convert.ToInt32(Mid(BlockData(i), 3, 2), 16)
            nSum = nSum + Convert.ToInt32(Mid(BlockData(i), 5, 2), 16)
            nSum = nSum + Convert.ToInt32(Mid(BlockData(i), 7, 2), 16)
        Next
        bData2 = &H5C
        bData3 = CType(nSum And &HFF, Byte)
        bData4 = 0
        BlockData(0) = bData1.ToString("X2") & bData2.ToString("X2") & bData3.ToString("X2") & bData4.ToString("X2")
        Return True
    End Function

#End Region

#Region "ボタンクリック処理"

	''' <summary>
	''' Encoding runs before the port is opened, so invalid delimiter or prefix input never opens
	''' the port. The run state is then set, port and scan controls are locked, and the background
	''' command starts together with a 5-second timer.
	''' </summary>
	Private Sub btnStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStart.Click
		Dim strInpData(28) As String
		Dim strBlk(256) As Byte

		If EditBlockData(m_BlockData) = False Then
			Exit Sub
		End If

		If ComOpen() = False Then
			Exit Sub
		End If

		btnStart.Enabled = False
		btnStop.Enabled = True
		btnEnd.Enabled = False
		cmdScan.Enabled = False
		cmbComPort.Enabled = False

		' The current UID is cleared before each run starts.
		m_NowUID = 0UL
		ProcessEnabled = True
		AsyncRunCommand()

        Timer1.Interval = 5000
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Only clears ProcessEnabled, which asks the run to stop; both Start and Stop stay disabled
    ''' here.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStop.Click
        ProcessEnabled = False
        btnStart.Enabled = False
        btnStop.Enabled = False
        btnStart.Select()
        txtMessage.Text = ""
    End Sub

    ''' <summary>
    ''' Saves the port and sound choice, then ends the program at once with End.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        SaveIniFile()
        End
    End Sub

#End Region

#Region "iniファイル処理"

    Private Sub SaveIniFile()
        Try
            ' The whole combo text, such as "COM3 - Serial0", is saved, because LoadIniFile
            ' restores it by exact text match.
            WRITE_INI_FILE("SETTING", "COM", cmbComPort.Text)
            Dim strTemp As String
            If chkSound.Checked = True Then
                strTemp = "1"
            Else
                strTemp = "0"
            End If
            WRITE_INI_FILE("SETTING", "SOUND", strTemp)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes keys BLK00 up to BLKnn, where nCount is the last index and not the number of blocks.
    ''' For example, 23 writes 24 keys.
    ''' </summary>
    Private Sub SaveSetting2IniFile(ByVal strBlk() As String, ByVal nCount As Integer)
        Dim i As Integer
        Dim strKey As String

        Try
            For i = 0 To nCount
                strKey = "BLK" & i.ToString("00")
                WRITE_INI_FILE("SETTING", strKey, strBlk(i))
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads BLK00 to BLK23, using "00000000" for any missing key, and shows them through
    ''' DispBlockData.
    ''' </summary>
    Private Sub LoadSettingFromIniFile()
        Dim strBlk(27) As String
        Dim i As Integer
        Dim strKey As String

        Try
            For i = 0 To 23
                strKey = "BLK" & i.ToString("00")
                strBlk(i) = READ_INI_FILE("SETTING", strKey, "00000000")
            Next
            DispBlockData(strBlk)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadIniFile()
        Dim i As Integer
        Dim strTemp As String

        Try
            'COM
            strTemp = READ_INI_FILE("SETTING", "COM", "")
            ' The saved port is selected only if an entry with exactly the same text is still
            ' listed; otherwise EnumSerialPorts' choice stays.
            For i = 0 To cmbComPort.Items.Count - 1
                If cmbComPort.Items(i).ToString() = strTemp Then
                    cmbComPort.SelectedIndex = i
                    Exit For
                End If
            Next
            'SOUND
            strTemp = READ_INI_FILE("SETTING", "SOUND", "0")
            ' Only the exact value "1" turns sound on; anything else, including a missing key,
            ' leaves it off.
            If strTemp = "1" Then
                chkSound.Checked = True
            Else
                chkSound.Checked = False
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Rebuilds gridMap with 28 rows, numbered 0 to 27, and four gray cells per row, the same shape
    ''' as the 28 blocks of 4 bytes. Because InitItem runs after this during load, it sets
    ''' ItemConfig1's ItemNumber back to 1.
    ''' </summary>
    Private Sub InitMap()
        Dim i, j As Integer
        With gridMap
            .SuspendLayout()
            .Rows.Clear()
            .Rows.Insert(0, 28)
            For i = 0 To 27
                With .Rows.Item(i)
                    .Height = 16
                    For j = 0 To 3
                        .Cells(j).Style.ForeColor = Color.Black
                        .Cells(j).Style.BackColor = Color.Gray
                        .Cells(j).Style.SelectionBackColor = Color.Gray
                        .Cells(j).Style.SelectionForeColor = Color.Black
                        .Cells(j).Value = ""
                    Next
                    .HeaderCell.Style.ForeColor = Color.Black
                    .HeaderCell.Style.SelectionForeColor = Color.Black
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .HeaderCell.Value = i.ToString()
                End With
            Next
            .ResumeLayout()
        End With
        ItemConfig1.ItemNumber = 5
    End Sub

    ''' <summary>
    ''' Gives each of the ten items its number, defaults and position and length from m_Map, with
    ''' every item and its option disabled. Only optSelect00 is left checked.
    ''' </summary>
    Private Sub InitItem()
        Dim i As Integer
        ' Set before the loop, so item 1 takes a length of 13 while the other items keep 1.
        m_Map(0, 1) = 13
        For i = 0 To 9
            m_ItemConfig(i).ItemNumber = i + 1
            m_ItemConfig(i).SetDefault()
            m_ItemConfig(i).SetEnabled(False)
            m_ItemSelect(i).Enabled = False
            m_ItemConfig(i).ReadPos = m_Map(i, 0)
            m_ItemConfig(i).ReadBytes = m_Map(i, 1)
        Next
        m_ItemSelect(10).Checked = True

    End Sub

End Class
