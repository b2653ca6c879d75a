' Shows and edits where up to ten items sit in a grid of four cells per row, and talks to a serial
' reader/writer to send or fetch settings blocks, find a tag, write a tag in steps, and read or
' write raw blocks. DispMap paints or clears one item's cells from its start and length in m_Map.
' Handlers that move or select items clear every item with DispMap(0) and then paint with
' DispMap(1), so overlaps resolve in index order. The tag write is a loop: AsyncRunCommand starts
' BackgroundWorker1, DoWork does one step, and RunWorkerCompleted marshals to UpdateOnCompleted,
' which shows progress and calls AsyncRunCommand again until ProcessEnabled is False. The button
' handlers that reach the reader call ComOpen, then HandshakeRW, then ComClose, and turn their
' buttons off while this runs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmRWSetting
    Inherits System.Windows.Forms.Form

#Region "配置情報表示"
    '配置設定の表示をカスタマイズしたせいで結構複雑になっている

    '上記で選択された場所を青色に変更する
    '第一引数を１にした場合、該当セルのカラーを付与する、０の場合灰色に戻す
    Private Sub DispMap(ByVal Flag As Integer, ByVal Index As Integer)
        ' Flag 1 writes this item's character from strNumbers only into empty cells, so the item
        ' painted first keeps a shared cell. Flag 0 blanks only cells that still show this item's
        ' character, so clearing one item does not erase another item's cells.
        Dim nReadPos As Integer           'セル開始位置
        Dim rowPos, colPos As Integer       'グリッドの座標
        Dim strSetData As String            'セルに表示するデータ
        Dim row As DataGridViewRow

        'セル初期データとして管理
        strSetData = Mid(strNumbers, Index + 1, 1)

        '使用しないアイテムの場合は表示しない
        If Flag = 1 And m_ItemSelect(Index).Enabled = False Then
            ' Only painting skips disabled items. Clearing still runs for them, so their cells are
            ' released when they are disabled.
            Exit Sub
        End If

        '警告メッセージをクリア
        txtMessage.Text = ""

        ' m_Map(Index, 0) is the start offset and m_Map(Index, 1) is the byte count. Positions are
        ' 1-based and run from start+1 to start+count. A count of zero or less paints nothing.
        For i As Integer = 1 To m_Map(Index, 1)
            nReadPos = m_Map(Index, 0) + i

            'グリッドの座標を設定
            colPos = (nReadPos - 1) Mod 4 + 1
            ' There are four cells per row, with 1-based column and row. For example, start 5 and
            ' count 4 give positions 6 to 9. Position 6 maps to column 2, row 2, position 8 to
            ' column 4, row 2, and position 9 to column 1, row 3.
            rowPos = ((nReadPos - 1) \ 4) + 1

            ' A position past the last grid row is not painted, only reported. The loop keeps
            ' going, so the message stays if any later position also overruns.
            If rowPos <= gridMap.RowCount Then
                row = gridMap.Rows(rowPos - 1)
                ' A cleared cell goes gray in both its normal and selected styles, so selecting it
                ' does not show a different color.
                If Flag = 0 Then
                    'キレイにUncheckする
                    If row.Cells(colPos - 1).Value.ToString = strSetData Then
                        row.Cells(colPos - 1).Value = ""
                        row.Cells(colPos - 1).Style.BackColor = Color.Gray
                        row.Cells(colPos - 1).Style.SelectionBackColor = Color.Gray
                    End If
                Else
                    'キレイにcheckする
                    If row.Cells(colPos - 1).Value.ToString = "" Then
                        row.Cells(colPos - 1).Value = strSetData
                        ' The item currently checked in m_ItemSelect is painted cyan and the other
                        ' painted items white. This is why selection changes trigger a full clear
                        ' and repaint.
                        If m_ItemSelect(Index).Checked = True Then
                            row.Cells(colPos - 1).Style.SelectionBackColor = Color.Cyan
                            row.Cells(colPos - 1).Style.BackColor = Color.Cyan
                        Else
                            row.Cells(colPos - 1).Style.SelectionBackColor = Color.White
                            row.Cells(colPos - 1).Style.BackColor = Color.White
                        End If
                    End If
                End If
                row = Nothing
            Else
                'グリッドの行数を超えていたらエラー
                txtMessage.Text = "112バイト(28Block)を超えた設定があります"
            End If
        Next i
    End Sub
