' Drives the reader-writer part of the settings form. The checkbox handler opens the COM port,
' handshakes, sends a one-byte payload that stops or restarts automatic reading, waits for a
' reply, and enables or disables the inventory, read and write sample buttons to match. The
' write-data handler encodes the typed text in code page 932, caps it at 32 bytes, and spreads it
' as 8-digit hex groups over the controls of flpWTCmdDataHex, setting numCNT_WT to the block
' count.
Option Strict Off
Option Explicit On
Imports ItemConfig

Partial Public Class frmRWSetting
    Inherits System.Windows.Forms.Form

#Region "変数定義"
	'リーダライター設定送受信クラス
#End Region

#Region "RWチェックボックス"
	''' <summary>
	''' Any failure restores the checkbox by negating Checked, so the box ends up matching the
	''' reader's actual mode.
	''' </summary>
	Private Sub chkRW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRW.Click
		Dim Ret As Int32
		Dim Data(1) As Byte

        '操作ボタン制御
        cmdScan.Enabled = False
        cmbComPort.Enabled = False
        txtMessage.Text = ""
        txtRW.Text = ""

		'RWと通信を確立するためCOMポートをオープン
		If Not ComOpen() Then
			txtMessage.Text = "リーダライタが利用できません"
            'COMポート接続失敗時
            '操作ボタン制御を解除
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
			'チェックボックスをもとに戻す
            chkRW.Checked = Not chkRW.Checked
            ' Leaves before ComClose, because the port never opened; the scan button and port list
            ' are re-enabled just above.
            Exit Sub
		End If

		'Rwとの通信を確立
		If Not HandshakeRW() Then
			' A failed handshake falls through to ComClose below, unlike a failed ComOpen.
			txtMessage.Text = "リーダライタが利用できません"
			MsgBox("リーダライタに接続できませんでした", MsgBoxStyle.Exclamation)
			'チェックボックスをもとに戻す
            chkRW.Checked = Not chkRW.Checked
		ElseIf chkRW.Checked = True Then
			'自動読み取り停止
			Data(0) = 1
            ' Payload byte 1 asks the reader to stop automatic reading; the unchecked branch sends
            ' 0 with the same two codes.
            If Not AsiRw.SendPacket(&HF3, &H80, 1, Data) Then
                txtMessage.Text = "リーダライタが利用できません"
                MsgBox("リーダライタが利用できません", MsgBoxStyle.Exclamation)
                'チェックボックスをもとに戻す
                chkRW.Checked = Not chkRW.Checked
            Else
                'パケット受信
                Ret = AsiRw.RecvPacket(1000, 0)
                ' A negative return from RecvPacket counts as no reply, and the toggle is undone.
                If Ret < 0 Then
                    txtMessage.Text = "リーダライタが利用できません"
                    MsgBox("リーダライタが利用できません", MsgBoxStyle.Exclamation)
                    'チェックボックスをもとに戻す
                    chkRW.Checked = Not chkRW.Checked
                Else
                    '自動読み取りを停止した場合はその旨を画面に表示
                    'RWｻﾝﾌﾟﾙを有効にする
                    txtRW.Text = "自動読み取り動作は停止しています。"
                    ' The sample buttons are enabled only after the reader has confirmed the stop.
                    btnInventory.Enabled = True
                    btnRead.Enabled = True
                    btnWrite.Enabled = True
                End If
            End If
        Else
            '自動読み取り開始
            Data(0) = 0
            If Not AsiRw.SendPacket(&HF3, &H80, 1, Data) Then
                txtMessage.Text = "リーダライタの占有解除失敗"
                MsgBox("リーダライタの電源を一旦切ると自動読み取り動作が再開します。", MsgBoxStyle.Exclamation)
                'チェックボックスをもとに戻す
                chkRW.Checked = Not chkRW.Checked
            Else
                'パケット受信
                Ret = AsiRw.RecvPacket(1000, 0)
                If Ret < 0 Then
                    txtMessage.Text = "リーダライタが利用できません"
                    MsgBox("リーダライタが利用できません", MsgBoxStyle.Exclamation)
                    'チェックボックスをもとに戻す
                    chkRW.Checked = Not chkRW.Checked
                Else
                    txtRW.Text = "リーダライタの占有を解除しました。自動読み取り動作を再開しました。"
                    'RWｻﾝﾌﾟﾙを無効にする
                    btnInventory.Enabled = False
                    btnRead.Enabled = False
                    btnWrite.Enabled = False
                End If
            End If
        End If

		'RWとの通信を切断
		ComClose()

        '操作ボタン制御を解除
        cmdScan.Enabled = True
        cmbComPort.Enabled = True
    End Sub
