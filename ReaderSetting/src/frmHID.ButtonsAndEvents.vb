' Form logic for the reader-settings window, triggered by buttons and control events. It writes
' hex data into consecutive tag memory blocks and verifies each one by reading it back. It also
' sounds the buzzer, saves and loads the block settings through INI files, reads the stored
' settings from the unit, and turns controls on or off by firmware version. Every hardware action
' opens the link with ComOpen, calls AsiRw, and ends with ComClose. The version read in
' ProcComPort is kept in m_Version and applied to the form by VerCtl. Long operations wrap their
' work in SetFunctionEnable(False)/(True).
Partial Public Class frmHID
    Inherits System.Windows.Forms.Form

    Public Delegate Sub SimpleDelegate()
    Private Enum ThreadMode
        None = 0
        Read
        Write
        [End]
    End Enum

#Region "Button"
    Private Sub btnWriteTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteTag.Click
        Dim sRet As Integer
        Dim sCount As Integer = 0
        Dim sBlock As Byte
        Dim sWTCount As Byte
        Dim j As Integer
        Dim i As Integer
        Dim uTagID As ULong
        Dim sOpt1 As Byte
        Dim sOpt2 As Byte
        Dim mWriteDataHex() As Byte
        ' The bytes come from the hex edit panel and are read four at a time per block. The array
        ' must hold at least sWTCount * 4 bytes.
        mWriteDataHex = GetHexEditByteArray(flpWTCmdDataHex)

        ' -------変数定義---------
        '   制御コマンド　CmdHex2 
        Dim arrCmd_Data_Len(1) As Byte
        '   送信データ　バイト　SendData
        Dim arrBlock_Data(4) As Byte
        Dim sReadData(16) As Byte
        ' -------変数定義---------

        Dim sSDLen As Byte

        Dim msg As String = ""

        Dim sVol As Byte = 0
        Dim stTagID(32) As Byte
        Dim stSensRes(255) As Byte
        Dim stSelRes(255) As Byte
        Dim sSensResLen As Short
        Dim sSelResLen As Short
        Dim sTagIDLen As Short

        Dim TimeOutCount As Integer = 0

        Dim sUID As String = ""

        txtMessage.Text = ""
        txtUID_WT.Text = ""

        ' ComOpen(True) comes before SetFunctionEnable(False), so a failed open returns with the
        ' controls still enabled.
        If ComOpen(True) = False Then
            Exit Sub
        End If

        txtMessage.Text = ""

        SetFunctionEnable(False)

        ' Polls for a tag up to 20 times, 200 ms apart. Each failed poll adds one ■ to the
        ' message, and DoEvents keeps the window repainting. A run that never detects a tag takes
        ' roughly four seconds.
        For j = 1 To 20
            ' For 15693, Inventory returns a 64-bit UID in uTagID. Otherwise Multi_Polling with
            ' sVol = 2 fills stTagID, and sTagIDLen holds its length. The lengths are reset before
            ' each attempt.
            If opt15693.Checked Then
                sRet = AsiRw.Inventory(uTagID, TimeOutCount)
            Else
                sVol = &H2
                sTagIDLen = 0
                sSensResLen = 0
                sSelResLen = 0

                sRet = AsiRw.Multi_Polling(sVol, sOpt1, sOpt2, stTagID, sTagIDLen, stSensRes, sSensResLen, stSelRes, sSelResLen, 65535, 0, 0, TimeOutCount, False)
            End If
            If sRet = 0 Then
                Exit For
            End If

            msg = msg + "■"
            txtMessage.Text = msg
            txtMessage.Update()
            Threading.Thread.Sleep(200)
            Application.DoEvents()
        Next

        If sRet <> 0 Then
            txtMessage.Text = "ＩＣタグを検出できませんでした。"
            Buzzer(False)
        Else

            txtMessage.Text = "ＩＣタグを検出しました。"
            txtUID_WT.Text = AsiRw.UID2Hex(uTagID)

            If opt15693.Checked Then
                ' Inventory, which if it is an obtained TagIDHEX string format
                txtUID_WT.Text = AsiRw.UID2Hex(uTagID)
            Else
                ' Converts the sTagIDLen bytes of stTagID into a hex string in sUID for display.
                Byte2HexStr(sUID, stTagID, sTagIDLen, 0)
                txtUID_WT.Text = sUID
            End If

            ' Block numbers are passed through CByte. sBlock + sCount must therefore stay within
            ' 0–255, or the conversion throws an OverflowException.
            sBlock = CByte(numBLK_WT.Value)
            sWTCount = CByte(numCNT_WT.Value)
            'While this loop sends from the above data sWTCount
            'In the block of Block From the sBlock
            sCount = 0
            ' Block sBlock + k takes bytes k*4 to k*4+3. For example, with sBlock = 4 and sWTCount
            ' = 2, block 4 gets bytes 0–3 and block 5 gets bytes 4–7.
            While sCount < sWTCount
                arrBlock_Data(0) = mWriteDataHex(sCount * 4)
                arrBlock_Data(1) = mWriteDataHex(sCount * 4 + 1)
                arrBlock_Data(2) = mWriteDataHex(sCount * 4 + 2)
                arrBlock_Data(3) = mWriteDataHex(sCount * 4 + 3)

                ' Each block gets up to three tries. A try succeeds only if the write, the
                ' read-back and the byte comparison all return 0.
                For i = 1 To 3
                    If opt15693.Checked Then
                        ' Type is non-contact IC information 15693
                        sRet = AsiRw.WriteSingleBlock( _
                                    CByte(sBlock + sCount), arrBlock_Data, uTagID, 0)
                    Else
                        ' Sending a block write request
                        sRet = AsiRw.TypeA_Write4( _
                                    CByte(sBlock + sCount), arrBlock_Data, TimeOutCount)
                    End If

                    If sRet = 0 Then
                        ' Write successful then also read for verification
                        If opt15693.Checked Then
                            ' Type is non-contact IC information 15693
                            sRet = AsiRw.ReadSingleBlock( _
                                        CByte(sBlock + sCount), _
                                        sReadData, _
                                        uTagID, ASI4API.OptionFlag.UID_DIRECT, 0)
                        Else
                            ' Block read specified quantity to the block of Expectations 
                            sRet = AsiRw.TypeA_Read( _
                                        CByte(sBlock + sCount), _
                                        1, _
                                        sReadData, _
                                        sSDLen, 0)
                        End If

                        If sRet = 0 Then
                            ' Write the value and then compare read values, to match
                            ' Continue the loop
                            For j = 0 To 3
                                If arrBlock_Data(j) <> sReadData(j) Then Exit For
                            Next
                            ' The compare loop ends with j at 4 only when all four bytes match.
                            ' An earlier exit leaves j at 3 or less, and code 7 marks the
                            ' mismatch so this attempt counts as failed and the block is retried.
                            If (j <= 3) Then
                                sRet = 7
                            End If
                        End If
                    End If

                    If sRet = 0 Then Exit For
                Next

                ' The first block that fails all three tries stops the loop. sCount then stays
                ' below sWTCount, so the success message below is skipped.
                If sRet <> 0 Then
                    txtMessage.Text = "ブロックメモリへの書き込みが正常に行えませんでした"
                    Call Buzzer(False)
                    Exit While
                End If
                sCount = sCount + 1
            End While

            If sCount >= sWTCount Then
                txtMessage.Text = "入力したデータをブロックメモリに書き込みました。"
                Call Buzzer(True)
            End If

        End If

        ' RF power is turned off before the port closes. This happens whether or not a tag was
        ' found.
        AsiRw.SetRFPower(False, 0)
        Call ComClose()

        SetFunctionEnable(True)
    End Sub
