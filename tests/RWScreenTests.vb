Imports System.Diagnostics

''' <summary>
''' The jobs of the TF-AMI2450 Setting Tool (frmRWSetting, RWSetting.exe), each run the way a user
''' runs it, against the unit stand-in.
''' </summary>
Public Class RWScreenTests
    Inherits ScreenTest

    ''' <summary>
    ''' The program's assembly: the form is loaded from it, the same file is started as its own
    ''' process in the End test, and IniFile derives RWSetting.ini from it.
    ''' </summary>
    Private Const EXE As String = "RWSetting.exe"

    ''' <summary>
    ''' With no unit given, a fresh Unit with the two default tags is started; with ini Nothing,
    ''' Start deletes the INI file and writes none, so the program starts from no saved settings.
    ''' </summary>
    Private Sub StartRW(Optional ByVal theUnit As Unit = Nothing, Optional ByVal ini As String = Nothing)
        Start(EXE, "frmRWSetting", If(theUnit, New Unit()), ini)
    End Sub

    ''' <summary>
    ''' Maps a position onto the map's four-column grid. For example, 21 gives column 21 Mod 4 = 1
    ''' and row 21 \ 4 = 5, which is why the map test then reads grid.Rows(5).Cells(1).
    ''' </summary>
    Private Function Cell(ByVal pos As Integer) As DataGridViewCellEventArgs
        Return New DataGridViewCellEventArgs(pos Mod 4, pos \ 4)
    End Function

    ' Clicks a check box as a user does: it toggles, then its Click runs.
    Private Function Toggle(ByVal box As String) As List(Of String)
        ' OnClick is protected, so it is called through reflection; Messages closes any message
        ' box it opens and returns the texts, so an empty list means nothing was shown.
        Return Messages(Sub() Run(C(Of CheckBox)(box), "OnClick", EventArgs.Empty))
    End Function

    <Fact>
    Public Sub StartListsThePortsAndLoadsComAndSoundFromTheIniFile()
        ' Only COM and SOUND are given, so the item count and the first item's byte count asserted
        ' below come from the program itself.
        StartRW(ini:="[SETTING]" & vbCrLf & "COM=COM3 - USBSER000" & vbCrLf & "SOUND=1" & vbCrLf)
        Assert.Equal("TF-AMI2450 Setting Tool  Ver.1.00.0", Form.Text)
        Assert.Equal("COM3 - USBSER000", C(Of ComboBox)("cmbComPort").Text)
        Assert.True(C(Of CheckBox)("chkSound").Checked)
        Assert.Equal(1D, C(Of NumericUpDown)("numItemCount").Value)
        Assert.Equal(13, C(Of ItemConfig.ItemConfig)("ItemConfig1").ReadBytes)
    End Sub

    <Fact>
    Public Sub SendHandshakesSendsTheSettingsAndSavesThem()
        StartRW()
        C(Of NumericUpDown)("numCheckUID").Value = 5
        ' An empty list means the send showed no message box, neither an error nor a check
        ' failure.
        Assert.Empty(Click("cmdSubmit"))

        Assert.Equal("設定情報を送信しました。", C(Of Control)("txtMessage").Text)
        Assert.Contains("HANDSHAKE", Unit.Log)
        ' Substring(9) drops the "SETTINGS " prefix, leaving the hex of what was sent.
        Dim sent As String = Unit.Log.Last(Function(l) l.StartsWith("SETTINGS ")).Substring(9)
        ' 224 hex characters are 112 bytes, or 28 blocks of 4 bytes.
        Assert.Equal(224, sent.Length)
        ' Skipping the 8 hex characters of header block 0, block 1 starts with the check UID
        ' value, 5, as "05".
        Assert.StartsWith("05", sent.Substring(8))
        ' The header's checksum is the low byte of the sum of blocks 1 to 23.
        Dim sum As Integer = Enumerable.Range(4, 92).Sum(Function(i) Convert.ToInt32(sent.Substring(i * 2, 2), 16))
        ' Bytes 4 to 95 are blocks 1 to 23, two hex characters each at i*2. The header is then
        ' "015C", that checksum, and "00".
        Assert.Equal("015C" & (sum And &HFF).ToString("X2") & "00", sent.Substring(0, 8))
        Dim ini As String = File.ReadAllText(IniFile(EXE))
        ' BLK00 holds the first 8 hex characters; BLK23 starts at 23 * 8 = 184.
        Assert.Contains("BLK00=" & sent.Substring(0, 8), ini)
        Assert.Contains("BLK23=" & sent.Substring(184, 8), ini)
        Assert.Contains("COM=COM3 - USBSER000", ini)
    End Sub

    <Fact>
    Public Sub GetSettingsFillsTheScreenFromTheUnit()
        StartRW()
        C(Of CheckBox)("chkNoSame").Checked = True
        C(Of CheckBox)("chkDlmtChar").Checked = True
        C(Of TextBox)("txtDlmtChar").Text = "#"
        C(Of ComboBox)("cmbFeliCa").SelectedIndex = 2
        C(Of ComboBox)("cmbVol").SelectedIndex = 0
        Click("cmdSubmit")
        ' The screen is changed after the send, so the values asserted below can only have come
        ' back from the unit.
        C(Of CheckBox)("chkNoSame").Checked = False
        C(Of CheckBox)("chkDlmtChar").Checked = False
        C(Of ComboBox)("cmbFeliCa").SelectedIndex = 0
        C(Of ComboBox)("cmbVol").SelectedIndex = 2

        Assert.Empty(Click("cmdGetParam"))

        Assert.Contains("GET SETTINGS", Unit.Log)
        Assert.Equal("設定情報を読み取りました。", C(Of Control)("txtMessage").Text)
        Assert.True(C(Of CheckBox)("chkNoSame").Checked)
        Assert.True(C(Of CheckBox)("chkDlmtChar").Checked)
        Assert.Equal("#", C(Of TextBox)("txtDlmtChar").Text)
        Assert.Equal(2, C(Of ComboBox)("cmbFeliCa").SelectedIndex)
        Assert.Equal(0, C(Of ComboBox)("cmbVol").SelectedIndex)
    End Sub

    <Fact>
    Public Sub LoadPreviousBringsBackWhatSendSaved()
        StartRW()
        C(Of CheckBox)("chkPreFix").Checked = True
        C(Of TextBox)("txtPrefix").Text = "AB12"
        Click("cmdSubmit")
        ' Clearing the prefix after the send means only the saved INI values can restore it.
        C(Of CheckBox)("chkPreFix").Checked = False
        C(Of TextBox)("txtPrefix").Text = ""

        Click("btnLoadPrev")
        Assert.True(C(Of CheckBox)("chkPreFix").Checked)
        Assert.Equal("AB12", C(Of TextBox)("txtPrefix").Text)
    End Sub

    <Fact>
    Public Sub ReadingSwitchStopsAndResumesTheUnitsOwnReading()
        StartRW()
        ' The first toggle stops the unit's own reading. btnInventory is enabled only while
        ' reading is stopped.
        Assert.Empty(Toggle("chkRW"))
        Assert.Contains("READING STOPPED", Unit.Log)
        Assert.Equal("自動読み取り動作は停止しています。", C(Of Control)("txtRW").Text)
        Assert.True(C(Of Button)("btnInventory").Enabled)

        Assert.Empty(Toggle("chkRW"))
        Assert.Contains("READING RESUMED", Unit.Log)
        Assert.False(C(Of Button)("btnInventory").Enabled)
    End Sub

    <Fact>
    Public Sub InventoryWriteAndReadWorkOnTheTagInTheField()
        StartRW()
        ' Reading is stopped first, since the inventory button stays disabled while the unit
        ' reads.
        Toggle("chkRW")
        Click("btnInventory")
        ' This is the UID of the 15693 tag in the unit's default tags.
        Assert.Equal("E0040150A1B2C3D4", C(Of TextBox)("txtUID").Text)

        C(Of TextBox)("txtWriteData").Text = "OK"
        C(Of NumericUpDown)("numBLK_WT").Value = 2
        Click("btnWrite")
        Assert.Equal("入力したデータをブロックメモリに書き込みました。", C(Of Control)("txtMessage").Text)
        ' "OK" is 4F4B, padded with zeros to a whole 4-byte block.
        Assert.Contains("WRITE 2 4F4B0000", Unit.Log)

        ' The tag has blocks 0 to 27: the write stops at block 28 and says so.
        C(Of NumericUpDown)("numBLK_WT").Value = 26
        ' This requests blocks 26 to 29: 26 and 27 are written, and block 28 is refused.
        C(Of NumericUpDown)("numCNT_WT").Value = 4
        Click("btnWrite")
        Assert.Equal("ブロックメモリへの書き込みが正常に行えませんでした", C(Of Control)("txtMessage").Text)
        ' The unit's log lines arrive from its stderr, so the test pumps messages until the block
        ' 27 write appears.
        WaitUntil(Function() Unit.Log.Any(Function(l) l.StartsWith("WRITE 27 ")))

        C(Of NumericUpDown)("numBLK_RD").Value = 2
        C(Of NumericUpDown)("numCNT_RD").Value = 2
        Click("btnRead")
        Assert.Equal("ブロックメモリを読み取りました。", C(Of Control)("txtMessage").Text)
        Dim boxes As Control.ControlCollection = C(Of Panel)("flpRDCmdDataHex").Controls
        ' Block 2 holds the data just written. Block 3 still has its original content, the fourth
        ' data block of the default 15693 tag.
        Assert.Equal({"4F4B0000", "3C3D3E3F"}, {boxes(0).Text, boxes(1).Text})
    End Sub

    <Fact>
    Public Sub ReadWithNoTagSaysSo()
        StartRW(New Unit(Unit.NO_TAG))
        Toggle("chkRW")
        Click("btnRead")
        ' NO_TAG gives the unit an empty tags file, so there is no tag in the field.
        Assert.Equal("ＩＣタグを検出できませんでした。", C(Of Control)("txtMessage").Text)
    End Sub

    <Fact>
    Public Sub StartWritesTheSettingBlocksToATagAndSetsItsDsfid()
        StartRW()
        C(Of NumericUpDown)("numCheckUID").Value = 7
        C(Of CheckBox)("chkSound").Checked = True
        ' btnStart is hidden on this screen: its Click handler is run as the button would run it.
        Messages(Sub() Run(Form, "btnStart_Click", Form, EventArgs.Empty))
        ' Messages are pumped until the write reports completion and btnEnd is enabled again.
        WaitUntil(Function() C(Of Control)("txtMessage").Text = "書き込み完了しました")
        WaitUntil(Function() C(Of Button)("btnEnd").Enabled)

        Assert.Contains("WRITE 1 07000000", Unit.Log)
        ' 28 writes cover blocks 0 to 27, the same 28 blocks that the send test counts, with block
        ' 1 starting with the check UID value 7.
        Assert.Equal(28, Unit.Log.Count(Function(l) l.StartsWith("WRITE ")))
        Assert.Contains("DSFID 41", Unit.Log)

        ' A tag with fewer blocks refuses the rest: the write ends and says so.
        Form.Dispose()
        ' Both are disposed before restarting because the new Unit recreates the COM3 link. The
        ' replacement tag has only two data blocks.
        Unit.Dispose()
        StartRW(New Unit("15693 E0040150A1B2C3D4 30313233 34353637"))
        Messages(Sub() Run(Form, "btnStart_Click", Form, EventArgs.Empty))
        WaitUntil(Function() C(Of Button)("btnEnd").Enabled)
        Assert.Equal("ICタグに書き込み中にエラーが発生しました", C(Of Control)("txtMessage").Text)
        ' No DSFID is written when the block writes fail.
        Assert.DoesNotContain("DSFID 41", Unit.Log)
    End Sub

    <Fact>
    Public Sub StopEndsASettingsTagWriteThatFindsNoTag()
        StartRW(New Unit(Unit.NO_TAG))
        Messages(Sub() Run(Form, "btnStart_Click", Form, EventArgs.Empty))
        ' With no tag found, the write keeps waiting, and btnStop stays enabled until it is
        ' clicked.
        Assert.True(C(Of Button)("btnStop").Enabled)
        Click("btnStop")
        WaitUntil(Function() C(Of Button)("btnStart").Enabled)
        Assert.Equal("書き込むICタグを捕捉できませんでした", C(Of Control)("txtMessage").Text)
    End Sub

    <Fact>
    Public Sub ItemMapFollowsTheItemsAndTheGridSelectsAndPlacesThem()
        StartRW()
        Dim grid As DataGridView = C(Of DataGridView)("gridMap")
        C(Of NumericUpDown)("numItemCount").Value = 2
        ' Raising the item count to 2 enables the second item's settings.
        Assert.True(C(Of ItemConfig.ItemConfig)("ItemConfig2").Enabled)

        ' A click on an item's cell selects it.
        C(Of RadioButton)("optSelect00").Checked = True
        Run(grid, "OnCellClick", Cell(0))
        ' Cell 0 is where item 1 sits, so the click switches the selection from optSelect00 to
        ' optSelect01.
        Assert.True(C(Of RadioButton)("optSelect01").Checked)

        ' A double click moves the selected item there, and item 2 shows from under it.
        Run(grid, "OnCellDoubleClick", Cell(21))
        ' Cell(21) is row 5 column 1, where ① then shows. Position 0 is left empty and ② shows in
        ' row 1.
        Assert.Equal(21, C(Of ItemConfig.ItemConfig)("ItemConfig1").ReadPos)
        Assert.Equal("①", grid.Rows(5).Cells(1).Value)
        Assert.Equal("", grid.Rows(0).Cells(0).Value)
        Assert.Equal("②", grid.Rows(1).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub OptionsEnableTheirFieldsAndCheckWhatIsEntered()
        StartRW()
        C(Of CheckBox)("chkDlmtChar").Checked = True
        Assert.True(C(Of TextBox)("txtDlmtChar").Enabled)
        Assert.False(C(Of ComboBox)("cmbDelimit").Enabled)
        ' Comparing with a one-element array checks that exactly one message box was shown.
        Assert.Equal({"区切り文字が未入力です。"}, Click("cmdSubmit"))
        C(Of TextBox)("txtDlmtChar").Text = "＃"
        ' The full-width ＃ is rejected; only half-width characters are accepted.
        Assert.Equal({"区切り文字は半角英数記号のみです"}, Click("cmdSubmit"))
        C(Of CheckBox)("chkDlmtChar").Checked = False

        C(Of CheckBox)("chkPreFix").Checked = True
        C(Of TextBox)("txtPrefix").Text = "ＡＢ"
        Assert.Equal({"プレフィックスデータは半角英数記号のみです"}, Click("cmdSubmit"))
        ' None of the rejected submits sent settings to the unit.
        Assert.DoesNotContain(Unit.Log, Function(l) l.StartsWith("SETTINGS"))

        C(Of CheckBox)("chkNoSame").Checked = True
        ' Checking chkNoSame disables the check UID count.
        Assert.False(C(Of NumericUpDown)("numCheckUID").Enabled)
        C(Of CheckBox)("chkSetSerial").Checked = True
        Assert.True(C(Of GroupBox)("grpSerial2").Visible)
        Assert.True(C(Of ComboBox)("cmbBaudRate2").Enabled)
    End Sub

    <Fact>
    Public Sub WriteDataCopyAndClearFillTheirBoxes()
        StartRW()
        C(Of TextBox)("txtWriteData").Text = "ABCDE"
        Dim boxes As Control.ControlCollection = C(Of Panel)("flpWTCmdDataHex").Controls
        ' "ABCDE" is split into 4-byte boxes, and the last one is padded with zeros.
        Assert.Equal({"41424344", "45000000"}, {boxes(0).Text, boxes(1).Text})

        C(Of TextBox)("txtReadData").Text = "QRST"
        C(Of Panel)("flpRDCmdDataHex").Controls(0).Text = "51525354"
        Click("btnCopy")
        Assert.Equal("QRST", C(Of TextBox)("txtWriteData").Text)
        ' The copy moves both the text and the hex boxes from the read side to the write side.
        Assert.Equal("51525354", boxes(0).Text)

        ' The free area and its Clear button are hidden on this screen.
        C(Of TextBox)("txtFree").Text = "typed"
        ' The handler is called through reflection because the button is hidden.
        Run(Form, "btnClearText_Click", Form, EventArgs.Empty)
        Assert.Equal("", C(Of TextBox)("txtFree").Text)
    End Sub

    <Fact>
    Public Sub EndSavesTheIniFileAndCloses()
        StartRW()
        ' The program itself, in its own process: End ends the process.
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", EXE) With {.UseShellExecute = False})
        Try
            Dim window As String = ""
            WaitUntil(Function()
                          ' The window is found by its title; Trim drops xdotool's trailing
                          ' newline.
                          window = Xdotool("search --name TF-AMI2450").Trim()
                          Return window <> ""
                      End Function)
            ' This gives the new window time to finish laying out before it is clicked.
            Pump(2000)
            Dim button As Button = C(Of Button)("btnEnd")
            ' The button's centre is taken into the form's client coordinates, which mousemove
            ' --window measures from.
            Dim at As Point = Form.PointToClient(button.PointToScreen(New Point(button.Width \ 2, button.Height \ 2)))
            Xdotool("mousemove --window " & window & " " & at.X & " " & at.Y & " click 1")
            Assert.True(program.WaitForExit(20000))
        Finally
            ' A program that has not exited is killed, so no process outlives the test.
            If Not program.HasExited Then program.Kill()
        End Try
        Assert.Equal(0, program.ExitCode)
        Dim ini As String = File.ReadAllText(IniFile(EXE))
        Assert.Contains("COM=COM3 - USBSER000", ini)
        ' No INI file was given, so sound stays off and is saved as 0.
        Assert.Contains("SOUND=0", ini)
    End Sub

    Private Function Xdotool(ByVal args As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output is read to the end before WaitForExit, so a full pipe cannot block xdotool while
        ' the test waits.
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function
End Class
