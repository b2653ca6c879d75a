''' <summary>
''' The jobs of the HID RFID Reader Setting Tool (frmHID), against the unit stand-in.
''' </summary>
Public Class HidScreenTests
    Implements IDisposable

    Private ReadOnly m_Unit As Unit
    Private ReadOnly m_Form As Form

    Public Sub New()
        m_Unit = New Unit()
        m_Form = UI.Open("ReaderSetting.exe", "frmHID")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Form.Dispose()
        m_Unit.Dispose()
    End Sub

    <Fact>
    Public Sub StartShowsVersionAndReadsTheUnit()
        Assert.StartsWith("HID RFID Reader Setting Tool  Ver.", m_Form.Text)
        Assert.Equal("COM3 - USBSER000", Ctl(Of ComboBox)(m_Form, "cmbComPort").Text)
        Assert.Equal("FW Ver:[1.10]", Ctl(Of Label)(m_Form, "lblVer").Text)
    End Sub
End Class
