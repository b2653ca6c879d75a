Imports SwitchKeyboardSerial

''' <summary>
''' The jobs of the HID RFID Reader Setting Tool (frmHID, ReaderSetting.exe), each run the way a
''' user runs it, against the unit stand-in.
''' </summary>
Public Class HidScreenTests
    Inherits ScreenTest

    ''' <summary>
    ''' ReaderSetting.exe is the program under test; StartHid opens its frmHID screen, and
    ''' IniFile(EXE) finds the ini that the screen saves its blocks to.
    ''' </summary>
    Private Const EXE As String = "ReaderSetting.exe"
    Private Const USB_UNIT As String = "VID_04D8&PID_F101"

    Private Sub StartHid(Optional ByVal theUnit As Unit = Nothing, Optional ByVal ini As String = Nothing)
        Start(EXE, "frmHID", If(theUnit, New Unit()), ini)
    End Sub

    ''' <summary>
    ''' Finds the item settings control numbered n by its name: ItemConfig1, ItemConfig2 and so on.
    ''' </summary>
    Private Function Item(ByVal n As Integer) As ItemConfig.ItemConfig
        Return C(Of ItemConfig.ItemConfig)("ItemConfig" & n)
    End Function

    ''' <summary>
    ''' The map grid has four columns, so byte position pos sits in row pos \ 4 and column pos Mod
    ''' 4. For example, position 9 is row 2, column 1.
    ''' </summary>
    Private Function Cell(ByVal pos As Integer) As DataGridViewCell
        Return C(Of DataGridView)("gridMap").Rows(pos \ 4).Cells(pos Mod 4)
    End Function

    ' Ctrl+Alt+], which brings the maintenance tab.
    Private Sub ShowMaintenance()
        ' Calls the form's OnKeyDown directly with the combined key flags, so no real key press is
        ' needed.
        Run(Form, "OnKeyDown", New KeyEventArgs(Keys.OemCloseBrackets Or Keys.Control Or Keys.Alt))
    End Sub

    ' The 112 setting bytes the unit now holds, as hex.
    Private Function UnitSettings() As String
        Return Unit.Log.Last(Function(l) l.StartsWith("SETTINGS ")).Substring(9)
    End Function

    <Fact>
    Public Sub StartShowsTheVersionAndLoadsTheLastSettings()
        ' Index 0 is left empty so that blocks(i) lines up with the BLKnn numbering, which runs
        ' from 1 to 25.
        Dim blocks() As String = {"", "00360303", "022C0D00", "00000000", "01000800", "00040000", "00000000",
                                  "0A020100", "00000000", "00000000", "00000000", "00000000", "00000000", "00000000",
                                  "00000000", "00000000", "00000000", "00000000", "00000000", "FFFF0000", "00000000",
                                  "00000000", "00000000", "00000000", "01050000", "00000000"}
        ' i.ToString("00") gives the two-digit key names BLK01 to BLK25, one line each under
        ' [SETTING].
        StartHid(ini:="[SETTING]" & vbCrLf & String.Join(vbCrLf, Enumerable.Range(1, 25).Select(Function(i) "BLK" & i.ToString("00") & "=" & blocks(i))) & vbCrLf)

        ' The unit has been sent no settings, so every value checked below can only have come from
        ' the ini's blocks.
        Assert.Equal("HID RFID Reader Setting Tool  Ver.1.000.0", Form.Text)
        Assert.Equal(2D, C(Of NumericUpDown)("numItemCount").Value)
        Assert.Equal(2, C(Of ComboBox)("cmbDelimit").SelectedIndex)
        Assert.Equal(10, Item(2).ReadPos)
        Assert.Equal("FFFF", C(Of TextBox)("txtFeliCaSystemCode").Text)
        Assert.True(C(Of RadioButton)("optMode1").Checked)
        Assert.Equal(5D, C(Of NumericUpDown)("numInterval").Value)
    End Sub

    <Fact>
    Public Sub ScanListsHidUnitsInTheUsbBoxAndSerialUnitsInTheComBox()
        StartHid(New Unit(mode:="hid"))
        Assert.Equal(USB_UNIT, C(Of ComboBox)("cmbUSB").Text)
        Assert.Empty(C(Of ComboBox)("cmbComPort").Items)

        ' Switching the registered path to serial by hand, and then rescanning, moves the same
        ' unit from the USB box to the COM box.
        SwitchingKeyboardSerial.SwitchKeyboardToSerial("\\?\hid#vid_04d8&pid_f101#com3")
        C(Of Button)("cmdScanUSB").PerformClick()

        Assert.Empty(C(Of ComboBox)("cmbUSB").Items)
        Assert.Equal("COM3 - USBSER000", C(Of ComboBox)("cmbComPort").Text)
    End Sub

    <Fact>
    Public Sub SelectSwitchesTheUnitToSerialMode()
        StartHid(New Unit(mode:="hid"))
        Click("cmdSelect")
        ' The message appears only once the switch is done, so the test polls for it instead of
        ' checking at once.
        WaitUntil(Function() C(Of TextBox)("txtMessage").Text.StartsWith("自律動作を停止し、RWモードに変更しました。シリアルポート【 COM3 - USBSER000 】"))
        ' The version is read from the unit after the switch; the default unit reports firmware
        ' 110, shown as 1.10.
        Assert.Equal("FW Ver:[1.10]", C(Of Label)("lblVer").Text)

        ' With no unit left in the USB box
        Assert.Equal({"HIDモードのユニットが検出されていません"}, Messages(Sub() Run(Form, "cmdSelect_Click", Form, EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub ReleaseSwitchesTheUnitBackToHidMode()
        ' The default unit starts in serial mode, so Release has a port to talk to.
        StartHid()
        Click("cmdRelease")
        WaitUntil(Function() C(Of TextBox)("txtMessage").Text = "RWモードを停止し、自律動作を開始しました")
        Assert.Equal(USB_UNIT, C(Of ComboBox)("cmbUSB").Text)
        Assert.Empty(C(Of ComboBox)("cmbComPort").Items)

        ' With no unit on the port
        Assert.Equal({"ユニットとアクセスできませんでした" & vbCr & "ユニットのUSBケーブルを一旦抜いて再度お試し下さい"},
                     Messages(Sub() Run(Form, "cmdRelease_Click", Form, EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub ChoosingThePortShowsTheVersionAndEnablesWhatItAllows()
        ' Firmware "104" is shown as 1.04. At that version the screen enables the buzzer and the
        ' 14443A group but leaves the MIFARE block box and cmbCtrlA off.
        StartHid(New Unit(version:="104"))
        Assert.Equal("FW Ver:[1.04]", C(Of Label)("lblVer").Text)
        Assert.True(C(Of Button)("btnBuzzer").Enabled)
        Assert.True(C(Of GroupBox)("grp14443A").Enabled)
        Assert.False(C(Of CheckBox)("chkMifareBLK").Enabled)
        Assert.False(C(Of ComboBox)("cmbCtrlA").Enabled)
    End Sub

    <Fact>
    Public Sub SendSettingsSendsTheBlocksAndSavesThem()
        StartHid()
        C(Of NumericUpDown)("numItemCount").Value = 2
        Item(2).ReadPos = 9
        Assert.Empty(Click("btnSendSetting"))

        Assert.Equal("設定内容を登録しました。自律動作を行う場合は動作モードを自律モードに変更して下さい", C(Of TextBox)("txtMessage").Text)
        Dim sent As String = UnitSettings()
        ' 112 setting bytes make 224 hex digits.
        Assert.Equal(224, sent.Length)
        ' Byte 8, at hex digit 16, opens BLK02 and holds the item count, 2 here.
        Assert.StartsWith("02", sent.Substring(16))
        ' Row 7 is BLK07 and begins with item 2's read position and byte count, 09 and 01.
        Assert.Equal("09010000", sent.Substring(7 * 8, 8))
        ' The last eight bytes, from hex digit 208, are checked exactly as they stand.
        Assert.Equal("71B06AB7709B72B7", sent.Substring(208))
        ' The header's checksum is the low byte of the sum of rows 1 to 24.
        Dim sum As Integer = Enumerable.Range(4, 96).Sum(Function(i) Convert.ToInt32(sent.Substring(i * 2, 2), 16))
        ' Bytes 4 to 99 are rows 1 to 24, four bytes each. Their sum's low byte is the third
        ' header byte, between 0164 and 00.
        Assert.Equal("0164" & (sum And &HFF).ToString("X2") & "00", sent.Substring(0, 8))
        Dim ini As String = File.ReadAllText(IniFile(EXE))
        Assert.Contains("BLK07=09010000", ini)
        ' The firmware version the unit reported is saved to the ini along with the blocks.
        Assert.Contains("FW_VER=110", ini)
    End Sub

    <Fact>
    Public Sub GetSettingsFillsTheScreenFromTheUnit()
        StartHid()
        ' A unit that has been sent no settings refuses to give any.
        ShowMaintenance()
        Assert.Equal({"ユニットと通信中にエラーが発生しました。"}, Click("btnGetSetting"))
        Assert.True(Form.Visible)

        C(Of NumericUpDown)("numItemCount").Value = 2
        C(Of ComboBox)("cmbDelimit").SelectedIndex = 5
        Click("btnSendSetting")
        C(Of NumericUpDown)("numItemCount").Value = 0
        C(Of ComboBox)("cmbDelimit").SelectedIndex = 0

        Assert.Empty(Click("btnGetSetting"))

        Assert.Contains("GET SETTINGS", Unit.Log)
        Assert.Equal("設定情報を取得しました", C(Of TextBox)("txtMessage").Text)
        Assert.Equal(2D, C(Of NumericUpDown)("numItemCount").Value)
        Assert.Equal(5, C(Of ComboBox)("cmbDelimit").SelectedIndex)
    End Sub

    <Fact>
    Public Sub SaveIniAndLoadIniUseTheChosenFile()
        StartHid()
        Dim chosen As String = Path.GetFullPath("chosen.ini")
        File.Delete(chosen)
        C(Of NumericUpDown)("numItemCount").Value = 3
        ShowMaintenance()
        Click("btnSaveINI", C(Of SaveFileDialog)("dlgSaveFile"), chosen)
        ' BLK02 begins with the item count, 03 here, just as settings byte 8 does.
        Assert.Contains("BLK02=03", File.ReadAllText(chosen))

        C(Of NumericUpDown)("numItemCount").Value = 1
        Click("btnLoadINI", C(Of OpenFileDialog)("dlgLoadFile"), chosen)
        Assert.Equal(3D, C(Of NumericUpDown)("numItemCount").Value)
    End Sub

    <Fact>
    Public Sub InventoryShowsTheUidOfTheTag()
        StartHid()
        Click("btnInventory")
        Assert.Equal("ＩＣタグを検出しました。", C(Of TextBox)("txtMessage").Text)
        Assert.Equal("E0040150A1B2C3D4", C(Of TextBox)("txtUID").Text)
    End Sub

    <Fact>
    Public Sub InventoryWithNoTagSaysSo()
        StartHid(New Unit(Unit.NO_TAG))
        Click("btnInventory")
        Assert.Equal("ＩＣタグを検出できませんでした。", C(Of TextBox)("txtMessage").Text)
        Assert.Equal("", C(Of TextBox)("txtUID").Text)
    End Sub

    <Fact>
    Public Sub InventoryOfAnotherKindPollsIt()
        StartHid(New Unit("FeliCa 0123456789ABCDEF"))
        C(Of RadioButton)("optNTag").Checked = True
        Click("btnInventory")
        Assert.Equal("ＩＣタグを検出しました。", C(Of TextBox)("txtMessage").Text)
        Assert.Equal("0123456789ABCDEF", C(Of TextBox)("txtUID").Text)
    End Sub

    <Fact>
    Public Sub ReadTagShowsTheBlocks()
        StartHid()
        C(Of NumericUpDown)("numBLK_RD").Value = 1
        C(Of NumericUpDown)("numCNT_RD").Value = 2
        Click("btnReadTag")
        Assert.Equal("ブロックメモリを読み取りました。", C(Of TextBox)("txtMessage").Text)
        Assert.Equal("E0040150A1B2C3D4", C(Of TextBox)("txtUID_RD").Text)
        Dim boxes As Control.ControlCollection = C(Of Panel)("flpRDCmdDataHex").Controls
        ' Blocks 1 and 2 hold bytes 34 to 3B. Shown as ASCII they are "4567" and "89:;", which
        ' gives the text below.
        Assert.Equal({"34353637", "38393A3B"}, {boxes(0).Text, boxes(1).Text})
        Assert.Equal("456789:;", C(Of TextBox)("txtReadData").Text)

        ' A Type A read gives four pages: three asked for on the 8-page tag are one read, shown
        ' as four pages, the rest greyed.
        C(Of RadioButton)("optNTag").Checked = True
        ' Choosing NTag sets the start page to 4. A Type A read returns pages 4 to 7, the four
        ' pages from where it starts.
        C(Of NumericUpDown)("numCNT_RD").Value = 3
        Click("btnReadTag")
        Assert.Equal("ブロックメモリを読み取りました。", C(Of TextBox)("txtMessage").Text)
        Assert.Equal({"51525354", "5D5E5F60"}, {boxes(0).Text, boxes(3).Text})
        Assert.Equal(Color.LightGray, boxes(4).BackColor)

        ' Reads that run past block 255 fail, say so and still turn the RF off.
        Form.Dispose()
        Unit.Dispose()
        StartHid(New Unit("14443A 04A1B2C3D4E5F6 " & String.Join(" ", Enumerable.Repeat("41424344", 260))))
        C(Of RadioButton)("optNTag").Checked = True
        C(Of NumericUpDown)("numBLK_RD").Value = 252
        C(Of NumericUpDown)("numCNT_RD").Value = 5
        Assert.StartsWith("エラーが発生しました。", Click("btnReadTag").Single())
        ' The RF-off command can arrive after the error message, so the test polls the log for it.
        WaitUntil(Function() Unit.Log.Contains("RF 0"))
    End Sub

    <Fact>
    Public Sub WriteTagWritesTheTextAndReadsItBack()
        StartHid()
        C(Of TextBox)("txtWriteData").Text = "HELLO"
        ' "HELLO" is five bytes. Block 3 takes 48454C4C, and block 4 takes 4F padded with zeros,
        ' one write command per block.
        C(Of NumericUpDown)("numBLK_WT").Value = 3
        Click("btnWriteTag")
        Assert.Equal("入力したデータをブロックメモリに書き込みました。", C(Of TextBox)("txtMessage").Text)
        Assert.Contains("WRITE 3 48454C4C", Unit.Log)
        Assert.Contains("WRITE 4 4F000000", Unit.Log)
    End Sub

    <Fact>
    Public Sub WriteTagOnNTagWritesPagesAndReadsThemBack()
        StartHid(New Unit("14443A 04A1B2C3D4E5F6 41424344 45464748 494A4B4C 4D4E4F50 51525354 55565758 595A5B5C 5D5E5F60"))
        C(Of RadioButton)("optNTag").Checked = True
        C(Of TextBox)("txtWriteData").Text = "NTAG"
        Click("btnWriteTag")
        Assert.Equal("入力したデータをブロックメモリに書き込みました。", C(Of TextBox)("txtMessage").Text)
        ' For a 14443A tag, Multi_Polling copies the 7-byte UID into a 12-byte field. The rest is
        ' zeros, which the UID box shows.
        Assert.Equal("04A1B2C3D4E5F60000000000", C(Of TextBox)("txtUID_WT").Text)
        ' NTag sets the write page to 4, and "NTAG" is 4E544147.
        Assert.Contains("TYPEA WRITE 4 4E544147", Unit.Log)
    End Sub

    <Fact>
    Public Sub BuzzerBeepsWithTheChosenVolumeAndTime()
        StartHid()
        C(Of ComboBox)("cmbBzVol2").SelectedIndex = 2
        C(Of ComboBox)("cmbBuz2").SelectedIndex = 4
        Click("btnBuzzer")
        Assert.Contains("BUZZER 3 4", Unit.Log)
        Assert.Equal("ブザーを鳴動しました", C(Of TextBox)("txtMessage").Text)
    End Sub

    <Fact>
    Public Sub ItemMapFollowsTheItemsAndFeedsTheSettings()
        StartHid()
        C(Of NumericUpDown)("numItemCount").Value = 2
        ' A new item starts at the first free position, so item 2 takes byte 4 after item 1's
        ' default.
        Assert.Equal("②", Cell(4).Value)

        Item(2).ReadPos = 9
        Item(2).ReadBytes = 3
        Assert.Equal("", Cell(4).Value)
        ' Position 9 with 3 bytes covers cells 9 to 11, and cell 4 is cleared.
        Assert.Equal({"②", "②", "②"}, {Cell(9).Value, Cell(10).Value, Cell(11).Value})
        Assert.True(C(Of RadioButton)("optSelect02").Checked)
        Assert.Equal(Color.Cyan, Cell(9).Style.BackColor)

        ' An overlap shows green-yellow.
        Item(2).ReadPos = 0
        Assert.Equal(Color.GreenYellow, Cell(0).Style.BackColor)

        C(Of NumericUpDown)("numUIDPos").Value = 3
        ' A UID starting at position 3 leaves at most 5 bytes.
        Assert.Equal(5D, C(Of NumericUpDown)("numUIDBytes").Maximum)

        Dim blocks(28) As String
        ' The array is passed as the single argument inside an Object array, and EditBlockData
        ' fills it in place. True means the screen's entries were accepted.
        Assert.True(CBool(Run(Form, "EditBlockData", New Object() {blocks})))
        ' BLK07 holds item 2's position and byte count: 00 and 03 after the changes above.
        Assert.Equal("00030000", blocks(7))
    End Sub

    <Fact>
    Public Sub WriteDataShowsItsHexAndCopyTakesTheReadData()
        StartHid()
        C(Of TextBox)("txtWriteData").Text = "ABCDE"
        Dim boxes As Control.ControlCollection = C(Of Panel)("flpWTCmdDataHex").Controls
        ' Five characters fill two blocks: 41424344, then 45 padded with zeros. The write count
        ' follows at 2.
        Assert.Equal({"41424344", "45000000"}, {boxes(0).Text, boxes(1).Text})
        Assert.Equal(2D, C(Of NumericUpDown)("numCNT_WT").Value)

        C(Of TextBox)("txtReadData").Text = "QRST"
        C(Of Panel)("flpRDCmdDataHex").Controls(0).Text = "51525354"
        Click("btnCopy")
        ' Copy takes both the read text and its hex boxes into the write side.
        Assert.Equal("QRST", C(Of TextBox)("txtWriteData").Text)
        Assert.Equal("51525354", boxes(0).Text)
    End Sub

    <Fact>
    Public Sub CtrlAltCloseBracketShowsTheMaintenanceTab()
        StartHid()
        Dim tabs As TabControl = C(Of TabControl)("tabFunc")
        ' The maintenance tab is kept out of the tab control until the key combination adds it.
        Assert.DoesNotContain(C(Of TabPage)("tpMainte"), tabs.TabPages.Cast(Of TabPage))
        ShowMaintenance()
        Assert.Contains(C(Of TabPage)("tpMainte"), tabs.TabPages.Cast(Of TabPage))
    End Sub

    <Fact>
    Public Sub FeliCaMifareAndNTagOptionsCheckWhatIsEntered()
        StartHid()
        Dim system As TextBox = C(Of TextBox)("txtFeliCaSystemCode")
        system.Text = "12ab"
        Assert.Empty(Messages(Sub() Run(system, "OnLeave", EventArgs.Empty)))
        ' A valid system code is accepted on leaving the box and shown in upper case.
        Assert.Equal("12AB", system.Text)
        system.Text = "XYZ"
        Assert.Equal({"システムコードは16進数4桁で入力してください"}, Messages(Sub() Run(system, "OnLeave", EventArgs.Empty)))

        Dim service As TextBox = C(Of TextBox)("txtFeliCaServiceCode")
        service.Text = ""
        ' An empty service code passes the on-leave check. It is refused only when the settings
        ' are sent.
        Assert.Empty(Messages(Sub() Run(service, "OnLeave", EventArgs.Empty)))
        service.Text = "GG"
        Assert.Equal({"サービスコードは16進数4桁で入力してください"}, Messages(Sub() Run(service, "OnLeave", EventArgs.Empty)))
        Assert.True(C(Of CheckBox)("chkFeliCaBLK").Checked)

        C(Of CheckBox)("chkMifareBLK").Checked = True
        Assert.True(C(Of RadioButton)("optAuthKeyA").Enabled)
        ' Checking the MIFARE block option enables the authentication choices and item 6.
        Assert.True(Item(6).Enabled)

        C(Of RadioButton)("optNTag").Checked = True
        ' Choosing NTag moves both the read and the write start to page 4.
        Assert.Equal(4D, C(Of NumericUpDown)("numBLK_RD").Value)
        Assert.Equal(4D, C(Of NumericUpDown)("numBLK_WT").Value)
    End Sub

    <Fact>
    Public Sub FreeAreaTakesWhatIsTypedAndEndCloses()
        StartHid()
        Run(C(Of TextBox)("txtDummy"), "OnEnter", EventArgs.Empty)
        ' Entering the dummy box adds "<T>" to the end of the free text.
        Assert.EndsWith("<T>", C(Of TextBox)("txtFree").Text)
        Click("btnClearText")
        Assert.Equal("", C(Of TextBox)("txtFree").Text)
        Click("btnEnd")
        Assert.False(Form.Visible)
    End Sub

    <Fact>
    Public Sub EditBlockDataRefusesWhatTheUnitCannotTake()
        ' This unit reports model code 0302, the model for which the MIFARE authentication check
        ' below refuses the send.
        StartHid(New Unit(model:="0302"))
        ' No read target
        C(Of ComboBox)("cmbUID").SelectedIndex = 0
        Assert.Equal({"ICの読み取り対象が選択されていません"}, Click("btnSendSetting"))
        ' A refused send leaves no SETTINGS line in the log, so nothing reached the unit.
        Assert.DoesNotContain(Unit.Log, Function(l) l.StartsWith("SETTINGS"))

        ' A FeliCa service code left empty
        C(Of ComboBox)("cmbUID").SelectedIndex = 1
        C(Of TextBox)("txtFeliCaServiceCode").Text = ""
        Assert.Equal({"入力したデータが不正です。"}, Click("btnSendSetting"))
        Assert.DoesNotContain(Unit.Log, Function(l) l.StartsWith("SETTINGS"))
        C(Of TextBox)("txtFeliCaServiceCode").Text = "0000"

        ' MIFARE authentication on a model without it, then a key that is not hex
        C(Of CheckBox)("chkMifareBLK").Checked = True
        C(Of RadioButton)("optAuthKeyA").Checked = True
        Assert.Equal({"MifareClassic認証に非対応のモデルです"}, Click("btnSendSetting"))
        C(Of RadioButton)("optAuthNone").Checked = True
        C(Of MaskedTextBox)("txtKeyA").Text = "ZZ0000000000"
        ' The key is 12 characters but not hex, so it is refused even with no authentication
        ' chosen, and two messages follow.
        Assert.Equal({"入力したデータが不正です。", "MifareClassicの認証キーが不正です"}, Click("btnSendSetting"))
    End Sub
End Class