#End Region
#Region "前回設定読込ボタン"
    Private Sub btnLoadPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPrev.Click
        LoadSettingFromIniFile()
    End Sub
#End Region
	''' <summary>
	''' Returns True when every character takes two Shift-JIS bytes; for example "AB" gives 2 bytes
	''' for 2 characters, so False. An empty string gives 0 = 0, so True.
	''' </summary>
	Private Function IsFullWidth(ByVal s As String) As Boolean

		Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")

		If enc.GetByteCount(s) = (s.Length * 2) Then
			IsFullWidth = True
		Else
			IsFullWidth = False
		End If
	End Function

	Private Sub gridMap_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridMap.CellContentClick

	End Sub
#Region "Write がマスタになる点に対応するための修正 ---------------------------------------- 2013.11.25"
	''' <summary>
	''' Rebuilds the hex display on every edit. Only the first 32 encoded bytes are shown, even when
	''' the text encodes to more.
	''' </summary>
	Private Sub txtWriteData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWriteData.TextChanged
		Dim strWriteCmdData As String
		Dim binWriteCmdData() As Byte

		Dim bytWriteDataCount As Integer
		Dim i, InCnt, OutCnt As Integer

		Dim bControl As Control

		Dim strRegHex As String
		'--バイト数カウントのみ
		InCnt = 0


		'-----Write指令を作るためのデータを生成 20131124
		strWriteCmdData = txtWriteData.Text
		binWriteCmdData = System.Text.Encoding.GetEncoding(932).GetBytes(strWriteCmdData)

		'Writeサイズを検出
		bytWriteDataCount = binWriteCmdData.Length
		'データ長の最大数は32に制限する　20131124
		If bytWriteDataCount > 32 Then

			txtMessage.Text = "32Byteを超えるデータは切り捨てます。現在の入力データサイズ：" & bytWriteDataCount.ToString & "Byte"
			bytWriteDataCount = 32

		Else
			txtMessage.Text = ""
		End If
		' Rounds up to 4-byte blocks: 5 bytes gives Fix(4/4)+1 = 2, 32 gives 8, and empty text
		' gives Fix(-0.25)+1 = 1.
		numCNT_WT.Value = CInt(Fix((bytWriteDataCount - 1) / 4) + 1)


		'タグのブロック数に応じて変換先を再構成
		'変換を開始するのは、フレーム表示の最大数に応じて
		OutCnt = CByte(numCNT_WT.Value)


		'データをコンポーネントに割り付ける
		'----------------------------------------------------------------------------------------
		For Each bControl In flpWTCmdDataHex.Controls

			strRegHex = ""
			' Each control takes 4 bytes. Controls past the block count are filled with eight
			' spaces, which blanks them.
			If InCnt < OutCnt * 4 Then

				For i = 0 To 3

					' Bytes past the data are padded with "00". For example, "ABCDE" fills the
					' first control with "41424344" and the second with "45000000".
					If InCnt + i < binWriteCmdData.Length Then
						strRegHex = strRegHex & binWriteCmdData(InCnt + i).ToString("X2")
					Else
						strRegHex = strRegHex + "00"
					End If

				Next i
			Else
				strRegHex = "        "
			End If
			bControl.Text = strRegHex
			' The counter advances for every control, including the blanked ones, so the control
			' order maps directly to byte offsets.
			InCnt += 4
		Next bControl


	End Sub
#End Region

    Public Delegate Sub SimpleDelegate()

End Class
