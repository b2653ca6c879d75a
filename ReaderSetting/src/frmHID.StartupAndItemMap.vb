' This form's startup and shutdown code, and its 112-byte read-position map. The map is a 28×4
' grid where each cell is one byte. Each of four items owns a start offset and a byte count in
' m_Map and is drawn in its cells with its circled numeral. Load wires up the control arrays,
' builds the grid, resets the items and form defaults, then loads saved settings. ItemConfig
' ChangePos events, grid clicks and radio-button changes all update m_Map or the selection and
' then repaint through DispMap, which either clears (Flag 0) or paints (Flag 1) one item.
Imports System.Media
Imports System.Xml.Serialization
Imports SwitchKeyboardSerial

Partial Public Class frmHID
    Inherits System.Windows.Forms.Form

    Private ProcessEnabled As Boolean = False
    Private m_WriteBuff(128) As Byte            ' Binary Send Buffer + Sums
    ''' <summary>
    ''' Slots 0-3 are the four mapped items, 4 is the FeliCa block config and 5 is the Mifare block
    ''' config.
    ''' </summary>
    Private m_ItemConfig(6) As ItemConfig.ItemConfig
    ''' <summary>
    ''' Slots 0-3 select mapped items 1-4, and slot 4 (optSelect00) means no item is selected.
    ''' </summary>
    Private m_ItemSelect(4) As RadioButton
    ''' <summary>
    ''' For each item 0-3, (item, 0) is the zero-based byte offset of its first byte and (item, 1)
    ''' is its byte count.
    ''' </summary>
    Private m_Map(3, 1) As Integer
    Private m_Code() As Byte = {&H8E, &H4F, &H95, &H48, &H8F, &H64, &H8D, &H48}
    Private m_BlockData(28) As String
    ''' <summary>
    ''' One numeral per item, taken with Mid(strNumbers, Index + 1, 1), so item index 0 is drawn as
    ''' ①.
    ''' </summary>
    Private strNumbers As String = "①②③④⑤⑥⑦⑧⑨⑩"
    Private thrMode As ThreadMode = ThreadMode.None
    Private m_Version As String = "000"


#Region " 起動・終了 "

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_Player1 = New SoundPlayer(My.Resources.Pi)

        ' Default layout places item n at byte n*4 with length 1, so items 0-3 start in the first
        ' cell of grid rows 0, 1, 2 and 3.
        Dim idx As Integer

        For idx = 0 To 3
            m_Map(idx, 0) = idx * 4
            m_Map(idx, 1) = 1
        Next

    End Sub

    '''''' Form KeyDown
    ' Mainteモード
    Private Sub frmHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim tabCount As Integer

        ' Ctrl+Alt+] re-inserts the maintenance tab at the end. The count check stops it from
        ' being added again once three tabs are present.
        If e.KeyCode = Keys.OemCloseBrackets And e.Alt And e.Control Then
            tabCount = Me.tabFunc.TabPages.Count()
            If tabCount < 3 Then
                Me.tabFunc.TabPages.Insert(tabCount, tpMainte)
            End If
        End If

    End Sub

    Private Sub frmHID_Load(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles Me.Load

        Dim ver() As String = Application.ProductVersion.Split(".")
        Me.Text = "HID RFID Reader Setting Tool  Ver." & ver(0) & "." & CInt(ver(1)).ToString("000") & "." & CInt(ver(2)).ToString("0")

        ' Control Array
        m_ItemConfig(0) = ItemConfig1
        m_ItemConfig(1) = ItemConfig2
        m_ItemConfig(2) = ItemConfig3
        m_ItemConfig(3) = ItemConfig4
        m_ItemConfig(4) = ItemConfig5
        m_ItemConfig(5) = ItemConfig6

        ' Control Array
        m_ItemSelect(0) = optSelect01
        m_ItemSelect(1) = optSelect02
        m_ItemSelect(2) = optSelect03
        m_ItemSelect(3) = optSelect04
        m_ItemSelect(4) = optSelect00

        '' ASI4 IC Card Reader
        AsiRw = New ASI4API("COM1", 38400)

        ' The order matters. InitItem reads m_Map and the control arrays filled above, and
        ' InitForm then overrides combo and item defaults before saved settings are loaded.
        ScanBoth()

        InitMap()
        Call InitItem()
        Call InitForm()

        txtMessage.Text = ""

        '------------------------------------------------------------
        ' XML Filename
        '
        xmlPath = String.Format("{0}\{1}.xml", _
            Application.StartupPath, Me.GetType.Assembly.GetName.Name)

        LoadSettings(m_BlockData, "")

        DispMap(1, 0)

    End Sub

    ''' <summary>
    ''' Resets the setting controls to their defaults. It hides the maintenance tab unless the first
    ''' command-line argument is /AFX, compared case-insensitively through ToUpper.
    ''' </summary>
    Public Sub InitForm()

        Dim bShowMainte As Boolean = False

        numCheckUID.Value = 0
        cmbUID.SelectedIndex = 0
        cmbTerminate.SelectedIndex = 4
        cmbHex.SelectedIndex = 0                    ' 0=ASCii
        cmbDelimit.SelectedIndex = 3                ' 3=ENT
        cmbBuzzer.SelectedIndex = 6                 ' 準標（サクッ）
        cmbBzVol.SelectedIndex = 3
        cmbStartupBz.SelectedIndex = 3
        txtMessage.Text = ""

        'IDm and MifareA
        cmbBuz2.SelectedIndex = 0
        cmbBzVol2.SelectedIndex = 2
        m_ItemConfig(4).SetEnabled(True)

        m_ItemConfig(5).SetEnabled(True)

        cmbCtrlA.SelectedIndex = 0

        If Environment.GetCommandLineArgs.Length > 1 Then
            If Environment.GetCommandLineArgs.GetValue(1).ToString().ToUpper = "/AFX" Then
                bShowMainte = True
            End If
        End If

        If Not bShowMainte Then
            tabFunc.TabPages.Remove(tpMainte)
        End If

    End Sub

    ''' <summary>
    ''' Keeps clearing ProcessEnabled and pumping messages until BackgroundWorker1 is no longer
    ''' busy, so the form does not close while the worker is running.
    ''' </summary>
    Private Sub frmHID_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Do While BackgroundWorker1.IsBusy
            ProcessEnabled = False
            Application.DoEvents()
        Loop
    End Sub

    Private Sub cmdScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnClearText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearText.Click
        txtFree.Text = ""
        txtFree.Focus()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering this dummy box appends a "&lt;T&gt;" marker to txtFree, then returns focus with the
    ''' caret at the end of the text.
    ''' </summary>
    Private Sub txtDummy_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDummy.Enter
        txtFree.Text = txtFree.Text & "<T>"
        txtFree.Focus()
        txtFree.Select(txtFree.Text.Length, 0)
    End Sub

#End Region

#Region " POSIX CLEAR "
    ''' <summary>
    ''' Rebuilds the grid as 28 rows of 4 gray, empty cells, which is 112 bytes in total. Row
    ''' headers show 0-27, the row index used in the offset calculation below.
    ''' </summary>
    Private Sub InitMap()
        Dim nRowIdx, nCellIdx As Integer
        With gridMap
            .SuspendLayout()
            .Rows.Clear()
            .Rows.Insert(0, 28)
            '' Initial cell style
            For nRowIdx = 0 To 27
                With .Rows(nRowIdx)
                    .Height = 16
                    For nCellIdx = 0 To 3
                        .Cells(nCellIdx).Style.ForeColor = Color.Black
                        .Cells(nCellIdx).Style.BackColor = Color.Gray
                        .Cells(nCellIdx).Style.SelectionBackColor = Color.Gray
                        .Cells(nCellIdx).Style.SelectionForeColor = Color.Black
                        .Cells(nCellIdx).Value = ""
                    Next
                    With .HeaderCell
                        .Style.ForeColor = Color.Black
                        .Style.SelectionForeColor = Color.Black
                        .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Value = nRowIdx.ToString
                    End With
                End With
            Next
            .ResumeLayout()
        End With

        Me.ItemConfig1.ItemNumber = 5
    End Sub

    ''' <summary>
    ''' Gives each mapped item ItemNumber = index + 1, which ChangePos relies on to find its arrays.
    ''' Each item is then reset, disabled, and given its offset and length from m_Map. Both block
    ''' configs start disabled.
    ''' </summary>
    Private Sub InitItem()
        Dim ReadPosIdx As Integer
        ' ReaderSetting Object Property
        For ReadPosIdx = 0 To 3
            m_ItemConfig(ReadPosIdx).ItemNumber = ReadPosIdx + 1
            m_ItemConfig(ReadPosIdx).SetDefault()
            m_ItemConfig(ReadPosIdx).SetEnabled(False)
            m_ItemSelect(ReadPosIdx).Enabled = False
            m_ItemConfig(ReadPosIdx).ReadPos = m_Map(ReadPosIdx, 0)
            m_ItemConfig(ReadPosIdx).ReadBytes = m_Map(ReadPosIdx, 1)
        Next
        m_ItemSelect(4).Checked = True
        'FeliCaBLK
        chkFeliCaBLK.Checked = False
        numBlockPosF.Enabled = False
        m_ItemConfig(4).SetDefault()                    'Felica
        CType(m_ItemConfig(4), Control).Enabled = False

        'MifareBLK
        m_ItemConfig(5).SetDefault()                    'MifareA
        CType(m_ItemConfig(5), Control).Enabled = False

        chkMifareBLK.Checked = False
        numBlockPosA.Enabled = False
        optAuthKeyA.Enabled = False
        optAuthKeyB.Enabled = False
        optAuthNone.Enabled = False
        txtKeyA.Enabled = False

    End Sub