#End Region

#Region "Event"
    ''' <summary>
    ''' A value of 255 in numCheckUID is tied to the checkbox. Unchecking the box while the value is
    ''' 255 resets it to 0, so the value change does not tick the box again.
    ''' </summary>
    Private Sub chkNoSameID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoSameID.CheckedChanged
        numCheckUID.Enabled = Not chkNoSameID.Checked
        If chkNoSameID.Checked = False AndAlso numCheckUID.Value = 255 Then
            numCheckUID.Value = 0
        End If
    End Sub

    Private Sub numCheckUID_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCheckUID.ValueChanged
        ' Setting 255 ticks chkNoSameID. That fires the handler above, which then disables
        ' numCheckUID.
        If numCheckUID.Value = 255 Then
            chkNoSameID.Checked = True
        End If
    End Sub

    Private Sub btnSaveINI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveINI.Click
        Try
            ' The block data must pass EditBlockData before the dialog opens. Any exception in the
            ' save path is swallowed without a message.
            If EditBlockData(m_BlockData) = False Then
                Exit Sub
            End If

            ' The default file name is the assembly name plus ".ini". Load uses the same default,
            ' so a saved file is found again.
            dlgSaveFile.FileName = Me.GetType.Assembly.GetName.Name & ".ini"
            dlgSaveFile.Filter = "設定ファイル(*.ini)|*.ini|すべてのファイル(*.*)|*.*"
            dlgSaveFile.FilterIndex = 1
            dlgSaveFile.Title = "保存先の設定ファイルを設定してください"
            dlgSaveFile.RestoreDirectory = True
            dlgSaveFile.OverwritePrompt = True
            dlgSaveFile.CheckPathExists = True

            If dlgSaveFile.ShowDialog() = DialogResult.OK Then
                SaveSettings(m_BlockData, dlgSaveFile.FileName)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLoadINI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadINI.Click
        Try
            dlgLoadFile.FileName = Me.GetType.Assembly.GetName.Name & ".ini"
            dlgLoadFile.Filter = "設定ファイル(*.ini)|*.ini|すべてのファイル(*.*)|*.*"
            dlgLoadFile.FilterIndex = 1
            dlgLoadFile.Title = "読み取る設定ファイルを選択してください"
            dlgLoadFile.RestoreDirectory = True
            dlgLoadFile.CheckFileExists = True
            dlgLoadFile.CheckPathExists = True

            If dlgLoadFile.ShowDialog() = DialogResult.OK Then
                ' LoadSettings fills m_BlockData from the chosen file. Exceptions are discarded,
                ' just as in save.
                LoadSettings(m_BlockData, dlgLoadFile.FileName)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBuzzer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuzzer.Click
        ' Volume is the combo index plus one, so the first entry sends 1. Time is sent as the raw
        ' index.
        Dim BzVol As Integer = cmbBzVol2.SelectedIndex + 1
        Dim BzTime As Integer = cmbBuz2.SelectedIndex

        If ComOpen(True) = False Then
            Exit Sub
        End If

        SetFunctionEnable(False)

        If AsiRw.Buzzer(BzVol, BzTime, 0) = 0 Then
            txtMessage.Text = "ブザーを鳴動しました"
        Else
            txtMessage.Text = "ブザー鳴動でエラーが発生しました"
        End If

        Call ComClose()

        SetFunctionEnable(True)
    End Sub

    ''' <summary>
    ''' Gives OK/NG feedback only when chkBuz is checked. The sound goes through one of three
    ''' routes: the PC speaker, a Windows system sound, or the reader's own buzzer.
    ''' </summary>
    Private Sub Buzzer(ByVal IsOK As Boolean)
        Dim BzVol As Integer = 3
        Dim BzTime As Integer = 0
        Dim OpenFlag As Boolean = False

        Try

            If chkBuz.Checked = False Then
                Return
            End If

            If optBuz.Checked Then
                ' Sound PC sound function
                If IsOK Then
                    ' OK is a single 3000 Hz beep lasting 100 ms. NG is three 220 Hz beeps
                    ' separated by 30 ms pauses.
                    Console.Beep(3000, 100)
                Else
                    Console.Beep(220, 100)
                    Threading.Thread.Sleep(30)
                    Console.Beep(220, 100)
                    Threading.Thread.Sleep(30)
                    Console.Beep(220, 100)
                End If
            ElseIf optSound.Checked Then
                ' Sound Windows Sound
                If IsOK Then
                    System.Media.SystemSounds.Beep.Play()
                Else
                    System.Media.SystemSounds.Exclamation.Play()
                End If
            Else
                ' Sound card reader sound function
                If AsiRw.IsOpen = False Then
                    If ComOpen(True) = False Then
                        Exit Sub
                    End If
                    OpenFlag = True
                End If
                If IsOK Then
                    ' The reader buzzer always plays at volume 3, with time code 1 for OK and 12
                    ' for NG.
                    BzTime = 1
                Else
                    BzTime = 12
                End If

                Call AsiRw.Buzzer(BzVol, BzTime, 0)
                If OpenFlag Then
                    ComClose()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbComPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComPort.SelectedIndexChanged
        Call ProcComPort()
    End Sub

    ''' <summary>
    ''' Opening with ComOpen(False) reads the firmware version and the module type. The result is
    ''' then applied through VerCtl.
    ''' </summary>
    Private Sub ProcComPort()
        Dim AsiVer As String = ""
        Dim AsiBuf As String = ""
        Dim ModuleType As Short = 0

        Try
            If ComOpen(False) = False Then
                Exit Sub
            End If

            If AsiRw.GetVersion(AsiVer, AsiBuf, 128) = 0 Then
                ' The first character of the version is the major number and the next two are the
                ' minor. For example, "105" shows as "FW Ver:[1.05]" and stores m_Version = "105".
                lblVer.Text = "FW Ver:[" & Mid(AsiVer, 1, 1) & "." & Mid(AsiVer, 2, 2) & "]"
                m_Version = Mid(AsiVer, 1, 3)
                If Val(m_Version) > 100 Then
                    btnBuzzer.Enabled = True
                    grpBuzzer.Visible = True
                    optRWBuz.Enabled = True
                    optRWBuz.Visible = True
                    optRWBuz.Checked = True
                    ' With "105", Val gives 105, which is greater than 104, so grp14443A is
                    ' enabled here. VerCtl then resets these controls and sets their final state.
                    If Val(m_Version) > 104 Then
                        grp14443A.Enabled = True
                    Else
                        grp14443A.Enabled = False
                    End If
                Else
                    grp14443A.Enabled = False
                    btnBuzzer.Enabled = False
                    grpBuzzer.Visible = False
                    If optRWBuz.Checked Then
                        optSound.Checked = True
                    End If
                    optRWBuz.Enabled = False
                    optRWBuz.Visible = False
                End If

                ' The CtrlA controls are decided only here; VerCtl does not touch them. Below 110,
                ' the combo is forced back to index 0 and greyed out.
                If Val(m_Version) < 110 Then
                    lblCtrlA1.ForeColor = Color.Gray
                    lblCtrlA2.ForeColor = Color.Gray
                    cmbCtrlA.SelectedIndex = 0
                    cmbCtrlA.Enabled = False
                Else
                    lblCtrlA1.ForeColor = Color.Black
                    lblCtrlA2.ForeColor = Color.Black
                    cmbCtrlA.Enabled = True
                End If
            Else
                ' A failed GetVersion stores "000". VerCtl turns that into 0, which switches off
                ' every version-gated control.
                m_Version = "000"
                btnBuzzer.Enabled = False
                lblVer.Text = "Ver:[Sample]"
            End If

            ' Device model acquisition
            If AsiRw.GetModuleType(ModuleType, &HBB8, 0) <> 0 Then
                ' If the module query fails, the model falls back to AMI2000_A3445.
                m_RWModel = ASI4API.AsiModel.AMI2000_A3445
            Else
                m_RWModel = ModuleType
            End If

            Call ComClose()

            Call VerCtl()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Control functions for the different firmware versions
    ''' </summary>
    Private Sub VerCtl()
        Dim nVersion As Integer

        Try

            ' Val returns 0 when the string does not start with digits, so an unreadable version
            ' counts as the lowest level.
            nVersion = CInt(Val(m_Version))

            ' Every gated control is switched off first, and the checks below can only switch
            ' controls on. This way, repeated calls always start from the same state.
            grp14443A.Enabled = False
            btnBuzzer.Enabled = False
            grpBuzzer.Visible = False
            optRWBuz.Enabled = False
            optRWBuz.Visible = False

            btnBuzzer.Enabled = False

            chkMifareBLK.Enabled = False
            optAuthKeyA.Enabled = False
            optAuthKeyB.Enabled = False
            optAuthNone.Enabled = False

            ' For example, version 103 enables the buzzer (over 100) and the 14443A group (102 or
            ' higher). The MIFARE block and authentication options stay off until version 105.
            If nVersion > 100 Then
                btnBuzzer.Enabled = True
                grpBuzzer.Visible = True
                optRWBuz.Enabled = True
                optRWBuz.Visible = True
                optRWBuz.Checked = True
            Else
                ' Without the reader buzzer, a selection of that option is moved to the Windows
                ' sound option.
                If optRWBuz.Checked Then
                    optSound.Checked = True
                End If
            End If

            If nVersion >= 102 Then
                grp14443A.Enabled = True
            End If

            If nVersion >= 105 Then
                chkMifareBLK.Enabled = True

                grp14443A.Enabled = True

                optAuthKeyA.Enabled = True
                optAuthKeyB.Enabled = True
                optAuthNone.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "io"
    Private Sub MaskedTextBox2_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles MaskedTextBox2.MaskInputRejected
    End Sub

    ''' <summary>
    ''' Reads nLength hex pairs from the 1-based string, with each pair starting nUnit characters
    ''' after the previous one. For example, "0A 1B" with nUnit = 3 and nLength = 2 gives 0x0A and
    ''' 0x1B. Results are written into the caller's array.
    ''' </summary>
    Private Function Hex2Array(ByVal strHex As String, ByVal binArray() As Byte, ByVal nLength As Integer, ByVal nUnit As Integer) As Boolean

        Try
            Dim i As Integer
            Dim s As String
            Dim n As Integer

            For i = 1 To nLength
                n = (i - 1) * nUnit + 1
                s = Mid(strHex, n, 2)
                Try
                    ' The first pair that cannot be parsed as hex shows a message and returns
                    ' False. Bytes parsed before it stay in binArray.
                    binArray(i - 1) = Convert.ToByte(s, 16)
                Catch ex As Exception
                    MsgBox("入力したデータが不正です。")
                    Return False
                End Try
            Next i
        Catch ex As Exception

        End Try

        Return True

    End Function
