' Holds the designer-side declarations of a Windows Forms window: the WithEvents controls whose
' events the form's handlers can bind to, constants that split a six-block layout into device-ID,
' FeliCa and Type A sections, member state for the reader and sound playback, and the kernel32
' INI-file functions. Being Partial, these fields are shared with every other part of frmHID.
Imports System.Threading
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHID
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents numBlockPosA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtKeyA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ItemConfig5 As ItemConfig.ItemConfig
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ItemConfig6 As ItemConfig.ItemConfig
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents chkKey_Ctrl_AD As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Shift_AD As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Alt_AD As System.Windows.Forms.CheckBox
    Friend WithEvents numBlockPosF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents btnGetSetting As System.Windows.Forms.Button
    Friend WithEvents chkFeliCaIDm As System.Windows.Forms.CheckBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents tpMainte As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optNTag As System.Windows.Forms.RadioButton
    Friend WithEvents opt15693 As System.Windows.Forms.RadioButton
    Friend WithEvents optAuthNone As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCtrlA As System.Windows.Forms.ComboBox
    Friend WithEvents lblCtrlA1 As System.Windows.Forms.Label
    Friend WithEvents lblCtrlA2 As System.Windows.Forms.Label
    Friend WithEvents dlgLoadFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog

#Region "Constant Definitions"

    Const APP_NAME As String = "HID RFID Reader Setting Tool"
    ''' <summary>
    ''' The block layout is contiguous: device-ID blocks start at 0 and take MAX_I_BLK = 4 slots (0
    ''' to 3), FeliCa starts at 4 with one slot, and Type A at 5 with one slot, so 4 + 1 + 1 = 6
    ''' equals MAX_WHL_BLOCK; changing a count means shifting the later start indices so sections do
    ''' not overlap.
    ''' </summary>
    Const IDX_I_BLK As Integer = 0 'デバイスID指定のBLOCK位置
    Const IDX_F_BLK As Integer = 4 'FeliCa処理のBLOCK位置
    Const IDX_A_BLK As Integer = 5 'Type A処理のBLOCK位置
    Const MAX_I_BLK As Integer = 4 'デバイスID指定の最大数
    Const MAX_F_BLK As Integer = 1 'FeliCa処理の最大数
    Const MAX_A_BLK As Integer = 1 'Type A処理の最大数
    Const MAX_WHL_BLOCK As Integer = 6
    ''' <summary>
    ''' UID_NONE is zero, the value a ULong field such as m_NowUID holds until it is assigned.
    ''' </summary>
    Const UID_NONE As ULong = 0

#End Region
#Region "Member Variables"

    ''' <summary>
    ''' StringDictionary stores keys in lowercase, so lookups in m_SerialPorts ignore case.
    ''' </summary>
    Private m_SerialPorts As System.Collections.Specialized.StringDictionary
    Private AsiRw As ASI4API
    Private m_NowUID As ULong
    Private m_RecCount As Integer
    Private m_Player1 As System.Media.SoundPlayer

    Private m_Error As Integer
    Private xmlPath As String
    Private m_dt As DataTable
    Private m_WaitCount As Integer

    Private m_IniFilePath As String
    Private m_RWModel As ASI4API.AsiModel

#End Region

#Region "Win32 APIs"

    ''' <summary>
    ''' The ANSI entry point copies at most nSize - 1 characters into the StringBuilder and returns
    ''' the count copied, so the builder's capacity should be at least nSize; lpDefault is returned
    ''' when the key is absent.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" _
        (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
            ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, _
            ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Returns nonzero on success; passing Nothing as lpString removes the key instead of writing
    ''' it.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
        (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
         ByVal lpString As String, ByVal lpFileName As String) As Integer

#End Region

#Region "Constant Definitions"
    ''' <summary>
    ''' Registry path under HKEY_LOCAL_MACHINE where Windows lists present serial ports, one value
    ''' per device whose data is a port name such as COM3.
    ''' </summary>
    Private Const REGKEY As String = "HARDWARE\DEVICEMAP\SERIALCOMM"
#End Region

End Class
