' Holds the settings form's state: UI control fields, read/write buffers and item layout arrays,
' plus ANSI Win32 bindings for reading and writing INI-file entries. Dispose releases the
' designer's component container before the base form cleans up.
Imports System.Runtime.InteropServices
Imports System.Text


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRWSetting
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtReadData As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtWriteData As System.Windows.Forms.TextBox

    Private ProcessEnabled As Boolean
    Private ProcessAlive As Boolean
    Private CBuff As Collection
    Private AsiRw As ASI4API

#Region "変数定義"
    ''' <summary>
    ''' Reads one INI value into the StringBuilder; nSize must not exceed the builder's capacity,
    ''' and the return is the number of characters copied, excluding the terminator.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" _
        (ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, _
        ByVal lpDefault As String, _
        ByVal lpReturnedString As StringBuilder, _
        ByVal nSize As Integer, _
        ByVal lpFileName As String) As Integer

    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
        (ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, _
        ByVal lpString As String, _
        ByVal lpFileName As String) As Integer

    Private Const UID_NONE as UInt64 = 0

    Private m_NowUID as UInt64
    Private m_RecCount as Integer
    Private m_WriteBuff() as Byte

    Private m_Player1 As System.Media.SoundPlayer

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 10 item configs (0 to 9) while m_ItemSelect
    ''' holds 11 buttons (0 to 10).
    ''' </summary>
    Private m_ItemConfig(9) As ItemConfig.ItemConfig
    Private m_ItemSelect(10) As RadioButton

    ''' <summary>
    ''' Rows are items 0 to 9. Column 0 is the zero-based start byte and column 1 is the byte count.
    ''' </summary>
    Private m_Map(9, 1) As Integer
    ''' <summary>
    ''' Eight bytes (0 to 7); m_BlockData below holds 28 strings (0 to 27).
    ''' </summary>
    Private m_Code(7) As Byte
    Private m_BlockData(27) As String
    Private m_Error As Integer

    ''' <summary>
    ''' Ten characters, so only indexes 0 to 9 are valid.
    ''' </summary>
    Private strNumbers As String = "①②③④⑤⑥⑦⑧⑨⑩"

    Private Const APP_NAME As String = "TF-AMI2450 Setting Tool"

#End Region

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if releasing the components throws.
        Try
            ' When disposing is False (the finalizer path), the managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
