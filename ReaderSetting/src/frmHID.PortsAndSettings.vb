' Finds the reader/writer either as a HID keyboard device or as a USB serial port, switches it
' between the two modes, loads its settings blocks from an INI file into the form, and writes
' blocks to an IC tag. ScanBoth fills cmbUSB through ScanUSB and fills cmbComPort from the
' registry serial map through ScanPort. The tag cycle is a loop: AsyncRunCommand starts
' BackgroundWorker1 while ProcessEnabled is True, and DoWork talks to the tag. RunWorkerCompleted
' then hands off to UpdateOnCompleted on the form thread, which calls AsyncRunCommand again. When
' Timer1 clears ProcessEnabled or a pass sets m_Error, the loop stops, reports and closes the
' port.
Option Strict On
Option Explicit On

Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports SwitchKeyboardSerial
Imports ItemConfig.ItemConfig
Imports System.Text


Partial Public Class frmHID
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a map from display text to port name out of the registry serial-device values,
    ''' skipping names that start with \Device\VCom. For a value named \Device\Serial0 holding com1,
    ''' Mid from character 9 drops the eight-character \Device\ prefix, giving the key COM1 -
    ''' Serial0 and the value COM1. A duplicate key, or a name shorter than eight characters
    ''' (negative Mid length), throws inside the Try and only that entry is skipped.
    ''' </summary>
    Private Function EnumSerialPorts() As System.Collections.Specialized.StringDictionary

        Dim retVal As New Collections.Specialized.StringDictionary
        Dim AsiRw As New ASI4API()
        Dim intCount As Integer = 0


        ' Scan Port
        Using serialKey As RegistryKey = Registry.LocalMachine.OpenSubKey(REGKEY)
            ' OpenSubKey returns Nothing for a missing key, which leaves the dictionary empty
            ' instead of failing.
            If ((serialKey IsNot Nothing)) Then
                For Each sName As String In serialKey.GetValueNames()
                    Try
                        If (Mid(sName, 1, 12) <> "\Device\VCom") Then
                            Dim Port As String = serialKey.GetValue(sName).ToString.ToUpper
                            intCount += 1
                            retVal.Add(Port.ToUpper & " - " & Mid(sName, 9, Len(sName) - 8), Port)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                serialKey.Close()
            End If
        End Using

        Return retVal

    End Function

    ''' <summary>
    ''' Refreshes cmbComPort with only the USBSER serial entries, shown as COM3 - USBSER000, and
    ''' enables the port list and grpRW only when at least one was found. It also stores the full
    ''' port map from EnumSerialPorts in m_SerialPorts and clears the version label.
    ''' </summary>
    Private Sub ScanPort()

        Dim PortList As New Collections.Specialized.StringDictionary
        Dim AsiRw As New ASI4API()
        Dim intCount As Integer = 0

        Me.UseWaitCursor = True
        ' Lets the wait cursor paint before the registry scan blocks the form thread.
        Application.DoEvents()
        cmbComPort.Items.Clear()

        m_SerialPorts = EnumSerialPorts()
        ' Scan Port

        lblVer.Text = ""

        Using serialKey As RegistryKey = Registry.LocalMachine.OpenSubKey(REGKEY)
            If ((serialKey IsNot Nothing)) Then
                For Each sName As String In serialKey.GetValueNames()
                    Try
                        If (Mid(sName, 1, 12) <> "\Device\VCom") Then
                            Dim Port As String = serialKey.GetValue(sName).ToString.ToUpper
                            ' Name is upper-cased so that the USBSER prefix test matches whatever
                            ' case the registry stores.
                            Dim Name As String = Mid(sName, 9, Len(sName) - 8).ToUpper

                            If (Mid(Name, 1, 6) = "USBSER") Then
                                cmbComPort.Items.Add(Port & " - " & Name)
                                intCount += 1
                                ' Exit Try leaves only the Try block, and the loop goes on with
                                ' the next value.
                                Exit Try
                            End If

                        End If
                    Catch ex As Exception

                    End Try
                Next
                serialKey.Close()
            End If
        End Using

        Application.DoEvents()

        Me.UseWaitCursor = False
        ' Selects the last entry; with an empty list the index is -1, which clears the selection.
        cmbComPort.SelectedIndex = cmbComPort.Items.Count - 1
        If (cmbComPort.Items.Count > 0) Then
            cmbComPort.Enabled = True
            grpRW.Enabled = True
        Else
            cmbComPort.Enabled = False
            grpRW.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the port named by the first word of cmbComPort's text at 38400 baud, no parity, 8 data
    ''' bits and 1 stop bit. For the text COM3 - USBSER000 the port is COM3. With bChk True it also
    ''' asks the device for its version, and if that fails it closes the port again and returns
    ''' False. With bChk False an open port alone counts as success.
    ''' </summary>
    Private Function ComOpen(Optional ByVal bChk As Boolean = True) As Boolean

        Dim strFW As String = ""
        Dim strHW As String = ""
        'リーダライター(ASIポート)のオープン確認
        With AsiRw
            Try
                .OnIOPacket = Nothing

                Dim strPortName() As String = cmbComPort.Text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

                ' RemoveEmptyEntries makes empty or all-space text give no words, so that case is
                ' reported as no reader connected.
                If strPortName.Length < 1 Then
                    MsgBox("リーダライタが接続されていません。")
                    ComOpen = False
                    Exit Function
                End If

                If .Open(strPortName(0), 38400, Parity.None, 8, 1, 0) = False Then
                    MsgBox("リーダライタが使用できません。")
                    ComOpen = False
                    Exit Function
                End If

                'PortはOpenでよいが、SCAN/RW/SET/CMD チェック確認の時だけチェックする
                If bChk = True Then
                    If AsiRw.GetVersion(strFW, strHW, 128) <> 0 Then
                        MsgBox("リーダライタが接続されていません。")
                        Call ComClose()
                        ComOpen = False
                        Exit Function
                    End If
                End If

                ComOpen = True
                Exit Function

            Catch ex As Exception
                ' Any exception from Split, Open or GetVersion ends here, and the function then
                ' falls through to return False.
                MessageBox.Show("ASISeries Port (" & .PortName & ") Can't Open", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End With

        ComOpen = False

    End Function

    ''' <summary>
    ''' Returns True when AsiRw.Close completes and False if it throws; the exception is not
    ''' reported.
    ''' </summary>
    Private Function ComClose() As Boolean

        'リーダライター(ASIポート)のクローズ確認
        Try
            AsiRw.Close()
            ComClose = True
            Exit Function
        Catch ex As Exception
        End Try

        ComClose = False

    End Function

    ''' <summary>
    ''' Raises the form to TopMost for the duration of the modal box so the dialog shows in front,
    ''' then restores it.
    ''' </summary>
    Private Sub DispMessage(ByVal a_strMsg As String, Optional ByVal a_Flag As MsgBoxStyle = MsgBoxStyle.Information)
        TopMost = True
        MsgBox(a_strMsg, a_Flag)
        TopMost = False
    End Sub

    ''' <summary>
    ''' Builds a Japanese prompt, adding the location line only when DtlMessage is not empty, and
    ''' shows it as a critical box unless DispMessageBox is False. Any exception raised while doing
    ''' this is swallowed, so the handler itself does not throw.
    ''' </summary>
    Private Sub ExceptionProc(ByVal ex As Exception, Optional ByVal DtlMessage As String = "", Optional ByVal DispMessageBox As Boolean = True)
        Dim MsgBoxPrompt, LogMsg As String
        Try
            If DtlMessage <> "" Then
                MsgBoxPrompt = "エラーが発生しました。" & vbCr & "発生箇所：" & DtlMessage & vbCr & ex.Message
                LogMsg = "発生箇所:[" & DtlMessage & "] 内容:[" & ex.Message & "]"
            Else
                MsgBoxPrompt = "エラーが発生しました。" & vbCr & ex.Message
                LogMsg = "内容:[" & ex.Message & "]"
            End If
            If DispMessageBox = True Then
                DispMessage(MsgBoxPrompt, MsgBoxStyle.Critical)
            End If

        Catch ex2 As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One pass of the tag cycle on the worker thread; results go back through shared fields, not
    ''' e.Result. While m_NowUID is still 0 it runs an inventory to catch a tag and sets m_Error 1
    ''' if none answers. On success it derives blocks 26 and 27 from the UID and resets m_RecCount.
    ''' Once a UID is held, passes count m_RecCount up and restart Timer1, and the 28th pass writes
    ''' the DSFID.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim ret, i As Integer
        Dim btUID(8) As Byte
        Dim btUID_Crpt(8) As Byte
        Dim bFC(4) As Byte
        Dim strUid As String

        ' Cleared on each pass so that AsyncRunCommand reports only errors from the latest pass.
        m_Error = 0
        If m_NowUID = 0 Then
            ret = AsiRw.Inventory(m_NowUID, 0)
            If ret <> 0 Then
                m_Error = 1
                Exit Sub
            End If
            ' Restarting the one-second timer keeps the worker loop alive. Timer1_Tick clears
            ' ProcessEnabled, so a second without this restart ends the loop. The restart runs on
            ' the form's thread, whose messages bring the ticks.
            Me.Invoke(New SimpleDelegate(Sub()
                                             Timer1.Stop()
                                             Timer1.Interval = 1000
                                             Timer1.Start()
                                         End Sub))

            ' Turns the UID into 16 hex digits and then 8 bytes, most significant first. Each byte
            ' is inverted with Xor &HFF and then Xored with the matching m_Code byte. For a UID of
            ' &HE004010012345678, byte 0 is &HE0, which becomes &H1F Xor m_Code(0).
            strUid = m_NowUID.ToString("X16")
            For i = 0 To 7
                btUID(i) = Convert.ToByte(Mid(strUid, (i * 2) + 1, 2), 16)
                btUID_Crpt(i) = CByte(btUID(i) Xor &HFF Xor m_Code(i))
            Next i
            ' Block 26 holds bytes 0 to 3 of the result as 8 hex digits and block 27 holds bytes 4
            ' to 7, the same 8-digit form that UpdateOnCompleted writes to the tag.
            m_BlockData(26) = btUID_Crpt(0).ToString("X2") & btUID_Crpt(1).ToString("X2") & btUID_Crpt(2).ToString("X2") & btUID_Crpt(3).ToString("X2")
            m_BlockData(27) = btUID_Crpt(4).ToString("X2") & btUID_Crpt(5).ToString("X2") & btUID_Crpt(6).ToString("X2") & btUID_Crpt(7).ToString("X2")

            ' Restarts the pass count for the newly caught tag.
            m_RecCount = 0

            ' Play does not block, so the worker pass returns while the sound is still going;
            ' completion uses PlaySync instead.
            If chkSound.Checked Then
                m_Player1.Play()
            End If

            Exit Sub

        Else

            If ret = 0 Then

                m_RecCount += 1
                Me.Invoke(New SimpleDelegate(Sub()
                                                 Timer1.Stop()
                                                 Timer1.Interval = 1000
                                                 Timer1.Start()
                                             End Sub))

            Else
                m_Error = 2
                Exit Sub
            End If

            ' Only the pass that brings m_RecCount to exactly 28 writes the DSFID, and a failure
            ' there sets m_Error 3.
            If m_RecCount = 28 Then
                'UIDモード設定・更新
                ret = AsiRw.WriteDSFID(65, m_NowUID, 0)
                If ret <> 0 Then
                    m_Error = 3
                    Exit Sub
                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' Invoke runs UpdateOnCompleted on the form's thread and waits for it to finish.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.Invoke(New SimpleDelegate(AddressOf UpdateOnCompleted))
        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs on the form's thread after each worker pass and decides what the pass meant. With no
    ''' UID yet it prompts for a tag. In write mode with a UID it writes all 28 blocks of
    ''' m_BlockData to the tag with progress, then the DSFID. On success it plays the sound, ends
    ''' the loop and focuses txtFree. It ends by calling AsyncRunCommand, which either starts the
    ''' next pass or reports and closes.
    ''' </summary>
    Private Sub UpdateOnCompleted()
        Dim strMsg As String = String.Empty

        Dim ret, i, j As Integer
        Dim bUID(4) As Byte

        ' str is the write or read word that starts every message below.
        Dim str As String = If(thrMode = ThreadMode.Write, "書き込み", "読み込み")

        Try
            If m_NowUID = 0 Then
                strMsg = str & "ICタグをリーダライタにかざしてください"
            Else

                If thrMode = ThreadMode.Write Then

                    ' Each step shows i filled and 28 - i empty squares, so step 10 shows 10
                    ' filled and 18 empty. It writes block i - 1, which covers blocks 0 to 27.
                    For i = 1 To 28
                        Dim strDisp As StringBuilder = New StringBuilder(str & "中...  ")
                        strDisp.Append(New String("■"c, i))
                        strDisp.Append(New String("□"c, 28 - i))
                        txtMessage.Text = strDisp.ToString
                        txtMessage.Update()

                        ' m_RecCount doubles as the block number, so after the loop it holds the
                        ' last block attempted.
                        m_RecCount = i - 1
                        Hex2Array(m_BlockData(m_RecCount), bUID, 4, 2)
                        ' Each block is tried up to five times and the first success stops the
                        ' retries; after five failures the whole write stops with m_Error 2.
                        For j = 1 To 5
                            ret = AsiRw.WriteSingleBlock(m_RecCount, bUID, m_NowUID, 0)
                            If ret = 0 Then Exit For
                        Next j

                        If ret <> 0 Then
                            m_Error = 2
                            Exit For
                        End If
                    Next i

                    ' This runs after the loop whether the loop finished or stopped early, and it
                    ' overwrites ret, which is why the success test below also checks m_Error.
                    ret = AsiRw.WriteDSFID(65, m_NowUID, 0)
                    If ret <> 0 Then
                        m_Error = 3
                    End If
                Else
                    txtMessage.Text = str & "中...  "
                    txtMessage.Update()
                End If

                ' Both paths stop Timer1 and clear ProcessEnabled, so AsyncRunCommand ends the
                ' loop instead of starting another pass; only success plays the sound, sets the
                ' done message and moves focus.
                If ret = 0 AndAlso m_Error = 0 Then
                    If chkSound.Checked Then
                        ' PlaySync holds the form thread until the sound ends, so the completion
                        ' message appears after it.
                        m_Player1.PlaySync()
                    End If
                    strMsg = str & "完了しました"
                    ProcessEnabled = False
                    Timer1.Stop()
                    txtFree.Focus()
                Else
                    Timer1.Stop()
                    ProcessEnabled = False
                End If
            End If

            txtMessage.Text = strMsg
            txtMessage.Update()

            AsyncRunCommand()

        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        Exit Sub

    End Sub

    ''' <summary>
    ''' Either continues the loop or finishes it. While ProcessEnabled is True it starts the next
    ''' worker pass and returns. Otherwise it maps m_Error to a message: 1 means no tag was caught,
    ''' 5 means the tag read is not a settings tag, and any other value above 1 means a read or
    ''' write failure. The test for 5 comes before the general case, so 5 keeps its own message. It
    ''' then turns the RF power off, closes the port and re-enables the buttons; m_Error 0 leaves
    ''' the current message.
    ''' </summary>
    Private Sub AsyncRunCommand()

        If ProcessEnabled = True Then
            BackgroundWorker1.RunWorkerAsync()
            Exit Sub
        End If

        If m_Error = 1 Then
            If (thrMode = ThreadMode.Write) Then
                txtMessage.Text = "書き込むICタグを捕捉できませんでした"
            Else
                txtMessage.Text = "読み込むICタグを捕捉できませんでした"
            End If
        ElseIf m_Error = 5 Then
            txtMessage.Text = "読込んだタグは設定タグではありません"
        ElseIf m_Error > 1 Then
            If (thrMode = ThreadMode.Write) Then
                txtMessage.Text = "ICタグに書き込み中にエラーが発生しました"
            Else
                txtMessage.Text = "ICタグに読み込み中にエラーが発生しました"
            End If
        End If

        btnWrite.Enabled = True
        btnRead.Enabled = True

        AsiRw.SetRFPower(False, 0)
        ComClose()

        btnEnd.Enabled = True
        cmbComPort.Enabled = True
        m_Player1.Stop()
        Me.Refresh()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Stopping here means the tick fires once per arming. The cleared flag takes effect only at
    ''' the next AsyncRunCommand, so a pass that is already running still completes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProcessEnabled = False
        Timer1.Stop()

    End Sub

    Private Sub SetSettings()
    End Sub

    ''' <summary>
    ''' Sets the index only when it lies between 0 and Count - 1, so an out-of-range value keeps the
    ''' current selection instead of throwing.
    ''' </summary>
    Private Sub SetCmbSelectedIndex(ByVal cmb As ComboBox, ByVal index As Integer)
        If cmb.Items.Count > index AndAlso index >= 0 Then
            cmb.SelectedIndex = index
        End If
    End Sub

    ''' <summary>
    ''' True only when every bit of the mask is set in value: value &amp;H05 with bit &amp;H04 gives
    ''' True, and with bit &amp;H06 gives False.
    ''' </summary>
    Private Function CheckBit(ByVal value As Integer, ByVal bit As Integer) As Boolean

        Return ((value And bit) = bit)

    End Function
    Private Sub GetSettings()
    End Sub

    Private Function GetAddSpecialKey(ByVal ctrl As Boolean, ByVal shift As Boolean, ByVal alt As Boolean) As Byte
        GetAddSpecialKey = 0

    End Function

    ''' <summary>
    ''' Writes BlockData(1) through BlockData(25) as keys BLK01 to BLK25 in the SETTING section,
    ''' then m_Version as FW_VER. Index 0 and entries above 25 are not saved. An exception is
    ''' printed and stops the loop, and keys already written stay in the file.
    ''' </summary>
    Private Sub SaveSettings(ByVal BlockData As String(), Optional ByVal optPath As String = "")

        Dim CurrentLabel As String
        Dim RetCode As Boolean = False
        Try
            For bc As Integer = 1 To 25
                ' ToString("00") pads to two digits, so block 3 becomes BLK03.
                CurrentLabel = "BLK" & bc.ToString("00")
                'ブロックデータをINIファイルに書込む
                WRITE_INI_FILE("SETTING", CurrentLabel, BlockData(bc), optPath)

            Next
            'ファームウェアバージョンをINIファイルに書込む
            WRITE_INI_FILE("SETTING", "FW_VER", m_Version, optPath)

        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            Exit Sub
        End Try

        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads BLK01 to BLK25 into BlockData(1) to BlockData(25) and returns False at the first key
    ''' that is missing or empty, before PutBlockData runs. Entries read before that point are
    ''' already overwritten in the caller's array. m_Version is read from FW_VER, with default 105,
    ''' only while it still holds 000. On success the blocks are pushed into the controls and True
    ''' is returned.
    ''' </summary>
    Private Function LoadSettings(ByVal BlockData As String(), Optional ByVal optPath As String = "") As Boolean

        Dim CurrentLabel As String
        Try
            For bc As Integer = 1 To 25
                CurrentLabel = "BLK" & bc.ToString("00")
                BlockData(bc) = READ_INI_FILE("SETTING", CurrentLabel, "", optPath)
                If BlockData(bc) = "" Then
                    LoadSettings = False
                    Exit Function
                End If
            Next
            If m_Version = "000" Then
                m_Version = READ_INI_FILE("SETTING", "FW_VER", "105", optPath)
            End If

            'ブロックデータをコントロール内に設定
            PutBlockData(BlockData)

            READ_INI_FILE("RW_FUNC", "IC_KIND", "I", optPath)

            LoadSettings = True
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            LoadSettings = False
            Exit Function
        End Try

        Exit Function
    End Function

    ''' <summary>
    ''' Splits an 8-digit hex string into four bytes in order, so 0A1B2C3D gives &amp;H0A, &amp;H1B,
    ''' &amp;H2C and &amp;H3D. The outputs are zeroed first, so if a pair is not valid hex, that
    ''' byte and the ones after it stay 0 while earlier bytes keep their parsed values.
    ''' </summary>
    Private Sub Hex8_B4(ByVal strHex8 As String, ByRef bData1 As Byte, ByRef bData2 As Byte, ByRef bData3 As Byte, ByRef bData4 As Byte)
        Try
            bData1 = 0
            bData2 = 0
            bData3 = 0
            bData4 = 0
            bData1 = Convert.ToByte(Mid(strHex8, 1, 2), 16)
            bData2 = Convert.ToByte(Mid(strHex8, 3, 2), 16)
            bData3 = Convert.ToByte(Mid(strHex8, 5, 2), 16)
            bData4 = Convert.ToByte(Mid(strHex8, 7, 2), 16)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Splits a byte into its high and low nibbles, so &amp;H3A gives 3 and &amp;HA.
    ''' </summary>
    Private Sub Byte_HL(ByVal bData As Byte, ByRef bHi As Byte, ByRef bLo As Byte)
        Try
            bHi = CByte(bData >> 4)

            bLo = CByte(bData And &HF)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Spreads the settings blocks over the form's controls. Blocks 1 to 4 hold general flags,
    ''' output format, modifier keys and UID options, and block 24 holds the mode, interval and
    ''' auto-key modifiers. The item, end-data and card blocks in between are laid out differently
    ''' depending on whether m_Version is below 105. Bytes that do not fit a combo box's item count
    ''' fall back to index 0.
    ''' </summary>
    Private Function PutBlockData(ByVal BlockData As String()) As Boolean

        Dim bData1, bData2, bData3, bData4 As Byte
        Dim strData As String
        Dim i, s As Integer
        s = 0
        ' Byte 1 of block 1 goes into numCheckUID as it is, and the value &HFF also ticks
        ' chkNoSameID.
        Hex8_B4(BlockData(1), bData1, bData2, bData3, bData4)

        'UIDチェック
        If bData1 = &HFF Then
            numCheckUID.Value = &HFF
            chkNoSameID.Checked = True
        Else
            numCheckUID.Value = CDec(bData1)
            chkNoSameID.Checked = False
        End If

        ' Byte 2 packs two sounds: the low nibble goes to cmbBuzzer and the high nibble to
        ' cmbStartupBz, so &H21 selects buzzer 1 and startup sound 2. Reusing bData1 here is
        ' possible because byte 1 has already been applied.
        Byte_HL(bData2, bData1, bData2)
        'ブザー音
        If bData2 < cmbBuzzer.Items.Count Then
            cmbBuzzer.SelectedIndex = bData2
        Else
            cmbBuzzer.SelectedIndex = 0
        End If
        'スタートアップ音
        If bData1 < cmbStartupBz.Items.Count Then
            cmbStartupBz.SelectedIndex = bData1
        Else
            cmbStartupBz.SelectedIndex = 0
        End If
        'ブザーボリューム
        If bData3 < cmbBzVol.Items.Count Then
            cmbBzVol.SelectedIndex = bData3
        Else
            cmbBzVol.SelectedIndex = 0
        End If

        'UID出力
        If CheckBit(bData4, &H1) Then
            cmbUID.SelectedIndex = 1
        Else
            cmbUID.SelectedIndex = 0
        End If
        '複数読込
        If CheckBit(bData4, &H2) Then
            numItemCount.Value = 1
        Else
            numItemCount.Value = 0
        End If
        '非重複出力
        If CheckBit(bData4, &H10) Then
            numItemCount.Value = 1
        Else
            numItemCount.Value = 0
        End If
        'FeliCa BLK#n
        If CheckBit(bData4, &H20) Then
            chkFeliCaBLK.Checked = True
        Else
            chkFeliCaBLK.Checked = False
        End If
        'TypeA
        If CheckBit(bData4, &H4) Then
            chkTypeA.Checked = True
        Else
            chkTypeA.Checked = False
        End If
        'MIFAREクラシック
        If CheckBit(bData4, &H8) Then
            chkMifareBLK.Checked = True
        Else
            chkMifareBLK.Checked = False
        End If

        Hex8_B4(BlockData(2), bData1, bData2, bData3, bData4)
        '区切り、終端、HEX出力
        '================================
        '進数出力エリアの数
        numItemCount.Value = bData1
        ' s keeps the item count from block 2 byte 1. Items with index s or above are reset and
        ' disabled in the version branches below, so s = 2 loads only items 0 and 1.
        s = bData1
        '区切り
        If bData1 > 0 Then
            ' A nonzero count selects item option 0, and zero selects item option 4.
            m_ItemSelect(0).Checked = True
        Else
            m_ItemSelect(4).Checked = True
        End If
        ' These are ASCII codes: 0 none, 32 space, 44 comma, 9 tab, 13 CR, 59 semicolon. Any other
        ' byte shows as index 0, and the terminator below uses the same table without the semicolon.
        Select Case bData2
            Case 0
                cmbDelimit.SelectedIndex = 0
            Case 32
                cmbDelimit.SelectedIndex = 1
            Case 44
                cmbDelimit.SelectedIndex = 2
            Case 9
                cmbDelimit.SelectedIndex = 3
            Case 13
                cmbDelimit.SelectedIndex = 4
            Case 59
                cmbDelimit.SelectedIndex = 5
            Case Else
                cmbDelimit.SelectedIndex = 0
        End Select
        '終端
        Select Case bData3
            Case 0
                cmbTerminate.SelectedIndex = 0
            Case 32
                cmbTerminate.SelectedIndex = 1
            Case 44
                cmbTerminate.SelectedIndex = 2
            Case 9
                cmbTerminate.SelectedIndex = 3
            Case 13
                cmbTerminate.SelectedIndex = 4
            Case Else
                cmbTerminate.SelectedIndex = 0
        End Select
        'HEX出力
        If bData4 < cmbHex.Items.Count Then
            cmbHex.SelectedIndex = bData4
        Else
            cmbHex.SelectedIndex = 0
        End If

        '特殊キー
        Hex8_B4(BlockData(3), bData1, bData2, bData3, bData4)

        'ファンクションキー
        '================================
        'Ctrl
        If CheckBit(bData1, &H1) Then
            ' Block 3 holds four modifier masks, one per byte, each using &H1 for Ctrl, &H2 for
            ' Shift and &H4 for Alt. Bytes 1 to 4 feed the II, IB, FI and FB checkbox sets in that
            ' order.
            chkKey_Ctrl_II.Checked = True
        Else
            chkKey_Ctrl_II.Checked = False
        End If
        'Shift
        If CheckBit(bData1, &H2) Then
            chkKey_Shift_II.Checked = True
        Else
            chkKey_Shift_II.Checked = False
        End If
        'Alt
        If CheckBit(bData1, &H4) Then
            chkKey_Alt_II.Checked = True
        Else
            chkKey_Alt_II.Checked = False
        End If
        'Ctrl
        If CheckBit(bData2, &H1) Then
            chkKey_Ctrl_IB.Checked = True
        Else
            chkKey_Ctrl_IB.Checked = False
        End If
        'Shift
        If CheckBit(bData2, &H2) Then
            chkKey_Shift_IB.Checked = True
        Else
            chkKey_Shift_IB.Checked = False
        End If
        'Alt
        If CheckBit(bData2, &H4) Then
            chkKey_Alt_IB.Checked = True
        Else
            chkKey_Alt_IB.Checked = False
        End If
        'Ctrl
        If CheckBit(bData3, &H1) Then
            chkKey_Ctrl_FI.Checked = True
        Else
            chkKey_Ctrl_FI.Checked = False
        End If
        'Shift
        If CheckBit(bData3, &H2) Then
            chkKey_Shift_FI.Checked = True
        Else
            chkKey_Shift_FI.Checked = False
        End If
        'Alt
        If CheckBit(bData3, &H4) Then
            chkKey_Alt_FI.Checked = True
        Else
            chkKey_Alt_FI.Checked = False
        End If
        'Ctrl
        If CheckBit(bData4, &H1) Then
            chkKey_Ctrl_FB.Checked = True
        Else
            chkKey_Ctrl_FB.Checked = False
        End If
        'Shift
        If CheckBit(bData4, &H2) Then
            chkKey_Shift_FB.Checked = True
        Else
            chkKey_Shift_FB.Checked = False
        End If
        'Alt
        If CheckBit(bData4, &H4) Then
            chkKey_Alt_FB.Checked = True
        Else
            chkKey_Alt_FB.Checked = False
        End If

        ' In block 4, byte 1 is used directly as cmbUID's index, bytes 2 and 3 become the UID
        ' position and byte count, and byte 4 equal to 1 ticks chkFeliCaIDm.
        Hex8_B4(BlockData(4), bData1, bData2, bData3, bData4)

        'UID設定
        cmbUID.SelectedIndex = bData1
        numUIDPos.Value = bData2
        numUIDBytes.Value = bData3

        'FeliCaIDm
        If bData4 = 1 Then
            chkFeliCaIDm.Checked = True
        Else
            chkFeliCaIDm.Checked = False
        End If

        Dim v As Double

        ' Val reads the leading number of the version text, so 105 gives 105 and text without
        ' leading digits gives 0, which takes the older layout.
        v = Val(m_Version)

        ' Below 105, items 0 to 4 take the block pairs 5-6 through 13-14, end data comes from
        ' blocks 21 and 22, and the FeliCa codes come from block 23. MIFARE control is set to
        ' index 0 because this branch reads none.
        If v < 105 Then

            'Itemデータ
            '=======================================================================
            For i = 0 To 4
                If i < s Then
                    ' Item i joins blocks 2i+5 and 2i+6 into one string, so item 2 uses blocks 9
                    ' and 10.
                    strData = BlockData((i * 2) + 5) & BlockData((i * 2) + 6)
                    m_ItemConfig(i).SetSettingHex(strData)
                Else
                    m_ItemConfig(i).SetDefault()
                    m_ItemConfig(i).SetEnabled(False)
                    m_ItemSelect(i).Enabled = False
                    ' A disabled item still gets a default read position of four bytes per slot,
                    ' so item 3 reads one byte from position 12.
                    m_ItemConfig(i).ReadPos = i * 4
                    m_ItemConfig(i).ReadBytes = 1
                End If
            Next i

            'END DATA
            '=======================================================================
            strData = BlockData(21) & BlockData(22)
            m_ItemConfig(4).SetSettingHex(strData)

            'SystemCodd, ServiceCode
            '=======================================================================
            'BLOCK23から
            'System Code
            txtFeliCaSystemCode.Text = Mid(BlockData(23), 1, 4)
            'Service Code
            txtFeliCaServiceCode.Text = Mid(BlockData(23), 5, 4)

            'MIFARE用 COntrol
            cmbCtrlA.SelectedIndex = 0

        Else
            'Itemデータ
            '=======================================================================
            For i = 0 To 3
                ' From version 105 on, only items 0 to 3 come from blocks 5 to 12, which leaves
                ' blocks 13 to 16 for end and continue data.
                If i < s Then
                    strData = BlockData((i * 2) + 5) & BlockData((i * 2) + 6)
                    m_ItemConfig(i).SetSettingHex(strData)
                Else
                    m_ItemConfig(i).SetDefault()
                    m_ItemConfig(i).SetEnabled(False)
                    m_ItemSelect(i).Enabled = False
                    m_ItemConfig(i).ReadPos = i * 4
                    m_ItemConfig(i).ReadBytes = 1
                End If
            Next i

            'End Data
            '=======================================================================
            strData = BlockData(13) & BlockData(14)
            m_ItemConfig(4).SetSettingHex(strData)

            'COntinue Data
            '=======================================================================
            strData = BlockData(15) & BlockData(16)
            m_ItemConfig(5).SetSettingHex(strData)

            Hex8_B4(BlockData(17), bData1, bData2, bData3, bData4)

            'FeliCaではB1 MIFAREではB2
            '=======================================================================
            If CDec(bData1) > numBlockPosF.Maximum Then bData1 = CByte(numBlockPosF.Maximum)
            ' Bytes 1 and 2 of block 17 are clamped into each NumericUpDown's range first, because
            ' assigning a Value outside Minimum to Maximum throws.
            If CDec(bData1) < numBlockPosF.Minimum Then bData1 = CByte(numBlockPosF.Minimum)
            If CDec(bData2) > numBlockPosA.Maximum Then bData2 = CByte(numBlockPosA.Maximum)
            If CDec(bData2) < numBlockPosA.Minimum Then bData2 = CByte(numBlockPosA.Minimum)
            numBlockPosF.Value = bData1
            numBlockPosA.Value = bData2

            'SystemCodd, ServiceCode
            '=======================================================================
            'BLOCK19から
            'System Code
            txtFeliCaSystemCode.Text = Mid(BlockData(19), 1, 4)
            'Service Code
            txtFeliCaServiceCode.Text = Mid(BlockData(19), 5, 4)

            'MIFARE用 COntrol
            Hex8_B4(BlockData(20), bData1, bData2, bData3, bData4)
            ' Byte 1 of block 20 picks the authentication key option with 96 or 97; any other
            ' value leaves both options as they were.
            If bData1 = 96 Then
                optAuthKeyA.Checked = True
            End If
            If bData1 = 97 Then
                optAuthKeyB.Checked = True
            End If
            ' The key text is the 12 characters starting at the third character of blocks 20 and
            ' 21 joined, which skips the two digits of byte 1. For blocks xx112233 and 44556677
            ' the key text is 112233445566.
            txtKeyA.Text = Mid(BlockData(20) & BlockData(21), 3, 12)
            Hex8_B4(BlockData(22), bData1, bData2, bData3, bData4)
            ' cmbCtrlA accepts indexes 0 to 2, and larger values fall back to 0.
            If bData1 < 3 Then
                cmbCtrlA.SelectedIndex = bData1
            Else
                cmbCtrlA.SelectedIndex = 0
            End If

        End If

        '動作モード
        Hex8_B4(BlockData(24), bData1, bData2, bData3, bData4)
        ' In block 24, byte 1 zero selects mode 0 and any other value mode 1, and byte 2 is
        ' clamped into numInterval's range. Bytes 3 and 4 are the Ctrl, Shift and Alt masks for
        ' the auto input and auto delete keys.
        If bData1 = 0 Then
            optMode0.Checked = True
        Else
            optMode1.Checked = True
        End If
        'インターバル・チェック時間
        If bData2 < numInterval.Minimum Then bData2 = CByte(numInterval.Minimum)
        If bData2 > numInterval.Maximum Then bData2 = CByte(numInterval.Maximum)
        numInterval.Value = bData2

        'Auto Input特殊キー
        'Ctrl
        If CheckBit(bData3, &H1) Then
            chkKey_Ctrl_AI.Checked = True
        Else
            chkKey_Ctrl_AI.Checked = False
        End If
        'Shift
        If CheckBit(bData3, &H2) Then
            chkKey_Shift_AI.Checked = True
        Else
            chkKey_Shift_AI.Checked = False
        End If
        'Alt
        If CheckBit(bData3, &H4) Then
            chkKey_Alt_AI.Checked = True
        Else
            chkKey_Alt_AI.Checked = False
        End If

        'Auto Delete特殊キー
        'Ctrl
        If CheckBit(bData4, &H1) Then
            chkKey_Ctrl_AD.Checked = True
        Else
            chkKey_Ctrl_AD.Checked = False
        End If
        'Shift
        If CheckBit(bData4, &H2) Then
            chkKey_Shift_AD.Checked = True
        Else
            chkKey_Shift_AD.Checked = False
        End If
        'Alt
        If CheckBit(bData4, &H4) Then
            chkKey_Alt_AD.Checked = True
        Else
            chkKey_Alt_AD.Checked = False
        End If

    End Function

    ''' <summary>
    ''' Rescans both the HID list and the serial list on demand.
    ''' </summary>
    Private Sub cmdScanUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScanUSB.Click

        ScanBoth()

    End Sub

    ''' <summary>
    ''' Scans HID devices and then serial ports, and sets which switch button can be used. With more
    ''' than one HID device it only warns and leaves the buttons as ScanUSB set them. Otherwise
    ''' SetFunctionEnable(False) runs for a HID device and then SetFunctionEnable(True) runs for a
    ''' serial port, so when both exist the serial state wins.
    ''' </summary>
    Private Sub ScanBoth()

        ScanUSB()
        ScanPort()

        If (cmbUSB.Items.Count > 1) Then
            MsgBox("複数のユニットが接続されています。" & ControlChars.Cr & "設定するユニットのみ接続して下さい")
        Else
            If (cmbUSB.Items.Count > 0) Then
                cmdSelect.Enabled = True
                Call SetFunctionEnable(False)
            Else
                cmdSelect.Enabled = False
            End If

            If (cmbComPort.Items.Count > 0) Then
                cmdRelease.Enabled = True
                Call SetFunctionEnable(True)
            Else
                cmdRelease.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds cmbUSB from the HID device list by binding a new DataTable whose DeviceInfo column
    ''' is shown and whose DevicePath column is the selected value. If a device with the same
    ''' description as the previously shown text is still present, it is selected again; otherwise
    ''' the first device is chosen. Any exception is swallowed.
    ''' </summary>
    Private Sub ScanUSB()

        Dim usbDevices As System.Collections.Generic.List(Of HidDeviceInfo)
        Dim strPrev As String
        Dim i As Integer
        Dim newIndex As Integer

        Try
            usbDevices = SwitchingKeyboardSerial.GetHidDeviceList(1240)

            newIndex = -1

            i = 0

            m_dt = Nothing

            m_dt = New DataTable()
            ' Save the old value in a temporary variable
            strPrev = cmbUSB.Text

            m_dt.Columns.Add("DeviceInfo")
            m_dt.Columns.Add("DevicePath")

            ' Fill the DataTable with the device file names.
            For Each myDeviceInfo As HidDeviceInfo In usbDevices
                Dim newRow As DataRow
                newRow = m_dt.NewRow()
                newRow("DeviceInfo") = myDeviceInfo.ToString()
                newRow("DevicePath") = myDeviceInfo.HidPath
                m_dt.Rows.Add(newRow)

                ' newIndex stays -1 until the first match, so later devices with the same text do
                ' not move the selection.
                If newIndex = -1 Then
                    If myDeviceInfo.ToString = strPrev Then
                        newIndex = i
                    End If
                End If
                i += 1
            Next
            ' Bind the DataTable to the ComboBox
            cmbUSB.DataSource = m_dt
            cmbUSB.DisplayMember = "DeviceInfo"
            cmbUSB.ValueMember = "DevicePath"

            If usbDevices.Count > 0 Then

                If newIndex = -1 Then
                    newIndex = 0
                End If
                cmbUSB.SelectedIndex = newIndex

                cmdSelect.Enabled = True
                grpHID.Enabled = True
                cmbUSB.Enabled = True
            Else
                cmbUSB.Enabled = False
                grpHID.Enabled = False
                cmdSelect.Enabled = False
            End If

            Application.DoEvents()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Switches the selected HID device to serial mode using its device path from ValueMember, with
    ''' the group boxes and buttons disabled during the switch. It then resets m_WaitCount and
    ''' starts timSelectHID. An empty list is refused at the start, and an exception re-enables only
    ''' cmdScanUSB.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        Try

            If (cmbUSB.Items.Count < 1) Then
                MsgBox("HIDモードのユニットが検出されていません")
                Exit Sub
            End If

            grpHID.Enabled = False
            grpRW.Enabled = False
            cmdSelect.Enabled = False
            cmdScanUSB.Enabled = False
            SwitchingKeyboardSerial.SwitchKeyboardToSerial(cmbUSB.SelectedValue.ToString)

            m_WaitCount = 0
            txtMessage.Text = ""
            lblVer.Text = ""
            timSelectHID.Start()


        Catch ex As Exception
            ExceptionProc(ex, "cmdSelect_Click()")
            cmdScanUSB.Enabled = True ' ユーザー操作許可
        End Try

    End Sub

    ''' <summary>
    ''' Switches the reader on the first word of cmbComPort, such as COM3, back to HID keyboard
    ''' mode, after disabling the controls. A failed switch shows a message asking to replug the
    ''' cable and returns. Success resets m_WaitCount, clears txtMessage and enables timReleaseHID.
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Sub cmdRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelease.Click

        Try

            SetFunctionEnable(False)
            grpHID.Enabled = False
            grpRW.Enabled = False
            cmdSelect.Enabled = False
            cmdScanUSB.Enabled = False
            'リーダライタ機能をHIDキーボードモードに移行

            If SwitchingKeyboardSerial.SwitchSerialToKeyboard(cmbComPort.Text.Split(New Char() {" "c})(0)) <> ReturnCode.Success Then
                MsgBox("ユニットとアクセスできませんでした" & ControlChars.Cr & "ユニットのUSBケーブルを一旦抜いて再度お試し下さい")
                Exit Sub
            End If
            m_WaitCount = 0
            txtMessage.Text = ""
            timReleaseHID.Enabled = True

        Catch ex As Exception

        End Try
    End Sub


End Class
