' A user control edits how one numbered item is read and formatted: a read start position and byte
' count, an edit mode, trimming, endianness, decimal digits, and sign and comma flags. The same
' eight values travel in three forms: the live controls, an ItemConfigSetting object, and an
' eight-byte block in a fixed order. SettingHex and SetSettingHex turn that block into and out of
' a sixteen-character hex string, and ItemConfigSetting.GetData and SetReadBlockSetting use the
' same byte order. Changing the position or byte count raises ChangePos, clicks raise Selected
' with the item number, and the edit mode decides which formatting inputs are enabled.
Option Explicit On
Option Strict On

Public Class ItemConfig
    ''' <summary>
    ''' Raised from either numeric's ValueChanged, so it also fires when code sets ReadPos,
    ''' ReadBytes or loads settings, not only on user edits.
    ''' </summary>
    Public Event ChangePos(ByVal Sender As ItemConfig, ByVal nReadPos As Integer, ByVal nReadBytes As Integer)
    Public Event Selected(ByVal ItemNumber As Integer)
    '選択された項目の項目番号
    '①～⑩
    Private m_ItemNumber As Integer = 0
 
    Public Sub New()
        ' この呼び出しはデザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub ItemConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' The click handlers below raise the same event for the format inputs, so a host learns
        ' which item the user is working on wherever they click.
        RaiseEvent Selected(m_ItemNumber)
    End Sub

    Public Property ItemNumber As Integer
        Get
            Return m_ItemNumber
        End Get
        Set(ByVal value As Integer)
            ' Mid$ is 1-based, so value 3 picks the third character, ③; a value outside 1 to 10 is
            ' still stored but the old label text stays.
            Dim circledNumbers As String = "①②③④⑤⑥⑦⑧⑨⑩"
            m_ItemNumber = value
            If value >= 1 And value <= 10 Then
                txtItemNumber.Text = Mid$(circledNumbers, value, 1)
            End If

        End Set
    End Property
    ''' <summary>
    ''' The value must lie within numReadPos's Minimum and Maximum or NumericUpDown throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Property ReadPos As Integer
        Get
            Dim n As Integer = Convert.ToInt32(numReadPos.Value)
            Return n
        End Get
        Set(ByVal value As Integer)
            numReadPos.Value = value
        End Set
    End Property
    Public Property ReadBytes As Integer
        Get
            Dim n As Integer = Convert.ToInt32(numReadBytes.Value)
            Return n
        End Get
        Set(ByVal value As Integer)
            numReadBytes.Value = value
        End Set
    End Property
    'データ編集フラグ
    Public Property EditFlag() As Integer
        Get
            Dim n As Integer = cmbEdit.SelectedIndex
            Return n
        End Get
        Set(ByVal Value As Integer)
            ' Out-of-range indexes are ignored here, while TrimSpace passes its value straight to
            ' the ComboBox, which throws for one out of range.
            If Value < 0 Or Value >= cmbEdit.Items.Count Then Return
            cmbEdit.SelectedIndex = Value
        End Set
    End Property

    'データ左右スペース除去
    Public Property TrimSpace() As Integer
        Get
            Return cmbTrim.SelectedIndex
        End Get
        Set(ByVal Value As Integer)
            cmbTrim.SelectedIndex = Value
        End Set
    End Property
    '   EditのL/EとB/Eのエンディアン
    Public Property BinEndian() As Integer
        Get
            Dim n As Integer
            n = cmbBinSeq.SelectedIndex
            Return n
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Or Value >= cmbBinSeq.Items.Count Then Return
            cmbBinSeq.SelectedIndex = Value
        End Set
    End Property
    Public Property DecNumber() As Integer
        Get

        End Get
        Set(ByVal value As Integer)

        End Set
    End Property
    Public Function SettingHex() As String
        Dim s As String = ""
        ' Only bytes 0 to 7 are formatted, two hex digits each, so position 5 with 10 bytes gives
        ' a string starting "050A".
        Dim settings() As Byte = GetSettingBytes()
        For n As Integer = 0 To 7
            s &= settings(n).ToString("X2")
        Next
        Return s
    End Function
    Public Function SetSettingHex(ByVal value As String) As Boolean
        Dim t As String = ""

        Dim b(8) As Byte

        ' Byte n comes from characters n*2+1 and n*2+2 (1-based), so the sixteen digits map back
        ' in the order SettingHex wrote them; text that is not hex throws here, outside the Try in
        ' SetSettingBytes.
        For n As Integer = 0 To 7
            t = Mid$(value, n * 2 + 1, 2)
            b(n) = Convert.ToByte(t, 16)
        Next
        Return SetSettingBytes(b)
    End Function
    Private Function GetSettingBytes() As Byte()
        ' Each combo needs a selection, since an index of -1 cannot be converted to Byte, and
        ' numeric values above 255 make Convert.ToByte overflow.
        Dim b(8) As Byte
        b(0) = Convert.ToByte(numReadPos.Value)
        b(1) = Convert.ToByte(numReadBytes.Value)
        b(2) = CType(cmbEdit.SelectedIndex, Byte)
        b(3) = CType(cmbTrim.SelectedIndex, Byte)
        b(4) = CType(Me.cmbBinSeq.SelectedIndex, Byte)
        b(5) = Convert.ToByte(numDec.Value)
        If chkSign.Checked Then b(6) = 1 Else b(6) = 0
        If chkComma.Checked Then b(7) = 1 Else b(7) = 0
        Return b
    End Function
    Private Function SetSettingBytes(ByVal SetValue() As Byte) As Boolean
        ' A block shorter than eight bytes is rejected before any control changes.
        If SetValue.Length < 8 Then Return False
        Try
            ' Position goes first because its ValueChanged handler resets numReadBytes.Maximum, so
            ' the byte count that follows is checked against the limit for the new position.
            numReadPos.Value = CType(SetValue(0), Int32)
            numReadBytes.Value = CType(SetValue(1), Int32)
            cmbEdit.SelectedIndex = CType(SetValue(2), Int32)
            cmbTrim.SelectedIndex = CType(SetValue(3), Int32)
            cmbBinSeq.SelectedIndex = CType(SetValue(4), Int32)
            numDec.Value = CType(SetValue(5), Int32)
            If SetValue(6) = 1 Then chkSign.Checked = True Else chkSign.Checked = False
            If SetValue(7) = 1 Then chkComma.Checked = True Else chkComma.Checked = False
            Return True
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
        Return False
    End Function
    Public Function GetSetitngs() As ItemConfigSetting
        ' A new object is filled from the current control values, so later edits in the control do
        ' not change it.
        Dim ics As New ItemConfigSetting
        ics.StartPos = Convert.ToInt32(numReadPos.Value)
        ics.ReadSize = Convert.ToInt32(numReadBytes.Value)
        ics.EditType = cmbEdit.SelectedIndex
        ics.TrimSpace = cmbTrim.SelectedIndex
        ics.Endian = cmbBinSeq.SelectedIndex
        ics.DecimalDigit = Convert.ToInt32(numDec.Value)
        ics.Signed = chkSign.Checked
        ics.InsertComma = chkComma.Checked
        Return ics
    End Function
    Public Sub SetSettings(ByVal ics As ItemConfigSetting)
        Try
            numReadPos.Value = ics.StartPos
            ' While enabled, SetEnabled keeps numReadBytes.Minimum at 1, so a stored size of 0 is
            ' replaced by that minimum; a disabled control has Minimum 0 and takes the 0 as it is.
            If Enabled AndAlso ics.ReadSize = 0 Then
                numReadBytes.Value = numReadBytes.Minimum
            Else
                numReadBytes.Value = ics.ReadSize
            End If
            cmbEdit.SelectedIndex = ics.EditType
            cmbTrim.SelectedIndex = ics.TrimSpace
            cmbBinSeq.SelectedIndex = ics.Endian
            numDec.Value = ics.DecimalDigit
            chkSign.Checked = ics.Signed
            chkComma.Checked = ics.InsertComma
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
    '読み込み開始位置が変わると読み込みバイト数のの最大が変わる
    Private Sub numReadPos_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numReadPos.ValueChanged
        ' For example, position 10 allows at most 102 bytes; if the current count is larger,
        ' NumericUpDown lowers it, which fires numReadBytes_ValueChanged and so a second
        ' ChangePos.
        numReadBytes.Maximum = 112 - Me.numReadPos.Value
        ChangePosProperty()
    End Sub
    Private Sub numReadBytes_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numReadBytes.ValueChanged
        ChangePosProperty()
    End Sub
    'ChangePosイベント
    Private Sub ChangePosProperty()
        Dim readPos As Integer = Convert.ToInt32(numReadPos.Value)
        Dim readBytes As Integer = Convert.ToInt32(numReadBytes.Value)
        RaiseEvent ChangePos(Me, readPos, readBytes)
    End Sub
    ''' <summary>
    ''' Position and byte count are left untouched; SetMode is called directly because setting an
    ''' index that is already 0 raises no SelectedIndexChanged.
    ''' </summary>
    Public Sub SetDefault()
        cmbEdit.SelectedIndex = 0
        cmbBinSeq.SelectedIndex = 0
        cmbTrim.SelectedIndex = 0
        numDec.Value = 0
        chkSign.Checked = False
        chkComma.Checked = False
        SetMode()
    End Sub
    ''' <summary>
    ''' The minimum drops to 0 while disabled so SetSettings can hold a read size of 0, and goes
    ''' back to 1 when the control is enabled again.
    ''' </summary>
    Public Sub SetEnabled(ByVal Enabled As Boolean)
        Me.Enabled = Enabled
        If Enabled Then
            SetMode()
            numReadBytes.Minimum = 1
        Else
            numReadBytes.Minimum = 0
        End If
    End Sub
    Private Sub chkTrim_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent Selected(m_ItemNumber)
    End Sub

    Private Sub chkSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSign.Click
        RaiseEvent Selected(m_ItemNumber)
    End Sub

    Private Sub chkComma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkComma.Click
        RaiseEvent Selected(m_ItemNumber)
    End Sub

    Private Sub cmbBinSeq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBinSeq.Click
        RaiseEvent Selected(m_ItemNumber)
    End Sub

    Private Sub cmbEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTrim.Click, cmbEdit.Click
        RaiseEvent Selected(m_ItemNumber)
    End Sub

    ''' <summary>
    ''' Any change of the edit mode re-applies the enabled states through SetMode.
    ''' </summary>
    Private Sub cmbEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTrim.SelectedIndexChanged, cmbEdit.SelectedIndexChanged
        SetMode()
    End Sub

    ''' <summary>
    ''' Index 0 disables every format input, 1 enables only trimming, and 2 enables endianness,
    ''' decimals, sign and comma; any other index, including -1, leaves the states as they were.
    ''' Disabled inputs keep their values and are still saved.
    ''' </summary>
    Private Sub SetMode()
        If cmbEdit.SelectedIndex = 0 Then
            cmbTrim.Enabled = False
            cmbBinSeq.Enabled = False
            numDec.Enabled = False
            chkSign.Enabled = False
            chkComma.Enabled = False
        End If
        If cmbEdit.SelectedIndex = 1 Then
            cmbTrim.Enabled = True
            cmbBinSeq.Enabled = False
            numDec.Enabled = False
            chkSign.Enabled = False
            chkComma.Enabled = False
        End If
        If cmbEdit.SelectedIndex = 2 Then
            cmbTrim.Enabled = False
            cmbBinSeq.Enabled = True
            numDec.Enabled = True
            chkSign.Enabled = True
            chkComma.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Browsable shows it in the designer's property grid; a new maximum does not recompute
    ''' numReadBytes.Maximum until the position changes.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property ReadPosMaximum As Integer
        Get
            Return Convert.ToInt32(numReadPos.Maximum)
        End Get
        Set(ByVal value As Integer)
            numReadPos.Maximum = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property ReadBytesMaximum As Integer
        Get
            Return Convert.ToInt32(numReadBytes.Maximum)
        End Get
        Set(ByVal value As Integer)
            numReadBytes.Maximum = value
        End Set
    End Property
End Class

''' <summary>
''' Plain holder for one item's eight settings, with the same meaning and byte order as the controls
''' in ItemConfig.
''' </summary>
Public Class ItemConfigSetting
    Private _StartPos As Integer
    Private _ReadSize As Integer
    Private _EditType As Integer
    Private _TrimSpace As Integer
    Private _Endian As Integer
    Private _DecimalDigit As Integer
    Private _Signed As Boolean
    Private _InsertComma As Boolean
    Property StartPos() As Integer
        Get
            Return _StartPos
        End Get
        Set(ByVal value As Integer)
            _StartPos = value
        End Set
    End Property
    Property ReadSize() As Integer
        Get
            Return _ReadSize
        End Get
        Set(ByVal value As Integer)
            _ReadSize = value
        End Set
    End Property
    Property EditType() As Integer
        Get
            Return _EditType
        End Get
        Set(ByVal value As Integer)
            _EditType = value
        End Set
    End Property
    Property TrimSpace() As Integer
        Get
            Return _TrimSpace
        End Get
        Set(ByVal value As Integer)
            _TrimSpace = value
        End Set
    End Property
    Property Endian() As Integer
        Get
            Return _Endian
        End Get
        Set(ByVal value As Integer)
            _Endian = value
        End Set
    End Property
    Property DecimalDigit() As Integer
        Get
            Return _DecimalDigit
        End Get
        Set(ByVal value As Integer)
            _DecimalDigit = value
        End Set
    End Property
    Property Signed() As Boolean
        Get
            Return _Signed
        End Get
        Set(ByVal value As Boolean)
            _Signed = value
        End Set
    End Property
    Property InsertComma() As Boolean
        Get
            Return _InsertComma
        End Get
        Set(ByVal value As Boolean)
            _InsertComma = value
        End Set
    End Property
    Sub New()
        StartPos = 0
        ' A read size of 1 matches the minimum an enabled ItemConfig accepts.
        ReadSize = 1
        EditType = 0
        TrimSpace = 0
        Endian = 0
        DecimalDigit = 0
        Signed = False
        InsertComma = False
    End Sub
    ''' <summary>
    ''' Reads eight consecutive bytes from index, so index + 7 must lie within the array or an
    ''' IndexOutOfRangeException follows; Signed and InsertComma are True only for exactly 1, so 2
    ''' reads as False.
    ''' </summary>
    Sub SetReadBlockSetting(ByVal read() As Byte, ByVal index As Integer)
        Dim i As Integer = index
        StartPos = (read(i) And &HFF)
        i += 1
        ReadSize = (read(i) And &HFF)
        i += 1
        EditType = (read(i) And &HFF)
        i += 1
        TrimSpace = (read(i) And &HFF)
        i += 1
        Endian = (read(i) And &HFF)
        i += 1
        DecimalDigit = (read(i) And &HFF)
        i += 1
        Signed = (read(i) = &H1)
        i += 1
        InsertComma = (read(i) = &H1)
    End Sub
    ''' <summary>
    ''' Masking with &amp;HFF keeps the low eight bits, for example 300 gives 44 and -1 gives 255,
    ''' so Convert.ToByte cannot overflow; the result is the same byte block that SettingHex
    ''' encodes.
    ''' </summary>
    Function GetData() As Byte()
        Dim bytes As New List(Of Byte)(8)
        bytes.Add(Convert.ToByte(StartPos And &HFF))            'd00:読み込み開始位置
        bytes.Add(Convert.ToByte(ReadSize And &HFF))            'd01:読み込みバイト数
        bytes.Add(Convert.ToByte(EditType And &HFF))            'd02:量子変換
        bytes.Add(Convert.ToByte(TrimSpace And &HFF))           'd03:前後取り除き
        bytes.Add(Convert.ToByte(Endian And &HFF))              'd04:エンディアン
        bytes.Add(Convert.ToByte(DecimalDigit And &HFF))        'd05:小数点以下桁数
        bytes.Add(Convert.ToByte(If(Signed, 1, 0)))             'd06:符号
        bytes.Add(Convert.ToByte(If(InsertComma, 1, 0)))        'd07:カンマ挿入
        Return bytes.ToArray
    End Function

End Class