#End Region
#Region "INIファイル取得"

    'iniファイルから読み込み
    Private Function READ_INI_FILE_INT(ByVal strSection As String, ByVal strKey As String, ByVal nDefault As Integer) As Integer
        ' The default goes through as text, so an empty result means the read failed
        ' (READ_INI_FILE returns "" after an exception) or the key is present with a blank value.
        ' Both return -1. Val reads the leading number, so "12abc" gives 12 and text with no
        ' number gives 0.
        Dim strDefault = nDefault.ToString
        Dim result = READ_INI_FILE(strSection, strKey, strDefault)

        If result = "" Then
            Return -1
        Else
            Return Val(result)
        End If
    End Function

    'iniファイルから読み込み
    Private Function READ_INI_FILE(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String) As String
        Dim RetSize As Integer
        Dim strIniFile As String

        ' GetPrivateProfileString writes into this buffer. A capacity of 256 limits how long a
        ' returned value can be.
        Dim strRet As New System.Text.StringBuilder
        Try
            '読込
            strRet.Capacity = 256
            ' The INI file sits next to the executable and is named after the assembly, so
            ' renaming the assembly changes which file is read.
            strIniFile = System.Windows.Forms.Application.StartupPath & "\" & Me.GetType().Assembly.GetName().Name & ".ini"
            RetSize = GetPrivateProfileString(strSection, strKey, strDefault, strRet, strRet.Capacity, strIniFile)
            Return strRet.ToString

        Catch ex As Exception
            ' The error is shown in a message box and "" is returned, which READ_INI_FILE_INT
            ' turns into -1.
            ExceptionProc(ex, "READ_INI_FILE()", True)
            Return ""
        End Try

    End Function

    'INIファイルへ書込み
    Private Sub WRITE_INI_FILE(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String)
        Try
            Dim retc As Integer
            ' Same path rule as READ_INI_FILE, so reads and writes hit the same file.
            Dim strIniFile As String = System.Windows.Forms.Application.StartupPath & "\" & Me.GetType().Assembly.GetName().Name & ".ini"
            '処理を行う
            retc = WritePrivateProfileString(strSection, strKey, strValue, strIniFile)
            '実行結果のチェック
            If retc = 0 Then
                ' WritePrivateProfileString returns zero on failure. Throwing here sends that
                ' failure to ExceptionProc's message box, but the caller never learns the write
                ' failed.
                Throw New Exception("INIファイルの書き込みに失敗しました。")
            End If
        Catch ex As Exception
            ExceptionProc(ex, "WRITE_INI_FILE()", True)
        End Try
    End Sub
#End Region
#Region "共通処理"
    ''' <summary>
    ''' The form is made topmost only while the modal box is open, then restored. This keeps the
    ''' box's owner above other windows.
    ''' </summary>
    Private Sub DispMessage(ByVal a_strMsg As String, Optional ByVal a_Flag As MsgBoxStyle = MsgBoxStyle.Information)
        Me.TopMost = True
        MsgBox(a_strMsg, a_Flag)
        Me.TopMost = False
    End Sub

    '例外処理
    Private Sub ExceptionProc(ByVal ex As Exception, Optional ByVal DtlMessage As String = "", _
       Optional ByVal DispMessageBox As Boolean = True)
        ' The text shown adds the location line only when DtlMessage is given, for example
        ' "READ_INI_FILE()".
        Dim strMessage As String
        Dim strLogmessage As String

        Try
            If DtlMessage <> "" Then
                strMessage = "エラーが発生しました。" & vbCr & _
                             "発生箇所：" & DtlMessage & vbCr & _
                             ex.Message
                strLogmessage = "発生箇所:[" & DtlMessage & "] " & _
                                "内容:[" & ex.Message & "]"
            Else
                strMessage = "エラーが発生しました。" & vbCr & _
                             ex.Message
                strLogmessage = "内容:[" & ex.Message & "]"
            End If

            ' The empty Catch below means reporting an error can never itself throw back into the
            ' caller's Catch block.
            If DispMessageBox = True Then DispMessage(strMessage, MsgBoxStyle.Critical)

        Catch ex2 As Exception
        End Try
    End Sub
