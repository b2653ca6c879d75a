' Stand-in for the maker's SwitchKeyboardSerial library, which switches the reader unit between
' USB HID keyboard mode and serial (USBSER) mode. The real library talks to the unit over USB;
' this one works on the state that the unit stand-in (stubs/UnitStandIn) keeps in the registry:
'   HKLM\SOFTWARE\ReaderSettingStubs\Units    value name = COM port, data = the unit's HID path
'   HKLM\HARDWARE\DEVICEMAP\SERIALCOMM        "\Device\USBSERnnn" = COM port, while in serial mode
' A unit listed under Units whose port is not under SERIALCOMM is in HID mode.
Namespace SwitchKeyboardSerial

    Public Enum ReturnCode
        Success = 0
        DeviceNotFound = 1
    End Enum

    Public Class HidDeviceInfo
        Private ReadOnly m_HidPath As String

        Public Sub New(ByVal hidPath As String)
            m_HidPath = hidPath
        End Sub

        Public ReadOnly Property HidPath As String
            Get
                Return m_HidPath
            End Get
        End Property

        ' "\\?\hid#vid_04d8&pid_f101#com3" shows as "VID_04D8&PID_F101".
        Public Overrides Function ToString() As String
            Return m_HidPath.Split("#"c)(1).ToUpper()
        End Function
    End Class

    Public Class SwitchingKeyboardSerial
        Public Const UNITS_KEY As String = "SOFTWARE\ReaderSettingStubs\Units"
        Private Const SERIALCOMM_KEY As String = "HARDWARE\DEVICEMAP\SERIALCOMM"

        ''' <summary>
        ''' The units now in HID mode whose vendor id is vendorId.
        ''' </summary>
        Public Shared Function GetHidDeviceList(ByVal vendorId As Integer) As List(Of HidDeviceInfo)
            Dim list As New List(Of HidDeviceInfo)
            Dim vid As String = "vid_" & vendorId.ToString("x4") & "&"
            Using units As RegistryKey = Registry.LocalMachine.OpenSubKey(UNITS_KEY)
                If units Is Nothing Then Return list
                For Each port As String In units.GetValueNames()
                    Dim hidPath As String = units.GetValue(port).ToString()
                    If hidPath.ToLower().Contains(vid) AndAlso SerialName(port) Is Nothing Then
                        list.Add(New HidDeviceInfo(hidPath))
                    End If
                Next
            End Using
            Return list
        End Function

        ''' <summary>
        ''' Puts the unit at hidPath in serial mode: its port appears under SERIALCOMM as the next
        ''' free "\Device\USBSERnnn".
        ''' </summary>
        Public Shared Function SwitchKeyboardToSerial(ByVal hidPath As String) As ReturnCode
            Dim port As String = Nothing
            Using units As RegistryKey = Registry.LocalMachine.OpenSubKey(UNITS_KEY)
                If units IsNot Nothing Then
                    For Each name As String In units.GetValueNames()
                        If String.Equals(units.GetValue(name).ToString(), hidPath, StringComparison.OrdinalIgnoreCase) Then port = name
                    Next
                End If
            End Using
            If port Is Nothing OrElse SerialName(port) IsNot Nothing Then Return ReturnCode.DeviceNotFound
            Using serial As RegistryKey = Registry.LocalMachine.CreateSubKey(SERIALCOMM_KEY)
                Dim n As Integer = 0
                Do While serial.GetValue("\Device\USBSER" & n.ToString("000")) IsNot Nothing
                    n += 1
                Loop
                serial.SetValue("\Device\USBSER" & n.ToString("000"), port)
            End Using
            Return ReturnCode.Success
        End Function

        ''' <summary>
        ''' Puts the unit on portName back in HID mode.
        ''' </summary>
        Public Shared Function SwitchSerialToKeyboard(ByVal portName As String) As ReturnCode
            Dim name As String = SerialName(portName)
            Using units As RegistryKey = Registry.LocalMachine.OpenSubKey(UNITS_KEY)
                If name Is Nothing OrElse units Is Nothing OrElse units.GetValue(portName) Is Nothing Then
                    Return ReturnCode.DeviceNotFound
                End If
            End Using
            Using serial As RegistryKey = Registry.LocalMachine.OpenSubKey(SERIALCOMM_KEY, True)
                serial.DeleteValue(name)
            End Using
            Return ReturnCode.Success
        End Function

        ' The SERIALCOMM value name of a USBSER port, or Nothing when the port is not there.
        Private Shared Function SerialName(ByVal port As String) As String
            Using serial As RegistryKey = Registry.LocalMachine.OpenSubKey(SERIALCOMM_KEY)
                If serial Is Nothing Then Return Nothing
                For Each name As String In serial.GetValueNames()
                    If name.StartsWith("\Device\USBSER", StringComparison.OrdinalIgnoreCase) AndAlso
                       String.Equals(serial.GetValue(name).ToString(), port, StringComparison.OrdinalIgnoreCase) Then Return name
                Next
            End Using
            Return Nothing
        End Function
    End Class

End Namespace
