' Switches a reader unit between autonomous (HID) mode and reader/writer mode, and provides the
' form's configuration, send and tag-test functions. Two timers poll once per tick until the unit
' reappears as a new COM port or as a USB device, and both count ticks in the shared m_WaitCount.
' EditBlockData turns the form controls into 26 rows of eight hex characters in m_BlockData, with
' a checksum in row 0. btnSendSetting_Click packs those rows and the inverted m_Code bytes into
' one packet. The inventory and block-read handlers open the port with ComOpen, poll for a tag,
' and always reach ComClose before showing results.
Option Strict Off
Option Explicit On

Imports ItemConfig

Partial Public Class frmHID
    Inherits System.Windows.Forms.Form

#Region "HID"
    ' 選択処理のタイマ
    Private Sub timSelectHID_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSelectHID.Tick
        Try
            ' The timer is stopped before doing any work, so a slow ScanPort cannot overlap the
            ' next tick. It is re-enabled only in the "not yet" branch, so a timeout or a
            ' swallowed exception leaves polling stopped.
            timSelectHID.Enabled = False
            m_WaitCount += 1
            ' m_WaitCount is shared with the release timer and only grows here. The 46th tick
            ' reports no response and stops polling.
            If (m_WaitCount > 45) Then
                MsgBox("ユニットからの反応がありません", MsgBoxStyle.OkOnly)
                cmdScanUSB.Enabled = True ' ユーザー操作許可
                Exit Sub ' 終了
            End If
            txtMessage.Text = txtMessage.Text & "■"
            ' Success is detected by the COM list growing after ScanPort, not by any reply from
            ' the unit. For example, with 2 ports before the scan and 3 after, the switch is
            ' treated as done.
            Dim nStartPortCount As Integer = cmbComPort.Items.Count ' COMポート数取得
            ScanPort() ' COMポートのスキャン
            If (cmbComPort.Items.Count > nStartPortCount) Then
                ' The message names the first entry of the rescanned list.
                txtMessage.Text = "自律動作を停止し、RWモードに変更しました。シリアルポート【 " & cmbComPort.Items(0).ToString & " 】でリーダライタとして利用可能です。"
                ScanUSB()
                grpRW.Enabled = True
                cmdScanUSB.Enabled = True ' ユーザー操作許可
                cmdRelease.Enabled = True
                cmdSelect.Enabled = False
                ' Which buzzer controls are enabled still depends on m_Version, so m_Version must
                ' be set before this call.
                SetFunctionEnable(True) ' バージョンの確認取れたらON
            Else
                timSelectHID.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' 通信関連の機器を利用できる状態にする
    ''' </summary>
    ''' <param name="bEna">True:有効、False:無効</param>
    ''' <remarks>通信関連の機器を利用できる状態にする</remarks>
    Private Sub SetFunctionEnable(ByVal bEna As Boolean)
        ' Val reads only the leading numeric part of m_Version, so "105" gives 105 and a
        ' non-numeric string gives 0, which takes the Else branch.
        btnSendSetting.Enabled = bEna
        btnGetSetting.Enabled = bEna
        btnWrite.Enabled = bEna
        btnInventory.Enabled = bEna
        btnReadTag.Enabled = bEna
        btnWriteTag.Enabled = bEna

        If Val(m_Version) > 100 Then
            btnBuzzer.Enabled = bEna ' ブザーON／OFFボタンの有効化を、バージョンによって変更する
            ' In this branch the RW buzzer option is enabled and checked whatever bEna is, so a
            ' call with False still selects it.
            optRWBuz.Enabled = True
            optRWBuz.Visible = True
            optRWBuz.Checked = True
            lblBuz.Enabled = True
        Else
            btnBuzzer.Enabled = False
            ' When the RW buzzer option cannot be used, the selection moves to optBuz, so a
            ' disabled option is never left as the checked one.
            If (optRWBuz.Checked = True) Then
                optBuz.Checked = True
            End If
            optRWBuz.Enabled = False
            lblBuz.Enabled = False
        End If
    End Sub

    ' 解放処理のタイマ
    Private Sub timReleaseHID_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timReleaseHID.Tick
        Try
            timReleaseHID.Enabled = False
            m_WaitCount += 1
            ' The release poll allows 60 ticks. Success here means ScanUSB found at least one USB
            ' device again, not a new COM port.
            If (m_WaitCount > 60) Then
                MsgBox("ユニットからの反応がありません", MsgBoxStyle.OkOnly)
                cmdScanUSB.Enabled = True ' ユーザー操作許可
                Exit Sub ' 終了
            End If
            txtMessage.Text = txtMessage.Text & "■"
            Application.DoEvents()
            Dim ComPort As String = cmbComPort.Text
            ScanUSB()
            If (cmbUSB.Items.Count > 0) Then
                txtMessage.Text = "RWモードを停止し、自律動作を開始しました"
                ScanPort()
                grpHID.Enabled = True
                cmdSelect.Enabled = True
                cmdRelease.Enabled = False
                cmdScanUSB.Enabled = True ' ユーザー操作許可
                ' Communication buttons come back only if a COM port is still listed after the
                ' rescan.
                If (cmbComPort.Items.Count > 0) Then
                    SetFunctionEnable(True) ' バージョンの確認取れたらON
                End If
            Else
                timReleaseHID.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills BlockData(0) to BlockData(25), each an eight-character hex string of four bytes, so
    ''' the array needs at least 26 elements. Rows 1 to 4 and 24 to 25 share one layout for all
    ''' versions. Rows 5 to 23 depend on Val(m_Version) &gt; 104. Row 0 is built last because it
    ''' holds the checksum of rows 1 to 24. A False return means a check failed, and rows filled
    ''' before that point keep their new values.
    ''' </summary>
    Private Function EditBlockData(ByRef BlockData() As String) As Boolean
        Dim ItemCount As Integer
        Dim Mode As Byte
        Dim Interval As Byte
        Dim SpaceHeight As Byte
        Dim SpaceWidth As Byte
        ' Scratch buffer that Hex2Array fills. Only bytes 0 to 5 are read back, for the Mifare
        ' key.
        Dim ByteCode(6) As Byte
        Dim Index As Integer
        Dim nSum As Integer

        ItemCount = Convert.ToInt32(numItemCount.Value)
        nSum = 0 ' チェックサム用合計値初期化

        '*****************************
        '1.動作情報	1行目
        '  ・ID衝突検知の有無と回数	UINT8	1byte
        '*****************************

        If chkNoSameID.Checked Then
            ' &HFF is used instead of a count when same-ID detection is switched off.
            Mode = &HFF
        Else
            Mode = Convert.ToByte(numCheckUID.Value)
        End If

        '  ・ブザー設定	UINT8	1byte
        Interval = CByte(cmbBuzzer.SelectedIndex)
        ' The low nibble holds the buzzer selection and the high nibble holds the startup buzzer
        ' selection. For example, indexes 2 and 1 give &H12.
        Interval = Interval + (CByte(cmbStartupBz.SelectedIndex) << 4)

        '  ・ブザー音量	UINT8	1byte
        SpaceHeight = CByte(cmbBzVol.SelectedIndex)

        '  ・読み取り対象	UINT8	1byte
        ' [0bit]	UIDの読み取り対象（0：OFF 1：ON）
        ' [1bit]	ItemConfigの読み取り対象（0：OFF 1：ON）
        ' [2bit]	ISO15693の読み取り対象（0：OFF 1：ON）
        ' [3bit]	MifareClassicの読み取り対象（0：OFF 1：ON）
        ' [4bit]	FeliCa(IDm)の読み取り対象（0：OFF 1：ON）
        ' [5bit]	FeliCa(ブロック)の読み取り対象（0：OFF 1：ON）
        ' [6-7bit]	未使用
        SpaceWidth = &H0
        ' Each read target sets its own bit, so the order of these checks does not matter. If no
        ' bit is set, the function returns before any row is written, leaving BlockData unchanged.
        If cmbUID.SelectedIndex > 0 Then SpaceWidth = SpaceWidth Or &H1 'UID
        If numItemCount.Value > 0 Then SpaceWidth = SpaceWidth Or &H2 'IB
        If chkFeliCaIDm.Checked = True Then SpaceWidth = SpaceWidth Or &H10 'FeliCaIDm
        If chkFeliCaBLK.Checked = True Then SpaceWidth = SpaceWidth Or &H20  'FeliCa Block
        If chkTypeA.Checked = True Then SpaceWidth = SpaceWidth Or &H4  'A
        If chkMifareBLK.Checked = True Then SpaceWidth = SpaceWidth Or &H8 'Mifare Block
        If SpaceWidth = &H0 Then
            MsgBox("ICの読み取り対象が選択されていません", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' Each byte becomes two upper-case hex digits. For example, 3, &H12, 2 and &H13 give
        ' "03120213".
        BlockData(1) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")

        '*****************************
        '2.読み取り情報	2行目
        '  ・連続検知モード時のレコード数	UINT8	1byte
        '  ・区切り文字	UINT8	1byte
        '  ・終端文字	UINT8	1byte
        '  ・引数Hex変換	UINT8	1byte
        '*****************************

        '  ・連続検知モード時のレコード数	UINT8	1byte
        Mode = Convert.ToByte(numItemCount.Value)

        ' デリミタの設定（"END","SPACE","COMMA","TAB","CR(CR+LF)","SEMICOLON"）
        '  ・区切り文字	UINT8	1byte ' [0]:なし 		[1]:半角スペース 		[2]:カンマ 		[3]:タブ 		[4]:CR（CR+LF） 		[5]:セミコロン
        Select Case (cmbDelimit.SelectedIndex)
            ' The list index becomes the ASCII code of the separator. The CR choice stores only
            ' &H0D.
            Case 0
                Interval = &H0 ' なし
            Case 1
                Interval = &H20 ' 半角スペース
            Case 2
                Interval = &H2C ' カンマ
            Case 3
                Interval = &H9 ' タブ
            Case 4
                Interval = &HD ' CR
            Case 5
                Interval = &H3B ' セミコロン
            Case Else
                Interval = &H0 ' End
        End Select

        ' ターミネータの設定（"END","SPACE","COMMA","TAB","CR(CR+LF)"）
        '  ・終端文字	UINT8	1byte ' [0]:なし 		[1]:半角スペース 		[2]:カンマ 		[3]:タブ 		[4]:CR（CR+LF） 
        Select Case (cmbTerminate.SelectedIndex)
            ' The terminator list has no semicolon entry, so index 5 or any unknown index gives 0.
            Case 0
                SpaceHeight = &H0 ' なし
            Case 1
                SpaceHeight = &H20 ' 半角スペース
            Case 2
                SpaceHeight = &H2C ' カンマ
            Case 3
                SpaceHeight = &H9 ' タブ
            Case 4
                SpaceHeight = &HD ' CR
            Case Else
                SpaceHeight = &H0
        End Select

        '  ・引数Hex変換	UINT8	1byte	[0]:OFF 		[1]:ON
        SpaceWidth = CByte(cmbHex.SelectedIndex)
        BlockData(2) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")

        '*****************************
        '3.キーボード情報　a～	3行目
        '  ・キー設定(UID)	UINT8	1byte
        '*****************************
        Mode = 0
        ' Modifier bits are kept only when their read target is enabled. Ctrl is 1, Shift is 2 and
        ' Alt is 4, so Ctrl+Alt gives 5.
        If cmbUID.SelectedIndex > 0 Then
            If chkKey_Ctrl_II.Checked Then Mode = Mode Or &H1
            If chkKey_Shift_II.Checked Then Mode = Mode Or &H2
            If chkKey_Alt_II.Checked Then Mode = Mode Or &H4
        End If

        Interval = 0
        If numItemCount.Value > 0 Then
            If chkKey_Ctrl_IB.Checked Then Interval = Interval Or &H1
            If chkKey_Shift_IB.Checked Then Interval = Interval Or &H2
            If chkKey_Alt_IB.Checked Then Interval = Interval Or &H4
        End If

        SpaceHeight = 0
        If chkFeliCaIDm.Checked Then
            If chkKey_Ctrl_FI.Checked Then SpaceHeight = SpaceHeight Or &H1
            If chkKey_Shift_FI.Checked Then SpaceHeight = SpaceHeight Or &H2
            If chkKey_Alt_FI.Checked Then SpaceHeight = SpaceHeight Or &H4
        End If

        SpaceWidth = 0
        If chkFeliCaBLK.Checked Then
            If chkKey_Ctrl_FB.Checked Then SpaceWidth = SpaceWidth Or &H1
            If chkKey_Shift_FB.Checked Then SpaceWidth = SpaceWidth Or &H2
            If chkKey_Alt_FB.Checked Then SpaceWidth = SpaceWidth Or &H4
        End If

        BlockData(3) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")

        '*****************************
        '4.ＩＣ（ブロック）毎の読み取り設定	4行目
        '  UINT8：ICタイプ
        '  UINT8：データ開始位置
        '  UINT8：読み取りByte数
        '  UINT8：FeliCa(IDm)の読み取り（0：OFF 1：ON）
        '*****************************
        Mode = CByte(cmbUID.SelectedIndex)
        ' Row 4 holds the UID type index, the start position, the byte count, and a 0/1 FeliCa IDm
        ' flag.
        Interval = Convert.ToByte(numUIDPos.Value)
        SpaceHeight = Convert.ToByte(numUIDBytes.Value)
        If chkFeliCaIDm.Checked Then
            SpaceWidth = 1
        Else
            SpaceWidth = 0
        End If
        BlockData(4) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")

        '*****************************
        '5.ＩＣ（ブロック）毎の読み取り設定	5～Ｎ-5行目
        '  ・ＩＣ（ブロック）読み取り設定	UINT32：7～8byte/IC
        '*****************************

        '*****************************
        '6.ＩＣ（ブロック）毎の読み取り設定	N-4行目
        '  ・FeliCaカードのブロックメモリ読み取り設定	UINT32：7～8byte
        '*****************************

        '*****************************
        '7.ＩＣ（ブロック）毎の読み取り設定	N-3行目
        '  ・MifareClassicカードのブロックメモリ読み取り設定	UINT32：7～8byte
        '*****************************

        '*****************************
        '8.ＩＣ（ブロック）毎の読み取り設定	N-2行目
        '  ・FeliCaカード＆Mifare認証設定	UINT8：4byte
        '*****************************

        '*****************************
        '9.任意の設定	N-1行目
        '  ・MifareClassic認証時のキー	UINT32：4～6byte
        '*****************************

        '*****************************
        '10.最終行（メンテナンス用パスワード行）
        '*****************************

        If Val(m_Version) > 104 Then
            ' バージョンシリーズ1.5
            Dim Strings As String

            ' 5行目	4-28H	 : 各種キー入力登録設定A()
            For Index = 0 To 3
                ' In the newer layout, up to four item settings take two rows each (rows 5 to 12).
                ' Mid splits the SettingHex string into its first and second eight characters, and
                ' unused slots are filled with zeros.
                If Index < ItemCount Then
                    Strings = m_ItemConfig(Index).SettingHex()
                    BlockData(Index * 2 + 5) = Mid(Strings, 1, 8)
                    BlockData(Index * 2 + 6) = Mid(Strings, 9, 8)
                Else
                    BlockData(Index * 2 + 5) = "00000000"
                    BlockData(Index * 2 + 6) = "00000000"
                End If
            Next

            ' 13行目	4-2DH	 : FeliCaカードのブロックメモリ読み取り設定
            If chkFeliCaBLK.Checked = True Then
                ' m_ItemConfig(4) supplies the FeliCa block settings and m_ItemConfig(5) the
                ' Mifare block settings. Each is replaced by sixteen zero characters when its
                ' checkbox is off.
                Strings = m_ItemConfig(4).SettingHex()
            Else
                Strings = "0000000000000000"
            End If
            BlockData(13) = Mid(Strings, 1, 8)
            BlockData(14) = Mid(Strings, 9, 8)

            ' 15行目	4-2FH	 : Mifareカードのブロックメモリ読み取り設定
            If chkMifareBLK.Checked = True Then
                Strings = m_ItemConfig(5).SettingHex()
            Else
                Strings = "0000000000000000"
            End If
            BlockData(15) = Mid(Strings, 1, 8)
            BlockData(16) = Mid(Strings, 9, 8)

            ' 17行目	4-31H	 : FeliCaカード＆Mifare認証設定
            Mode = Convert.ToByte(numBlockPosF.Value)
            Interval = Convert.ToByte(numBlockPosA.Value)
            SpaceHeight = 0
            SpaceWidth = 0
            BlockData(17) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")

            ' 【コードにブロック参照ID情報を追加】
            ' 18行目	4-34H	 : Felica参照ID情報A（system code / service code) 
            BlockData(18) = "00000000"
            ' Row 19 joins the two text boxes. Together they must start with eight hex digits,
            ' because the checksum and the send loop parse every row in 2-character pairs, so
            ' Hex2Array refuses anything shorter with its message.
            BlockData(19) = txtFeliCaSystemCode.Text & txtFeliCaServiceCode.Text
            If Hex2Array(BlockData(19), ByteCode, 4, 2) = False Then Return False

            ' 20行目	4-35H	 : Mifare参照ID情報A（key type / key1 / key2 / key3)
            If chkMifareBLK.Checked = True Then
                If optAuthKeyA.Checked = True Then
                    ' Key A is coded &H60 and key B &H61. With neither option chosen the code is
                    ' 0, which also skips the model check below.
                    Mode = &H60
                ElseIf optAuthKeyB.Checked = True Then
                    Mode = &H61
                Else
                    Mode = &H0
                End If

                ' A nonzero key type is accepted only for the three listed models in m_RWModel.
                If (m_RWModel <> ASI4API.AsiModel.AMI2400) And (m_RWModel <> ASI4API.AsiModel.AMI2450) And (m_RWModel <> ASI4API.AsiModel.NEX5000S) And (Mode <> &H0) Then
                    MsgBox("MifareClassic認証に非対応のモデルです", MsgBoxStyle.Exclamation)
                    Return False
                End If
                ' The six key bytes are split across two rows. For example, key A with
                ' FFFFFFFFFFFF gives row 20 "60FFFFFF" and row 21 "FFFFFF00".
                If Hex2Array(txtKeyA.Text, ByteCode, 6, 3) = False Then
                    MsgBox("MifareClassicの認証キーが不正です", MsgBoxStyle.Exclamation)
                    Return False
                End If
                Interval = ByteCode(0)
                SpaceHeight = ByteCode(1)
                SpaceWidth = ByteCode(2)
                BlockData(20) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")
                Mode = ByteCode(3)
                Interval = ByteCode(4)
                SpaceHeight = ByteCode(5)
                SpaceWidth = &H0
                BlockData(21) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")
            Else
                BlockData(20) = "00000000"
                BlockData(21) = "00000000"
            End If

            '-------------------------
            ' 「管理モード」の追加処理
            '-------------------------
            Mode = CByte(cmbCtrlA.SelectedIndex)
            Interval = 0
            SpaceHeight = 0
            SpaceWidth = 0

            ' 22行目	4-36H	 : レジスター制御
            BlockData(22) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")

            ' 【ブロック追加：自動更新データ】
            ' 23行目	4-37H	 : 自動更新データ１（アドレス１・データ１）
            BlockData(23) = "00000000"

        Else
            ' バージョンシリーズ1.0
            Dim Strings As String

            ' 5行目	4-28H	 : Data A
            For Index = 0 To 7
                ' In the older layout, up to eight items fill rows 5 to 20, FeliCa block settings
                ' fill rows 21 and 22, and the ID codes go in row 23. This layout has no Mifare
                ' rows.
                If Index < ItemCount Then
                    Strings = m_ItemConfig(Index).SettingHex()
                    BlockData(Index * 2 + 5) = Mid(Strings, 1, 8)
                    BlockData(Index * 2 + 6) = Mid(Strings, 9, 8)
                Else
                    BlockData(Index * 2 + 5) = "00000000"
                    BlockData(Index * 2 + 6) = "00000000"
                End If
            Next

            ' 21行目	4-2DH	 : FeliCaカードのブロックメモリ読み取り設定
            If chkFeliCaBLK.Checked = True Then
                Strings = m_ItemConfig(4).SettingHex()
            Else
                Strings = "0000000000000000"
            End If
            BlockData(21) = Mid(Strings, 1, 8)
            BlockData(22) = Mid(Strings, 9, 8)

            ' Add ID参照ID入れる場所が無いので追加
            BlockData(23) = txtFeliCaSystemCode.Text & txtFeliCaServiceCode.Text
            If Hex2Array(BlockData(23), ByteCode, 4, 2) = False Then Return False
        End If

        ' Mode
        If optMode0.Checked Then
            ' Row 24 is shared by both layouts: mode 0 or 1, interval, Type A modifier keys, and
            ' Mifare block modifier keys.
            Mode = 0
        Else
            Mode = 1
        End If

        ' Interval
        Interval = Convert.ToByte(numInterval.Value)

        '  ・キー設定(A)	UINT8	1byte
        SpaceHeight = 0
        If chkTypeA.Checked = True Then
            If chkKey_Ctrl_AI.Checked Then SpaceHeight = SpaceHeight Or &H1
            If chkKey_Shift_AI.Checked Then SpaceHeight = SpaceHeight Or &H2
            If chkKey_Alt_AI.Checked Then SpaceHeight = SpaceHeight Or &H4
        End If

        If chkMifareBLK.Checked = True Then
            ' Mifareカードのブロックメモリ読み取り設定
            SpaceWidth = 0
            If chkKey_Ctrl_AD.Checked Then SpaceWidth = SpaceWidth Or &H1
            If chkKey_Shift_AD.Checked Then SpaceWidth = SpaceWidth Or &H2
            If chkKey_Alt_AD.Checked Then SpaceWidth = SpaceWidth Or &H4
        Else
            SpaceWidth = 0
        End If

        BlockData(24) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")
        BlockData(25) = "00000000"

        ' チェックサム
        Mode = 1
        For Index = 1 To 24 ' 1～24行目の合計値
            nSum += Convert.ToInt32(Mid(BlockData(Index), 1, 2), 16)
            nSum += Convert.ToInt32(Mid(BlockData(Index), 3, 2), 16)
            nSum += Convert.ToInt32(Mid(BlockData(Index), 5, 2), 16)
            nSum += Convert.ToInt32(Mid(BlockData(Index), 7, 2), 16)
        Next

        Interval = &H64
        SpaceHeight = CByte(nSum And &HFF)
        SpaceWidth = &H0
        BlockData(0) = Mode.ToString("X2") & Interval.ToString("X2") & SpaceHeight.ToString("X2") & SpaceWidth.ToString("X2")

        Return True
    End Function

#Region "INI file"

    ''' <summary>
    ''' A blank result becomes -1. Otherwise Val reads only the leading number, so "12abc" gives 12
    ''' and "abc" gives 0.
    ''' </summary>
    Private Function READ_INI_FILE_INT(ByVal strSection As String, ByVal strKey As String, ByVal nDefault As Integer, Optional ByVal optPath As String = "") As Integer
        Dim rtn As String = READ_INI_FILE(strSection, strKey, nDefault.ToString, optPath)
        ' READ_INI_FILE returns an empty string after an exception or when the key exists with a
        ' blank value. A missing key gives nDefault as text instead.
        If rtn = "" Then
            Return -1
        End If

        Return CInt(Val(rtn))
    End Function

    Private Function READ_INI_FILE(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, Optional ByVal optPath As String = "") As String
        Dim strIniPath As String = ""
        Dim ret As New System.Text.StringBuilder
        Try
            ' GetPrivateProfileString cuts values to fit the 256-character buffer.
            ret.Capacity = 256
            If optPath = "" Then
                ' Without optPath, the file is an .ini named after the assembly, placed in the
                ' startup folder.
                strIniPath = System.Windows.Forms.Application.StartupPath + "\" + Me.GetType.Assembly.GetName.Name + ".ini"
            Else
                strIniPath = optPath
            End If
            GetPrivateProfileString(strSection, strKey, strDefault, ret, ret.Capacity, strIniPath)
        Catch ex As Exception
            ExceptionProc(ex, "READ_INI_FILE()", True)
            Return ""
        End Try
        Return ret.ToString
    End Function

    Private Sub WRITE_INI_FILE(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String, Optional ByVal optPath As String = "")
        Dim strIniPath As String = ""

        Try
            If optPath = "" Then
                strIniPath = System.Windows.Forms.Application.StartupPath + "\" + Me.GetType.Assembly.GetName.Name + ".ini"
            Else
                strIniPath = optPath
            End If
            ' WritePrivateProfileString returns zero on failure. That is turned into an exception
            ' which ExceptionProc handles, so callers get no failure result.
            Dim RetSize As Int32 = WritePrivateProfileString(strSection, strKey, strValue, strIniPath)
            If RetSize = 0 Then
                Throw New System.Exception("INIファイルの書き込みに失敗しました。")
            End If
        Catch ex As Exception
            ExceptionProc(ex, "WRITE_INI_FILE()", True)
        End Try
    End Sub

#End Region

#End Region

#Region "共通機能"
    ''' <summary>
    ''' Nothing is sent unless EditBlockData succeeds. The 26 rows fill bytes 0 to 103 of the
    ''' packet.
    ''' </summary>
    Private Sub btnSendSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendSetting.Click

        Dim sendata(256) As Byte

        If EditBlockData(m_BlockData) = False Then Exit Sub

        For lp As Integer = 0 To 25
            sendata((lp * 4) + 0) = Convert.ToByte(Mid(m_BlockData(lp), 1, 2), 16)
            sendata((lp * 4) + 1) = Convert.ToByte(Mid(m_BlockData(lp), 3, 2), 16)
            sendata((lp * 4) + 2) = Convert.ToByte(Mid(m_BlockData(lp), 5, 2), 16)
            sendata((lp * 4) + 3) = Convert.ToByte(Mid(m_BlockData(lp), 7, 2), 16)
        Next
        For lp As Integer = 0 To 7
            ' Each of the eight m_Code values is stored bitwise inverted with Not, at bytes 104 to
            ' 111. The &H70 length argument below is 112, which covers exactly bytes 0 to 111.
            sendata(lp + 104) = Not m_Code(lp)
        Next

        ' SET CONFIG FILE    26 * 4 [Setting] + 8 [Password] = 112
        If ComOpen(False) Then
            Me.Refresh()
            ' コマンドの送信
            If AsiRw.SendPacket(&HF1, &H80, &H70, sendata) = False Then
                ComClose()
                MsgBox("Send Error", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' A negative result from RecvPacket is reported as a failure. SaveSettings still runs
            ' afterwards, and it is skipped only when SendPacket fails or ComOpen fails.
            If AsiRw.RecvPacket(1000, 0) < 0 Then
                MsgBox("設定情報のユニットへの送信中にエラーが発生しました。", MsgBoxStyle.OkOnly)
            Else
                txtMessage.Text = "設定内容を登録しました。自律動作を行う場合は動作モードを自律モードに変更して下さい"
            End If
            ComClose()
            SaveSettings(m_BlockData, "")
        End If

    End Sub

#End Region

#Region "ISO15693インベントリー"
    ''' <summary>
    ''' Makes up to 20 attempts 200 ms apart, using ISO15693 Inventory or protocol-2 Multi_Polling.
    ''' The buttons stay disabled during polling, and the port is closed before results are shown.
    ''' </summary>
    Private Sub btnInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInventory.Click
        Dim ret As Integer
        Dim uid As UInt64
        Dim Message As String = ""
        Dim Message1 As String = ""
        Dim i As Integer
        Dim Flags As Byte = 0
        Dim nNum As Byte
        Dim nProto As Byte
        Dim nData As Short
        Dim Data(0 To 32) As Byte
        Dim RemData(255) As Byte
        Dim RemLen(255) As Byte

        txtMessage.Text = ""
        txtUID.Text = ""
        ' コネクトされていない場合は、終了する
        If ComOpen(True) = False Then
            txtMessage.Text = "リーダライタが利用できません"
            cmbComPort.Enabled = True
            Exit Sub
        End If

        txtMessage.Text = ""
        SetFunctionEnable(False)

        ' インベントリコマンドの送信
        For i = 1 To 20 ' 20 * 200mS is LIMIT
            If opt15693.Checked Then
                ret = AsiRw.Inventory(uid, 0)
            Else
                nProto = 2 ' ISO14443 タイプB
                nData = 0 ' 消費データ数
                ret = AsiRw.Multi_Polling(nProto, nNum, Flags, Data, nData, RemData, 0, RemLen, 0, &HFFFF, 0, 0, 0, True)
            End If

            ' The loop stops at the first zero result, so ret afterwards holds the last attempt's
            ' result.
            If ret = 0 Then Exit For
            Threading.Thread.Sleep(200)
            Message = Message & "■"
            txtMessage.Text = Message
            txtMessage.Update()
            Application.DoEvents()
        Next
        SetFunctionEnable(True)

        ComClose()

        If ret = 0 Then
            txtMessage.Text = "ＩＣタグを検出しました。"
            If opt15693.Checked Then
                txtUID.Text = UID2Hex(uid)
            Else
                ' Multi_Polling reports in nData how many ID bytes are in Data, and only those
                ' bytes are shown.
                Byte2HexStr(Message1, Data, nData)
                txtUID.Text = Message1
            End If
            Buzzer(True)
        Else
            txtMessage.Text = "ＩＣタグを検出できませんでした。"
            Buzzer(False)
        End If
    End Sub

    ''' <summary>
    ''' Formats a_nSize bytes starting at a_nOffset as two-digit hex. For example, {&amp;H0A,
    ''' &amp;HFF} gives "0AFF", and a size of 0 gives an empty string.
    ''' </summary>
    Private Sub Byte2HexStr(ByRef a_strDes As String, ByVal a_btSrc() As Byte, ByVal a_nSize As Integer, Optional ByVal a_nOffset As Integer = 0)
        Dim l As Integer
        Dim e As Integer

        e = a_nOffset + a_nSize - 1

        a_strDes = ""
        For l = a_nOffset To e
            a_strDes = a_strDes & Hex(a_btSrc(l)).PadLeft(2, "0"c)
        Next
    End Sub

    Private Function UID2Hex(ByVal uid As ULong) As String
        ' Produces 16 upper-case digits padded with zeros, so 1 becomes "0000000000000001".
        Return uid.ToString("X16")
    End Function

#End Region

#Region "ISO15693ブロック読取り"
    ''' <summary>
    ''' Polls for a tag as the inventory handler does. It then reads blocks with ReadMultiBlock for
    ''' ISO15693 or with repeated TypeA_Read calls otherwise, and shows four bytes per hex cell.
    ''' </summary>
    Private Sub btnReadTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadTag.Click
        Dim ret As Integer
        Dim uid As UInt64
        Dim Data(256) As Byte
        Dim Block As Integer
        Dim StepSize As Integer
        Dim Cnt As Integer
        Dim nDataOffset As Integer = 0
        Dim Message2 As String = ""
        Dim i As Integer
        Dim Message As String = ""

        Dim nProto As Byte = 0
        Dim nNum As Byte
        Dim Flags As Byte
        Dim Data1(0 To 32) As Byte
        Dim RemData(255) As Byte
        Dim RemLen(255) As Byte
        Dim nData1 As Short
        Dim nSuccess As Short
        Dim nFail As Short

        Dim Data2(255) As Byte
        Dim RemLen2 As Byte
        Dim nBlockIndex As Integer = 0
        Dim nRD As Integer = 0
        Dim Message1 As String = ""

        Try

            txtMessage.Text = ""
            txtUID_RD.Text = ""
            txtReadData.Text = ""

            ' 未接続の場合、接続する
            If ComOpen(True) = False Then
                Exit Sub
            End If

            txtMessage.Text = ""

            SetFunctionEnable(False)

            ' インベントリコマンドの送信
            For i = 1 To 20 ' 20 * 200mS is LIMIT
                If opt15693.Checked Then
                    ret = AsiRw.Inventory(uid, nRD)
                Else
                    nProto = 2 ' ISO14443 タイプB
                    nData1 = 0 ' 消費データ数
                    nSuccess = 0
                    nFail = 0
                    ret = AsiRw.Multi_Polling(nProto, nNum, Flags, Data1, nData1, RemData, nSuccess, RemLen, nFail, &HFFFF, 0, 0, nRD, False)
                End If

                If ret = 0 Then
                    Exit For
                End If

                Message = Message & "■"
                txtMessage.Text = Message
                Application.DoEvents()
                Threading.Thread.Sleep(200)
            Next i

            ' IDが検出できた場合（i:"■"の数が１～２０）
            ' ブロックの読み出し
            If ret = 0 Then

                txtMessage.Text = "ＩＣタグを検出しました。"
                If opt15693.Checked Then
                    txtUID_RD.Text = AsiRw.UID2Hex(uid)
                Else
                    Byte2HexStr(Message1, Data1, nData1)
                    txtUID_RD.Text = Message1
                End If
                Block = Convert.ToInt32(numBLK_RD.Value)
                Cnt = Convert.ToInt32(numCNT_RD.Value)

                ' ブロックの読み出し
                If opt15693.Checked Then
                    ' The start block and the count are narrowed to Byte for the call.
                    ret = AsiRw.ReadMultiBlock(CByte(Block), CByte(Cnt), Data, uid, ASI4API.OptionFlag.UID_DIRECT, nRD)
                    StepSize = 4 ' ISO15693　ブロックサイズは1ブロック辺り4Byte
                Else
                    StepSize = 4
                    ' Each Type A read copies 16 bytes, four blocks, into Data, so the start block
                    ' and the count move by 4. Data holds 257 bytes, so at most 16 reads fit.
                    While (Cnt > 0)
                        ' 16バイト毎に読み込む
                        ret = AsiRw.TypeA_Read(CByte(Block), 1, Data2, RemLen2, nRD)
                        If ret <> 0 Then
                            Exit While
                        End If
                        Cnt -= 4
                        Block += 4

                        Buffer.BlockCopy(Data2, 0, Data, nBlockIndex, 16)
                        nBlockIndex += 16
                    End While

                    ' Cnt is rounded up to a whole number of four-block reads, so the display
                    ' covers everything that was copied. For example, 5 gives Fix(8/4)*4 = 8.
                    Cnt = CInt(Fix((Convert.ToInt32(numCNT_RD.Value) + 3) / 4) * 4)
                End If

                If ret = 0 Then
                    ' Each hex cell shows four bytes while the offset is below Cnt*4 and is greyed
                    ' out beyond that. For example, Cnt 2 fills the first two cells. The text view
                    ' uses Chr of every byte shown.
                    For Each CTRL As Control In flpRDCmdDataHex.Controls
                        Dim TmpStr As String = ""
                        If nDataOffset < Cnt * StepSize Then
                            For i = 0 To 3
                                TmpStr = TmpStr & Data(nDataOffset + i).ToString("X2")
                                Message2 = Message2 & Chr(Data(nDataOffset + i))
                            Next
                            CTRL.BackColor = Color.White
                        Else
                            TmpStr = "        "
                            CTRL.BackColor = Color.LightGray
                        End If

                        CTRL.Text = TmpStr
                        nDataOffset += 4
                    Next
                    txtReadData.Text = Message2
                    txtMessage.Text = "ブロックメモリを読み取りました。"
                    Buzzer(True)
                Else
                    txtMessage.Text = "ブロックメモリの読み取りができませんでした。"
                    Buzzer(False)
                End If

            Else
                txtMessage.Text = "ＩＣタグを検出できませんでした。"
                Buzzer(False)
            End If

            ' RF power is switched off and the port closed on every path, including the exception
            ' path.
            AsiRw.SetRFPower(False, 0)
            ComClose()
            SetFunctionEnable(True)
        Catch ex As Exception
            ExceptionProc(ex, "btnReadTag_Click()")
            AsiRw.SetRFPower(False, 0)
            ComClose()
        End Try
        ' This runs even after an exception above, so the buttons are not left disabled. The
        ' early exit before SetFunctionEnable(False) skips it.
        SetFunctionEnable(True)
    End Sub
#End Region

#Region "コピー機能 / 変換機能"
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim i As Integer
        txtWriteData.Text = txtReadData.Text
        ' Copies the first eight hex cells from the read panel to the write panel, along with the
        ' text.
        For i = 0 To 7
            flpWTCmdDataHex.Controls(i).Text = flpRDCmdDataHex.Controls(i).Text
        Next
    End Sub
#End Region

#Region "ブロックへの書き込み"
    Private Sub txtWriteData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWriteData.TextChanged
        Dim binWriteCmdData() As Byte
        Dim strWriteCmdData As String
        Dim i As Integer
        Dim j As Integer = 0

        strWriteCmdData = txtWriteData.Text

        ' 文字列→Shift_JISのbyte列への変換
        binWriteCmdData = System.Text.Encoding.GetEncoding(932).GetBytes(strWriteCmdData)

        Dim DataLength As Integer = binWriteCmdData.Length

        If DataLength > 32 Then
            txtMessage.Text = "32Byteを超えるデータは切り捨てます。現在の入力データサイズ：" & DataLength.ToString & "Byte"
            DataLength = 32
        Else
            txtMessage.Text = ""
        End If

        ' 切り上げ
        numCNT_WT.Value = CInt(Fix((DataLength - 1) / 4) + 1)
        Dim Cnt As Integer = Convert.ToByte(numCNT_WT.Value)

        For Each CTRL As Control In flpWTCmdDataHex.Controls
            Dim TmpStr As String = ""
            If j < Cnt * 4 Then
                For i = 0 To 3
                    ' Bytes past the end of the text are shown as "00", so the last used cell is
                    ' always eight digits.
                    If (j + i) < binWriteCmdData.Length Then
                        TmpStr = TmpStr & binWriteCmdData(j + i).ToString("X2")
                    Else
                        TmpStr = TmpStr & "00"
                    End If
                Next
            Else
                TmpStr = "        "
            End If
            CTRL.Text = TmpStr
            j += 4
        Next
    End Sub

    ''' <summary>
    ''' Joins the text of every child control, then turns each pair of characters into one byte.
    ''' Integer division drops an odd trailing character, and an empty panel gives a zero-length
    ''' array.
    ''' </summary>
    Private Function GetHexEditByteArray(ByVal BaseControl As Control) As Byte()
        Dim HexString As String = ""

        ' 編集している文字列をすべて読み込む
        For Each CTRL As Control In BaseControl.Controls
            HexString &= CTRL.Text
        Next

        ' Byte配列に変換する
        Dim Barray(HexString.Length \ 2 - 1) As Byte
        Dim i As Integer = 0
        For i = Barray.GetLowerBound(0) To Barray.GetUpperBound(0)
            Barray(i) = Convert.ToByte(HexString.Substring(i * 2, 2), 16)
        Next

        Return Barray
    End Function

#End Region

End Class
