''' <summary>
''' ItemConfig, the item settings control of both screens.
''' </summary>
Public Class ItemConfigTests

    <Fact>
    Public Sub SettingHexCarriesEveryChoiceBothWays()
        ' Two controls are used: one is set by hand, and the other is filled from the first one's
        ' hex.
        Using item As New ItemConfig.ItemConfig(), copy As New ItemConfig.ItemConfig()
            item.SetEnabled(True)
            item.ReadPos = 10
            item.ReadBytes = 4
            item.EditFlag = 2
            item.TrimSpace = 1
            item.BinEndian = 1
            Ctl(Of NumericUpDown)(item, "numDec").Value = 3
            Ctl(Of CheckBox)(item, "chkSign").Checked = True
            ' The eight bytes follow the order the values were set: 0A for position 10, 04 for the
            ' byte count, then 02, 01 and 01, 03 for the decimals, and 01 for the sign.
            Assert.Equal("0A04020101030100", item.SettingHex())

            copy.SetEnabled(True)
            copy.SetSettingHex("0A04020101030100")
            Assert.Equal({10, 4, 2, 1, 1}, {copy.ReadPos, copy.ReadBytes, copy.EditFlag, copy.TrimSpace, copy.BinEndian})
            Assert.True(Ctl(Of CheckBox)(copy, "chkSign").Checked)
            ' The comma box is not part of the choices set above, and it stays unchecked after the
            ' hex is applied.
            Assert.False(Ctl(Of CheckBox)(copy, "chkComma").Checked)
            Assert.Equal("0A04020101030100", copy.SettingHex())
        End Using
    End Sub

    <Fact>
    Public Sub AnItemNeverRunsPastThe112Bytes()
        Using item As New ItemConfig.ItemConfig()
            item.SetEnabled(True)
            item.ReadBytes = 20
            item.ReadPos = 100
            ' The count is set first, then the position. Position 100 leaves 112 - 100 = 12 bytes,
            ' so the maximum drops to 12 and the count of 20 is cut to it.
            Assert.Equal(12, item.ReadBytesMaximum)
            Assert.Equal(12, item.ReadBytes)
        End Using
    End Sub

    <Fact>
    Public Sub EditChoiceEnablesOnlyItsOwnOptions()
        Using item As New ItemConfig.ItemConfig()
            item.SetDefault()
            item.EditFlag = 1
            ' Edit choice 1 uses the trim box and turns off the decimals. Choice 2 does the
            ' reverse and adds the comma option.
            Assert.True(Ctl(Of ComboBox)(item, "cmbTrim").Enabled)
            Assert.False(Ctl(Of NumericUpDown)(item, "numDec").Enabled)
            item.EditFlag = 2
            Assert.False(Ctl(Of ComboBox)(item, "cmbTrim").Enabled)
            Assert.True(Ctl(Of CheckBox)(item, "chkComma").Enabled)
        End Using
    End Sub
End Class