#End Region

#Region "TypeA"
    Private Sub chkMifareBLK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMifareBLK.CheckedChanged
        ' The authentication options, the block position, the key box and config item 5 all follow
        ' this checkbox together.
        optAuthKeyA.Enabled = chkMifareBLK.Checked
        optAuthKeyB.Enabled = chkMifareBLK.Checked
        optAuthNone.Enabled = chkMifareBLK.Checked
        numBlockPosA.Enabled = chkMifareBLK.Checked
        txtKeyA.Enabled = chkMifareBLK.Checked
        m_ItemConfig(5).Enabled = chkMifareBLK.Checked
    End Sub
#End Region

#Region "Data Setting"
    Private Sub btnGetSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSetting.Click
        Dim sSendData(4) As Byte
        Dim RecvData() As Byte = Nothing
        Dim sRet As Integer
        Dim HexEditData(27) As String

        If ComOpen(False) = False Then
            Exit Sub
        End If

        ' Refresh repaints the form before the blocking send and receive.
        Refresh()

        ' Sends command F2 with sub-code 80 and a five-byte payload of zeros. If the send fails,
        ' the port is closed before the error is shown.
        If AsiRw.SendPacket(&HF2, &H80, 0, sSendData) = False Then
            Call ComClose()
            MsgBox("Send Error")
            Exit Sub
        End If

        ' A negative return means a communication error. Otherwise it is the received length, and
        ' only 112 bytes are accepted.
        sRet = AsiRw.RecvPacket(1000, 0)
        If sRet < 0 Then
            Buzzer(False)
            MsgBox("ユニットと通信中にエラーが発生しました。")
        Else
            AsiRw.GetRecvData(RecvData)
            If sRet = 112 Then
                Buzzer(True)
                Dim i As Integer
                ' 112 bytes form 28 blocks of 4 bytes. Each block becomes one 8-digit hex string;
                ' for example, bytes 01 02 0A FF give "01020AFF".
                For i = 0 To 27
                    HexEditData(i) = RecvData(i * 4).ToString("X2")
                    HexEditData(i) &= RecvData(i * 4 + 1).ToString("X2")
                    HexEditData(i) &= RecvData(i * 4 + 2).ToString("X2")
                    HexEditData(i) &= RecvData(i * 4 + 3).ToString("X2")
                Next
                PutBlockData(HexEditData)
                txtMessage.Text = "設定情報を取得しました"
            Else
                txtMessage.Text = "取得した設定情報が不正です"
            End If

        End If

        Call ComClose()
    End Sub

    Private Sub optNTag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNTag.CheckedChanged
        ' Selecting this option sets both the read start block and the write start block to 4.
        ' Deselecting it leaves them unchanged.
        If optNTag.Checked = True Then
            numBLK_RD.Value = 4
            numBLK_WT.Value = 4
        End If
    End Sub

#End Region

End Class