#End Region
#Region "アイテム選択イベント処理"
    ''配置選択が変更になったときの処理
    Private Sub ItemConfig1_ChangePos(ByVal Sender As ItemConfig.ItemConfig, ByVal nReadPos As Integer, ByVal nReadBytes As Integer) Handles ItemConfig1.ChangePos, ItemConfig2.ChangePos, ItemConfig3.ChangePos, ItemConfig4.ChangePos, ItemConfig5.ChangePos, ItemConfig6.ChangePos, ItemConfig7.ChangePos, ItemConfig8.ChangePos, ItemConfig9.ChangePos, ItemConfig10.ChangePos
        'ChangePosイベントを発生させたITEMに属する16進数を選択状態に変更する
        Dim index As Integer = Sender.ItemNumber - 1
        ' Order matters here. The old cells are cleared with the old m_Map values before the new
        ' position and length are stored. Otherwise the previous range would stay painted. The
        ' sender's ItemNumber is 1-based, so item 1 uses index 0.
        gridMap.SuspendLayout()

        DispMap(0, index)
        m_Map(index, 0) = nReadPos
        m_Map(index, 1) = nReadBytes
        m_ItemSelect(index).Checked = True
        DispMap(1, index)
        gridMap.ResumeLayout()
    End Sub

    Private Sub numItemCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numItemCount.Click

    End Sub

    Private Sub numItemCount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numItemCount.GotFocus
    End Sub

    '必要なアイテム数を変更した場合
    Private Sub numItemCount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numItemCount.ValueChanged
        ' A count of 0 checks the eleventh selector, m_ItemSelect(10). Any other count checks the
        ' first. Items below the count are enabled and painted, and the rest disabled and cleared.
        ' For example, a count of 3 enables indexes 0 to 2 and clears 3 to 9. This keeps enabled
        ' items in one run from index 0, which MapRedraw relies on.
        Dim nItemCount As Integer = numItemCount.Value

        If nItemCount = 0 Then
            m_ItemSelect(10).Checked = True
        Else
            m_ItemSelect(0).Checked = True
        End If
        gridMap.SuspendLayout()
        For i As Integer = 0 To 9
            If i < nItemCount Then
                m_ItemConfig(i).SetEnabled(True)
                m_ItemSelect(i).Enabled = True
                DispMap(1, i)
            Else
                m_ItemConfig(i).SetEnabled(False)
                m_ItemSelect(i).Enabled = False
                DispMap(0, i)
            End If
        Next i
        gridMap.ResumeLayout()
    End Sub

    '全体設定ボタンをクリックした場合
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        optSelect00.Checked = True
    End Sub

    Private Sub gridMap_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridMap.CellClick
        ' Header clicks give an index of -1 and are ignored.
        Dim colPos = e.ColumnIndex
        Dim rowPos = e.RowIndex

        If colPos < 0 Or rowPos < 0 Then Exit Sub
        If gridMap.Rows(rowPos).Cells(colPos).Value Is Nothing Then Exit Sub

        Dim cellValue As String = gridMap.Rows(rowPos).Cells(colPos).Value.ToString & ""
        If cellValue = "" Then Exit Sub

        ' The cell's text is matched against characters 1 to 10 of strNumbers, and the first match
        ' selects that item. For example, a cell showing the third character selects
        ' m_ItemSelect(2).
        For i As Integer = 1 To 10
            If Mid(strNumbers, i, 1) = cellValue Then
                If chkSound.Checked = True Then m_Player1.Play()
                m_ItemSelect(i - 1).Checked = True
                Exit Sub
            End If
        Next i

    End Sub

    '選択中のアイテムの読込位置をダブルクリックしたセルに設定する
    Private Sub gridMap_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridMap.CellDoubleClick
        ' The click sound plays even when the click is on a header and no position changes.
        Dim colPos = e.ColumnIndex
        Dim rowPos = e.RowIndex
        If chkSound.Checked = True Then m_Player1.Play()

        gridMap.SuspendLayout()

        '判定範囲外の場合、キャンセル
        If colPos < 0 Or rowPos < 0 Then
            ' A header double-click changes nothing and only repaints every item.
            For i As Integer = 0 To 9
                DispMap(0, i)
            Next i
            For i As Integer = 0 To 9
                DispMap(1, i)
            Next i
            gridMap.ResumeLayout()
            Exit Sub
        End If

        ' This is the zero-based cell offset. Row index 1 and column index 2 give 6. If 6 becomes
        ' an item's m_Map start, DispMap paints from position 7, which maps back to row index 1
        ' and column index 2, the clicked cell.
        Dim nReadPos As Integer = (rowPos * 4) + colPos

        ' Every checked selector gets the new read position.
        For i As Integer = 0 To 9
            If m_ItemSelect(i).Checked = True Then
                m_ItemConfig(i).ReadPos = nReadPos
            End If
        Next i
        ' All items are cleared before any is painted. A single mixed pass could let a later clear
        ' blank cells that an earlier item had just painted.
        For i As Integer = 0 To 9
            DispMap(0, i)
        Next i
        For i As Integer = 0 To 9
            DispMap(1, i)
        Next i

        gridMap.ResumeLayout()
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''
    ''マウスクリックITEM以外が選択された場合の処理''
    ''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub MapRedraw()
        ' Clears all ten items, then paints from index 0 and stops at the first disabled selector.
        ' This assumes enabled items are contiguous from 0, as numItemCount_ValueChanged keeps
        ' them.
        gridMap.SuspendLayout()
        For i As Integer = 0 To 9
            DispMap(0, i)
        Next i

        For i As Integer = 0 To 9
            If m_ItemSelect(i).Enabled = False Then Exit For
            DispMap(1, i)
        Next i
        gridMap.ResumeLayout()
    End Sub

