Partial Class frmRWSetting
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRWSetting))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.scMain = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkSetSerial = New System.Windows.Forms.CheckBox
        Me.grpSerial2 = New System.Windows.Forms.GroupBox
        Me.cmbFlow2 = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cmbBaudRate2 = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.cmbParity2 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.cmbStopBit2 = New System.Windows.Forms.ComboBox
        Me.cmbDataBit2 = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cmdScan = New System.Windows.Forms.Button
        Me.cmbComPort = New System.Windows.Forms.ComboBox
        Me.txtFree = New System.Windows.Forms.TextBox
        Me.txtDummy = New System.Windows.Forms.TextBox
        Me.btnClearText = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.chkSound = New System.Windows.Forms.CheckBox
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        Me.txtMessage = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.btnLoadPrev = New System.Windows.Forms.Button
        Me.cmdGetParam = New System.Windows.Forms.Button
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.cmbFlow = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbStopBit = New System.Windows.Forms.ComboBox
        Me.cmbDataBit = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkNoSame = New System.Windows.Forms.CheckBox
        Me.cmbVol = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.numCheckUID = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbBuzzer = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbInyo = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkDlmtChar = New System.Windows.Forms.CheckBox
        Me.txtDlmtChar = New System.Windows.Forms.TextBox
        Me.chkPreFix = New System.Windows.Forms.CheckBox
        Me.txtPrefix = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cmbDelimit = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbTerminate = New System.Windows.Forms.ComboBox
        Me.cmbUID = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.optSelect01 = New System.Windows.Forms.RadioButton
        Me.optSelect00 = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.gridMap = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.flpWTCmdDataHex = New System.Windows.Forms.Panel
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox4 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox5 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox6 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox7 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox8 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox9 = New System.Windows.Forms.MaskedTextBox
        Me.txtUID_WT = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.btnWrite = New System.Windows.Forms.Button
        Me.numCNT_WT = New System.Windows.Forms.NumericUpDown
        Me.numBLK_WT = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.lblCmdWBCmdDataHex = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.btnCopy = New System.Windows.Forms.Button
        Me.flpRDCmdDataHex = New System.Windows.Forms.Panel
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox10 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox11 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox12 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox13 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox14 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox15 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox16 = New System.Windows.Forms.MaskedTextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtUID_RD = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.btnRead = New System.Windows.Forms.Button
        Me.numCNT_RD = New System.Windows.Forms.NumericUpDown
        Me.numBLK_RD = New System.Windows.Forms.NumericUpDown
        Me.lblCmdRMBCmdBeginBlk = New System.Windows.Forms.Label
        Me.lblCmdRMBCmdBlkCnt = New System.Windows.Forms.Label
        Me.txtRW = New System.Windows.Forms.Label
        Me.chkRW = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtUID = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btnInventory = New System.Windows.Forms.Button
        Me.cmbFeliCa = New System.Windows.Forms.ComboBox
        Me.numUIDPos = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.numUIDBytes = New System.Windows.Forms.NumericUpDown
        Me.numItemCount = New System.Windows.Forms.NumericUpDown
        Me.optSelect02 = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.optSelect03 = New System.Windows.Forms.RadioButton
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.optSelect04 = New System.Windows.Forms.RadioButton
        Me.cmbHex = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.optSelect05 = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.optSelect06 = New System.Windows.Forms.RadioButton
        Me.optSelect10 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.optSelect07 = New System.Windows.Forms.RadioButton
        Me.optSelect09 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.optSelect08 = New System.Windows.Forms.RadioButton
        Me.numReadPos = New System.Windows.Forms.NumericUpDown
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ItemConfig1 = New ItemConfig.ItemConfig
        Me.ItemConfig2 = New ItemConfig.ItemConfig
        Me.ItemConfig3 = New ItemConfig.ItemConfig
        Me.ItemConfig4 = New ItemConfig.ItemConfig
        Me.ItemConfig5 = New ItemConfig.ItemConfig
        Me.ItemConfig6 = New ItemConfig.ItemConfig
        Me.ItemConfig7 = New ItemConfig.ItemConfig
        Me.ItemConfig8 = New ItemConfig.ItemConfig
        Me.ItemConfig9 = New ItemConfig.ItemConfig
        Me.ItemConfig10 = New ItemConfig.ItemConfig
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtReadData = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtWriteData = New System.Windows.Forms.TextBox
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpSerial2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.numCheckUID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.flpWTCmdDataHex.SuspendLayout()
        CType(Me.numCNT_WT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBLK_WT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.flpRDCmdDataHex.SuspendLayout()
        CType(Me.numCNT_RD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBLK_RD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.numUIDPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUIDBytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numItemCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numReadPos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.scMain)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1107, 605)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1107, 605)
        Me.ToolStripContainer1.TabIndex = 13
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        Me.ToolStripContainer1.TopToolStripPanelVisible = False
        '
        'scMain
        '
        Me.scMain.BackColor = System.Drawing.SystemColors.Control
        Me.scMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.scMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scMain.IsSplitterFixed = True
        Me.scMain.Location = New System.Drawing.Point(0, 0)
        Me.scMain.Name = "scMain"
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.scMain.Panel1.Controls.Add(Me.GroupBox1)
        Me.scMain.Panel1.Controls.Add(Me.txtFree)
        Me.scMain.Panel1.Controls.Add(Me.txtDummy)
        Me.scMain.Panel1.Controls.Add(Me.btnClearText)
        Me.scMain.Panel1.Controls.Add(Me.Label25)
        Me.scMain.Panel1.Controls.Add(Me.chkSound)
        Me.scMain.Panel1.Controls.Add(Me.btnEnd)
        Me.scMain.Panel1.Controls.Add(Me.btnStart)
        Me.scMain.Panel1.Controls.Add(Me.btnStop)
        Me.scMain.Panel1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.scMain.Panel2.Controls.Add(Me.txtMessage)
        Me.scMain.Panel2.Controls.Add(Me.TabControl1)
        Me.scMain.Panel2.Controls.Add(Me.cmbFeliCa)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig2)
        Me.scMain.Panel2.Controls.Add(Me.numUIDPos)
        Me.scMain.Panel2.Controls.Add(Me.Label15)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig3)
        Me.scMain.Panel2.Controls.Add(Me.Label14)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig4)
        Me.scMain.Panel2.Controls.Add(Me.numUIDBytes)
        Me.scMain.Panel2.Controls.Add(Me.numItemCount)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig5)
        Me.scMain.Panel2.Controls.Add(Me.optSelect02)
        Me.scMain.Panel2.Controls.Add(Me.Label13)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig6)
        Me.scMain.Panel2.Controls.Add(Me.optSelect03)
        Me.scMain.Panel2.Controls.Add(Me.Label22)
        Me.scMain.Panel2.Controls.Add(Me.Label9)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig7)
        Me.scMain.Panel2.Controls.Add(Me.optSelect04)
        Me.scMain.Panel2.Controls.Add(Me.cmbHex)
        Me.scMain.Panel2.Controls.Add(Me.Label8)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig8)
        Me.scMain.Panel2.Controls.Add(Me.optSelect05)
        Me.scMain.Panel2.Controls.Add(Me.Label20)
        Me.scMain.Panel2.Controls.Add(Me.Label7)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig9)
        Me.scMain.Panel2.Controls.Add(Me.optSelect06)
        Me.scMain.Panel2.Controls.Add(Me.optSelect10)
        Me.scMain.Panel2.Controls.Add(Me.Label6)
        Me.scMain.Panel2.Controls.Add(Me.ItemConfig10)
        Me.scMain.Panel2.Controls.Add(Me.optSelect07)
        Me.scMain.Panel2.Controls.Add(Me.optSelect09)
        Me.scMain.Panel2.Controls.Add(Me.Label5)
        Me.scMain.Panel2.Controls.Add(Me.Label4)
        Me.scMain.Panel2.Controls.Add(Me.optSelect08)
        Me.scMain.Panel2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scMain.Size = New System.Drawing.Size(1107, 605)
        Me.scMain.SplitterDistance = 240
        Me.scMain.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSetSerial)
        Me.GroupBox1.Controls.Add(Me.grpSerial2)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.cmdScan)
        Me.GroupBox1.Controls.Add(Me.cmbComPort)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(225, 124)
        Me.GroupBox1.TabIndex = 131
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "接続ポート選択"
        '
        'chkSetSerial
        '
        Me.chkSetSerial.AutoSize = True
        Me.chkSetSerial.Enabled = False
        Me.chkSetSerial.Location = New System.Drawing.Point(18, 110)
        Me.chkSetSerial.Name = "chkSetSerial"
        Me.chkSetSerial.Size = New System.Drawing.Size(150, 19)
        Me.chkSetSerial.TabIndex = 2
        Me.chkSetSerial.TabStop = False
        Me.chkSetSerial.Text = "設定を指定して接続"
        Me.chkSetSerial.UseVisualStyleBackColor = True
        Me.chkSetSerial.Visible = False
        '
        'grpSerial2
        '
        Me.grpSerial2.Controls.Add(Me.cmbFlow2)
        Me.grpSerial2.Controls.Add(Me.Label39)
        Me.grpSerial2.Controls.Add(Me.cmbBaudRate2)
        Me.grpSerial2.Controls.Add(Me.Label41)
        Me.grpSerial2.Controls.Add(Me.cmbParity2)
        Me.grpSerial2.Controls.Add(Me.Label40)
        Me.grpSerial2.Controls.Add(Me.Label42)
        Me.grpSerial2.Controls.Add(Me.cmbStopBit2)
        Me.grpSerial2.Controls.Add(Me.cmbDataBit2)
        Me.grpSerial2.Controls.Add(Me.Label43)
        Me.grpSerial2.Location = New System.Drawing.Point(18, 130)
        Me.grpSerial2.Name = "grpSerial2"
        Me.grpSerial2.Size = New System.Drawing.Size(190, 336)
        Me.grpSerial2.TabIndex = 58
        Me.grpSerial2.TabStop = False
        Me.grpSerial2.Text = "シリアル接続設定"
        Me.grpSerial2.Visible = False
        '
        'cmbFlow2
        '
        Me.cmbFlow2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlow2.Enabled = False
        Me.cmbFlow2.FormattingEnabled = True
        Me.cmbFlow2.Items.AddRange(New Object() {"なし", "あり"})
        Me.cmbFlow2.Location = New System.Drawing.Point(37, 287)
        Me.cmbFlow2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFlow2.Name = "cmbFlow2"
        Me.cmbFlow2.Size = New System.Drawing.Size(67, 23)
        Me.cmbFlow2.TabIndex = 4
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(19, 266)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 15)
        Me.Label39.TabIndex = 59
        Me.Label39.Text = "フロー制御"
        '
        'cmbBaudRate2
        '
        Me.cmbBaudRate2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate2.Enabled = False
        Me.cmbBaudRate2.FormattingEnabled = True
        Me.cmbBaudRate2.Items.AddRange(New Object() {"4,800 bps", "9,600 bps", "14,400 bps", "19,200 bps", "38,400 bps", "57,600 bps", "115,200 bps"})
        Me.cmbBaudRate2.Location = New System.Drawing.Point(36, 49)
        Me.cmbBaudRate2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBaudRate2.Name = "cmbBaudRate2"
        Me.cmbBaudRate2.Size = New System.Drawing.Size(139, 23)
        Me.cmbBaudRate2.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(19, 83)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 15)
        Me.Label41.TabIndex = 56
        Me.Label41.Text = "パリティ"
        '
        'cmbParity2
        '
        Me.cmbParity2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity2.Enabled = False
        Me.cmbParity2.FormattingEnabled = True
        Me.cmbParity2.Items.AddRange(New Object() {"なし", "偶数", "奇数"})
        Me.cmbParity2.Location = New System.Drawing.Point(37, 102)
        Me.cmbParity2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbParity2.Name = "cmbParity2"
        Me.cmbParity2.Size = New System.Drawing.Size(94, 23)
        Me.cmbParity2.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(19, 30)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(67, 15)
        Me.Label40.TabIndex = 52
        Me.Label40.Text = "通信速度"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(19, 142)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 15)
        Me.Label42.TabIndex = 54
        Me.Label42.Text = "データビット"
        '
        'cmbStopBit2
        '
        Me.cmbStopBit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBit2.Enabled = False
        Me.cmbStopBit2.FormattingEnabled = True
        Me.cmbStopBit2.Items.AddRange(New Object() {"1 Bit", "2 Bit"})
        Me.cmbStopBit2.Location = New System.Drawing.Point(37, 223)
        Me.cmbStopBit2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbStopBit2.Name = "cmbStopBit2"
        Me.cmbStopBit2.Size = New System.Drawing.Size(67, 23)
        Me.cmbStopBit2.TabIndex = 3
        '
        'cmbDataBit2
        '
        Me.cmbDataBit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBit2.Enabled = False
        Me.cmbDataBit2.FormattingEnabled = True
        Me.cmbDataBit2.Items.AddRange(New Object() {"7 Bit", "8 Bit"})
        Me.cmbDataBit2.Location = New System.Drawing.Point(37, 161)
        Me.cmbDataBit2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDataBit2.Name = "cmbDataBit2"
        Me.cmbDataBit2.Size = New System.Drawing.Size(67, 23)
        Me.cmbDataBit2.TabIndex = 2
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(19, 204)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(80, 15)
        Me.Label43.TabIndex = 58
        Me.Label43.Text = "ストップビット"
        '
        'Label24
        '
        Me.Label24.AccessibleDescription = ""
        Me.Label24.AccessibleName = ""
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(86, 15)
        Me.Label24.TabIndex = 120
        Me.Label24.Text = "シリアルポート"
        '
        'cmdScan
        '
        Me.cmdScan.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdScan.Location = New System.Drawing.Point(121, 30)
        Me.cmdScan.Name = "cmdScan"
        Me.cmdScan.Size = New System.Drawing.Size(87, 27)
        Me.cmdScan.TabIndex = 0
        Me.cmdScan.Tag = "2"
        Me.cmdScan.Text = "Scan"
        Me.cmdScan.UseVisualStyleBackColor = True
        '
        'cmbComPort
        '
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.FormattingEnabled = True
        Me.cmbComPort.Location = New System.Drawing.Point(13, 64)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(195, 23)
        Me.cmbComPort.TabIndex = 1
        '
        'txtFree
        '
        Me.txtFree.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFree.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFree.Location = New System.Drawing.Point(8, 985)
        Me.txtFree.Multiline = True
        Me.txtFree.Name = "txtFree"
        Me.txtFree.Size = New System.Drawing.Size(160, 122)
        Me.txtFree.TabIndex = 127
        Me.txtFree.Text = "フリーエリアです" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtFree.Visible = False
        '
        'txtDummy
        '
        Me.txtDummy.Location = New System.Drawing.Point(148, 1088)
        Me.txtDummy.Name = "txtDummy"
        Me.txtDummy.Size = New System.Drawing.Size(17, 22)
        Me.txtDummy.TabIndex = 130
        Me.txtDummy.Visible = False
        '
        'btnClearText
        '
        Me.btnClearText.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClearText.Location = New System.Drawing.Point(96, 952)
        Me.btnClearText.Name = "btnClearText"
        Me.btnClearText.Size = New System.Drawing.Size(69, 27)
        Me.btnClearText.TabIndex = 129
        Me.btnClearText.TabStop = False
        Me.btnClearText.Tag = "2"
        Me.btnClearText.Text = "クリア"
        Me.btnClearText.UseVisualStyleBackColor = True
        Me.btnClearText.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 953)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 30)
        Me.Label25.TabIndex = 128
        Me.Label25.Text = "動作確認エリア" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<T> : TAB"
        Me.Label25.Visible = False
        '
        'chkSound
        '
        Me.chkSound.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSound.AutoSize = True
        Me.chkSound.Checked = True
        Me.chkSound.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSound.Location = New System.Drawing.Point(21, 846)
        Me.chkSound.Name = "chkSound"
        Me.chkSound.Size = New System.Drawing.Size(101, 19)
        Me.chkSound.TabIndex = 126
        Me.chkSound.Text = "操作音出力"
        Me.chkSound.UseVisualStyleBackColor = True
        Me.chkSound.Visible = False
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Font = New System.Drawing.Font("Meiryo UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(41, 552)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(160, 39)
        Me.btnEnd.TabIndex = 0
        Me.btnEnd.Text = "終了"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStart.Location = New System.Drawing.Point(8, 866)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(160, 63)
        Me.btnStart.TabIndex = 0
        Me.btnStart.Text = "設定タグ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "書き込み"
        Me.btnStart.UseVisualStyleBackColor = True
        Me.btnStart.Visible = False
        '
        'btnStop
        '
        Me.btnStop.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnStop.Enabled = False
        Me.btnStop.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStop.Location = New System.Drawing.Point(13, 1057)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(160, 64)
        Me.btnStop.TabIndex = 110
        Me.btnStop.Text = "設定タグ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み取り"
        Me.btnStop.UseVisualStyleBackColor = True
        Me.btnStop.Visible = False
        '
        'txtMessage
        '
        Me.txtMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMessage.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMessage.Location = New System.Drawing.Point(6, 557)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(846, 37)
        Me.txtMessage.TabIndex = 54
        Me.txtMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(846, 547)
        Me.TabControl1.TabIndex = 52
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage1.Controls.Add(Me.SplitContainer2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(838, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "動作条件設定"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnLoadPrev)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cmdGetParam)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cmdSubmit)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label18)
        Me.SplitContainer2.Panel2.Controls.Add(Me.gridMap)
        Me.SplitContainer2.Panel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SplitContainer2.Size = New System.Drawing.Size(832, 512)
        Me.SplitContainer2.SplitterDistance = 658
        Me.SplitContainer2.TabIndex = 0
        '
        'btnLoadPrev
        '
        Me.btnLoadPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadPrev.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLoadPrev.Location = New System.Drawing.Point(145, 460)
        Me.btnLoadPrev.Name = "btnLoadPrev"
        Me.btnLoadPrev.Size = New System.Drawing.Size(126, 39)
        Me.btnLoadPrev.TabIndex = 4
        Me.btnLoadPrev.Text = "前回値呼出"
        Me.btnLoadPrev.UseVisualStyleBackColor = True
        '
        'cmdGetParam
        '
        Me.cmdGetParam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGetParam.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdGetParam.Location = New System.Drawing.Point(13, 460)
        Me.cmdGetParam.Name = "cmdGetParam"
        Me.cmdGetParam.Size = New System.Drawing.Size(126, 39)
        Me.cmdGetParam.TabIndex = 1
        Me.cmdGetParam.Text = "設定読取"
        Me.cmdGetParam.UseVisualStyleBackColor = True
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSubmit.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSubmit.Location = New System.Drawing.Point(477, 460)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(160, 39)
        Me.cmdSubmit.TabIndex = 0
        Me.cmdSubmit.Text = "設定登録"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.cmbFlow)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.cmbParity)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.cmbStopBit)
        Me.GroupBox3.Controls.Add(Me.cmbDataBit)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(626, 91)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "シリアル通信設定"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(410, 60)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(202, 24)
        Me.Label44.TabIndex = 60
        Me.Label44.Text = "※フロー制御はRS-232C版のみ対応です" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　USB版は「なし」で設定し" & _
            "て下さい"
        '
        'cmbFlow
        '
        Me.cmbFlow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlow.FormattingEnabled = True
        Me.cmbFlow.Items.AddRange(New Object() {"なし", "あり"})
        Me.cmbFlow.Location = New System.Drawing.Point(339, 58)
        Me.cmbFlow.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFlow.Name = "cmbFlow"
        Me.cmbFlow.Size = New System.Drawing.Size(67, 23)
        Me.cmbFlow.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(260, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 15)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "フロー制御"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Items.AddRange(New Object() {"4,800 bps", "9,600 bps", "14,400 bps", "19,200 bps", "38,400 bps", "57,600 bps", "115,200 bps"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(102, 25)
        Me.cmbBaudRate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(139, 23)
        Me.cmbBaudRate.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(19, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 15)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "通信速度"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 15)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "パリティ"
        '
        'cmbParity
        '
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity.FormattingEnabled = True
        Me.cmbParity.Items.AddRange(New Object() {"なし", "偶数", "奇数"})
        Me.cmbParity.Location = New System.Drawing.Point(102, 58)
        Me.cmbParity.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(94, 23)
        Me.cmbParity.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(260, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 15)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "データビット"
        '
        'cmbStopBit
        '
        Me.cmbStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBit.FormattingEnabled = True
        Me.cmbStopBit.Items.AddRange(New Object() {"1 Bit", "2 Bit"})
        Me.cmbStopBit.Location = New System.Drawing.Point(536, 25)
        Me.cmbStopBit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbStopBit.Name = "cmbStopBit"
        Me.cmbStopBit.Size = New System.Drawing.Size(67, 23)
        Me.cmbStopBit.TabIndex = 2
        '
        'cmbDataBit
        '
        Me.cmbDataBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBit.FormattingEnabled = True
        Me.cmbDataBit.Items.AddRange(New Object() {"7 Bit", "8 Bit"})
        Me.cmbDataBit.Location = New System.Drawing.Point(339, 25)
        Me.cmbDataBit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDataBit.Name = "cmbDataBit"
        Me.cmbDataBit.Size = New System.Drawing.Size(67, 23)
        Me.cmbDataBit.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(449, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 15)
        Me.Label28.TabIndex = 58
        Me.Label28.Text = "ストップビット"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkNoSame)
        Me.GroupBox5.Controls.Add(Me.cmbVol)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.numCheckUID)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.cmbBuzzer)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 109)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(626, 72)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "タグ検出制御"
        '
        'chkNoSame
        '
        Me.chkNoSame.AutoSize = True
        Me.chkNoSame.Location = New System.Drawing.Point(151, 47)
        Me.chkNoSame.Name = "chkNoSame"
        Me.chkNoSame.Size = New System.Drawing.Size(112, 19)
        Me.chkNoSame.TabIndex = 1
        Me.chkNoSame.Text = "連続読取無し"
        Me.chkNoSame.UseVisualStyleBackColor = True
        '
        'cmbVol
        '
        Me.cmbVol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVol.FormattingEnabled = True
        Me.cmbVol.Items.AddRange(New Object() {"小", "中", "大"})
        Me.cmbVol.Location = New System.Drawing.Point(565, 20)
        Me.cmbVol.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVol.Name = "cmbVol"
        Me.cmbVol.Size = New System.Drawing.Size(43, 23)
        Me.cmbVol.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(524, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 15)
        Me.Label31.TabIndex = 60
        Me.Label31.Text = "音量"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 15)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "同一タグ無反応時間"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(225, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 15)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "秒"
        '
        'numCheckUID
        '
        Me.numCheckUID.Location = New System.Drawing.Point(151, 21)
        Me.numCheckUID.Margin = New System.Windows.Forms.Padding(5)
        Me.numCheckUID.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numCheckUID.Name = "numCheckUID"
        Me.numCheckUID.Size = New System.Drawing.Size(68, 22)
        Me.numCheckUID.TabIndex = 0
        Me.numCheckUID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(253, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 15)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "検出時ブザー"
        '
        'cmbBuzzer
        '
        Me.cmbBuzzer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBuzzer.FormattingEnabled = True
        Me.cmbBuzzer.Items.AddRange(New Object() {"なし", "ブザー 1 (ピー)", "ブザー 2 (チャリーン)", "ブザー 3 (ピポ)", "ブザー 4 (ピピピ)", "ブザー 5 (ピピ)", "ブザー 6 (ピ)"})
        Me.cmbBuzzer.Location = New System.Drawing.Point(344, 20)
        Me.cmbBuzzer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBuzzer.Name = "cmbBuzzer"
        Me.cmbBuzzer.Size = New System.Drawing.Size(150, 23)
        Me.cmbBuzzer.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbInyo)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.chkDlmtChar)
        Me.GroupBox4.Controls.Add(Me.txtDlmtChar)
        Me.GroupBox4.Controls.Add(Me.chkPreFix)
        Me.GroupBox4.Controls.Add(Me.txtPrefix)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.cmbDelimit)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.cmbTerminate)
        Me.GroupBox4.Controls.Add(Me.cmbUID)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 187)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(624, 153)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "出力条件"
        '
        'cmbInyo
        '
        Me.cmbInyo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInyo.FormattingEnabled = True
        Me.cmbInyo.Items.AddRange(New Object() {"なし", "ダブルクォーテーション", "シングルクォーテーション"})
        Me.cmbInyo.Location = New System.Drawing.Point(424, 91)
        Me.cmbInyo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbInyo.Name = "cmbInyo"
        Me.cmbInyo.Size = New System.Drawing.Size(184, 23)
        Me.cmbInyo.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(285, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(109, 15)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "文字列の引用符"
        '
        'chkDlmtChar
        '
        Me.chkDlmtChar.AutoSize = True
        Me.chkDlmtChar.Location = New System.Drawing.Point(423, 54)
        Me.chkDlmtChar.Name = "chkDlmtChar"
        Me.chkDlmtChar.Size = New System.Drawing.Size(98, 19)
        Me.chkDlmtChar.TabIndex = 2
        Me.chkDlmtChar.Text = "任意の文字"
        Me.chkDlmtChar.UseVisualStyleBackColor = True
        '
        'txtDlmtChar
        '
        Me.txtDlmtChar.Enabled = False
        Me.txtDlmtChar.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDlmtChar.Location = New System.Drawing.Point(527, 52)
        Me.txtDlmtChar.MaxLength = 1
        Me.txtDlmtChar.Name = "txtDlmtChar"
        Me.txtDlmtChar.Size = New System.Drawing.Size(27, 22)
        Me.txtDlmtChar.TabIndex = 3
        '
        'chkPreFix
        '
        Me.chkPreFix.AutoSize = True
        Me.chkPreFix.Location = New System.Drawing.Point(9, 93)
        Me.chkPreFix.Name = "chkPreFix"
        Me.chkPreFix.Size = New System.Drawing.Size(79, 19)
        Me.chkPreFix.TabIndex = 5
        Me.chkPreFix.Text = "ヘッダあり"
        Me.chkPreFix.UseVisualStyleBackColor = True
        '
        'txtPrefix
        '
        Me.txtPrefix.Enabled = False
        Me.txtPrefix.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPrefix.Location = New System.Drawing.Point(103, 91)
        Me.txtPrefix.MaxLength = 8
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(99, 22)
        Me.txtPrefix.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(25, 120)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(235, 24)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "※出力データの先頭に挿入する固定データです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　半角英" & _
            "数8文字まで指定できます。"
        '
        'cmbDelimit
        '
        Me.cmbDelimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDelimit.FormattingEnabled = True
        Me.cmbDelimit.Items.AddRange(New Object() {"なし", "セミコロン", "カンマ", "スペース"})
        Me.cmbDelimit.Location = New System.Drawing.Point(424, 22)
        Me.cmbDelimit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDelimit.Name = "cmbDelimit"
        Me.cmbDelimit.Size = New System.Drawing.Size(131, 23)
        Me.cmbDelimit.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(285, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(121, 15)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "項目間区切り文字"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 59)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 15)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "ターミネーター"
        '
        'cmbTerminate
        '
        Me.cmbTerminate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminate.FormattingEnabled = True
        Me.cmbTerminate.Items.AddRange(New Object() {"なし", "CR", "LF", "CR+LF", "TAB", "ESC"})
        Me.cmbTerminate.Location = New System.Drawing.Point(102, 56)
        Me.cmbTerminate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTerminate.Name = "cmbTerminate"
        Me.cmbTerminate.Size = New System.Drawing.Size(100, 23)
        Me.cmbTerminate.TabIndex = 4
        '
        'cmbUID
        '
        Me.cmbUID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUID.FormattingEnabled = True
        Me.cmbUID.Items.AddRange(New Object() {"出力しない", "E0hを先頭に出力", "E0hを末尾に出力"})
        Me.cmbUID.Location = New System.Drawing.Point(102, 22)
        Me.cmbUID.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUID.Name = "cmbUID"
        Me.cmbUID.Size = New System.Drawing.Size(139, 23)
        Me.cmbUID.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 15)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "UID出力"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.ItemConfig1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.optSelect01)
        Me.GroupBox2.Controls.Add(Me.optSelect00)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 348)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(312, 102)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "タグ読み取り対象エリア"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(238, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(37, 30)
        Me.Label45.TabIndex = 46
        Me.Label45.Text = "空白" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "除去"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "№"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(75, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 30)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "読み取り" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "開始位置"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(164, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "バイト数"
        '
        'optSelect01
        '
        Me.optSelect01.AutoSize = True
        Me.optSelect01.Location = New System.Drawing.Point(3, 66)
        Me.optSelect01.Name = "optSelect01"
        Me.optSelect01.Size = New System.Drawing.Size(14, 13)
        Me.optSelect01.TabIndex = 9
        Me.optSelect01.TabStop = True
        Me.optSelect01.UseVisualStyleBackColor = True
        Me.optSelect01.Visible = False
        '
        'optSelect00
        '
        Me.optSelect00.AutoSize = True
        Me.optSelect00.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.optSelect00.Location = New System.Drawing.Point(3, 37)
        Me.optSelect00.Name = "optSelect00"
        Me.optSelect00.Size = New System.Drawing.Size(14, 13)
        Me.optSelect00.TabIndex = 45
        Me.optSelect00.UseVisualStyleBackColor = False
        Me.optSelect00.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(41, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 12)
        Me.Label18.TabIndex = 128
        Me.Label18.Text = "設定状況マップ"
        '
        'gridMap
        '
        Me.gridMap.AllowUserToAddRows = False
        Me.gridMap.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.gridMap.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridMap.BackgroundColor = System.Drawing.SystemColors.Control
        Me.gridMap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridMap.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridMap.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridMap.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column5, Me.Column2, Me.Column3})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridMap.DefaultCellStyle = DataGridViewCellStyle7
        Me.gridMap.GridColor = System.Drawing.SystemColors.HotTrack
        Me.gridMap.Location = New System.Drawing.Point(16, 27)
        Me.gridMap.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.gridMap.MultiSelect = False
        Me.gridMap.Name = "gridMap"
        Me.gridMap.ReadOnly = True
        Me.gridMap.RowHeadersWidth = 32
        Me.gridMap.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridMap.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Gray
        Me.gridMap.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gridMap.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Gray
        Me.gridMap.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.gridMap.RowTemplate.Height = 14
        Me.gridMap.RowTemplate.ReadOnly = True
        Me.gridMap.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridMap.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridMap.ShowCellToolTips = False
        Me.gridMap.Size = New System.Drawing.Size(140, 472)
        Me.gridMap.TabIndex = 127
        Me.gridMap.TabStop = False
        '
        'Column1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column1.FillWeight = 110.0!
        Me.Column1.HeaderText = "0"
        Me.Column1.MaxInputLength = 2
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 26
        '
        'Column5
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column5.HeaderText = "1"
        Me.Column5.MaxInputLength = 2
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 26
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "2"
        Me.Column2.MaxInputLength = 2
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 26
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "3"
        Me.Column3.MaxInputLength = 3
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 26
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.txtRW)
        Me.TabPage2.Controls.Add(Me.chkRW)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(838, 518)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "リーダライタ機能"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.GroupBox8.Controls.Add(Me.txtWriteData)
        Me.GroupBox8.Controls.Add(Me.flpWTCmdDataHex)
        Me.GroupBox8.Controls.Add(Me.txtUID_WT)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.btnWrite)
        Me.GroupBox8.Controls.Add(Me.numCNT_WT)
        Me.GroupBox8.Controls.Add(Me.numBLK_WT)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.Label171)
        Me.GroupBox8.Controls.Add(Me.lblCmdWBCmdDataHex)
        Me.GroupBox8.Location = New System.Drawing.Point(424, 174)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(390, 338)
        Me.GroupBox8.TabIndex = 57
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "ブロックメモリ書き込み"
        '
        'flpWTCmdDataHex
        '
        Me.flpWTCmdDataHex.BackColor = System.Drawing.Color.White
        Me.flpWTCmdDataHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox2)
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox3)
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox4)
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox5)
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox6)
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox7)
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox8)
        Me.flpWTCmdDataHex.Controls.Add(Me.MaskedTextBox9)
        Me.flpWTCmdDataHex.Location = New System.Drawing.Point(106, 196)
        Me.flpWTCmdDataHex.Name = "flpWTCmdDataHex"
        Me.flpWTCmdDataHex.Padding = New System.Windows.Forms.Padding(3)
        Me.flpWTCmdDataHex.Size = New System.Drawing.Size(101, 130)
        Me.flpWTCmdDataHex.TabIndex = 222
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.AsciiOnly = True
        Me.MaskedTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox2.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox2.Location = New System.Drawing.Point(3, 3)
        Me.MaskedTextBox2.Mask = "AA AA AA AA"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox2.RejectInputOnFirstFailure = True
        Me.MaskedTextBox2.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox2.TabIndex = 210
        Me.MaskedTextBox2.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox3
        '
        Me.MaskedTextBox3.AsciiOnly = True
        Me.MaskedTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox3.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox3.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox3.Location = New System.Drawing.Point(3, 18)
        Me.MaskedTextBox3.Mask = "AA AA AA AA"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.MaskedTextBox3.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox3.RejectInputOnFirstFailure = True
        Me.MaskedTextBox3.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox3.TabIndex = 211
        Me.MaskedTextBox3.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox4
        '
        Me.MaskedTextBox4.AsciiOnly = True
        Me.MaskedTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox4.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox4.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox4.Location = New System.Drawing.Point(3, 33)
        Me.MaskedTextBox4.Mask = "AA AA AA AA"
        Me.MaskedTextBox4.Name = "MaskedTextBox4"
        Me.MaskedTextBox4.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox4.RejectInputOnFirstFailure = True
        Me.MaskedTextBox4.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox4.TabIndex = 212
        Me.MaskedTextBox4.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox5
        '
        Me.MaskedTextBox5.AsciiOnly = True
        Me.MaskedTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox5.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox5.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox5.Location = New System.Drawing.Point(3, 48)
        Me.MaskedTextBox5.Mask = "AA AA AA AA"
        Me.MaskedTextBox5.Name = "MaskedTextBox5"
        Me.MaskedTextBox5.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox5.RejectInputOnFirstFailure = True
        Me.MaskedTextBox5.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox5.TabIndex = 213
        Me.MaskedTextBox5.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox6
        '
        Me.MaskedTextBox6.AsciiOnly = True
        Me.MaskedTextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox6.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox6.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox6.Location = New System.Drawing.Point(3, 63)
        Me.MaskedTextBox6.Mask = "AA AA AA AA"
        Me.MaskedTextBox6.Name = "MaskedTextBox6"
        Me.MaskedTextBox6.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox6.RejectInputOnFirstFailure = True
        Me.MaskedTextBox6.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox6.TabIndex = 214
        Me.MaskedTextBox6.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox7
        '
        Me.MaskedTextBox7.AsciiOnly = True
        Me.MaskedTextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox7.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox7.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox7.Location = New System.Drawing.Point(3, 78)
        Me.MaskedTextBox7.Mask = "AA AA AA AA"
        Me.MaskedTextBox7.Name = "MaskedTextBox7"
        Me.MaskedTextBox7.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox7.RejectInputOnFirstFailure = True
        Me.MaskedTextBox7.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox7.TabIndex = 215
        Me.MaskedTextBox7.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox8
        '
        Me.MaskedTextBox8.AsciiOnly = True
        Me.MaskedTextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox8.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox8.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox8.Location = New System.Drawing.Point(3, 93)
        Me.MaskedTextBox8.Mask = "AA AA AA AA"
        Me.MaskedTextBox8.Name = "MaskedTextBox8"
        Me.MaskedTextBox8.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox8.RejectInputOnFirstFailure = True
        Me.MaskedTextBox8.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox8.TabIndex = 216
        Me.MaskedTextBox8.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox9
        '
        Me.MaskedTextBox9.AsciiOnly = True
        Me.MaskedTextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox9.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox9.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox9.Location = New System.Drawing.Point(3, 108)
        Me.MaskedTextBox9.Mask = "AA AA AA AA"
        Me.MaskedTextBox9.Name = "MaskedTextBox9"
        Me.MaskedTextBox9.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox9.RejectInputOnFirstFailure = True
        Me.MaskedTextBox9.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox9.TabIndex = 217
        Me.MaskedTextBox9.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'txtUID_WT
        '
        Me.txtUID_WT.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUID_WT.Location = New System.Drawing.Point(103, 82)
        Me.txtUID_WT.Name = "txtUID_WT"
        Me.txtUID_WT.ReadOnly = True
        Me.txtUID_WT.Size = New System.Drawing.Size(225, 26)
        Me.txtUID_WT.TabIndex = 221
        Me.txtUID_WT.TabStop = False
        Me.txtUID_WT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(29, 90)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(34, 15)
        Me.Label36.TabIndex = 220
        Me.Label36.Text = "ＵＩＤ"
        '
        'btnWrite
        '
        Me.btnWrite.Enabled = False
        Me.btnWrite.Location = New System.Drawing.Point(216, 28)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(148, 42)
        Me.btnWrite.TabIndex = 2
        Me.btnWrite.Text = "書き込み"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'numCNT_WT
        '
        Me.numCNT_WT.Location = New System.Drawing.Point(103, 54)
        Me.numCNT_WT.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numCNT_WT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCNT_WT.Name = "numCNT_WT"
        Me.numCNT_WT.Size = New System.Drawing.Size(40, 22)
        Me.numCNT_WT.TabIndex = 1
        Me.numCNT_WT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCNT_WT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numBLK_WT
        '
        Me.numBLK_WT.Location = New System.Drawing.Point(103, 26)
        Me.numBLK_WT.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBLK_WT.Name = "numBLK_WT"
        Me.numBLK_WT.Size = New System.Drawing.Size(40, 22)
        Me.numBLK_WT.TabIndex = 0
        Me.numBLK_WT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(29, 28)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(73, 15)
        Me.Label32.TabIndex = 215
        Me.Label32.Text = "Block番号"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(29, 56)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 15)
        Me.Label34.TabIndex = 216
        Me.Label34.Text = "Block数"
        '
        'Label171
        '
        Me.Label171.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label171.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label171.Location = New System.Drawing.Point(64, 196)
        Me.Label171.Name = "Label171"
        Me.Label171.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label171.Size = New System.Drawing.Size(36, 127)
        Me.Label171.TabIndex = 213
        Me.Label171.Text = "+0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+7"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCmdWBCmdDataHex
        '
        Me.lblCmdWBCmdDataHex.AutoSize = True
        Me.lblCmdWBCmdDataHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCmdWBCmdDataHex.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCmdWBCmdDataHex.Location = New System.Drawing.Point(106, 172)
        Me.lblCmdWBCmdDataHex.Name = "lblCmdWBCmdDataHex"
        Me.lblCmdWBCmdDataHex.Size = New System.Drawing.Size(97, 17)
        Me.lblCmdWBCmdDataHex.TabIndex = 212
        Me.lblCmdWBCmdDataHex.Text = "+0 +1 +2 +3"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.txtReadData)
        Me.GroupBox7.Controls.Add(Me.btnCopy)
        Me.GroupBox7.Controls.Add(Me.flpRDCmdDataHex)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.txtUID_RD)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.btnRead)
        Me.GroupBox7.Controls.Add(Me.numCNT_RD)
        Me.GroupBox7.Controls.Add(Me.numBLK_RD)
        Me.GroupBox7.Controls.Add(Me.lblCmdRMBCmdBeginBlk)
        Me.GroupBox7.Controls.Add(Me.lblCmdRMBCmdBlkCnt)
        Me.GroupBox7.Location = New System.Drawing.Point(14, 174)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(390, 338)
        Me.GroupBox7.TabIndex = 56
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ブロックメモリ読み取り"
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(216, 232)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(148, 55)
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.Text = "書き込みエリアに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データをコピー"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'flpRDCmdDataHex
        '
        Me.flpRDCmdDataHex.BackColor = System.Drawing.Color.White
        Me.flpRDCmdDataHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox1)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox10)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox11)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox12)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox13)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox14)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox15)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox16)
        Me.flpRDCmdDataHex.Location = New System.Drawing.Point(97, 194)
        Me.flpRDCmdDataHex.Name = "flpRDCmdDataHex"
        Me.flpRDCmdDataHex.Padding = New System.Windows.Forms.Padding(3)
        Me.flpRDCmdDataHex.Size = New System.Drawing.Size(101, 130)
        Me.flpRDCmdDataHex.TabIndex = 225
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.AsciiOnly = True
        Me.MaskedTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox1.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox1.Location = New System.Drawing.Point(3, 3)
        Me.MaskedTextBox1.Mask = "AA AA AA AA"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox1.RejectInputOnFirstFailure = True
        Me.MaskedTextBox1.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox1.TabIndex = 210
        Me.MaskedTextBox1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox10
        '
        Me.MaskedTextBox10.AsciiOnly = True
        Me.MaskedTextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox10.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox10.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox10.Location = New System.Drawing.Point(3, 18)
        Me.MaskedTextBox10.Mask = "AA AA AA AA"
        Me.MaskedTextBox10.Name = "MaskedTextBox10"
        Me.MaskedTextBox10.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox10.RejectInputOnFirstFailure = True
        Me.MaskedTextBox10.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox10.TabIndex = 211
        Me.MaskedTextBox10.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox11
        '
        Me.MaskedTextBox11.AsciiOnly = True
        Me.MaskedTextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox11.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox11.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox11.Location = New System.Drawing.Point(3, 33)
        Me.MaskedTextBox11.Mask = "AA AA AA AA"
        Me.MaskedTextBox11.Name = "MaskedTextBox11"
        Me.MaskedTextBox11.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox11.RejectInputOnFirstFailure = True
        Me.MaskedTextBox11.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox11.TabIndex = 212
        Me.MaskedTextBox11.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox12
        '
        Me.MaskedTextBox12.AsciiOnly = True
        Me.MaskedTextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox12.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox12.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox12.Location = New System.Drawing.Point(3, 48)
        Me.MaskedTextBox12.Mask = "AA AA AA AA"
        Me.MaskedTextBox12.Name = "MaskedTextBox12"
        Me.MaskedTextBox12.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox12.RejectInputOnFirstFailure = True
        Me.MaskedTextBox12.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox12.TabIndex = 213
        Me.MaskedTextBox12.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox13
        '
        Me.MaskedTextBox13.AsciiOnly = True
        Me.MaskedTextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox13.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox13.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox13.Location = New System.Drawing.Point(3, 63)
        Me.MaskedTextBox13.Mask = "AA AA AA AA"
        Me.MaskedTextBox13.Name = "MaskedTextBox13"
        Me.MaskedTextBox13.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox13.RejectInputOnFirstFailure = True
        Me.MaskedTextBox13.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox13.TabIndex = 214
        Me.MaskedTextBox13.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox14
        '
        Me.MaskedTextBox14.AsciiOnly = True
        Me.MaskedTextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox14.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox14.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox14.Location = New System.Drawing.Point(3, 78)
        Me.MaskedTextBox14.Mask = "AA AA AA AA"
        Me.MaskedTextBox14.Name = "MaskedTextBox14"
        Me.MaskedTextBox14.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox14.RejectInputOnFirstFailure = True
        Me.MaskedTextBox14.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox14.TabIndex = 215
        Me.MaskedTextBox14.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox15
        '
        Me.MaskedTextBox15.AsciiOnly = True
        Me.MaskedTextBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox15.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox15.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox15.Location = New System.Drawing.Point(3, 93)
        Me.MaskedTextBox15.Mask = "AA AA AA AA"
        Me.MaskedTextBox15.Name = "MaskedTextBox15"
        Me.MaskedTextBox15.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox15.RejectInputOnFirstFailure = True
        Me.MaskedTextBox15.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox15.TabIndex = 216
        Me.MaskedTextBox15.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'MaskedTextBox16
        '
        Me.MaskedTextBox16.AsciiOnly = True
        Me.MaskedTextBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox16.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        Me.MaskedTextBox16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MaskedTextBox16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaskedTextBox16.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.MaskedTextBox16.Location = New System.Drawing.Point(3, 108)
        Me.MaskedTextBox16.Mask = "AA AA AA AA"
        Me.MaskedTextBox16.Name = "MaskedTextBox16"
        Me.MaskedTextBox16.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MaskedTextBox16.RejectInputOnFirstFailure = True
        Me.MaskedTextBox16.Size = New System.Drawing.Size(91, 15)
        Me.MaskedTextBox16.TabIndex = 217
        Me.MaskedTextBox16.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(55, 194)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label37.Size = New System.Drawing.Size(36, 128)
        Me.Label37.TabIndex = 224
        Me.Label37.Text = "+0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+7"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(101, 173)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(97, 17)
        Me.Label38.TabIndex = 223
        Me.Label38.Text = "+0 +1 +2 +3"
        '
        'txtUID_RD
        '
        Me.txtUID_RD.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUID_RD.Location = New System.Drawing.Point(97, 84)
        Me.txtUID_RD.Name = "txtUID_RD"
        Me.txtUID_RD.ReadOnly = True
        Me.txtUID_RD.Size = New System.Drawing.Size(225, 26)
        Me.txtUID_RD.TabIndex = 60
        Me.txtUID_RD.TabStop = False
        Me.txtUID_RD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(23, 90)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 15)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "ＵＩＤ"
        '
        'btnRead
        '
        Me.btnRead.Enabled = False
        Me.btnRead.Location = New System.Drawing.Point(216, 28)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(148, 42)
        Me.btnRead.TabIndex = 2
        Me.btnRead.Text = "読み取り"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'numCNT_RD
        '
        Me.numCNT_RD.Location = New System.Drawing.Point(97, 54)
        Me.numCNT_RD.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numCNT_RD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCNT_RD.Name = "numCNT_RD"
        Me.numCNT_RD.Size = New System.Drawing.Size(40, 22)
        Me.numCNT_RD.TabIndex = 1
        Me.numCNT_RD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCNT_RD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numBLK_RD
        '
        Me.numBLK_RD.Location = New System.Drawing.Point(97, 26)
        Me.numBLK_RD.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBLK_RD.Name = "numBLK_RD"
        Me.numBLK_RD.Size = New System.Drawing.Size(40, 22)
        Me.numBLK_RD.TabIndex = 0
        Me.numBLK_RD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCmdRMBCmdBeginBlk
        '
        Me.lblCmdRMBCmdBeginBlk.AutoSize = True
        Me.lblCmdRMBCmdBeginBlk.Location = New System.Drawing.Point(23, 28)
        Me.lblCmdRMBCmdBeginBlk.Name = "lblCmdRMBCmdBeginBlk"
        Me.lblCmdRMBCmdBeginBlk.Size = New System.Drawing.Size(73, 15)
        Me.lblCmdRMBCmdBeginBlk.TabIndex = 21
        Me.lblCmdRMBCmdBeginBlk.Text = "Block番号"
        '
        'lblCmdRMBCmdBlkCnt
        '
        Me.lblCmdRMBCmdBlkCnt.AutoSize = True
        Me.lblCmdRMBCmdBlkCnt.Location = New System.Drawing.Point(23, 56)
        Me.lblCmdRMBCmdBlkCnt.Name = "lblCmdRMBCmdBlkCnt"
        Me.lblCmdRMBCmdBlkCnt.Size = New System.Drawing.Size(58, 15)
        Me.lblCmdRMBCmdBlkCnt.TabIndex = 22
        Me.lblCmdRMBCmdBlkCnt.Text = "Block数"
        '
        'txtRW
        '
        Me.txtRW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRW.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRW.Location = New System.Drawing.Point(160, 20)
        Me.txtRW.Name = "txtRW"
        Me.txtRW.Size = New System.Drawing.Size(654, 29)
        Me.txtRW.TabIndex = 55
        Me.txtRW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRW
        '
        Me.chkRW.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRW.AutoSize = True
        Me.chkRW.Location = New System.Drawing.Point(14, 22)
        Me.chkRW.Name = "chkRW"
        Me.chkRW.Size = New System.Drawing.Size(140, 25)
        Me.chkRW.TabIndex = 0
        Me.chkRW.Text = "リーダライタ使用開始"
        Me.chkRW.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtUID)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.btnInventory)
        Me.GroupBox6.Location = New System.Drawing.Point(14, 66)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(800, 90)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ＵＩＤ読み取り"
        '
        'txtUID
        '
        Me.txtUID.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUID.Location = New System.Drawing.Point(284, 33)
        Me.txtUID.Name = "txtUID"
        Me.txtUID.ReadOnly = True
        Me.txtUID.Size = New System.Drawing.Size(228, 26)
        Me.txtUID.TabIndex = 58
        Me.txtUID.TabStop = False
        Me.txtUID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(244, 39)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 15)
        Me.Label33.TabIndex = 57
        Me.Label33.Text = "ＵＩＤ"
        '
        'btnInventory
        '
        Me.btnInventory.Enabled = False
        Me.btnInventory.Location = New System.Drawing.Point(34, 32)
        Me.btnInventory.Name = "btnInventory"
        Me.btnInventory.Size = New System.Drawing.Size(148, 29)
        Me.btnInventory.TabIndex = 0
        Me.btnInventory.Text = "ＩＣタグ検出"
        Me.btnInventory.UseVisualStyleBackColor = True
        '
        'cmbFeliCa
        '
        Me.cmbFeliCa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeliCa.FormattingEnabled = True
        Me.cmbFeliCa.Items.AddRange(New Object() {"検出しない", "D0→D7順で出力", "D7→D0順で出力"})
        Me.cmbFeliCa.Location = New System.Drawing.Point(240, 927)
        Me.cmbFeliCa.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFeliCa.Name = "cmbFeliCa"
        Me.cmbFeliCa.Size = New System.Drawing.Size(139, 23)
        Me.cmbFeliCa.TabIndex = 50
        Me.cmbFeliCa.Visible = False
        '
        'numUIDPos
        '
        Me.numUIDPos.Location = New System.Drawing.Point(467, 911)
        Me.numUIDPos.Margin = New System.Windows.Forms.Padding(5)
        Me.numUIDPos.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.numUIDPos.Name = "numUIDPos"
        Me.numUIDPos.Size = New System.Drawing.Size(51, 22)
        Me.numUIDPos.TabIndex = 3
        Me.numUIDPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numUIDPos.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(542, 906)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 30)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "出力" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "バイト数"
        Me.Label15.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(392, 913)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 15)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "開始位置"
        Me.Label14.Visible = False
        '
        'numUIDBytes
        '
        Me.numUIDBytes.Location = New System.Drawing.Point(607, 911)
        Me.numUIDBytes.Margin = New System.Windows.Forms.Padding(5)
        Me.numUIDBytes.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numUIDBytes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUIDBytes.Name = "numUIDBytes"
        Me.numUIDBytes.Size = New System.Drawing.Size(51, 22)
        Me.numUIDBytes.TabIndex = 4
        Me.numUIDBytes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numUIDBytes.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numUIDBytes.Visible = False
        '
        'numItemCount
        '
        Me.numItemCount.Location = New System.Drawing.Point(172, 938)
        Me.numItemCount.Margin = New System.Windows.Forms.Padding(5)
        Me.numItemCount.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numItemCount.Name = "numItemCount"
        Me.numItemCount.Size = New System.Drawing.Size(68, 22)
        Me.numItemCount.TabIndex = 7
        Me.numItemCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numItemCount.Visible = False
        '
        'optSelect02
        '
        Me.optSelect02.AutoSize = True
        Me.optSelect02.Location = New System.Drawing.Point(31, 740)
        Me.optSelect02.Name = "optSelect02"
        Me.optSelect02.Size = New System.Drawing.Size(14, 13)
        Me.optSelect02.TabIndex = 10
        Me.optSelect02.TabStop = True
        Me.optSelect02.UseVisualStyleBackColor = True
        Me.optSelect02.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(31, 930)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 30)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "ブロックデータ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "出力項目数"
        Me.Label13.Visible = False
        '
        'optSelect03
        '
        Me.optSelect03.AutoSize = True
        Me.optSelect03.Location = New System.Drawing.Point(31, 756)
        Me.optSelect03.Name = "optSelect03"
        Me.optSelect03.Size = New System.Drawing.Size(14, 13)
        Me.optSelect03.TabIndex = 11
        Me.optSelect03.TabStop = True
        Me.optSelect03.UseVisualStyleBackColor = True
        Me.optSelect03.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(99, 935)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(106, 15)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "FeliCa IDm検出"
        Me.Label22.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(590, 719)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 15)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "カンマ編集"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Visible = False
        '
        'optSelect04
        '
        Me.optSelect04.AutoSize = True
        Me.optSelect04.Location = New System.Drawing.Point(31, 772)
        Me.optSelect04.Name = "optSelect04"
        Me.optSelect04.Size = New System.Drawing.Size(14, 13)
        Me.optSelect04.TabIndex = 12
        Me.optSelect04.TabStop = True
        Me.optSelect04.UseVisualStyleBackColor = True
        Me.optSelect04.Visible = False
        '
        'cmbHex
        '
        Me.cmbHex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHex.FormattingEnabled = True
        Me.cmbHex.Items.AddRange(New Object() {"ABCDEF", "abcdef"})
        Me.cmbHex.Location = New System.Drawing.Point(443, 942)
        Me.cmbHex.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbHex.Name = "cmbHex"
        Me.cmbHex.Size = New System.Drawing.Size(131, 23)
        Me.cmbHex.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(547, 704)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 30)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "符号" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あり"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Visible = False
        '
        'optSelect05
        '
        Me.optSelect05.AutoSize = True
        Me.optSelect05.Location = New System.Drawing.Point(31, 788)
        Me.optSelect05.Name = "optSelect05"
        Me.optSelect05.Size = New System.Drawing.Size(14, 13)
        Me.optSelect05.TabIndex = 13
        Me.optSelect05.TabStop = True
        Me.optSelect05.UseVisualStyleBackColor = True
        Me.optSelect05.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(308, 945)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 15)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "16進数文字"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(489, 704)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 30)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "小数点" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "桁数"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'optSelect06
        '
        Me.optSelect06.AutoSize = True
        Me.optSelect06.Location = New System.Drawing.Point(31, 804)
        Me.optSelect06.Name = "optSelect06"
        Me.optSelect06.Size = New System.Drawing.Size(14, 13)
        Me.optSelect06.TabIndex = 14
        Me.optSelect06.TabStop = True
        Me.optSelect06.UseVisualStyleBackColor = True
        Me.optSelect06.Visible = False
        '
        'optSelect10
        '
        Me.optSelect10.AutoSize = True
        Me.optSelect10.Location = New System.Drawing.Point(31, 869)
        Me.optSelect10.Name = "optSelect10"
        Me.optSelect10.Size = New System.Drawing.Size(14, 13)
        Me.optSelect10.TabIndex = 18
        Me.optSelect10.TabStop = True
        Me.optSelect10.UseVisualStyleBackColor = True
        Me.optSelect10.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(428, 704)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 30)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "バイナリ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "バイト順"
        Me.Label6.Visible = False
        '
        'optSelect07
        '
        Me.optSelect07.AutoSize = True
        Me.optSelect07.Location = New System.Drawing.Point(31, 820)
        Me.optSelect07.Name = "optSelect07"
        Me.optSelect07.Size = New System.Drawing.Size(14, 13)
        Me.optSelect07.TabIndex = 15
        Me.optSelect07.TabStop = True
        Me.optSelect07.UseVisualStyleBackColor = True
        Me.optSelect07.Visible = False
        '
        'optSelect09
        '
        Me.optSelect09.AutoSize = True
        Me.optSelect09.Location = New System.Drawing.Point(31, 852)
        Me.optSelect09.Name = "optSelect09"
        Me.optSelect09.Size = New System.Drawing.Size(14, 13)
        Me.optSelect09.TabIndex = 17
        Me.optSelect09.TabStop = True
        Me.optSelect09.UseVisualStyleBackColor = True
        Me.optSelect09.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(383, 704)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 30)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "空白" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "除去"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(286, 717)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "編集方法"
        Me.Label4.Visible = False
        '
        'optSelect08
        '
        Me.optSelect08.AutoSize = True
        Me.optSelect08.Location = New System.Drawing.Point(31, 836)
        Me.optSelect08.Name = "optSelect08"
        Me.optSelect08.Size = New System.Drawing.Size(14, 13)
        Me.optSelect08.TabIndex = 16
        Me.optSelect08.TabStop = True
        Me.optSelect08.UseVisualStyleBackColor = True
        Me.optSelect08.Visible = False
        '
        'numReadPos
        '
        Me.numReadPos.Location = New System.Drawing.Point(168, 20)
        Me.numReadPos.Margin = New System.Windows.Forms.Padding(5)
        Me.numReadPos.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numReadPos.Name = "numReadPos"
        Me.numReadPos.Size = New System.Drawing.Size(68, 19)
        Me.numReadPos.TabIndex = 21
        Me.numReadPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"ABCDEF", "abcdef"})
        Me.ComboBox1.Location = New System.Drawing.Point(405, 87)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox1.TabIndex = 48
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'ItemConfig1
        '
        Me.ItemConfig1.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig1.BinEndian = -1
        Me.ItemConfig1.DecNumber = 0
        Me.ItemConfig1.EditFlag = -1
        Me.ItemConfig1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig1.ItemNumber = 0
        Me.ItemConfig1.Location = New System.Drawing.Point(27, 56)
        Me.ItemConfig1.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig1.Name = "ItemConfig1"
        Me.ItemConfig1.ReadBytes = 1
        Me.ItemConfig1.ReadPos = 0
        Me.ItemConfig1.Size = New System.Drawing.Size(257, 30)
        Me.ItemConfig1.TabIndex = 0
        Me.ItemConfig1.Tag = "1"
        Me.ItemConfig1.TrimSpace = False
        '
        'ItemConfig2
        '
        Me.ItemConfig2.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig2.BinEndian = -1
        Me.ItemConfig2.DecNumber = 0
        Me.ItemConfig2.EditFlag = -1
        Me.ItemConfig2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig2.ItemNumber = 0
        Me.ItemConfig2.Location = New System.Drawing.Point(55, 730)
        Me.ItemConfig2.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig2.Name = "ItemConfig2"
        Me.ItemConfig2.ReadBytes = 1
        Me.ItemConfig2.ReadPos = 0
        Me.ItemConfig2.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig2.TabIndex = 2
        Me.ItemConfig2.Tag = "1"
        Me.ItemConfig2.TrimSpace = False
        Me.ItemConfig2.Visible = False
        '
        'ItemConfig3
        '
        Me.ItemConfig3.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig3.BinEndian = -1
        Me.ItemConfig3.DecNumber = 0
        Me.ItemConfig3.EditFlag = -1
        Me.ItemConfig3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig3.ItemNumber = 0
        Me.ItemConfig3.Location = New System.Drawing.Point(55, 746)
        Me.ItemConfig3.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig3.Name = "ItemConfig3"
        Me.ItemConfig3.ReadBytes = 1
        Me.ItemConfig3.ReadPos = 0
        Me.ItemConfig3.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig3.TabIndex = 3
        Me.ItemConfig3.Tag = "1"
        Me.ItemConfig3.TrimSpace = False
        Me.ItemConfig3.Visible = False
        '
        'ItemConfig4
        '
        Me.ItemConfig4.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig4.BinEndian = -1
        Me.ItemConfig4.DecNumber = 0
        Me.ItemConfig4.EditFlag = -1
        Me.ItemConfig4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig4.ItemNumber = 0
        Me.ItemConfig4.Location = New System.Drawing.Point(55, 762)
        Me.ItemConfig4.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig4.Name = "ItemConfig4"
        Me.ItemConfig4.ReadBytes = 1
        Me.ItemConfig4.ReadPos = 0
        Me.ItemConfig4.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig4.TabIndex = 4
        Me.ItemConfig4.Tag = "1"
        Me.ItemConfig4.TrimSpace = False
        Me.ItemConfig4.Visible = False
        '
        'ItemConfig5
        '
        Me.ItemConfig5.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig5.BinEndian = -1
        Me.ItemConfig5.DecNumber = 0
        Me.ItemConfig5.EditFlag = -1
        Me.ItemConfig5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig5.ItemNumber = 0
        Me.ItemConfig5.Location = New System.Drawing.Point(55, 778)
        Me.ItemConfig5.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig5.Name = "ItemConfig5"
        Me.ItemConfig5.ReadBytes = 1
        Me.ItemConfig5.ReadPos = 0
        Me.ItemConfig5.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig5.TabIndex = 5
        Me.ItemConfig5.Tag = "1"
        Me.ItemConfig5.TrimSpace = False
        Me.ItemConfig5.Visible = False
        '
        'ItemConfig6
        '
        Me.ItemConfig6.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig6.BinEndian = -1
        Me.ItemConfig6.DecNumber = 0
        Me.ItemConfig6.EditFlag = -1
        Me.ItemConfig6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig6.ItemNumber = 0
        Me.ItemConfig6.Location = New System.Drawing.Point(55, 794)
        Me.ItemConfig6.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig6.Name = "ItemConfig6"
        Me.ItemConfig6.ReadBytes = 1
        Me.ItemConfig6.ReadPos = 0
        Me.ItemConfig6.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig6.TabIndex = 6
        Me.ItemConfig6.Tag = "1"
        Me.ItemConfig6.TrimSpace = False
        Me.ItemConfig6.Visible = False
        '
        'ItemConfig7
        '
        Me.ItemConfig7.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig7.BinEndian = -1
        Me.ItemConfig7.DecNumber = 0
        Me.ItemConfig7.EditFlag = -1
        Me.ItemConfig7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig7.ItemNumber = 0
        Me.ItemConfig7.Location = New System.Drawing.Point(55, 810)
        Me.ItemConfig7.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig7.Name = "ItemConfig7"
        Me.ItemConfig7.ReadBytes = 1
        Me.ItemConfig7.ReadPos = 0
        Me.ItemConfig7.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig7.TabIndex = 7
        Me.ItemConfig7.Tag = "1"
        Me.ItemConfig7.TrimSpace = False
        Me.ItemConfig7.Visible = False
        '
        'ItemConfig8
        '
        Me.ItemConfig8.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig8.BinEndian = -1
        Me.ItemConfig8.DecNumber = 0
        Me.ItemConfig8.EditFlag = -1
        Me.ItemConfig8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig8.ItemNumber = 0
        Me.ItemConfig8.Location = New System.Drawing.Point(55, 826)
        Me.ItemConfig8.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig8.Name = "ItemConfig8"
        Me.ItemConfig8.ReadBytes = 1
        Me.ItemConfig8.ReadPos = 0
        Me.ItemConfig8.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig8.TabIndex = 8
        Me.ItemConfig8.Tag = "1"
        Me.ItemConfig8.TrimSpace = False
        Me.ItemConfig8.Visible = False
        '
        'ItemConfig9
        '
        Me.ItemConfig9.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig9.BinEndian = -1
        Me.ItemConfig9.DecNumber = 0
        Me.ItemConfig9.EditFlag = -1
        Me.ItemConfig9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig9.ItemNumber = 0
        Me.ItemConfig9.Location = New System.Drawing.Point(55, 842)
        Me.ItemConfig9.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig9.Name = "ItemConfig9"
        Me.ItemConfig9.ReadBytes = 1
        Me.ItemConfig9.ReadPos = 0
        Me.ItemConfig9.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig9.TabIndex = 9
        Me.ItemConfig9.Tag = "1"
        Me.ItemConfig9.TrimSpace = False
        Me.ItemConfig9.Visible = False
        '
        'ItemConfig10
        '
        Me.ItemConfig10.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig10.BinEndian = -1
        Me.ItemConfig10.DecNumber = 0
        Me.ItemConfig10.EditFlag = -1
        Me.ItemConfig10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig10.ItemNumber = 0
        Me.ItemConfig10.Location = New System.Drawing.Point(55, 859)
        Me.ItemConfig10.Margin = New System.Windows.Forms.Padding(4)
        Me.ItemConfig10.Name = "ItemConfig10"
        Me.ItemConfig10.ReadBytes = 1
        Me.ItemConfig10.ReadPos = 0
        Me.ItemConfig10.Size = New System.Drawing.Size(600, 30)
        Me.ItemConfig10.TabIndex = 10
        Me.ItemConfig10.Tag = "1"
        Me.ItemConfig10.TrimSpace = False
        Me.ItemConfig10.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(25, 125)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(59, 30)
        Me.Label49.TabIndex = 228
        Me.Label49.Text = "読み取り" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データ"
        '
        'txtReadData
        '
        Me.txtReadData.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtReadData.Location = New System.Drawing.Point(97, 117)
        Me.txtReadData.Multiline = True
        Me.txtReadData.Name = "txtReadData"
        Me.txtReadData.ReadOnly = True
        Me.txtReadData.Size = New System.Drawing.Size(267, 48)
        Me.txtReadData.TabIndex = 227
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(29, 122)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(61, 30)
        Me.Label50.TabIndex = 230
        Me.Label50.Text = "書き込み" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データ"
        '
        'txtWriteData
        '
        Me.txtWriteData.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWriteData.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtWriteData.Location = New System.Drawing.Point(103, 117)
        Me.txtWriteData.Multiline = True
        Me.txtWriteData.Name = "txtWriteData"
        Me.txtWriteData.Size = New System.Drawing.Size(267, 48)
        Me.txtWriteData.TabIndex = 229
        '
        'frmRWSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 605)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(640, 320)
        Me.Name = "frmRWSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = APP_NAME
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel1.PerformLayout()
        Me.scMain.Panel2.ResumeLayout(False)
        Me.scMain.Panel2.PerformLayout()
        Me.scMain.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpSerial2.ResumeLayout(False)
        Me.grpSerial2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.numCheckUID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gridMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.flpWTCmdDataHex.ResumeLayout(False)
        Me.flpWTCmdDataHex.PerformLayout()
        CType(Me.numCNT_WT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBLK_WT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.flpRDCmdDataHex.ResumeLayout(False)
        Me.flpRDCmdDataHex.PerformLayout()
        CType(Me.numCNT_RD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBLK_RD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.numUIDPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUIDBytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numItemCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numReadPos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents cmbComPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmdScan As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents gridMap As System.Windows.Forms.DataGridView
    Friend WithEvents ItemConfig1 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig10 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig9 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig8 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig7 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig6 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig5 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig4 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig3 As Global.ItemConfig.ItemConfig
    Friend WithEvents ItemConfig2 As Global.ItemConfig.ItemConfig
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbUID As System.Windows.Forms.ComboBox
    Friend WithEvents numItemCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numUIDPos As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents numUIDBytes As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbTerminate As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbDelimit As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents optSelect10 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect09 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect08 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect07 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect06 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect05 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect04 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect03 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect02 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect01 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect00 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numCheckUID As System.Windows.Forms.NumericUpDown
    Friend WithEvents numReadPos As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbHex As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmbBuzzer As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkSound As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFeliCa As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnClearText As System.Windows.Forms.Button
    Friend WithEvents txtDummy As System.Windows.Forms.TextBox
    Friend WithEvents txtFree As System.Windows.Forms.TextBox
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbDataBit As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents chkPreFix As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdGetParam As System.Windows.Forms.Button
    Friend WithEvents cmbFlow As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkDlmtChar As System.Windows.Forms.CheckBox
    Friend WithEvents txtDlmtChar As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbInyo As System.Windows.Forms.ComboBox
    Friend WithEvents txtMessage As System.Windows.Forms.Label
    Friend WithEvents cmbVol As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkNoSame As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInventory As System.Windows.Forms.Button
    Friend WithEvents txtRW As System.Windows.Forms.Label
    Friend WithEvents chkRW As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtUID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents numCNT_RD As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBLK_RD As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCmdRMBCmdBeginBlk As System.Windows.Forms.Label
    Friend WithEvents lblCmdRMBCmdBlkCnt As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lblCmdWBCmdDataHex As System.Windows.Forms.Label
    Friend WithEvents txtUID_WT As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents numCNT_WT As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBLK_WT As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtUID_RD As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents flpWTCmdDataHex As System.Windows.Forms.Panel
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox15 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox16 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents flpRDCmdDataHex As System.Windows.Forms.Panel
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents grpSerial2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFlow2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbParity2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cmbStopBit2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDataBit2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkSetSerial As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents btnLoadPrev As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