#End Region

#Region " リフレッシュ "
    ''' <summary>
    ''' Walks the item's bytes at 1-based positions nPos = offset + i. For offset 5 and 2 bytes,
    ''' nPos 6 and 7 map to row 2, columns 2 and 3, which are grid row 1, cells 1 and 2. Flag 0 only
    ''' clears cells still holding this item's numeral, so a cell shared with another item keeps
    ''' that item's mark.
    ''' </summary>
    Private Sub DispMap(ByVal Flag As Integer, ByVal Index As Integer)
        Dim strCode As String = Mid(strNumbers, Index + 1, 1)
        Dim RowIdx As Integer
        Dim ColIdx As Integer
        Dim rowMap As DataGridViewRow

        ' A disabled radio button means the item is not in use, so it is not painted.
        If Flag = 1 And Not m_ItemSelect(Index).Enabled Then Exit Sub
        txtMessage.Text = ""

        With gridMap
            Dim BytesCount As Integer = m_Map(Index, 1)
            Dim i As Integer
            For i = 1 To BytesCount
                Dim nPos As Integer = m_Map(Index, 0) + i
                ColIdx = ((nPos - 1) Mod 4) + 1
                RowIdx = ((nPos - 1) \ 4) + 1

                If RowIdx <= .RowCount Then
                    rowMap = .Rows(RowIdx - 1)
                    If Flag = 0 Then
                        If rowMap.Cells(ColIdx - 1).Value.ToString = strCode Then
                            rowMap.Cells(ColIdx - 1).Value = ""
                            rowMap.Cells(ColIdx - 1).Style.BackColor = Color.Gray
                            rowMap.Cells(ColIdx - 1).Style.SelectionBackColor = Color.Gray
                        End If
                    Else
                        ' For the selected item, a free or own cell turns cyan and an overlapped
                        ' cell turns yellow-green. Either way the numeral is written, so the
                        ' selected item claims shared cells.
                        If m_ItemSelect(Index).Checked Then
                            If rowMap.Cells(ColIdx - 1).Value.ToString = "" Or _
                               rowMap.Cells(ColIdx - 1).Value.ToString = strCode Then
                                rowMap.Cells(ColIdx - 1).Style.SelectionBackColor = Color.Cyan
                                rowMap.Cells(ColIdx - 1).Style.BackColor = Color.Cyan
                            Else
                                rowMap.Cells(ColIdx - 1).Style.SelectionBackColor = Color.GreenYellow
                                rowMap.Cells(ColIdx - 1).Style.BackColor = Color.GreenYellow
                            End If
                            rowMap.Cells(ColIdx - 1).Value = strCode
                        Else
                            ' For an unselected item, a free or own cell turns white and gets the
                            ' numeral. An overlapped cell is only marked yellow-green and keeps
                            ' the other item's numeral.
                            If rowMap.Cells(ColIdx - 1).Value.ToString = "" Or _
                               rowMap.Cells(ColIdx - 1).Value.ToString = strCode Then
                                rowMap.Cells(ColIdx - 1).Style.SelectionBackColor = Color.White
                                rowMap.Cells(ColIdx - 1).Style.BackColor = Color.White
                                rowMap.Cells(ColIdx - 1).Value = strCode
                            Else
                                rowMap.Cells(ColIdx - 1).Style.SelectionBackColor = Color.GreenYellow
                                rowMap.Cells(ColIdx - 1).Style.BackColor = Color.GreenYellow
                            End If
                        End If
                    End If
                    rowMap = Nothing
                Else
                    ' A byte past row 28 means the item runs beyond byte 112. For example, offset
                    ' 110 with 4 bytes reaches nPos 113, which is row 29.
                    txtMessage.Text = "112バイト(28Block)を超えた設定があります"
                End If
            Next
        End With

    End Sub

