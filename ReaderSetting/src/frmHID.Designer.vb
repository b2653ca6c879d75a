Partial Class frmHID
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHID))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.scMain = New System.Windows.Forms.SplitContainer
        Me.cmdScanUSB = New System.Windows.Forms.Button
        Me.grpRW = New System.Windows.Forms.GroupBox
        Me.lblVer = New System.Windows.Forms.Label
        Me.btnSendSetting = New System.Windows.Forms.Button
        Me.cmdRelease = New System.Windows.Forms.Button
        Me.cmbComPort = New System.Windows.Forms.ComboBox
        Me.grpHID = New System.Windows.Forms.GroupBox
        Me.cmbUSB = New System.Windows.Forms.ComboBox
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnClearText = New System.Windows.Forms.Button
        Me.chkSound = New System.Windows.Forms.CheckBox
        Me.btnEnd = New System.Windows.Forms.Button
        Me.txtFree = New System.Windows.Forms.TextBox
        Me.txtDummy = New System.Windows.Forms.TextBox
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.tabFunc = New System.Windows.Forms.TabControl
        Me.tpParam = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabMain = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.optMode1 = New System.Windows.Forms.RadioButton
        Me.optMode0 = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cmbBzVol = New System.Windows.Forms.ComboBox
        Me.cmbBuzzer = New System.Windows.Forms.ComboBox
        Me.cmbStartupBz = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblCtrlA2 = New System.Windows.Forms.Label
        Me.cmbCtrlA = New System.Windows.Forms.ComboBox
        Me.lblCtrlA1 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.numInterval = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbHex = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbDelimit = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbTerminate = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkNoSameID = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.numCheckUID = New System.Windows.Forms.NumericUpDown
        Me.tab15693 = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.chkKey_Ctrl_IB = New System.Windows.Forms.CheckBox
        Me.chkKey_Shift_IB = New System.Windows.Forms.CheckBox
        Me.chkKey_Alt_IB = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ItemConfig4 = New ItemConfig.ItemConfig
        Me.chkKey_Ctrl_II = New System.Windows.Forms.CheckBox
        Me.ItemConfig3 = New ItemConfig.ItemConfig
        Me.chkKey_Shift_II = New System.Windows.Forms.CheckBox
        Me.ItemConfig2 = New ItemConfig.ItemConfig
        Me.chkKey_Alt_II = New System.Windows.Forms.CheckBox
        Me.ItemConfig1 = New ItemConfig.ItemConfig
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.optSelect00 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.numUIDBytes = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.numUIDPos = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbUID = New System.Windows.Forms.ComboBox
        Me.numItemCount = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.optSelect01 = New System.Windows.Forms.RadioButton
        Me.optSelect04 = New System.Windows.Forms.RadioButton
        Me.optSelect02 = New System.Windows.Forms.RadioButton
        Me.optSelect03 = New System.Windows.Forms.RadioButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.gridMap = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tabFeliCa = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkFeliCaIDm = New System.Windows.Forms.CheckBox
        Me.numBlockPosF = New System.Windows.Forms.NumericUpDown
        Me.Label65 = New System.Windows.Forms.Label
        Me.ItemConfig5 = New ItemConfig.ItemConfig
        Me.Label37 = New System.Windows.Forms.Label
        Me.chkKey_Ctrl_FB = New System.Windows.Forms.CheckBox
        Me.chkKey_Shift_FB = New System.Windows.Forms.CheckBox
        Me.chkKey_Alt_FB = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.chkKey_Ctrl_FI = New System.Windows.Forms.CheckBox
        Me.chkKey_Shift_FI = New System.Windows.Forms.CheckBox
        Me.chkKey_Alt_FI = New System.Windows.Forms.CheckBox
        Me.chkFeliCaBLK = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtFeliCaServiceCode = New System.Windows.Forms.TextBox
        Me.txtFeliCaSystemCode = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.tabTypeA = New System.Windows.Forms.TabPage
        Me.grp14443A = New System.Windows.Forms.GroupBox
        Me.optAuthNone = New System.Windows.Forms.RadioButton
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.chkKey_Ctrl_AI = New System.Windows.Forms.CheckBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.chkKey_Shift_AI = New System.Windows.Forms.CheckBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.chkKey_Alt_AI = New System.Windows.Forms.CheckBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.chkTypeA = New System.Windows.Forms.CheckBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.chkMifareBLK = New System.Windows.Forms.CheckBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.optAuthKeyA = New System.Windows.Forms.RadioButton
        Me.optAuthKeyB = New System.Windows.Forms.RadioButton
        Me.ItemConfig6 = New ItemConfig.ItemConfig
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtKeyA = New System.Windows.Forms.MaskedTextBox
        Me.chkKey_Ctrl_AD = New System.Windows.Forms.CheckBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.chkKey_Shift_AD = New System.Windows.Forms.CheckBox
        Me.numBlockPosA = New System.Windows.Forms.NumericUpDown
        Me.chkKey_Alt_AD = New System.Windows.Forms.CheckBox
        Me.tpRW = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optNTag = New System.Windows.Forms.RadioButton
        Me.opt15693 = New System.Windows.Forms.RadioButton
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.lblBuz = New System.Windows.Forms.Label
        Me.optRWBuz = New System.Windows.Forms.RadioButton
        Me.optSound = New System.Windows.Forms.RadioButton
        Me.optBuz = New System.Windows.Forms.RadioButton
        Me.chkBuz = New System.Windows.Forms.CheckBox
        Me.grpBuzzer = New System.Windows.Forms.GroupBox
        Me.btnBuzzer = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.cmbBzVol2 = New System.Windows.Forms.ComboBox
        Me.cmbBuz2 = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtWriteData = New System.Windows.Forms.TextBox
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
        Me.Label42 = New System.Windows.Forms.Label
        Me.btnWriteTag = New System.Windows.Forms.Button
        Me.numCNT_WT = New System.Windows.Forms.NumericUpDown
        Me.numBLK_WT = New System.Windows.Forms.NumericUpDown
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.lblCmdWBCmdDataHex = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtReadData = New System.Windows.Forms.TextBox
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
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtUID_RD = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.btnReadTag = New System.Windows.Forms.Button
        Me.numCNT_RD = New System.Windows.Forms.NumericUpDown
        Me.numBLK_RD = New System.Windows.Forms.NumericUpDown
        Me.lblCmdRMBCmdBeginBlk = New System.Windows.Forms.Label
        Me.lblCmdRMBCmdBlkCnt = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txtUID = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.btnInventory = New System.Windows.Forms.Button
        Me.tpMainte = New System.Windows.Forms.TabPage
        Me.btnLoadINI = New System.Windows.Forms.Button
        Me.btnGetSetting = New System.Windows.Forms.Button
        Me.btnSaveINI = New System.Windows.Forms.Button
        Me.btnRead = New System.Windows.Forms.Button
        Me.btnWrite = New System.Windows.Forms.Button
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.numReadPos = New System.Windows.Forms.NumericUpDown
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.timSelectHID = New System.Windows.Forms.Timer(Me.components)
        Me.timReleaseHID = New System.Windows.Forms.Timer(Me.components)
        Me.dlgLoadFile = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        Me.grpRW.SuspendLayout()
        Me.grpHID.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.tabFunc.SuspendLayout()
        Me.tpParam.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numCheckUID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab15693.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numUIDBytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUIDPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numItemCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFeliCa.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numBlockPosF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTypeA.SuspendLayout()
        Me.grp14443A.SuspendLayout()
        CType(Me.numBlockPosA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRW.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.grpBuzzer.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.flpWTCmdDataHex.SuspendLayout()
        CType(Me.numCNT_WT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBLK_WT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.flpRDCmdDataHex.SuspendLayout()
        CType(Me.numCNT_RD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBLK_RD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.tpMainte.SuspendLayout()
        CType(Me.numReadPos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.scMain)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1141, 701)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1141, 701)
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
        Me.scMain.Panel1.Controls.Add(Me.cmdScanUSB)
        Me.scMain.Panel1.Controls.Add(Me.grpRW)
        Me.scMain.Panel1.Controls.Add(Me.grpHID)
        Me.scMain.Panel1.Controls.Add(Me.Label25)
        Me.scMain.Panel1.Controls.Add(Me.btnClearText)
        Me.scMain.Panel1.Controls.Add(Me.chkSound)
        Me.scMain.Panel1.Controls.Add(Me.btnEnd)
        Me.scMain.Panel1.Controls.Add(Me.txtFree)
        Me.scMain.Panel1.Controls.Add(Me.txtDummy)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.scMain.Panel2.Controls.Add(Me.SplitContainer2)
        Me.scMain.Panel2.Font = New System.Drawing.Font("Verdana", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scMain.Size = New System.Drawing.Size(1141, 701)
        Me.scMain.SplitterDistance = 260
        Me.scMain.TabIndex = 0
        '
        'cmdScanUSB
        '
        Me.cmdScanUSB.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdScanUSB.Location = New System.Drawing.Point(11, 5)
        Me.cmdScanUSB.Name = "cmdScanUSB"
        Me.cmdScanUSB.Size = New System.Drawing.Size(124, 31)
        Me.cmdScanUSB.TabIndex = 128
        Me.cmdScanUSB.Tag = "2"
        Me.cmdScanUSB.Text = "USBポート検索"
        Me.cmdScanUSB.UseVisualStyleBackColor = True
        '
        'grpRW
        '
        Me.grpRW.Controls.Add(Me.lblVer)
        Me.grpRW.Controls.Add(Me.btnSendSetting)
        Me.grpRW.Controls.Add(Me.cmdRelease)
        Me.grpRW.Controls.Add(Me.cmbComPort)
        Me.grpRW.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpRW.Location = New System.Drawing.Point(5, 146)
        Me.grpRW.Name = "grpRW"
        Me.grpRW.Size = New System.Drawing.Size(248, 167)
        Me.grpRW.TabIndex = 134
        Me.grpRW.TabStop = False
        Me.grpRW.Text = "RWモードのユニット"
        '
        'lblVer
        '
        Me.lblVer.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVer.Location = New System.Drawing.Point(127, 150)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(108, 14)
        Me.lblVer.TabIndex = 136
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSendSetting
        '
        Me.btnSendSetting.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSendSetting.Location = New System.Drawing.Point(11, 84)
        Me.btnSendSetting.Name = "btnSendSetting"
        Me.btnSendSetting.Size = New System.Drawing.Size(225, 63)
        Me.btnSendSetting.TabIndex = 135
        Me.btnSendSetting.Text = "設定登録"
        Me.btnSendSetting.UseVisualStyleBackColor = True
        '
        'cmdRelease
        '
        Me.cmdRelease.Enabled = False
        Me.cmdRelease.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdRelease.Location = New System.Drawing.Point(11, 47)
        Me.cmdRelease.Name = "cmdRelease"
        Me.cmdRelease.Size = New System.Drawing.Size(226, 30)
        Me.cmdRelease.TabIndex = 132
        Me.cmdRelease.Tag = "2"
        Me.cmdRelease.Text = "↑　自律動作モードに変更　↑"
        Me.cmdRelease.UseVisualStyleBackColor = True
        '
        'cmbComPort
        '
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbComPort.FormattingEnabled = True
        Me.cmbComPort.Location = New System.Drawing.Point(11, 21)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(226, 20)
        Me.cmbComPort.TabIndex = 3
        '
        'grpHID
        '
        Me.grpHID.Controls.Add(Me.cmbUSB)
        Me.grpHID.Controls.Add(Me.cmdSelect)
        Me.grpHID.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpHID.Location = New System.Drawing.Point(5, 42)
        Me.grpHID.Name = "grpHID"
        Me.grpHID.Size = New System.Drawing.Size(248, 98)
        Me.grpHID.TabIndex = 133
        Me.grpHID.TabStop = False
        Me.grpHID.Text = "自律モードのユニット"
        '
        'cmbUSB
        '
        Me.cmbUSB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUSB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbUSB.FormattingEnabled = True
        Me.cmbUSB.Location = New System.Drawing.Point(11, 23)
        Me.cmbUSB.Name = "cmbUSB"
        Me.cmbUSB.Size = New System.Drawing.Size(225, 20)
        Me.cmbUSB.TabIndex = 127
        '
        'cmdSelect
        '
        Me.cmdSelect.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelect.Location = New System.Drawing.Point(11, 49)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(225, 30)
        Me.cmdSelect.TabIndex = 131
        Me.cmdSelect.Tag = "2"
        Me.cmdSelect.Text = "↓　設定・RWモードに変更　↓"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 399)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 24)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "動作確認エリア" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<T> : TAB"
        '
        'btnClearText
        '
        Me.btnClearText.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClearText.Location = New System.Drawing.Point(174, 384)
        Me.btnClearText.Name = "btnClearText"
        Me.btnClearText.Size = New System.Drawing.Size(69, 27)
        Me.btnClearText.TabIndex = 6
        Me.btnClearText.TabStop = False
        Me.btnClearText.Tag = "2"
        Me.btnClearText.Text = "クリア"
        Me.btnClearText.UseVisualStyleBackColor = True
        '
        'chkSound
        '
        Me.chkSound.AutoSize = True
        Me.chkSound.Checked = True
        Me.chkSound.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSound.Location = New System.Drawing.Point(6, 368)
        Me.chkSound.Name = "chkSound"
        Me.chkSound.Size = New System.Drawing.Size(84, 16)
        Me.chkSound.TabIndex = 4
        Me.chkSound.Text = "操作音出力"
        Me.chkSound.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(49, 639)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(160, 39)
        Me.btnEnd.TabIndex = 10
        Me.btnEnd.Text = "終了"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'txtFree
        '
        Me.txtFree.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFree.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFree.Location = New System.Drawing.Point(9, 423)
        Me.txtFree.Multiline = True
        Me.txtFree.Name = "txtFree"
        Me.txtFree.Size = New System.Drawing.Size(245, 190)
        Me.txtFree.TabIndex = 7
        Me.txtFree.Text = "フリーエリアです" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtDummy
        '
        Me.txtDummy.Location = New System.Drawing.Point(112, 456)
        Me.txtDummy.Name = "txtDummy"
        Me.txtDummy.Size = New System.Drawing.Size(95, 19)
        Me.txtDummy.TabIndex = 8
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.tabFunc)
        Me.SplitContainer2.Panel1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtMessage)
        Me.SplitContainer2.Size = New System.Drawing.Size(873, 697)
        Me.SplitContainer2.SplitterDistance = 654
        Me.SplitContainer2.TabIndex = 1
        '
        'tabFunc
        '
        Me.tabFunc.Controls.Add(Me.tpParam)
        Me.tabFunc.Controls.Add(Me.tpRW)
        Me.tabFunc.Controls.Add(Me.tpMainte)
        Me.tabFunc.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabFunc.Location = New System.Drawing.Point(6, 5)
        Me.tabFunc.Name = "tabFunc"
        Me.tabFunc.SelectedIndex = 0
        Me.tabFunc.Size = New System.Drawing.Size(863, 645)
        Me.tabFunc.TabIndex = 2
        '
        'tpParam
        '
        Me.tpParam.BackColor = System.Drawing.Color.Transparent
        Me.tpParam.Controls.Add(Me.TabControl1)
        Me.tpParam.Location = New System.Drawing.Point(4, 23)
        Me.tpParam.Name = "tpParam"
        Me.tpParam.Padding = New System.Windows.Forms.Padding(3)
        Me.tpParam.Size = New System.Drawing.Size(855, 618)
        Me.tpParam.TabIndex = 0
        Me.tpParam.Text = "動作条件設定"
        Me.tpParam.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.tabMain)
        Me.TabControl1.Controls.Add(Me.tab15693)
        Me.TabControl1.Controls.Add(Me.tabFeliCa)
        Me.TabControl1.Controls.Add(Me.tabTypeA)
        Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(842, 605)
        Me.TabControl1.TabIndex = 1
        '
        'tabMain
        '
        Me.tabMain.BackColor = System.Drawing.Color.Transparent
        Me.tabMain.Controls.Add(Me.GroupBox7)
        Me.tabMain.Controls.Add(Me.GroupBox6)
        Me.tabMain.Controls.Add(Me.GroupBox5)
        Me.tabMain.Controls.Add(Me.GroupBox4)
        Me.tabMain.Location = New System.Drawing.Point(4, 28)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(834, 573)
        Me.tabMain.TabIndex = 0
        Me.tabMain.Text = "動作条件"
        Me.tabMain.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.optMode1)
        Me.GroupBox7.Controls.Add(Me.optMode0)
        Me.GroupBox7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(27, 20)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(784, 70)
        Me.GroupBox7.TabIndex = 17
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "起動時動作モード"
        '
        'optMode1
        '
        Me.optMode1.AutoSize = True
        Me.optMode1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optMode1.Location = New System.Drawing.Point(388, 21)
        Me.optMode1.Name = "optMode1"
        Me.optMode1.Size = New System.Drawing.Size(243, 30)
        Me.optMode1.TabIndex = 1
        Me.optMode1.Text = "上位PCから制御するリーダライタとして動作" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　（RWモード）"
        Me.optMode1.UseVisualStyleBackColor = True
        '
        'optMode0
        '
        Me.optMode0.AutoSize = True
        Me.optMode0.Checked = True
        Me.optMode0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optMode0.Location = New System.Drawing.Point(38, 21)
        Me.optMode0.Name = "optMode0"
        Me.optMode0.Size = New System.Drawing.Size(206, 30)
        Me.optMode0.TabIndex = 0
        Me.optMode0.TabStop = True
        Me.optMode0.Text = "キーボードエミュレーション自律動作" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　（自律動作モード）"
        Me.optMode0.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.cmbBzVol)
        Me.GroupBox6.Controls.Add(Me.cmbBuzzer)
        Me.GroupBox6.Controls.Add(Me.cmbStartupBz)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(27, 100)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(784, 80)
        Me.GroupBox6.TabIndex = 20
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ブザー"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.Location = New System.Drawing.Point(33, 38)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(65, 13)
        Me.Label39.TabIndex = 15
        Me.Label39.Text = "ブザー音量"
        '
        'cmbBzVol
        '
        Me.cmbBzVol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBzVol.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBzVol.FormattingEnabled = True
        Me.cmbBzVol.Items.AddRange(New Object() {"無音", "小", "中", "大"})
        Me.cmbBzVol.Location = New System.Drawing.Point(105, 35)
        Me.cmbBzVol.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBzVol.Name = "cmbBzVol"
        Me.cmbBzVol.Size = New System.Drawing.Size(61, 21)
        Me.cmbBzVol.TabIndex = 4
        '
        'cmbBuzzer
        '
        Me.cmbBuzzer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBuzzer.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBuzzer.FormattingEnabled = True
        Me.cmbBuzzer.Items.AddRange(New Object() {"なし", "ブザー 1 ：低→高", "ブザー 2： ピッ", "ブザー 3 ：ピピッ", "ブザー 4 ：ピピピッ", "ブザー 5 ：ピポ", "ブザー 6 ：ピー", "ブザー 7 ：ピー(低音)", "ブザー 8 ：チャリーン"})
        Me.cmbBuzzer.Location = New System.Drawing.Point(280, 35)
        Me.cmbBuzzer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBuzzer.Name = "cmbBuzzer"
        Me.cmbBuzzer.Size = New System.Drawing.Size(148, 21)
        Me.cmbBuzzer.TabIndex = 5
        '
        'cmbStartupBz
        '
        Me.cmbStartupBz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStartupBz.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbStartupBz.FormattingEnabled = True
        Me.cmbStartupBz.Items.AddRange(New Object() {"なし", "ブザー 1 ：低→高", "ブザー 2： ピッ", "ブザー 3 ：ピピッ", "ブザー 4 ：ピピピッ", "ブザー 5 ：ピポ", "ブザー 6 ：ピー", "ブザー 7 ：ピー(低音)", "ブザー 8 ：チャリーン"})
        Me.cmbStartupBz.Location = New System.Drawing.Point(551, 38)
        Me.cmbStartupBz.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbStartupBz.Name = "cmbStartupBz"
        Me.cmbStartupBz.Size = New System.Drawing.Size(148, 21)
        Me.cmbStartupBz.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(466, 41)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(78, 13)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "起動時ブザー"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(195, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "検出時ブザー"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblCtrlA2)
        Me.GroupBox5.Controls.Add(Me.cmbCtrlA)
        Me.GroupBox5.Controls.Add(Me.lblCtrlA1)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.numInterval)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.cmbHex)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.cmbDelimit)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.cmbTerminate)
        Me.GroupBox5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(27, 293)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(784, 207)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "出力方法"
        '
        'lblCtrlA2
        '
        Me.lblCtrlA2.AutoSize = True
        Me.lblCtrlA2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCtrlA2.ForeColor = System.Drawing.Color.Gray
        Me.lblCtrlA2.Location = New System.Drawing.Point(340, 159)
        Me.lblCtrlA2.Name = "lblCtrlA2"
        Me.lblCtrlA2.Size = New System.Drawing.Size(389, 13)
        Me.lblCtrlA2.TabIndex = 17
        Me.lblCtrlA2.Text = "（入力前にカーソル位置のエリア内のテキストを全選択することができます。）"
        '
        'cmbCtrlA
        '
        Me.cmbCtrlA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCtrlA.Enabled = False
        Me.cmbCtrlA.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCtrlA.FormattingEnabled = True
        Me.cmbCtrlA.Items.AddRange(New Object() {"出力しない", "先頭のみ出力する", "先頭及び区切り文字出力後"})
        Me.cmbCtrlA.Location = New System.Drawing.Point(142, 156)
        Me.cmbCtrlA.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCtrlA.Name = "cmbCtrlA"
        Me.cmbCtrlA.Size = New System.Drawing.Size(178, 21)
        Me.cmbCtrlA.TabIndex = 16
        '
        'lblCtrlA1
        '
        Me.lblCtrlA1.AutoSize = True
        Me.lblCtrlA1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCtrlA1.ForeColor = System.Drawing.Color.Gray
        Me.lblCtrlA1.Location = New System.Drawing.Point(35, 159)
        Me.lblCtrlA1.Name = "lblCtrlA1"
        Me.lblCtrlA1.Size = New System.Drawing.Size(96, 13)
        Me.lblCtrlA1.TabIndex = 15
        Me.lblCtrlA1.Text = "出力前にCtl + A"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(214, 119)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(63, 13)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "×10ミリ秒"
        '
        'numInterval
        '
        Me.numInterval.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numInterval.Location = New System.Drawing.Point(142, 116)
        Me.numInterval.Margin = New System.Windows.Forms.Padding(5)
        Me.numInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numInterval.Name = "numInterval"
        Me.numInterval.Size = New System.Drawing.Size(68, 20)
        Me.numInterval.TabIndex = 12
        Me.numInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(35, 118)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "出力間隔"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(33, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "16進数文字"
        '
        'cmbHex
        '
        Me.cmbHex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHex.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHex.FormattingEnabled = True
        Me.cmbHex.Items.AddRange(New Object() {"ABCDEF", "abcdef"})
        Me.cmbHex.Location = New System.Drawing.Point(142, 26)
        Me.cmbHex.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbHex.Name = "cmbHex"
        Me.cmbHex.Size = New System.Drawing.Size(131, 21)
        Me.cmbHex.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(33, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "ターミネーター"
        '
        'cmbDelimit
        '
        Me.cmbDelimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDelimit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDelimit.FormattingEnabled = True
        Me.cmbDelimit.Items.AddRange(New Object() {"なし", "スペース", "カンマ", "TAB", "Enter", "セミコロン"})
        Me.cmbDelimit.Location = New System.Drawing.Point(413, 71)
        Me.cmbDelimit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDelimit.Name = "cmbDelimit"
        Me.cmbDelimit.Size = New System.Drawing.Size(131, 21)
        Me.cmbDelimit.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(300, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(106, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "項目間区切り文字"
        '
        'cmbTerminate
        '
        Me.cmbTerminate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTerminate.FormattingEnabled = True
        Me.cmbTerminate.Items.AddRange(New Object() {"なし", "スペース", "カンマ", "TAB", "Enter"})
        Me.cmbTerminate.Location = New System.Drawing.Point(142, 71)
        Me.cmbTerminate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTerminate.Name = "cmbTerminate"
        Me.cmbTerminate.Size = New System.Drawing.Size(100, 21)
        Me.cmbTerminate.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.chkNoSameID)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.numCheckUID)
        Me.GroupBox4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(27, 195)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(784, 81)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "IC検出関連"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(33, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(117, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "同一タグ無反応時間"
        '
        'chkNoSameID
        '
        Me.chkNoSameID.AutoSize = True
        Me.chkNoSameID.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoSameID.Location = New System.Drawing.Point(175, 50)
        Me.chkNoSameID.Name = "chkNoSameID"
        Me.chkNoSameID.Size = New System.Drawing.Size(118, 17)
        Me.chkNoSameID.TabIndex = 17
        Me.chkNoSameID.Text = "連続読み取りなし"
        Me.chkNoSameID.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(246, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(333, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "秒 （ 255秒指定で同一IDの連続読み取りなし指定になります ）"
        '
        'numCheckUID
        '
        Me.numCheckUID.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCheckUID.Location = New System.Drawing.Point(174, 27)
        Me.numCheckUID.Margin = New System.Windows.Forms.Padding(5)
        Me.numCheckUID.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numCheckUID.Name = "numCheckUID"
        Me.numCheckUID.Size = New System.Drawing.Size(68, 20)
        Me.numCheckUID.TabIndex = 0
        Me.numCheckUID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tab15693
        '
        Me.tab15693.Controls.Add(Me.SplitContainer1)
        Me.tab15693.Location = New System.Drawing.Point(4, 28)
        Me.tab15693.Name = "tab15693"
        Me.tab15693.Padding = New System.Windows.Forms.Padding(3)
        Me.tab15693.Size = New System.Drawing.Size(834, 573)
        Me.tab15693.TabIndex = 1
        Me.tab15693.Text = "ISO15693"
        Me.tab15693.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label19)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label18)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gridMap)
        Me.SplitContainer1.Panel2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Size = New System.Drawing.Size(828, 567)
        Me.SplitContainer1.SplitterDistance = 656
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.chkKey_Ctrl_IB)
        Me.GroupBox2.Controls.Add(Me.chkKey_Shift_IB)
        Me.GroupBox2.Controls.Add(Me.chkKey_Alt_IB)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.ItemConfig4)
        Me.GroupBox2.Controls.Add(Me.chkKey_Ctrl_II)
        Me.GroupBox2.Controls.Add(Me.ItemConfig3)
        Me.GroupBox2.Controls.Add(Me.chkKey_Shift_II)
        Me.GroupBox2.Controls.Add(Me.ItemConfig2)
        Me.GroupBox2.Controls.Add(Me.chkKey_Alt_II)
        Me.GroupBox2.Controls.Add(Me.ItemConfig1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.optSelect00)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.numUIDBytes)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.numUIDPos)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cmbUID)
        Me.GroupBox2.Controls.Add(Me.numItemCount)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.optSelect01)
        Me.GroupBox2.Controls.Add(Me.optSelect04)
        Me.GroupBox2.Controls.Add(Me.optSelect02)
        Me.GroupBox2.Controls.Add(Me.optSelect03)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 380)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ISO15693"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(21, 271)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(156, 13)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "ユーザーメモリ 付加特殊キー"
        '
        'chkKey_Ctrl_IB
        '
        Me.chkKey_Ctrl_IB.AutoSize = True
        Me.chkKey_Ctrl_IB.Location = New System.Drawing.Point(201, 271)
        Me.chkKey_Ctrl_IB.Name = "chkKey_Ctrl_IB"
        Me.chkKey_Ctrl_IB.Size = New System.Drawing.Size(70, 17)
        Me.chkKey_Ctrl_IB.TabIndex = 39
        Me.chkKey_Ctrl_IB.Text = "Ctrlキー"
        Me.chkKey_Ctrl_IB.UseVisualStyleBackColor = True
        '
        'chkKey_Shift_IB
        '
        Me.chkKey_Shift_IB.AutoSize = True
        Me.chkKey_Shift_IB.Location = New System.Drawing.Point(284, 271)
        Me.chkKey_Shift_IB.Name = "chkKey_Shift_IB"
        Me.chkKey_Shift_IB.Size = New System.Drawing.Size(75, 17)
        Me.chkKey_Shift_IB.TabIndex = 40
        Me.chkKey_Shift_IB.Text = "Shiftキー"
        Me.chkKey_Shift_IB.UseVisualStyleBackColor = True
        '
        'chkKey_Alt_IB
        '
        Me.chkKey_Alt_IB.AutoSize = True
        Me.chkKey_Alt_IB.Location = New System.Drawing.Point(374, 271)
        Me.chkKey_Alt_IB.Name = "chkKey_Alt_IB"
        Me.chkKey_Alt_IB.Size = New System.Drawing.Size(64, 17)
        Me.chkKey_Alt_IB.TabIndex = 41
        Me.chkKey_Alt_IB.Text = "Altキー"
        Me.chkKey_Alt_IB.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(21, 248)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 13)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "UID 付加特殊キー"
        '
        'ItemConfig4
        '
        Me.ItemConfig4.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig4.BinEndian = CType(-1, Short)
        Me.ItemConfig4.DecNumber = CType(0, Short)
        Me.ItemConfig4.EditFlag = -1
        Me.ItemConfig4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig4.ItemNumber = CType(0, Short)
        Me.ItemConfig4.Location = New System.Drawing.Point(52, 184)
        Me.ItemConfig4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ItemConfig4.Name = "ItemConfig4"
        Me.ItemConfig4.ReadBytes = CType(1, Short)
        Me.ItemConfig4.ReadBytesMaximum = CType(112, Short)
        Me.ItemConfig4.ReadPos = CType(0, Short)
        Me.ItemConfig4.ReadPosMaximum = CType(111, Short)
        Me.ItemConfig4.Size = New System.Drawing.Size(525, 26)
        Me.ItemConfig4.TabIndex = 25
        Me.ItemConfig4.TrimSpace = CType(0, Short)
        '
        'chkKey_Ctrl_II
        '
        Me.chkKey_Ctrl_II.AutoSize = True
        Me.chkKey_Ctrl_II.Location = New System.Drawing.Point(201, 247)
        Me.chkKey_Ctrl_II.Name = "chkKey_Ctrl_II"
        Me.chkKey_Ctrl_II.Size = New System.Drawing.Size(70, 17)
        Me.chkKey_Ctrl_II.TabIndex = 35
        Me.chkKey_Ctrl_II.Text = "Ctrlキー"
        Me.chkKey_Ctrl_II.UseVisualStyleBackColor = True
        '
        'ItemConfig3
        '
        Me.ItemConfig3.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig3.BinEndian = CType(-1, Short)
        Me.ItemConfig3.DecNumber = CType(0, Short)
        Me.ItemConfig3.EditFlag = -1
        Me.ItemConfig3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig3.ItemNumber = CType(0, Short)
        Me.ItemConfig3.Location = New System.Drawing.Point(52, 156)
        Me.ItemConfig3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ItemConfig3.Name = "ItemConfig3"
        Me.ItemConfig3.ReadBytes = CType(1, Short)
        Me.ItemConfig3.ReadBytesMaximum = CType(112, Short)
        Me.ItemConfig3.ReadPos = CType(0, Short)
        Me.ItemConfig3.ReadPosMaximum = CType(111, Short)
        Me.ItemConfig3.Size = New System.Drawing.Size(525, 26)
        Me.ItemConfig3.TabIndex = 23
        Me.ItemConfig3.TrimSpace = CType(0, Short)
        '
        'chkKey_Shift_II
        '
        Me.chkKey_Shift_II.AutoSize = True
        Me.chkKey_Shift_II.Location = New System.Drawing.Point(284, 247)
        Me.chkKey_Shift_II.Name = "chkKey_Shift_II"
        Me.chkKey_Shift_II.Size = New System.Drawing.Size(75, 17)
        Me.chkKey_Shift_II.TabIndex = 36
        Me.chkKey_Shift_II.Text = "Shiftキー"
        Me.chkKey_Shift_II.UseVisualStyleBackColor = True
        '
        'ItemConfig2
        '
        Me.ItemConfig2.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig2.BinEndian = CType(-1, Short)
        Me.ItemConfig2.DecNumber = CType(0, Short)
        Me.ItemConfig2.EditFlag = -1
        Me.ItemConfig2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig2.ItemNumber = CType(0, Short)
        Me.ItemConfig2.Location = New System.Drawing.Point(52, 128)
        Me.ItemConfig2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ItemConfig2.Name = "ItemConfig2"
        Me.ItemConfig2.ReadBytes = CType(1, Short)
        Me.ItemConfig2.ReadBytesMaximum = CType(112, Short)
        Me.ItemConfig2.ReadPos = CType(0, Short)
        Me.ItemConfig2.ReadPosMaximum = CType(111, Short)
        Me.ItemConfig2.Size = New System.Drawing.Size(525, 26)
        Me.ItemConfig2.TabIndex = 21
        Me.ItemConfig2.TrimSpace = CType(0, Short)
        '
        'chkKey_Alt_II
        '
        Me.chkKey_Alt_II.AutoSize = True
        Me.chkKey_Alt_II.Location = New System.Drawing.Point(374, 247)
        Me.chkKey_Alt_II.Name = "chkKey_Alt_II"
        Me.chkKey_Alt_II.Size = New System.Drawing.Size(64, 17)
        Me.chkKey_Alt_II.TabIndex = 37
        Me.chkKey_Alt_II.Text = "Altキー"
        Me.chkKey_Alt_II.UseVisualStyleBackColor = True
        '
        'ItemConfig1
        '
        Me.ItemConfig1.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig1.BinEndian = CType(-1, Short)
        Me.ItemConfig1.DecNumber = CType(0, Short)
        Me.ItemConfig1.EditFlag = -1
        Me.ItemConfig1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig1.ItemNumber = CType(0, Short)
        Me.ItemConfig1.Location = New System.Drawing.Point(52, 100)
        Me.ItemConfig1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ItemConfig1.Name = "ItemConfig1"
        Me.ItemConfig1.ReadBytes = CType(1, Short)
        Me.ItemConfig1.ReadBytesMaximum = CType(112, Short)
        Me.ItemConfig1.ReadPos = CType(0, Short)
        Me.ItemConfig1.ReadPosMaximum = CType(111, Short)
        Me.ItemConfig1.Size = New System.Drawing.Size(525, 26)
        Me.ItemConfig1.TabIndex = 18
        Me.ItemConfig1.TrimSpace = CType(0, Short)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "№"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(92, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "開始位置"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(172, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "バイト数"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(245, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "編集方法"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(335, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 24)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "空白" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "除去"
        '
        'optSelect00
        '
        Me.optSelect00.AutoSize = True
        Me.optSelect00.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.optSelect00.Checked = True
        Me.optSelect00.Location = New System.Drawing.Point(24, 81)
        Me.optSelect00.Name = "optSelect00"
        Me.optSelect00.Size = New System.Drawing.Size(14, 13)
        Me.optSelect00.TabIndex = 17
        Me.optSelect00.TabStop = True
        Me.optSelect00.UseVisualStyleBackColor = False
        Me.optSelect00.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(385, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 24)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "バイナリ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "バイト順"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(433, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 24)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "小数点" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "桁数"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numUIDBytes
        '
        Me.numUIDBytes.Location = New System.Drawing.Point(520, 24)
        Me.numUIDBytes.Margin = New System.Windows.Forms.Padding(5)
        Me.numUIDBytes.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numUIDBytes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUIDBytes.Name = "numUIDBytes"
        Me.numUIDBytes.Size = New System.Drawing.Size(51, 20)
        Me.numUIDBytes.TabIndex = 5
        Me.numUIDBytes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numUIDBytes.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(455, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 26)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "出力" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "バイト数"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(489, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 24)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "符号" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あり"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numUIDPos
        '
        Me.numUIDPos.Location = New System.Drawing.Point(380, 24)
        Me.numUIDPos.Margin = New System.Windows.Forms.Padding(5)
        Me.numUIDPos.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.numUIDPos.Name = "numUIDPos"
        Me.numUIDPos.Size = New System.Drawing.Size(51, 20)
        Me.numUIDPos.TabIndex = 3
        Me.numUIDPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(305, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "開始位置"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(531, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 24)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "カンマ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "編集"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbUID
        '
        Me.cmbUID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUID.FormattingEnabled = True
        Me.cmbUID.Items.AddRange(New Object() {"出力しない", "E0hを先頭に出力", "E0hを末尾に出力"})
        Me.cmbUID.Location = New System.Drawing.Point(104, 23)
        Me.cmbUID.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUID.Name = "cmbUID"
        Me.cmbUID.Size = New System.Drawing.Size(139, 21)
        Me.cmbUID.TabIndex = 1
        '
        'numItemCount
        '
        Me.numItemCount.Location = New System.Drawing.Point(104, 56)
        Me.numItemCount.Margin = New System.Windows.Forms.Padding(5)
        Me.numItemCount.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numItemCount.Name = "numItemCount"
        Me.numItemCount.Size = New System.Drawing.Size(68, 20)
        Me.numItemCount.TabIndex = 7
        Me.numItemCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "UID出力"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 26)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "ユーザーメモリ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "出力項目数"
        '
        'optSelect01
        '
        Me.optSelect01.AutoSize = True
        Me.optSelect01.Location = New System.Drawing.Point(24, 107)
        Me.optSelect01.Name = "optSelect01"
        Me.optSelect01.Size = New System.Drawing.Size(14, 13)
        Me.optSelect01.TabIndex = 19
        Me.optSelect01.UseVisualStyleBackColor = True
        '
        'optSelect04
        '
        Me.optSelect04.AutoSize = True
        Me.optSelect04.Location = New System.Drawing.Point(24, 191)
        Me.optSelect04.Name = "optSelect04"
        Me.optSelect04.Size = New System.Drawing.Size(14, 13)
        Me.optSelect04.TabIndex = 24
        Me.optSelect04.UseVisualStyleBackColor = True
        '
        'optSelect02
        '
        Me.optSelect02.AutoSize = True
        Me.optSelect02.Location = New System.Drawing.Point(24, 135)
        Me.optSelect02.Name = "optSelect02"
        Me.optSelect02.Size = New System.Drawing.Size(14, 13)
        Me.optSelect02.TabIndex = 20
        Me.optSelect02.UseVisualStyleBackColor = True
        '
        'optSelect03
        '
        Me.optSelect03.AutoSize = True
        Me.optSelect03.Location = New System.Drawing.Point(24, 163)
        Me.optSelect03.Name = "optSelect03"
        Me.optSelect03.Size = New System.Drawing.Size(14, 13)
        Me.optSelect03.TabIndex = 22
        Me.optSelect03.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(14, 501)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 60)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "クリック：項目選択" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ダブルクリック：開始位置移動" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "青表示：選択中の項目" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "緑表示：項目間で重複"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 13)
        Me.Label18.TabIndex = 0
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
        Me.gridMap.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridMap.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column5, Me.Column2, Me.Column3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridMap.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridMap.GridColor = System.Drawing.SystemColors.HotTrack
        Me.gridMap.Location = New System.Drawing.Point(14, 23)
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
        Me.gridMap.TabIndex = 1
        Me.gridMap.TabStop = False
        '
        'Column1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.FillWeight = 110.0!
        Me.Column1.HeaderText = "0"
        Me.Column1.MaxInputLength = 2
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 26
        '
        'Column5
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column5.HeaderText = "1"
        Me.Column5.MaxInputLength = 2
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 26
        '
        'Column2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "2"
        Me.Column2.MaxInputLength = 2
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 26
        '
        'Column3
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column3.HeaderText = "3"
        Me.Column3.MaxInputLength = 3
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 26
        '
        'tabFeliCa
        '
        Me.tabFeliCa.BackColor = System.Drawing.Color.Transparent
        Me.tabFeliCa.Controls.Add(Me.GroupBox3)
        Me.tabFeliCa.Location = New System.Drawing.Point(4, 28)
        Me.tabFeliCa.Name = "tabFeliCa"
        Me.tabFeliCa.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFeliCa.Size = New System.Drawing.Size(834, 573)
        Me.tabFeliCa.TabIndex = 2
        Me.tabFeliCa.Text = "FeliCa"
        Me.tabFeliCa.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkFeliCaIDm)
        Me.GroupBox3.Controls.Add(Me.numBlockPosF)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.ItemConfig5)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.chkKey_Ctrl_FB)
        Me.GroupBox3.Controls.Add(Me.chkKey_Shift_FB)
        Me.GroupBox3.Controls.Add(Me.chkKey_Alt_FB)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.chkKey_Ctrl_FI)
        Me.GroupBox3.Controls.Add(Me.chkKey_Shift_FI)
        Me.GroupBox3.Controls.Add(Me.chkKey_Alt_FI)
        Me.GroupBox3.Controls.Add(Me.chkFeliCaBLK)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txtFeliCaServiceCode)
        Me.GroupBox3.Controls.Add(Me.txtFeliCaSystemCode)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(17, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(796, 291)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "FeliCa"
        '
        'chkFeliCaIDm
        '
        Me.chkFeliCaIDm.AutoSize = True
        Me.chkFeliCaIDm.Location = New System.Drawing.Point(25, 27)
        Me.chkFeliCaIDm.Name = "chkFeliCaIDm"
        Me.chkFeliCaIDm.Size = New System.Drawing.Size(122, 17)
        Me.chkFeliCaIDm.TabIndex = 54
        Me.chkFeliCaIDm.Text = "FeliCa IDmを出力"
        Me.chkFeliCaIDm.UseVisualStyleBackColor = True
        '
        'numBlockPosF
        '
        Me.numBlockPosF.Location = New System.Drawing.Point(149, 166)
        Me.numBlockPosF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBlockPosF.Name = "numBlockPosF"
        Me.numBlockPosF.Size = New System.Drawing.Size(51, 20)
        Me.numBlockPosF.TabIndex = 52
        Me.numBlockPosF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(48, 168)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(64, 13)
        Me.Label65.TabIndex = 53
        Me.Label65.Text = "開始Block"
        '
        'ItemConfig5
        '
        Me.ItemConfig5.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig5.BinEndian = CType(-1, Short)
        Me.ItemConfig5.DecNumber = CType(0, Short)
        Me.ItemConfig5.EditFlag = -1
        Me.ItemConfig5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig5.ItemNumber = CType(0, Short)
        Me.ItemConfig5.Location = New System.Drawing.Point(52, 227)
        Me.ItemConfig5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ItemConfig5.Name = "ItemConfig5"
        Me.ItemConfig5.ReadBytes = CType(1, Short)
        Me.ItemConfig5.ReadBytesMaximum = CType(112, Short)
        Me.ItemConfig5.ReadPos = CType(0, Short)
        Me.ItemConfig5.ReadPosMaximum = CType(111, Short)
        Me.ItemConfig5.Size = New System.Drawing.Size(525, 26)
        Me.ItemConfig5.TabIndex = 28
        Me.ItemConfig5.TrimSpace = CType(0, Short)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(49, 336)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(156, 13)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "ユーザーメモリ 付加特殊キー"
        '
        'chkKey_Ctrl_FB
        '
        Me.chkKey_Ctrl_FB.AutoSize = True
        Me.chkKey_Ctrl_FB.Location = New System.Drawing.Point(229, 336)
        Me.chkKey_Ctrl_FB.Name = "chkKey_Ctrl_FB"
        Me.chkKey_Ctrl_FB.Size = New System.Drawing.Size(70, 17)
        Me.chkKey_Ctrl_FB.TabIndex = 21
        Me.chkKey_Ctrl_FB.TabStop = False
        Me.chkKey_Ctrl_FB.Text = "Ctrlキー"
        Me.chkKey_Ctrl_FB.UseVisualStyleBackColor = True
        '
        'chkKey_Shift_FB
        '
        Me.chkKey_Shift_FB.AutoSize = True
        Me.chkKey_Shift_FB.Location = New System.Drawing.Point(312, 336)
        Me.chkKey_Shift_FB.Name = "chkKey_Shift_FB"
        Me.chkKey_Shift_FB.Size = New System.Drawing.Size(75, 17)
        Me.chkKey_Shift_FB.TabIndex = 22
        Me.chkKey_Shift_FB.TabStop = False
        Me.chkKey_Shift_FB.Text = "Shiftキー"
        Me.chkKey_Shift_FB.UseVisualStyleBackColor = True
        '
        'chkKey_Alt_FB
        '
        Me.chkKey_Alt_FB.AutoSize = True
        Me.chkKey_Alt_FB.Location = New System.Drawing.Point(402, 336)
        Me.chkKey_Alt_FB.Name = "chkKey_Alt_FB"
        Me.chkKey_Alt_FB.Size = New System.Drawing.Size(64, 17)
        Me.chkKey_Alt_FB.TabIndex = 23
        Me.chkKey_Alt_FB.TabStop = False
        Me.chkKey_Alt_FB.Text = "Altキー"
        Me.chkKey_Alt_FB.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(49, 310)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(106, 13)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "IDm 付加特殊キー"
        '
        'chkKey_Ctrl_FI
        '
        Me.chkKey_Ctrl_FI.AutoSize = True
        Me.chkKey_Ctrl_FI.Location = New System.Drawing.Point(229, 309)
        Me.chkKey_Ctrl_FI.Name = "chkKey_Ctrl_FI"
        Me.chkKey_Ctrl_FI.Size = New System.Drawing.Size(70, 17)
        Me.chkKey_Ctrl_FI.TabIndex = 17
        Me.chkKey_Ctrl_FI.TabStop = False
        Me.chkKey_Ctrl_FI.Text = "Ctrlキー"
        Me.chkKey_Ctrl_FI.UseVisualStyleBackColor = True
        '
        'chkKey_Shift_FI
        '
        Me.chkKey_Shift_FI.AutoSize = True
        Me.chkKey_Shift_FI.Location = New System.Drawing.Point(312, 309)
        Me.chkKey_Shift_FI.Name = "chkKey_Shift_FI"
        Me.chkKey_Shift_FI.Size = New System.Drawing.Size(75, 17)
        Me.chkKey_Shift_FI.TabIndex = 18
        Me.chkKey_Shift_FI.TabStop = False
        Me.chkKey_Shift_FI.Text = "Shiftキー"
        Me.chkKey_Shift_FI.UseVisualStyleBackColor = True
        '
        'chkKey_Alt_FI
        '
        Me.chkKey_Alt_FI.AutoSize = True
        Me.chkKey_Alt_FI.Location = New System.Drawing.Point(402, 309)
        Me.chkKey_Alt_FI.Name = "chkKey_Alt_FI"
        Me.chkKey_Alt_FI.Size = New System.Drawing.Size(64, 17)
        Me.chkKey_Alt_FI.TabIndex = 19
        Me.chkKey_Alt_FI.TabStop = False
        Me.chkKey_Alt_FI.Text = "Altキー"
        Me.chkKey_Alt_FI.UseVisualStyleBackColor = True
        '
        'chkFeliCaBLK
        '
        Me.chkFeliCaBLK.AutoSize = True
        Me.chkFeliCaBLK.Location = New System.Drawing.Point(25, 93)
        Me.chkFeliCaBLK.Name = "chkFeliCaBLK"
        Me.chkFeliCaBLK.Size = New System.Drawing.Size(182, 17)
        Me.chkFeliCaBLK.TabIndex = 6
        Me.chkFeliCaBLK.Text = "FeliCa ユーザーメモリ読み取り"
        Me.chkFeliCaBLK.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(102, 210)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "開始位置"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(182, 210)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(44, 12)
        Me.Label30.TabIndex = 8
        Me.Label30.Text = "バイト数"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(255, 210)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "編集方法"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(345, 198)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 24)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "空白" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "除去"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(395, 198)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 24)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "バイナリ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "バイト順"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(443, 198)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 24)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "小数点" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "桁数"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(498, 198)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 24)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "符号" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あり"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(541, 198)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 24)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "カンマ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "編集"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(49, 130)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "サービスコード"
        '
        'txtFeliCaServiceCode
        '
        Me.txtFeliCaServiceCode.Enabled = False
        Me.txtFeliCaServiceCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFeliCaServiceCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtFeliCaServiceCode.Location = New System.Drawing.Point(150, 127)
        Me.txtFeliCaServiceCode.MaxLength = 4
        Me.txtFeliCaServiceCode.Name = "txtFeliCaServiceCode"
        Me.txtFeliCaServiceCode.Size = New System.Drawing.Size(35, 20)
        Me.txtFeliCaServiceCode.TabIndex = 5
        Me.txtFeliCaServiceCode.Text = "0000"
        '
        'txtFeliCaSystemCode
        '
        Me.txtFeliCaSystemCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFeliCaSystemCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtFeliCaSystemCode.Location = New System.Drawing.Point(149, 50)
        Me.txtFeliCaSystemCode.MaxLength = 4
        Me.txtFeliCaSystemCode.Name = "txtFeliCaSystemCode"
        Me.txtFeliCaSystemCode.Size = New System.Drawing.Size(35, 20)
        Me.txtFeliCaSystemCode.TabIndex = 3
        Me.txtFeliCaSystemCode.Text = "FFFF"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(48, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "システムコード"
        '
        'tabTypeA
        '
        Me.tabTypeA.Controls.Add(Me.grp14443A)
        Me.tabTypeA.Location = New System.Drawing.Point(4, 28)
        Me.tabTypeA.Name = "tabTypeA"
        Me.tabTypeA.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTypeA.Size = New System.Drawing.Size(834, 573)
        Me.tabTypeA.TabIndex = 3
        Me.tabTypeA.Text = "ISO14443TypeA"
        Me.tabTypeA.UseVisualStyleBackColor = True
        '
        'grp14443A
        '
        Me.grp14443A.Controls.Add(Me.optAuthNone)
        Me.grp14443A.Controls.Add(Me.Label22)
        Me.grp14443A.Controls.Add(Me.Label64)
        Me.grp14443A.Controls.Add(Me.Label57)
        Me.grp14443A.Controls.Add(Me.Label52)
        Me.grp14443A.Controls.Add(Me.Label58)
        Me.grp14443A.Controls.Add(Me.chkKey_Ctrl_AI)
        Me.grp14443A.Controls.Add(Me.Label59)
        Me.grp14443A.Controls.Add(Me.chkKey_Shift_AI)
        Me.grp14443A.Controls.Add(Me.Label60)
        Me.grp14443A.Controls.Add(Me.chkKey_Alt_AI)
        Me.grp14443A.Controls.Add(Me.Label61)
        Me.grp14443A.Controls.Add(Me.chkTypeA)
        Me.grp14443A.Controls.Add(Me.Label62)
        Me.grp14443A.Controls.Add(Me.chkMifareBLK)
        Me.grp14443A.Controls.Add(Me.Label63)
        Me.grp14443A.Controls.Add(Me.optAuthKeyA)
        Me.grp14443A.Controls.Add(Me.optAuthKeyB)
        Me.grp14443A.Controls.Add(Me.ItemConfig6)
        Me.grp14443A.Controls.Add(Me.Label54)
        Me.grp14443A.Controls.Add(Me.Label56)
        Me.grp14443A.Controls.Add(Me.txtKeyA)
        Me.grp14443A.Controls.Add(Me.chkKey_Ctrl_AD)
        Me.grp14443A.Controls.Add(Me.Label55)
        Me.grp14443A.Controls.Add(Me.chkKey_Shift_AD)
        Me.grp14443A.Controls.Add(Me.numBlockPosA)
        Me.grp14443A.Controls.Add(Me.chkKey_Alt_AD)
        Me.grp14443A.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp14443A.Location = New System.Drawing.Point(17, 11)
        Me.grp14443A.Name = "grp14443A"
        Me.grp14443A.Size = New System.Drawing.Size(742, 325)
        Me.grp14443A.TabIndex = 0
        Me.grp14443A.TabStop = False
        Me.grp14443A.Text = "ISO14443TypeA"
        '
        'optAuthNone
        '
        Me.optAuthNone.AutoSize = True
        Me.optAuthNone.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optAuthNone.Location = New System.Drawing.Point(389, 100)
        Me.optAuthNone.Name = "optAuthNone"
        Me.optAuthNone.Size = New System.Drawing.Size(193, 17)
        Me.optAuthNone.TabIndex = 65
        Me.optAuthNone.Text = "認証なし（Mifare-UL,N-Tag等）"
        Me.optAuthNone.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(515, 209)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 24)
        Me.Label22.TabIndex = 64
        Me.Label22.Text = "カンマ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "編集"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.Location = New System.Drawing.Point(74, 283)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(427, 13)
        Me.Label64.TabIndex = 63
        Me.Label64.Text = "※MifareClassicの場合、複数のセクターをまたがるエリアの読み取りはできません。"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(74, 221)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(53, 12)
        Me.Label57.TabIndex = 56
        Me.Label57.Text = "開始位置"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.Location = New System.Drawing.Point(40, 350)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(104, 13)
        Me.Label52.TabIndex = 20
        Me.Label52.Text = "UID 付加特殊キー"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(154, 221)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(44, 12)
        Me.Label58.TabIndex = 57
        Me.Label58.Text = "バイト数"
        '
        'chkKey_Ctrl_AI
        '
        Me.chkKey_Ctrl_AI.AutoSize = True
        Me.chkKey_Ctrl_AI.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKey_Ctrl_AI.Location = New System.Drawing.Point(231, 350)
        Me.chkKey_Ctrl_AI.Name = "chkKey_Ctrl_AI"
        Me.chkKey_Ctrl_AI.Size = New System.Drawing.Size(70, 17)
        Me.chkKey_Ctrl_AI.TabIndex = 21
        Me.chkKey_Ctrl_AI.TabStop = False
        Me.chkKey_Ctrl_AI.Text = "Ctrlキー"
        Me.chkKey_Ctrl_AI.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(227, 221)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(53, 12)
        Me.Label59.TabIndex = 58
        Me.Label59.Text = "編集方法"
        '
        'chkKey_Shift_AI
        '
        Me.chkKey_Shift_AI.AutoSize = True
        Me.chkKey_Shift_AI.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKey_Shift_AI.Location = New System.Drawing.Point(314, 350)
        Me.chkKey_Shift_AI.Name = "chkKey_Shift_AI"
        Me.chkKey_Shift_AI.Size = New System.Drawing.Size(75, 17)
        Me.chkKey_Shift_AI.TabIndex = 22
        Me.chkKey_Shift_AI.TabStop = False
        Me.chkKey_Shift_AI.Text = "Shiftキー"
        Me.chkKey_Shift_AI.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(317, 209)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(29, 24)
        Me.Label60.TabIndex = 59
        Me.Label60.Text = "空白" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "除去"
        '
        'chkKey_Alt_AI
        '
        Me.chkKey_Alt_AI.AutoSize = True
        Me.chkKey_Alt_AI.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKey_Alt_AI.Location = New System.Drawing.Point(404, 350)
        Me.chkKey_Alt_AI.Name = "chkKey_Alt_AI"
        Me.chkKey_Alt_AI.Size = New System.Drawing.Size(64, 17)
        Me.chkKey_Alt_AI.TabIndex = 23
        Me.chkKey_Alt_AI.TabStop = False
        Me.chkKey_Alt_AI.Text = "Altキー"
        Me.chkKey_Alt_AI.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(367, 209)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(44, 24)
        Me.Label61.TabIndex = 60
        Me.Label61.Text = "バイナリ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "バイト順"
        '
        'chkTypeA
        '
        Me.chkTypeA.AutoSize = True
        Me.chkTypeA.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTypeA.Location = New System.Drawing.Point(29, 29)
        Me.chkTypeA.Name = "chkTypeA"
        Me.chkTypeA.Size = New System.Drawing.Size(203, 17)
        Me.chkTypeA.TabIndex = 0
        Me.chkTypeA.Text = "ISO14443TypeAのUIDを出力する"
        Me.chkTypeA.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(415, 209)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(41, 24)
        Me.Label62.TabIndex = 61
        Me.Label62.Text = "小数点" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "桁数"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkMifareBLK
        '
        Me.chkMifareBLK.AutoSize = True
        Me.chkMifareBLK.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMifareBLK.Location = New System.Drawing.Point(29, 73)
        Me.chkMifareBLK.Name = "chkMifareBLK"
        Me.chkMifareBLK.Size = New System.Drawing.Size(155, 17)
        Me.chkMifareBLK.TabIndex = 1
        Me.chkMifareBLK.Text = "ユーザーメモリを読み取る"
        Me.chkMifareBLK.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(470, 209)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(29, 24)
        Me.Label63.TabIndex = 62
        Me.Label63.Text = "符号" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あり"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optAuthKeyA
        '
        Me.optAuthKeyA.AutoSize = True
        Me.optAuthKeyA.Checked = True
        Me.optAuthKeyA.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optAuthKeyA.Location = New System.Drawing.Point(56, 100)
        Me.optAuthKeyA.Name = "optAuthKeyA"
        Me.optAuthKeyA.Size = New System.Drawing.Size(182, 17)
        Me.optAuthKeyA.TabIndex = 2
        Me.optAuthKeyA.TabStop = True
        Me.optAuthKeyA.Text = "Mifare Classic Key A で認証"
        Me.optAuthKeyA.UseVisualStyleBackColor = True
        '
        'optAuthKeyB
        '
        Me.optAuthKeyB.AutoSize = True
        Me.optAuthKeyB.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optAuthKeyB.Location = New System.Drawing.Point(56, 125)
        Me.optAuthKeyB.Name = "optAuthKeyB"
        Me.optAuthKeyB.Size = New System.Drawing.Size(182, 17)
        Me.optAuthKeyB.TabIndex = 3
        Me.optAuthKeyB.Text = "Mifare Classic Key B で認証"
        Me.optAuthKeyB.UseVisualStyleBackColor = True
        '
        'ItemConfig6
        '
        Me.ItemConfig6.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ItemConfig6.BinEndian = CType(-1, Short)
        Me.ItemConfig6.DecNumber = CType(0, Short)
        Me.ItemConfig6.EditFlag = -1
        Me.ItemConfig6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemConfig6.ItemNumber = CType(0, Short)
        Me.ItemConfig6.Location = New System.Drawing.Point(34, 243)
        Me.ItemConfig6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ItemConfig6.Name = "ItemConfig6"
        Me.ItemConfig6.ReadBytes = CType(1, Short)
        Me.ItemConfig6.ReadBytesMaximum = CType(112, Short)
        Me.ItemConfig6.ReadPos = CType(0, Short)
        Me.ItemConfig6.ReadPosMaximum = CType(111, Short)
        Me.ItemConfig6.Size = New System.Drawing.Size(525, 26)
        Me.ItemConfig6.TabIndex = 30
        Me.ItemConfig6.TrimSpace = CType(0, Short)
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(53, 153)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(55, 13)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = "認証キー"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(40, 383)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(152, 13)
        Me.Label56.TabIndex = 52
        Me.Label56.Text = "ブロックデータ 付加特殊キー"
        '
        'txtKeyA
        '
        Me.txtKeyA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKeyA.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.txtKeyA.Location = New System.Drawing.Point(154, 150)
        Me.txtKeyA.Mask = "CC CC CC CC CC CC"
        Me.txtKeyA.Name = "txtKeyA"
        Me.txtKeyA.Size = New System.Drawing.Size(150, 22)
        Me.txtKeyA.TabIndex = 6
        Me.txtKeyA.Text = "FFFFFFFFFFFF"
        '
        'chkKey_Ctrl_AD
        '
        Me.chkKey_Ctrl_AD.AutoSize = True
        Me.chkKey_Ctrl_AD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKey_Ctrl_AD.Location = New System.Drawing.Point(230, 383)
        Me.chkKey_Ctrl_AD.Name = "chkKey_Ctrl_AD"
        Me.chkKey_Ctrl_AD.Size = New System.Drawing.Size(70, 17)
        Me.chkKey_Ctrl_AD.TabIndex = 53
        Me.chkKey_Ctrl_AD.TabStop = False
        Me.chkKey_Ctrl_AD.Text = "Ctrlキー"
        Me.chkKey_Ctrl_AD.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.Location = New System.Drawing.Point(53, 187)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 13)
        Me.Label55.TabIndex = 51
        Me.Label55.Text = "開始Block"
        '
        'chkKey_Shift_AD
        '
        Me.chkKey_Shift_AD.AutoSize = True
        Me.chkKey_Shift_AD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKey_Shift_AD.Location = New System.Drawing.Point(313, 383)
        Me.chkKey_Shift_AD.Name = "chkKey_Shift_AD"
        Me.chkKey_Shift_AD.Size = New System.Drawing.Size(75, 17)
        Me.chkKey_Shift_AD.TabIndex = 54
        Me.chkKey_Shift_AD.TabStop = False
        Me.chkKey_Shift_AD.Text = "Shiftキー"
        Me.chkKey_Shift_AD.UseVisualStyleBackColor = True
        '
        'numBlockPosA
        '
        Me.numBlockPosA.Location = New System.Drawing.Point(154, 185)
        Me.numBlockPosA.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBlockPosA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numBlockPosA.Name = "numBlockPosA"
        Me.numBlockPosA.Size = New System.Drawing.Size(51, 19)
        Me.numBlockPosA.TabIndex = 50
        Me.numBlockPosA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numBlockPosA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkKey_Alt_AD
        '
        Me.chkKey_Alt_AD.AutoSize = True
        Me.chkKey_Alt_AD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKey_Alt_AD.Location = New System.Drawing.Point(403, 383)
        Me.chkKey_Alt_AD.Name = "chkKey_Alt_AD"
        Me.chkKey_Alt_AD.Size = New System.Drawing.Size(64, 17)
        Me.chkKey_Alt_AD.TabIndex = 55
        Me.chkKey_Alt_AD.TabStop = False
        Me.chkKey_Alt_AD.Text = "Altキー"
        Me.chkKey_Alt_AD.UseVisualStyleBackColor = True
        '
        'tpRW
        '
        Me.tpRW.BackColor = System.Drawing.Color.Transparent
        Me.tpRW.Controls.Add(Me.GroupBox1)
        Me.tpRW.Controls.Add(Me.GroupBox12)
        Me.tpRW.Controls.Add(Me.grpBuzzer)
        Me.tpRW.Controls.Add(Me.GroupBox9)
        Me.tpRW.Controls.Add(Me.GroupBox10)
        Me.tpRW.Controls.Add(Me.GroupBox11)
        Me.tpRW.Location = New System.Drawing.Point(4, 23)
        Me.tpRW.Name = "tpRW"
        Me.tpRW.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRW.Size = New System.Drawing.Size(855, 618)
        Me.tpRW.TabIndex = 1
        Me.tpRW.Text = "リーダライタ機能"
        Me.tpRW.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optNTag)
        Me.GroupBox1.Controls.Add(Me.opt15693)
        Me.GroupBox1.Location = New System.Drawing.Point(45, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(390, 108)
        Me.GroupBox1.TabIndex = 133
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "対象IC"
        '
        'optNTag
        '
        Me.optNTag.AutoSize = True
        Me.optNTag.Location = New System.Drawing.Point(42, 69)
        Me.optNTag.Name = "optNTag"
        Me.optNTag.Size = New System.Drawing.Size(240, 17)
        Me.optNTag.TabIndex = 1
        Me.optNTag.Text = "ISO14443TypeA ｛ N-Tag, Mifare-UL ｝"
        Me.optNTag.UseVisualStyleBackColor = True
        '
        'opt15693
        '
        Me.opt15693.AutoSize = True
        Me.opt15693.Checked = True
        Me.opt15693.Location = New System.Drawing.Point(42, 35)
        Me.opt15693.Name = "opt15693"
        Me.opt15693.Size = New System.Drawing.Size(80, 17)
        Me.opt15693.TabIndex = 0
        Me.opt15693.TabStop = True
        Me.opt15693.Text = "ISO15693"
        Me.opt15693.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.lblBuz)
        Me.GroupBox12.Controls.Add(Me.optRWBuz)
        Me.GroupBox12.Controls.Add(Me.optSound)
        Me.GroupBox12.Controls.Add(Me.optBuz)
        Me.GroupBox12.Controls.Add(Me.chkBuz)
        Me.GroupBox12.Location = New System.Drawing.Point(45, 524)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(390, 87)
        Me.GroupBox12.TabIndex = 66
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "ブザー"
        '
        'lblBuz
        '
        Me.lblBuz.AutoSize = True
        Me.lblBuz.Enabled = False
        Me.lblBuz.Location = New System.Drawing.Point(245, 62)
        Me.lblBuz.Name = "lblBuz"
        Me.lblBuz.Size = New System.Drawing.Size(134, 13)
        Me.lblBuz.TabIndex = 67
        Me.lblBuz.Text = "( OK：ピッ  NG：ビッビー )"
        '
        'optRWBuz
        '
        Me.optRWBuz.AutoSize = True
        Me.optRWBuz.Location = New System.Drawing.Point(251, 42)
        Me.optRWBuz.Name = "optRWBuz"
        Me.optRWBuz.Size = New System.Drawing.Size(122, 17)
        Me.optRWBuz.TabIndex = 66
        Me.optRWBuz.Text = "リーダー内蔵ブザー"
        Me.optRWBuz.UseVisualStyleBackColor = True
        '
        'optSound
        '
        Me.optSound.AutoSize = True
        Me.optSound.Location = New System.Drawing.Point(124, 42)
        Me.optSound.Name = "optSound"
        Me.optSound.Size = New System.Drawing.Size(107, 17)
        Me.optSound.TabIndex = 65
        Me.optSound.Text = "システムサウンド"
        Me.optSound.UseVisualStyleBackColor = True
        '
        'optBuz
        '
        Me.optBuz.AutoSize = True
        Me.optBuz.Checked = True
        Me.optBuz.Location = New System.Drawing.Point(42, 40)
        Me.optBuz.Name = "optBuz"
        Me.optBuz.Size = New System.Drawing.Size(57, 17)
        Me.optBuz.TabIndex = 64
        Me.optBuz.TabStop = True
        Me.optBuz.Text = "ブザー"
        Me.optBuz.UseVisualStyleBackColor = True
        '
        'chkBuz
        '
        Me.chkBuz.AutoSize = True
        Me.chkBuz.Checked = True
        Me.chkBuz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBuz.Location = New System.Drawing.Point(14, 17)
        Me.chkBuz.Name = "chkBuz"
        Me.chkBuz.Size = New System.Drawing.Size(134, 17)
        Me.chkBuz.TabIndex = 63
        Me.chkBuz.Text = "動作完了時に鳴らす"
        Me.chkBuz.UseVisualStyleBackColor = True
        '
        'grpBuzzer
        '
        Me.grpBuzzer.Controls.Add(Me.btnBuzzer)
        Me.grpBuzzer.Controls.Add(Me.Label51)
        Me.grpBuzzer.Controls.Add(Me.cmbBzVol2)
        Me.grpBuzzer.Controls.Add(Me.cmbBuz2)
        Me.grpBuzzer.Controls.Add(Me.Label53)
        Me.grpBuzzer.Location = New System.Drawing.Point(455, 524)
        Me.grpBuzzer.Name = "grpBuzzer"
        Me.grpBuzzer.Size = New System.Drawing.Size(390, 87)
        Me.grpBuzzer.TabIndex = 63
        Me.grpBuzzer.TabStop = False
        Me.grpBuzzer.Text = "ブザーテスト"
        '
        'btnBuzzer
        '
        Me.btnBuzzer.Location = New System.Drawing.Point(248, 35)
        Me.btnBuzzer.Name = "btnBuzzer"
        Me.btnBuzzer.Size = New System.Drawing.Size(120, 38)
        Me.btnBuzzer.TabIndex = 16
        Me.btnBuzzer.Text = "ブザー鳴動"
        Me.btnBuzzer.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(29, 26)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(33, 13)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = "音量"
        '
        'cmbBzVol2
        '
        Me.cmbBzVol2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBzVol2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBzVol2.FormattingEnabled = True
        Me.cmbBzVol2.Items.AddRange(New Object() {"小", "中", "大"})
        Me.cmbBzVol2.Location = New System.Drawing.Point(69, 23)
        Me.cmbBzVol2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBzVol2.Name = "cmbBzVol2"
        Me.cmbBzVol2.Size = New System.Drawing.Size(61, 21)
        Me.cmbBzVol2.TabIndex = 4
        '
        'cmbBuz2
        '
        Me.cmbBuz2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBuz2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBuz2.FormattingEnabled = True
        Me.cmbBuz2.Items.AddRange(New Object() {"ブザー 1 ：低→高", "ブザー 2： ピッ", "ブザー 3 ：ピピッ", "ブザー 4 ：ピピピッ", "ブザー 5 ：ピポ", "ブザー 6 ：ピー", "ブザー 7 ：ピー(低音)", "ブザー 8 ：チャリーン", "ブザー 9 ：ビー", "ブザー 10：ビ", "ブザー 11：ビビ", "ブザー 12：ビビビ", "ブザー 13 ：ビッビー", "ブザー 14 ：エリーゼ", "ブザー 15 ：池の雨"})
        Me.cmbBuz2.Location = New System.Drawing.Point(69, 52)
        Me.cmbBuz2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBuz2.Name = "cmbBuz2"
        Me.cmbBuz2.Size = New System.Drawing.Size(148, 21)
        Me.cmbBuz2.TabIndex = 5
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(29, 55)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(33, 13)
        Me.Label53.TabIndex = 3
        Me.Label53.Text = "音色"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.txtWriteData)
        Me.GroupBox9.Controls.Add(Me.flpWTCmdDataHex)
        Me.GroupBox9.Controls.Add(Me.txtUID_WT)
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Controls.Add(Me.btnWriteTag)
        Me.GroupBox9.Controls.Add(Me.numCNT_WT)
        Me.GroupBox9.Controls.Add(Me.numBLK_WT)
        Me.GroupBox9.Controls.Add(Me.Label43)
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.Label171)
        Me.GroupBox9.Controls.Add(Me.lblCmdWBCmdDataHex)
        Me.GroupBox9.Location = New System.Drawing.Point(455, 140)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(390, 368)
        Me.GroupBox9.TabIndex = 62
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "ユーザーメモリ書き込み"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(27, 101)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(55, 26)
        Me.Label50.TabIndex = 228
        Me.Label50.Text = "書き込み" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データ"
        '
        'txtWriteData
        '
        Me.txtWriteData.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWriteData.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtWriteData.Location = New System.Drawing.Point(101, 96)
        Me.txtWriteData.Multiline = True
        Me.txtWriteData.Name = "txtWriteData"
        Me.txtWriteData.Size = New System.Drawing.Size(267, 48)
        Me.txtWriteData.TabIndex = 227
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
        Me.flpWTCmdDataHex.Location = New System.Drawing.Point(103, 183)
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
        Me.txtUID_WT.Location = New System.Drawing.Point(103, 322)
        Me.txtUID_WT.Name = "txtUID_WT"
        Me.txtUID_WT.ReadOnly = True
        Me.txtUID_WT.Size = New System.Drawing.Size(225, 26)
        Me.txtUID_WT.TabIndex = 221
        Me.txtUID_WT.TabStop = False
        Me.txtUID_WT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(29, 330)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(31, 13)
        Me.Label42.TabIndex = 220
        Me.Label42.Text = "ＵＩＤ"
        '
        'btnWriteTag
        '
        Me.btnWriteTag.Location = New System.Drawing.Point(220, 159)
        Me.btnWriteTag.Name = "btnWriteTag"
        Me.btnWriteTag.Size = New System.Drawing.Size(148, 42)
        Me.btnWriteTag.TabIndex = 2
        Me.btnWriteTag.Text = "書き込み"
        Me.btnWriteTag.UseVisualStyleBackColor = True
        '
        'numCNT_WT
        '
        Me.numCNT_WT.Location = New System.Drawing.Point(103, 54)
        Me.numCNT_WT.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numCNT_WT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCNT_WT.Name = "numCNT_WT"
        Me.numCNT_WT.Size = New System.Drawing.Size(40, 20)
        Me.numCNT_WT.TabIndex = 1
        Me.numCNT_WT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCNT_WT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numBLK_WT
        '
        Me.numBLK_WT.Location = New System.Drawing.Point(103, 26)
        Me.numBLK_WT.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBLK_WT.Name = "numBLK_WT"
        Me.numBLK_WT.Size = New System.Drawing.Size(40, 20)
        Me.numBLK_WT.TabIndex = 0
        Me.numBLK_WT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(29, 28)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 13)
        Me.Label43.TabIndex = 215
        Me.Label43.Text = "Block番号"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(29, 56)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(51, 13)
        Me.Label44.TabIndex = 216
        Me.Label44.Text = "Block数"
        '
        'Label171
        '
        Me.Label171.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label171.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label171.Location = New System.Drawing.Point(61, 183)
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
        Me.lblCmdWBCmdDataHex.Location = New System.Drawing.Point(103, 159)
        Me.lblCmdWBCmdDataHex.Name = "lblCmdWBCmdDataHex"
        Me.lblCmdWBCmdDataHex.Size = New System.Drawing.Size(97, 17)
        Me.lblCmdWBCmdDataHex.TabIndex = 212
        Me.lblCmdWBCmdDataHex.Text = "+0 +1 +2 +3"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label49)
        Me.GroupBox10.Controls.Add(Me.txtReadData)
        Me.GroupBox10.Controls.Add(Me.btnCopy)
        Me.GroupBox10.Controls.Add(Me.flpRDCmdDataHex)
        Me.GroupBox10.Controls.Add(Me.Label45)
        Me.GroupBox10.Controls.Add(Me.Label46)
        Me.GroupBox10.Controls.Add(Me.txtUID_RD)
        Me.GroupBox10.Controls.Add(Me.Label47)
        Me.GroupBox10.Controls.Add(Me.btnReadTag)
        Me.GroupBox10.Controls.Add(Me.numCNT_RD)
        Me.GroupBox10.Controls.Add(Me.numBLK_RD)
        Me.GroupBox10.Controls.Add(Me.lblCmdRMBCmdBeginBlk)
        Me.GroupBox10.Controls.Add(Me.lblCmdRMBCmdBlkCnt)
        Me.GroupBox10.Location = New System.Drawing.Point(45, 140)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(390, 368)
        Me.GroupBox10.TabIndex = 61
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ユーザーメモリ読み取り"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(23, 101)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(53, 26)
        Me.Label49.TabIndex = 226
        Me.Label49.Text = "読み取り" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データ"
        '
        'txtReadData
        '
        Me.txtReadData.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtReadData.Location = New System.Drawing.Point(97, 96)
        Me.txtReadData.Multiline = True
        Me.txtReadData.Name = "txtReadData"
        Me.txtReadData.ReadOnly = True
        Me.txtReadData.Size = New System.Drawing.Size(267, 48)
        Me.txtReadData.TabIndex = 63
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(216, 219)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(148, 55)
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.Text = "書き込みエリアに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データをコピー"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'flpRDCmdDataHex
        '
        Me.flpRDCmdDataHex.BackColor = System.Drawing.SystemColors.Control
        Me.flpRDCmdDataHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox1)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox10)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox11)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox12)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox13)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox14)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox15)
        Me.flpRDCmdDataHex.Controls.Add(Me.MaskedTextBox16)
        Me.flpRDCmdDataHex.Location = New System.Drawing.Point(97, 181)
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
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label45.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(55, 181)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label45.Size = New System.Drawing.Size(36, 128)
        Me.Label45.TabIndex = 224
        Me.Label45.Text = "+0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+7"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label46.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(101, 160)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(97, 17)
        Me.Label46.TabIndex = 223
        Me.Label46.Text = "+0 +1 +2 +3"
        '
        'txtUID_RD
        '
        Me.txtUID_RD.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUID_RD.Location = New System.Drawing.Point(96, 322)
        Me.txtUID_RD.Name = "txtUID_RD"
        Me.txtUID_RD.ReadOnly = True
        Me.txtUID_RD.Size = New System.Drawing.Size(225, 26)
        Me.txtUID_RD.TabIndex = 60
        Me.txtUID_RD.TabStop = False
        Me.txtUID_RD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(22, 328)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(31, 13)
        Me.Label47.TabIndex = 59
        Me.Label47.Text = "ＵＩＤ"
        '
        'btnReadTag
        '
        Me.btnReadTag.Location = New System.Drawing.Point(216, 28)
        Me.btnReadTag.Name = "btnReadTag"
        Me.btnReadTag.Size = New System.Drawing.Size(148, 42)
        Me.btnReadTag.TabIndex = 2
        Me.btnReadTag.Text = "読み取り"
        Me.btnReadTag.UseVisualStyleBackColor = True
        '
        'numCNT_RD
        '
        Me.numCNT_RD.Location = New System.Drawing.Point(96, 54)
        Me.numCNT_RD.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numCNT_RD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCNT_RD.Name = "numCNT_RD"
        Me.numCNT_RD.Size = New System.Drawing.Size(40, 20)
        Me.numCNT_RD.TabIndex = 1
        Me.numCNT_RD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCNT_RD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numBLK_RD
        '
        Me.numBLK_RD.Location = New System.Drawing.Point(97, 26)
        Me.numBLK_RD.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBLK_RD.Name = "numBLK_RD"
        Me.numBLK_RD.Size = New System.Drawing.Size(40, 20)
        Me.numBLK_RD.TabIndex = 0
        Me.numBLK_RD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCmdRMBCmdBeginBlk
        '
        Me.lblCmdRMBCmdBeginBlk.AutoSize = True
        Me.lblCmdRMBCmdBeginBlk.Location = New System.Drawing.Point(23, 28)
        Me.lblCmdRMBCmdBeginBlk.Name = "lblCmdRMBCmdBeginBlk"
        Me.lblCmdRMBCmdBeginBlk.Size = New System.Drawing.Size(64, 13)
        Me.lblCmdRMBCmdBeginBlk.TabIndex = 21
        Me.lblCmdRMBCmdBeginBlk.Text = "Block番号"
        '
        'lblCmdRMBCmdBlkCnt
        '
        Me.lblCmdRMBCmdBlkCnt.AutoSize = True
        Me.lblCmdRMBCmdBlkCnt.Location = New System.Drawing.Point(23, 56)
        Me.lblCmdRMBCmdBlkCnt.Name = "lblCmdRMBCmdBlkCnt"
        Me.lblCmdRMBCmdBlkCnt.Size = New System.Drawing.Size(51, 13)
        Me.lblCmdRMBCmdBlkCnt.TabIndex = 22
        Me.lblCmdRMBCmdBlkCnt.Text = "Block数"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtUID)
        Me.GroupBox11.Controls.Add(Me.Label48)
        Me.GroupBox11.Controls.Add(Me.btnInventory)
        Me.GroupBox11.Location = New System.Drawing.Point(455, 14)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(390, 108)
        Me.GroupBox11.TabIndex = 59
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "ＵＩＤ読み取り"
        '
        'txtUID
        '
        Me.txtUID.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUID.Location = New System.Drawing.Point(98, 67)
        Me.txtUID.Name = "txtUID"
        Me.txtUID.ReadOnly = True
        Me.txtUID.Size = New System.Drawing.Size(228, 26)
        Me.txtUID.TabIndex = 58
        Me.txtUID.TabStop = False
        Me.txtUID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(58, 73)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(31, 13)
        Me.Label48.TabIndex = 57
        Me.Label48.Text = "ＵＩＤ"
        '
        'btnInventory
        '
        Me.btnInventory.Location = New System.Drawing.Point(98, 23)
        Me.btnInventory.Name = "btnInventory"
        Me.btnInventory.Size = New System.Drawing.Size(228, 29)
        Me.btnInventory.TabIndex = 0
        Me.btnInventory.Text = "ＩＣタグ検出"
        Me.btnInventory.UseVisualStyleBackColor = True
        '
        'tpMainte
        '
        Me.tpMainte.BackColor = System.Drawing.Color.LightGreen
        Me.tpMainte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpMainte.Controls.Add(Me.btnLoadINI)
        Me.tpMainte.Controls.Add(Me.btnGetSetting)
        Me.tpMainte.Controls.Add(Me.btnSaveINI)
        Me.tpMainte.Controls.Add(Me.btnRead)
        Me.tpMainte.Controls.Add(Me.btnWrite)
        Me.tpMainte.Location = New System.Drawing.Point(4, 23)
        Me.tpMainte.Name = "tpMainte"
        Me.tpMainte.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMainte.Size = New System.Drawing.Size(855, 618)
        Me.tpMainte.TabIndex = 2
        Me.tpMainte.Text = "メンテナンス"
        '
        'btnLoadINI
        '
        Me.btnLoadINI.Location = New System.Drawing.Point(32, 157)
        Me.btnLoadINI.Name = "btnLoadINI"
        Me.btnLoadINI.Size = New System.Drawing.Size(179, 38)
        Me.btnLoadINI.TabIndex = 136
        Me.btnLoadINI.Text = "ファイルから設定データを読出"
        Me.btnLoadINI.UseVisualStyleBackColor = True
        '
        'btnGetSetting
        '
        Me.btnGetSetting.BackColor = System.Drawing.SystemColors.Control
        Me.btnGetSetting.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGetSetting.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGetSetting.ForeColor = System.Drawing.Color.Black
        Me.btnGetSetting.Location = New System.Drawing.Point(32, 26)
        Me.btnGetSetting.Name = "btnGetSetting"
        Me.btnGetSetting.Size = New System.Drawing.Size(179, 42)
        Me.btnGetSetting.TabIndex = 137
        Me.btnGetSetting.TabStop = False
        Me.btnGetSetting.Text = "リーダーから設定データを取得"
        Me.btnGetSetting.UseVisualStyleBackColor = False
        '
        'btnSaveINI
        '
        Me.btnSaveINI.Location = New System.Drawing.Point(32, 92)
        Me.btnSaveINI.Name = "btnSaveINI"
        Me.btnSaveINI.Size = New System.Drawing.Size(179, 42)
        Me.btnSaveINI.TabIndex = 135
        Me.btnSaveINI.Text = "設定データをファイルに保存"
        Me.btnSaveINI.UseVisualStyleBackColor = True
        '
        'btnRead
        '
        Me.btnRead.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRead.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRead.Location = New System.Drawing.Point(446, 86)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(114, 48)
        Me.btnRead.TabIndex = 9
        Me.btnRead.Text = "設定タグ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み取り"
        Me.btnRead.UseVisualStyleBackColor = True
        Me.btnRead.Visible = False
        '
        'btnWrite
        '
        Me.btnWrite.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnWrite.Location = New System.Drawing.Point(446, 27)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(114, 41)
        Me.btnWrite.TabIndex = 0
        Me.btnWrite.Text = "設定タグ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "書き込み"
        Me.btnWrite.UseVisualStyleBackColor = True
        Me.btnWrite.Visible = False
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMessage.Location = New System.Drawing.Point(6, 7)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.Size = New System.Drawing.Size(859, 23)
        Me.txtMessage.TabIndex = 17
        Me.txtMessage.Text = "■■■■■"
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
        'timSelectHID
        '
        Me.timSelectHID.Interval = 2000
        '
        'timReleaseHID
        '
        Me.timReleaseHID.Interval = 2000
        '
        'dlgLoadFile
        '
        Me.dlgLoadFile.FileName = "OpenFileDialog1"
        '
        'frmHID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1141, 701)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(640, 320)
        Me.Name = "frmHID"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AMI-HID Reader Setting Tool"
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel1.PerformLayout()
        Me.scMain.Panel2.ResumeLayout(False)
        Me.scMain.ResumeLayout(False)
        Me.grpRW.ResumeLayout(False)
        Me.grpHID.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.tabFunc.ResumeLayout(False)
        Me.tpParam.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numCheckUID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab15693.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numUIDBytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUIDPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numItemCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFeliCa.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numBlockPosF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTypeA.ResumeLayout(False)
        Me.grp14443A.ResumeLayout(False)
        Me.grp14443A.PerformLayout()
        CType(Me.numBlockPosA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRW.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.grpBuzzer.ResumeLayout(False)
        Me.grpBuzzer.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.flpWTCmdDataHex.ResumeLayout(False)
        Me.flpWTCmdDataHex.PerformLayout()
        CType(Me.numCNT_WT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBLK_WT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.flpRDCmdDataHex.ResumeLayout(False)
        Me.flpRDCmdDataHex.PerformLayout()
        CType(Me.numCNT_RD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBLK_RD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.tpMainte.ResumeLayout(False)
        CType(Me.numReadPos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents cmbComPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents gridMap As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbUID As System.Windows.Forms.ComboBox
    Friend WithEvents numItemCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numUIDPos As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents numUIDBytes As System.Windows.Forms.NumericUpDown
    Friend WithEvents optSelect04 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect03 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect02 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect01 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect00 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents numReadPos As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkSound As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Ctrl_II As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkKey_Alt_II As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Shift_II As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFree As System.Windows.Forms.TextBox
    Friend WithEvents btnClearText As System.Windows.Forms.Button
    Friend WithEvents txtDummy As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ItemConfig4 As ItemConfig.ItemConfig
    Friend WithEvents ItemConfig3 As ItemConfig.ItemConfig
    Friend WithEvents ItemConfig2 As ItemConfig.ItemConfig
    Friend WithEvents ItemConfig1 As ItemConfig.ItemConfig
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chkKey_Ctrl_IB As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Shift_IB As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Alt_IB As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents chkFeliCaBLK As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtFeliCaServiceCode As System.Windows.Forms.TextBox
    Friend WithEvents txtFeliCaSystemCode As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chkKey_Ctrl_FB As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Shift_FB As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Alt_FB As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents chkKey_Ctrl_FI As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Shift_FI As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Alt_FI As System.Windows.Forms.CheckBox
    Friend WithEvents cmdScanUSB As System.Windows.Forms.Button
    Friend WithEvents cmbUSB As System.Windows.Forms.ComboBox
    Friend WithEvents cmdRelease As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents grpHID As System.Windows.Forms.GroupBox
    Friend WithEvents grpRW As System.Windows.Forms.GroupBox
    Friend WithEvents timSelectHID As System.Windows.Forms.Timer
    Friend WithEvents timReleaseHID As System.Windows.Forms.Timer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabMain As System.Windows.Forms.TabPage
    Friend WithEvents tab15693 As System.Windows.Forms.TabPage
    Friend WithEvents chkNoSameID As System.Windows.Forms.CheckBox
    Friend WithEvents cmbStartupBz As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmbBzVol As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBuzzer As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbHex As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents numCheckUID As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbTerminate As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbDelimit As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tabFeliCa As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents optMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents optMode0 As System.Windows.Forms.RadioButton
    Friend WithEvents btnSendSetting As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents numInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tabFunc As System.Windows.Forms.TabControl
    Friend WithEvents tpParam As System.Windows.Forms.TabPage
    Friend WithEvents tpRW As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents flpWTCmdDataHex As System.Windows.Forms.Panel
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUID_WT As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents btnWriteTag As System.Windows.Forms.Button
    Friend WithEvents numCNT_WT As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBLK_WT As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lblCmdWBCmdDataHex As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents flpRDCmdDataHex As System.Windows.Forms.Panel
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox15 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox16 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtUID_RD As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents btnReadTag As System.Windows.Forms.Button
    Friend WithEvents numCNT_RD As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBLK_RD As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCmdRMBCmdBeginBlk As System.Windows.Forms.Label
    Friend WithEvents lblCmdRMBCmdBlkCnt As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUID As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents btnInventory As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtReadData As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtWriteData As System.Windows.Forms.TextBox
    Friend WithEvents btnLoadINI As System.Windows.Forms.Button
    Friend WithEvents btnSaveINI As System.Windows.Forms.Button
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents grpBuzzer As System.Windows.Forms.GroupBox
    Friend WithEvents btnBuzzer As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents cmbBzVol2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBuz2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents optRWBuz As System.Windows.Forms.RadioButton
    Friend WithEvents optSound As System.Windows.Forms.RadioButton
    Friend WithEvents optBuz As System.Windows.Forms.RadioButton
    Friend WithEvents chkBuz As System.Windows.Forms.CheckBox
    Friend WithEvents lblBuz As System.Windows.Forms.Label
    Friend WithEvents tabTypeA As System.Windows.Forms.TabPage
    Friend WithEvents grp14443A As System.Windows.Forms.GroupBox
    Friend WithEvents chkTypeA As System.Windows.Forms.CheckBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents chkKey_Ctrl_AI As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Shift_AI As System.Windows.Forms.CheckBox
    Friend WithEvents chkKey_Alt_AI As System.Windows.Forms.CheckBox
    Friend WithEvents optAuthKeyA As System.Windows.Forms.RadioButton
    Friend WithEvents chkMifareBLK As System.Windows.Forms.CheckBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents optAuthKeyB As System.Windows.Forms.RadioButton
End Class