#End Region
#Region "タグ書込み処理"
    Private Sub ItemConfig1_Selected(ByVal ItemNumber As Integer) Handles ItemConfig1.Selected, ItemConfig2.Selected, ItemConfig3.Selected, ItemConfig4.Selected, ItemConfig5.Selected, ItemConfig6.Selected, ItemConfig7.Selected, ItemConfig8.Selected, ItemConfig9.Selected, ItemConfig10.Selected
        ' ItemNumber is 1-based. Disabled items ignore the event, so they cannot become the
        ' selected item.
        Dim index As Integer = ItemNumber - 1
        If m_ItemSelect(index).Enabled = False Then
            Exit Sub
        End If

        m_ItemSelect(index).Checked = True
        If chkSound.Checked = True Then m_Player1.Play()
    End Sub

    '書き込みスレッド実行イベント(中での処理は別スレッドになる)
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Each worker run does exactly one step. While m_NowUID is 0 it runs an inventory. After
        ' that it writes block m_RecCount. m_Error is reset every run: 1 means inventory failed, 2
        ' a block write failed, and 3 WriteDSFID failed. AsyncRunCommand turns these into
        ' messages.
        Dim btUID As Byte()
        Dim btUID_Crpt As Byte()
        btUID = New Byte(8) {}
        btUID_Crpt = New Byte(8) {}

        Dim i As Integer
        Dim ret As Integer
        Dim strUid As String
        Dim btData(4) As Byte

        m_Error = 0

        ' A zero UID means no tag has been caught yet. This relies on Inventory setting m_NowUID
        ' on success.
        If m_NowUID = 0 Then
            '最初のインベントリ
            ret = AsiRw.Inventory(m_NowUID, 0)
            If ret <> 0 Then
                '失敗
                m_Error = 1
                Exit Sub
            End If

            ' Restarting Timer1 after each successful step gives the next step one second. If
            ' Timer1_Tick fires first, ProcessEnabled turns False and the run sequence ends. The
            ' restart runs on the form's thread, whose messages bring the ticks.
            Me.Invoke(New SimpleDelegate(Sub()
                                             Me.Timer1.Stop()
                                             Me.Timer1.Interval = 1000
                                             Me.Timer1.Start()
                                         End Sub))
            '成功
            strUid = m_NowUID.ToString("X16")
            ' The UID is formatted as 16 hex digits and split into eight bytes, most significant
            ' first. Each byte is XORed with &HFF and with the matching m_Code byte. For example,
            ' &H12 with m_Code &H0F gives &H12 Xor &HFF = &HED, then &HED Xor &H0F = &HE2.
            For i = 0 To 7
                btUID(i) = Convert.ToByte(Mid(strUid, i * 2 + 1, 2), 16)
                btUID_Crpt(i) = CType(btUID(i) Xor &HFF Xor m_Code(i), Byte)
            Next i

            ' The transformed UID fills blocks 26 and 27 as eight hex characters each. This
            ' happens before any block is written, so the 28-block write that follows carries it.
            m_BlockData(26) = btUID_Crpt(0).ToString("X2") & btUID_Crpt(1).ToString("X2") & btUID_Crpt(2).ToString("X2") & btUID_Crpt(3).ToString("X2")
            m_BlockData(27) = btUID_Crpt(4).ToString("X2") & btUID_Crpt(5).ToString("X2") & btUID_Crpt(6).ToString("X2") & btUID_Crpt(7).ToString("X2")

            ' Writing then starts at block 0. The inventory step writes nothing itself.
            m_RecCount = 0

            '使用可能音を鳴られ
            If chkSound.Checked = True Then m_Player1.Play()

        Else

            ' Block text is eight hex characters that become four bytes. For example, "0A1B2C3D"
            ' gives &H0A, &H1B, &H2C, &H3D. The block number written is m_RecCount.
            btData(0) = Convert.ToByte(Mid(m_BlockData(m_RecCount), 1, 2), 16)
            btData(1) = Convert.ToByte(Mid(m_BlockData(m_RecCount), 3, 2), 16)
            btData(2) = Convert.ToByte(Mid(m_BlockData(m_RecCount), 5, 2), 16)
            btData(3) = Convert.ToByte(Mid(m_BlockData(m_RecCount), 7, 2), 16)
            ret = AsiRw.WriteSingleBlock(m_RecCount, btData, m_NowUID, 0)

            If ret = 0 Then
                '成功
                m_RecCount = m_RecCount + 1
                Me.Invoke(New SimpleDelegate(Sub()
                                                 Me.Timer1.Stop()
                                                 Me.Timer1.Interval = 1000
                                                 Me.Timer1.Start()
                                             End Sub))
            Else
                '無効タグ
                m_Error = 2
                Exit Sub
            End If

            ' m_RecCount reaches 28 right after block 27 succeeds. WriteDSFID then runs in the
            ' same step, so UpdateOnCompleted sees either completion or m_Error 3.
            If m_RecCount = 28 Then
                '排他ビットON
                ret = AsiRw.WriteDSFID(&H41, m_NowUID, 0)
                If ret <> 0 Then
                    '排他ビットON失敗
                    m_Error = 3
                    Exit Sub
                End If
            End If
        End If

    End Sub

    '書き込みスレッドの終了処理
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        '終了処理、シンクロが必要
        Me.Invoke(New SimpleDelegate(AddressOf Me.UpdateOnCompleted))
    End Sub

    ''' <summary>
    ''' Runs on the form's thread through Invoke, so it can touch controls and Timer1.
    ''' </summary>
    Private Sub UpdateOnCompleted()
        Dim i As Integer
        Dim strDisp As String

        strDisp = ""
        ' If anything in this block throws, the error is discarded and AsyncRunCommand is never
        ' reached. No further step starts and the shutdown in AsyncRunCommand does not run.
        Try
            ' While no tag is found, this branch does not check m_Error. The inventory step simply
            ' repeats on each pass until something such as Timer1_Tick clears ProcessEnabled.
            If m_NowUID = 0 Then
                '未検出
                strDisp = "書き込むICタグをリーダライタにかざしてください"
            Else
                strDisp = "書き込み中...  "
                ' One square per block, filled up to m_RecCount. For example, m_RecCount 5 shows
                ' five filled and 23 empty squares.
                For i = 1 To 28
                    If i <= m_RecCount Then
                        strDisp = strDisp & "■"
                    Else
                        strDisp = strDisp & "□"
                    End If
                Next
                ' A failed step stops Timer1 and clears ProcessEnabled, so AsyncRunCommand
                ' reports m_Error and shuts down.
                If m_Error > 0 Then
                    Me.Timer1.Stop()
                    ProcessEnabled = False
                ElseIf m_RecCount = 28 Then
                    strDisp = "書き込み完了しました"
                    ProcessEnabled = False
                    Me.Timer1.Stop()
                    ' PlaySync holds the form's thread until the sound ends, so the final message
                    ' and the shutdown in AsyncRunCommand come after it.
                    If chkSound.Checked = True Then m_Player1.PlaySync()
                    Me.txtFree.Focus()
                End If
            End If
            txtMessage.Text = strDisp
            txtMessage.Update()

            'スレッドの再ガイド
            AsyncRunCommand()

        Catch ex As Exception

        End Try



    End Sub


    ''' <summary>
    ''' Runs the next step while ProcessEnabled is True. Otherwise it ends the run: it reports
    ''' m_Error, turns RF power off, closes the port and restores the buttons. When m_Error is 0,
    ''' for example after a Timer1 timeout, no message is written and the last progress text stays.
    ''' </summary>
    Private Sub AsyncRunCommand()
        If ProcessEnabled = True Then
            Me.BackgroundWorker1.RunWorkerAsync()
        Else
            If m_Error = 1 Then
                txtMessage.Text = "書き込むICタグを捕捉できませんでした"
            ElseIf m_Error > 1 Then
                txtMessage.Text = "ICタグに書き込み中にエラーが発生しました"
            End If
            btnStart.Enabled = True
            ProcessAlive = False

            ' 高周波をOFFにして、読込停止に設定
            AsiRw.SetRFPower(False, 0)
            ComClose()

            btnEnd.Enabled = True
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
            m_Player1.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Fires only if no step restarted Timer1 within its interval. A DoWork already running is not
    ''' interrupted. The chain ends when that step's completion reaches AsyncRunCommand.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProcessEnabled = False
        Me.Timer1.Stop()
    End Sub

#End Region
#Region "設定パラメータ入力"
    Private Sub optSelect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSelect01.CheckedChanged, optSelect02.CheckedChanged, optSelect03.CheckedChanged, optSelect04.CheckedChanged, optSelect05.CheckedChanged, optSelect06.CheckedChanged, optSelect07.CheckedChanged, optSelect08.CheckedChanged, optSelect09.CheckedChanged, optSelect10.CheckedChanged
        ' Any of the ten selectors changing repaints the map, so the cyan highlight moves to the
        ' newly checked item.
        MapRedraw()

    End Sub
    Private Sub btnClearText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearText.Click

        Me.txtFree.Text = ""
        Me.txtFree.Focus()

    End Sub

    Private Sub txtDummy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDummy.GotFocus
        ' Each time txtDummy gets focus, "<T>" is appended to txtFree and focus returns there with
        ' the caret after the text.
        Me.txtFree.Text = Me.txtFree.Text & "<T>"
        Me.txtFree.Focus()
        Me.txtFree.Select(Me.txtFree.Text.Length, 0)

    End Sub
    Private Sub chkPreFix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPreFix.CheckedChanged
        txtPrefix.Enabled = chkPreFix.Checked
    End Sub

#End Region
#Region "チェックボックス処理"
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' When EditBlockData returns False, or the port cannot be opened, it exits before any
        ' button is disabled, so nothing needs restoring.
        Dim strBlockData(28) As String
        Dim I As Integer
        Dim nRet As Integer
        Dim btWTData(256) As Byte

        txtMessage.Text = ""
        If EditBlockData(m_BlockData) = False Then Exit Sub

        ' シリアルポートをオープンする
        If ComOpen() = False Then Exit Sub

        For I = 0 To 27
            btWTData(I * 4 + 0) = CType(Convert.ToByte(Mid(m_BlockData(I), 1, 2), 16), Byte)
            btWTData(I * 4 + 1) = CType(Convert.ToByte(Mid(m_BlockData(I), 3, 2), 16), Byte)
            btWTData(I * 4 + 2) = CType(Convert.ToByte(Mid(m_BlockData(I), 5, 2), 16), Byte)
            btWTData(I * 4 + 3) = CType(Convert.ToByte(Mid(m_BlockData(I), 7, 2), 16), Byte)
        Next

        cmdSubmit.Enabled = False
        btnEnd.Enabled = False
        cmdScan.Enabled = False
        cmbComPort.Enabled = False
        cmdGetParam.Enabled = False

        txtMessage.Text = "設定情報を送信中・・・"
        txtMessage.Update()

        If HandshakeRW() = False Then
            txtMessage.Text = "設定情報送信失敗"
            MsgBox("リーダライタに接続できませんでした", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
        Else
            AsiRw.ComPort_Clear()

            ' The 112 passed here equals 28 × 4, the number of bytes packed above.
            If AsiRw.SendPacket((132 + 109), 128, 112, btWTData) = False Then
                txtMessage.Text = "設定情報送信失敗"
                MsgBox("設定情報の送信に失敗しました", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
            Else
                '応答待ち
                nRet = AsiRw.RecvPacket(1000, 0)
                ' Only a reply the code accepts (nRet of 0 or more) saves the blocks through
                ' SaveSetting2IniFile.
                If nRet >= 0 Then
                    SaveSetting2IniFile(m_BlockData, 23)
                    txtMessage.Text = "設定情報を送信しました。"
                Else
                    txtMessage.Text = "設定情報送信失敗"
                    MsgBox("設定情報の送信に失敗しました", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
                End If
            End If
        End If

        ComClose()
        cmdSubmit.Enabled = True
        btnEnd.Enabled = True
        cmdScan.Enabled = True
        cmbComPort.Enabled = True
        cmdGetParam.Enabled = True
        ' Resetting m_NowUID makes the next tag write start with an inventory step in
        ' BackgroundWorker1_DoWork.
        m_NowUID = 0 '次回のIC情報をクリアにする

        ' Runs whether or not the send succeeded, but not after the early exits above.
        SaveIniFile()

    End Sub

    Private Sub chkDlmtChar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDlmtChar.CheckedChanged
        ' The custom delimiter text and the delimiter list are mutually exclusive. Exactly one of
        ' them is enabled at a time.
        txtDlmtChar.Enabled = chkDlmtChar.Checked
        cmbDelimit.Enabled = Not chkDlmtChar.Checked

    End Sub

    Private Sub chkNoSame_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoSame.CheckedChanged
        ' numCheckUID can be edited only while chkNoSame is unchecked.
        numCheckUID.Enabled = Not chkNoSame.Checked
    End Sub

    Private Sub cmdGetParam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetParam.Click
        Dim strBlockData(28) As String
        Dim I As Integer
        Dim nRet As Integer
        Dim nPos As Integer
        Dim btData(1) As Byte
        Dim btRDData(1) As Byte

        txtMessage.Text = ""
        ' EditBlockData must succeed even for a read, so invalid input blocks fetching too.
        If EditBlockData(m_BlockData) = False Then Exit Sub

        ' シリアルポートをオープンする
        If ComOpen() = False Then Exit Sub

        cmdSubmit.Enabled = False
        btnEnd.Enabled = False
        cmdScan.Enabled = False
        cmbComPort.Enabled = False
        cmdGetParam.Enabled = False

        txtMessage.Text = "設定情報を取得中・・・"
        txtMessage.Update()

        '通信ハンドシェイク
        If HandshakeRW() = False Then
            txtMessage.Text = "設定情報読み取り失敗"
            MsgBox("リーダライタに接続できませんでした", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
        ElseIf AsiRw.SendPacket((132 + 110), 128, 0, btData) = False Then
            txtMessage.Text = "設定情報読み取り失敗"
            MsgBox("設定情報の読み取りに失敗しました", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
        Else
            '応答待ち
            nRet = AsiRw.RecvPacket(1000, 0)
            ' Unlike cmdSubmit_Click, a reply counts here only when RecvPacket returns more than
            ' 0.
            If nRet > 0 Then
                '読み取りデータの取得
                nRet = AsiRw.GetRecvData(btRDData)

                '読み取り成功
                If nRet >= (4 * 23) Then

                    For I = 0 To 23
                        nPos = I * 4
                        strBlockData(I) = btRDData(nPos + 0).ToString("X2") & btRDData(nPos + 1).ToString("X2") & btRDData(nPos + 2).ToString("X2") & btRDData(nPos + 3).ToString("X2")
                    Next

                    DispBlockData(strBlockData)

                    txtMessage.Text = "設定情報を読み取りました。"

                Else
                    txtMessage.Text = "設定情報読み取り失敗"
                    MsgBox("設定情報の読み取りに失敗しました", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
                End If
            Else
                txtMessage.Text = "設定情報読み取り失敗"
                MsgBox("設定情報の読み取りに失敗しました", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
            End If
        End If

        ' The port is closed and the buttons restored on every path past ComOpen, success or
        ' failure.
        ComClose()
        cmdSubmit.Enabled = True
        btnEnd.Enabled = True
        cmdScan.Enabled = True
        cmbComPort.Enabled = True
        cmdGetParam.Enabled = True

    End Sub

    Private Sub btnInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInventory.Click
        Dim nErrorCode As Integer
        Dim ulUID As ULong

        cmdScan.Enabled = False
        cmbComPort.Enabled = False
        txtMessage.Text = ""
        txtUID.Text = ""
        If ComOpen() = False Then
            txtMessage.Text = "リーダライタが利用できません"
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
            Exit Sub
        End If

        If HandshakeRW() = False Then
            ComClose()
            txtMessage.Text = "リーダライタが利用できません"
            MsgBox("リーダライタに接続できませんでした", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
            Exit Sub
        End If

        ' Inventory fills ulUID. The port is closed before the result is shown, so the UI never
        ' waits with the port open.
        nErrorCode = AsiRw.Inventory(ulUID, 0)

        ComClose()
        If nErrorCode = 0 Then
            '成功
            txtMessage.Text = "ＩＣタグを検出しました。"
            txtUID.Text = AsiRw.UID2Hex(ulUID)
        Else
            txtMessage.Text = "ＩＣタグを検出できませんでした。"
        End If
        cmdScan.Enabled = True
        cmbComPort.Enabled = True
    End Sub

#End Region
    Private Sub chkRW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRW.CheckedChanged

    End Sub

    '指定のコントロールに含まれる一覧をEditSapce区切りの16進数配列の戻り値として返却
    Private Function GetHexEditByteArray(ByVal BaseControl As Control) As Byte()
        Dim strParam As String = ""
        Dim btParam As Byte()
        Dim i As Integer
        For Each objCtrl As Control In BaseControl.Controls
            strParam = strParam & objCtrl.Text
        Next

        '16進数配列の作成
        ReDim btParam(strParam.Length \ 2 - 1)
        For i = btParam.GetLowerBound(0) To btParam.GetUpperBound(0)
            btParam(i) = CType(Convert.ToByte(strParam.Substring(i * 2, 2), 16), Byte)
        Next
        Return btParam
    End Function

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        '初期設定
        Dim btParam As Byte() = GetHexEditByteArray(Me.flpWTCmdDataHex)
        Dim i As Integer
        Dim btBlockNo As Byte
        Dim btCount As Byte
        Dim ret As Integer
        Dim btUID As Byte()
        btUID = New Byte(1) {}
        Dim btData(4) As Byte
        i = 0

        cmdScan.Enabled = False
        cmbComPort.Enabled = False
        txtMessage.Text = ""
        txtUID_WT.Text = ""
        If ComOpen() = False Then
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
            Exit Sub
        End If

        If HandshakeRW() = False Then
            ComClose()
            txtMessage.Text = "リーダライタが利用できません"
            MsgBox("リーダライタに接続できませんでした", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
            Exit Sub
        End If

        Dim ulUID As ULong
        ret = AsiRw.Inventory(ulUID, 0)

        If ret = 0 Then
            txtMessage.Text = "ＩＣタグを検出しました。"
            txtUID_WT.Text = AsiRw.UID2Hex(ulUID)
            btBlockNo = Me.numBLK_WT.Value
            btCount = Me.numCNT_WT.Value
            ' Writes numCNT_WT blocks starting at block numBLK_WT. Block numBLK_WT+i takes btParam
            ' bytes i*4 to i*4+3. A failed write stops the loop.
            For i = 0 To (btCount - 1)

                btData(0) = btParam(i * 4)
                btData(1) = btParam(i * 4 + 1)
                btData(2) = btParam(i * 4 + 2)
                btData(3) = btParam(i * 4 + 3)
                ret = AsiRw.WriteSingleBlock((btBlockNo + i), btData, ulUID, 0)
                If ret <> 0 Then
                    txtMessage.Text = "ブロックメモリへの書き込みが正常に行えませんでした"
                    Exit For
                End If
            Next
            ' After a full loop i equals btCount. After Exit For it is smaller, so the failure
            ' message stays. A count of 0 writes nothing yet still shows the success message.
            If i >= btCount Then
                txtMessage.Text = "入力したデータをブロックメモリに書き込みました。"
            End If
        Else
            txtMessage.Text = "ＩＣタグを検出できませんでした。"
        End If
        ComClose()
        cmdScan.Enabled = True
        cmbComPort.Enabled = True
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim btParam(1) As Byte
        Dim btBlockNo As Byte
        Dim btCount As Byte
        Dim i As Integer
        Dim ret As Integer
        Dim strData As String

        i = 0
        strData = ""

        cmdScan.Enabled = False
        cmbComPort.Enabled = False
        txtMessage.Text = ""
        txtUID_RD.Text = ""
        If ComOpen() = False Then
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
            Exit Sub
        End If

        If HandshakeRW() = False Then
            ComClose()
            txtMessage.Text = "リーダライタが利用できません"
            MsgBox("リーダライタに接続できませんでした", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation)
            cmdScan.Enabled = True
            cmbComPort.Enabled = True
            Exit Sub
        End If

        Dim ulUID As ULong
        ret = AsiRw.Inventory(ulUID, 0)
        If ret = 0 Then
            txtMessage.Text = "ＩＣタグを検出しました。"
            txtUID_RD.Text = AsiRw.UID2Hex(ulUID)
            btBlockNo = Me.numBLK_RD.Value
            btCount = Me.numCNT_RD.Value
            ' Reads btCount blocks starting at btBlockNo into btParam, addressed by the UID just
            ' found.
            ret = AsiRw.ReadMultiBlock(btBlockNo, btCount, btParam, ulUID, ASI4API.OptionFlag.UID_DIRECT, 0)

            If ret = 0 Then
                'ブロックメモリの読み取り
                For Each ctrl As Control In Me.flpRDCmdDataHex.Controls
                    Dim strCtrl As String = ""
                    If i < (btCount * 4) Then
                        For j As Integer = 0 To 3
                            strCtrl = strCtrl & btParam(i + j).ToString("X2")
                            strData = strData & VB.Chr(btParam(i + j))
                        Next
                        ctrl.BackColor = System.Drawing.Color.White
                    Else
                        strCtrl = "        "
                        ctrl.BackColor = System.Drawing.Color.LightGray
                    End If
                    ctrl.Text = strCtrl
                    i = i + 4
                Next
                txtMessage.Text = "ブロックメモリを読み取りました。"
                txtReadData.Text = strData
            Else
                txtMessage.Text = "ブロックメモリの読み取りができませんでした。"
                txtReadData.Text = ""
            End If
        Else
            txtMessage.Text = "ＩＣタグを検出できませんでした。"
        End If
        ComClose()
        cmdScan.Enabled = True
        cmbComPort.Enabled = True
    End Sub

    '最大20回通信を試みる。成功したら解除。それ以外は失敗
    Private Function HandshakeRW() As Boolean
        ' Makes up to 20 attempts. Each clears the port, sends the handshake packet and waits for
        ' RecvPacket to return exactly 0, which returns True at once. Between attempts it sleeps
        ' 50 ms and clears the port again. Any exception, or 20 failures, returns False.
        Dim nRet As Integer
        Dim i As Integer
        Dim btData(1) As Byte

        i = 0
        Try
            For i = 1 To 20
                AsiRw.ComPort_Clear()
                If AsiRw.SendPacket((132 + 108), 128, 0, btData) Then
                    nRet = AsiRw.RecvPacket(500, 0)
                    If nRet = 0 Then
                        Return True
                    End If
                End If
                Threading.Thread.Sleep(50)
                AsiRw.ComPort_Clear()
            Next i
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Me.txtWriteData.Text = Me.txtReadData.Text
        ' Copies the first eight hex boxes. Both panels must have at least eight child controls.
        For i As Integer = 0 To 7
            Me.flpWTCmdDataHex.Controls(i).Text = Me.flpRDCmdDataHex.Controls(i).Text
        Next
    End Sub

    Private Sub chkSetSerial_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSetSerial.CheckedChanged
        ' The second set of serial settings is enabled and shown only while chkSetSerial is
        ' checked.
        Me.cmbBaudRate2.Enabled = Me.chkSetSerial.Checked
        Me.cmbDataBit2.Enabled = Me.chkSetSerial.Checked
        Me.cmbStopBit2.Enabled = Me.chkSetSerial.Checked
        Me.cmbParity2.Enabled = Me.chkSetSerial.Checked
        Me.cmbFlow2.Enabled = Me.chkSetSerial.Checked
        Me.grpSerial2.Visible = Me.chkSetSerial.Checked
    End Sub
End Class