#End Region

#Region " App Control "

    Private Sub ItemConfig_ChangePos(ByVal Sender As ItemConfig.ItemConfig, ByVal nReadPos As Integer, ByVal nReadBytes As Integer) Handles _
        ItemConfig1.ChangePos, ItemConfig2.ChangePos, _
        ItemConfig3.ChangePos, ItemConfig4.ChangePos

        Dim nIndex As Integer = Sender.ItemNumber - 1

        gridMap.SuspendLayout()

        ' The clear must run before m_Map is updated, because DispMap finds the cells to erase
        ' from the current offset and length. Clearing after the update would leave the old cells
        ' painted.
        DispMap(0, nIndex)

        m_Map(nIndex, 0) = nReadPos
        m_Map(nIndex, 1) = nReadBytes

        '選択アイテムをチェック
        m_ItemSelect(nIndex).Checked = True

        DispMap(1, nIndex)

        gridMap.ResumeLayout()

        MapRedraw()
    End Sub

    Private Sub numUIDPos_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUIDPos.ValueChanged
        ' Keeps the UID position plus length within 8 bytes. For example, position 3 allows at
        ' most 5 bytes.
        numUIDBytes.Maximum = 8 - numUIDPos.Value()
    End Sub

    Private Sub optSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                optSelect01.CheckedChanged, _
                optSelect02.CheckedChanged, _
                optSelect03.CheckedChanged, _
                optSelect04.CheckedChanged

        MapRedraw()

    End Sub


    ''' <summary>
    ''' A count of 0 selects optSelect00, and any other count selects item 1. Items below the count
    ''' are enabled before DispMap(1), since DispMap skips items whose radio button is disabled. The
    ''' rest are disabled and erased.
    ''' </summary>
    Private Sub numItemCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numItemCount.ValueChanged
        Dim nItemCount As Integer = Convert.ToInt32(numItemCount.Value)
        Dim Idx As Integer

        If nItemCount = 0 Then
            m_ItemSelect(4).Checked = True
        Else
            m_ItemSelect(0).Checked = True
        End If

        gridMap.SuspendLayout()
        For Idx = 0 To 3
            If Idx < nItemCount Then
                m_ItemConfig(Idx).SetEnabled(True)
                m_ItemSelect(Idx).Enabled = True
                DispMap(1, Idx)
            Else
                m_ItemConfig(Idx).SetEnabled(False)
                m_ItemSelect(Idx).Enabled = False
                DispMap(0, Idx)
            End If
        Next
        gridMap.ResumeLayout()

    End Sub

#Region "  "
    Private Sub gridMap_CellDoubleClick(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                        Handles gridMap.CellDoubleClick

        Try
            Dim ColIdx As Integer = e.ColumnIndex
            Dim RowIdx As Integer = e.RowIndex

            If ColIdx < 0 OrElse RowIdx < 0 Then Exit Sub

            If chkSound.Checked Then
                m_Player1.Play()
            End If

            gridMap.SuspendLayout()

            If ColIdx < 0 Or RowIdx < 0 Then
                For i As Integer = 0 To 3
                    DispMap(0, i)
                Next

                For i As Integer = 0 To 3
                    DispMap(1, i)
                Next
                Exit Sub
            Else
                ' Converts the clicked cell to a zero-based byte offset. For example, row 2,
                ' column 3 gives 11. That offset becomes the ReadPos of the checked item, and all
                ' four items are then cleared and repainted.
                Dim nReadPos As Integer = RowIdx * 4 + ColIdx

                For i As Integer = 0 To 3
                    If m_ItemSelect(i).Checked Then
                        m_ItemConfig(i).ReadPos = nReadPos
                    End If
                Next

                '再表示処理
                For i As Integer = 0 To 3
                    DispMap(0, i)
                Next
                For i As Integer = 0 To 3
                    DispMap(1, i)
                Next

            End If

            gridMap.ResumeLayout()

        Catch ex As Exception
            Console.WriteLine("{0}\t{1}", _
                    DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss.fff"), _
                     ex.ToString())
        End Try


    End Sub

    Private Sub gridMap_CellClick(ByVal sender As System.Object, _
                                  ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                  Handles gridMap.CellClick
        Try
            Dim ColIdx As Integer = e.ColumnIndex
            Dim RowIdx As Integer = e.RowIndex
            Dim val As String
            Dim i As Integer

            If ColIdx < 0 OrElse RowIdx < 0 Then Exit Sub

            If gridMap.Rows(RowIdx).Cells(ColIdx).Value Is Nothing Then Exit Sub

            val = gridMap.Rows(RowIdx).Cells(ColIdx).Value.ToString
            If val = "" Then Exit Sub

            ' Finds which of items 1-4 owns the clicked cell from its numeral. Checking that
            ' item's radio button triggers optSelect_CheckedChanged, which redraws the map.
            For i = 1 To 4
                If Mid(strNumbers, i, 1) = val Then

                    If chkSound.Checked Then
                        m_Player1.Play()
                    End If

                    m_ItemSelect(i - 1).Checked = True

                    Exit For
                End If
            Next

        Catch ex As Exception
            Console.WriteLine("{0}\t{1}", _
                    DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss.fff"), _
                    ex.ToString())
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Clears all four items first, then paints only the enabled ones in index order. Clearing
    ''' first ensures overlap colours are worked out against a freshly emptied grid.
    ''' </summary>
    Private Sub MapRedraw()
        Dim Pos As Integer
        Dim Index As Integer = 0
        gridMap.SuspendLayout()
        '色を消す
        For Pos = 0 To 3
            DispMap(0, Pos)
        Next
        '' Default Item Select
        For Pos = 0 To 3
            If m_ItemSelect(Pos).Enabled Then
                Index = Pos
                DispMap(1, Index)
            End If
        Next
        gridMap.ResumeLayout()

    End Sub


    ''' <summary>
    ''' The block checkbox enables the service code box, the block position and the FeliCa block
    ''' config together.
    ''' </summary>
    Private Sub chkFeliCaBLK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFeliCaBLK.CheckedChanged
        txtFeliCaServiceCode.Enabled = chkFeliCaBLK.Checked
        numBlockPosF.Enabled = chkFeliCaBLK.Checked
        CType(m_ItemConfig(4), Control).Enabled = chkFeliCaBLK.Checked
    End Sub

    Private Sub txtFeliCaSystemCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFeliCaSystemCode.Leave
        Try
            '' Convert Hex String to UInt16
            Dim CodeVal As UInt16 = Convert.ToUInt16(txtFeliCaSystemCode.Text, 16)
            txtFeliCaSystemCode.Text = CodeVal.ToString("X4")

        Catch ex As Exception
            MsgBox("システムコードは16進数4桁で入力してください")
            txtFeliCaSystemCode.Focus()
            txtFeliCaSystemCode.SelectionStart = 0
            txtFeliCaSystemCode.SelectionLength = txtFeliCaSystemCode.TextLength
        End Try
    End Sub

    Private Sub txtFeliCaServiceCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFeliCaServiceCode.Leave
        Try
            '' Convert Hex String to UInt16
            Dim CodeVal As UInt16 = Convert.ToUInt16(txtFeliCaServiceCode.Text, 16)
            txtFeliCaServiceCode.Text = CodeVal.ToString("X4")

        Catch ex As Exception
            ' An empty service code is accepted and left blank without a message.
            If txtFeliCaServiceCode.Text.Trim = "" Then Exit Sub

            MsgBox("サービスコードは16進数4桁で入力してください")
            txtFeliCaServiceCode.Enabled = True
            ' Checking the box also runs chkFeliCaBLK_CheckedChanged, which keeps the related
            ' block controls enabled while the user corrects the code.
            chkFeliCaBLK.Checked = True
            txtFeliCaServiceCode.Focus()
            txtFeliCaServiceCode.SelectionStart = 0
            txtFeliCaServiceCode.SelectionLength = txtFeliCaServiceCode.TextLength
            Exit Sub
        End Try
    End Sub

#End Region

End Class
