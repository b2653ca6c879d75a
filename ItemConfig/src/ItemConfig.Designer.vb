<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemConfig
    Inherits System.Windows.Forms.UserControl

    'UserControl works correctly when it overrides the Dispose method
    'to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbBinSeq = New System.Windows.Forms.ComboBox()
        Me.cmbEdit = New System.Windows.Forms.ComboBox()
        Me.numReadBytes = New System.Windows.Forms.NumericUpDown()
        Me.numReadPos = New System.Windows.Forms.NumericUpDown()
        Me.txtItemNumber = New System.Windows.Forms.TextBox()
        Me.numDec = New System.Windows.Forms.NumericUpDown()
        Me.chkSign = New System.Windows.Forms.CheckBox()
        Me.chkComma = New System.Windows.Forms.CheckBox()
        Me.cmbTrim = New System.Windows.Forms.ComboBox()
        CType(Me.numReadBytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numReadPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbBinSeq
        '
        Me.cmbBinSeq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBinSeq.FormattingEnabled = True
        Me.cmbBinSeq.Items.AddRange(New Object() {"L/E", "B/E"})
        Me.cmbBinSeq.Location = New System.Drawing.Point(337, 3)
        Me.cmbBinSeq.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbBinSeq.Name = "cmbBinSeq"
        Me.cmbBinSeq.Size = New System.Drawing.Size(45, 21)
        Me.cmbBinSeq.TabIndex = 10
        '
        'cmbEdit
        '
        Me.cmbEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEdit.FormattingEnabled = True
        Me.cmbEdit.Items.AddRange(New Object() {"16進数文字", "ASCII変換", "数値データ"})
        Me.cmbEdit.Location = New System.Drawing.Point(183, 3)
        Me.cmbEdit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbEdit.Name = "cmbEdit"
        Me.cmbEdit.Size = New System.Drawing.Size(88, 21)
        Me.cmbEdit.TabIndex = 8
        '
        'numReadBytes
        '
        Me.numReadBytes.Location = New System.Drawing.Point(116, 3)
        Me.numReadBytes.Margin = New System.Windows.Forms.Padding(4)
        Me.numReadBytes.Maximum = New Decimal(New Integer() {112, 0, 0, 0})
        Me.numReadBytes.Name = "numReadBytes"
        Me.numReadBytes.Size = New System.Drawing.Size(60, 20)
        Me.numReadBytes.TabIndex = 7
        Me.numReadBytes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numReadBytes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numReadPos
        '
        Me.numReadPos.Location = New System.Drawing.Point(43, 3)
        Me.numReadPos.Margin = New System.Windows.Forms.Padding(4)
        Me.numReadPos.Maximum = New Decimal(New Integer() {111, 0, 0, 0})
        Me.numReadPos.Name = "numReadPos"
        Me.numReadPos.Size = New System.Drawing.Size(60, 20)
        Me.numReadPos.TabIndex = 6
        Me.numReadPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtItemNumber
        '
        Me.txtItemNumber.BackColor = System.Drawing.Color.DarkTurquoise
        Me.txtItemNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtItemNumber.Location = New System.Drawing.Point(12, 7)
        Me.txtItemNumber.Name = "txtItemNumber"
        Me.txtItemNumber.ReadOnly = True
        Me.txtItemNumber.Size = New System.Drawing.Size(19, 13)
        Me.txtItemNumber.TabIndex = 11
        Me.txtItemNumber.TabStop = False
        Me.txtItemNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDec
        '
        Me.numDec.Location = New System.Drawing.Point(390, 3)
        Me.numDec.Margin = New System.Windows.Forms.Padding(4)
        Me.numDec.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numDec.Name = "numDec"
        Me.numDec.Size = New System.Drawing.Size(32, 20)
        Me.numDec.TabIndex = 12
        Me.numDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSign
        '
        Me.chkSign.AutoSize = True
        Me.chkSign.Location = New System.Drawing.Point(447, 8)
        Me.chkSign.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkSign.Name = "chkSign"
        Me.chkSign.Size = New System.Drawing.Size(15, 14)
        Me.chkSign.TabIndex = 13
        Me.chkSign.UseVisualStyleBackColor = True
        '
        'chkComma
        '
        Me.chkComma.AutoSize = True
        Me.chkComma.Location = New System.Drawing.Point(490, 8)
        Me.chkComma.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkComma.Name = "chkComma"
        Me.chkComma.Size = New System.Drawing.Size(15, 14)
        Me.chkComma.TabIndex = 14
        Me.chkComma.UseVisualStyleBackColor = True
        '
        'cmbTrim
        '
        Me.cmbTrim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrim.FormattingEnabled = True
        Me.cmbTrim.Items.AddRange(New Object() {"なし", "前", "後", "前後"})
        Me.cmbTrim.Location = New System.Drawing.Point(279, 3)
        Me.cmbTrim.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbTrim.Name = "cmbTrim"
        Me.cmbTrim.Size = New System.Drawing.Size(50, 21)
        Me.cmbTrim.TabIndex = 8
        '
        'ItemConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Controls.Add(Me.chkComma)
        Me.Controls.Add(Me.chkSign)
        Me.Controls.Add(Me.numDec)
        Me.Controls.Add(Me.txtItemNumber)
        Me.Controls.Add(Me.cmbBinSeq)
        Me.Controls.Add(Me.cmbTrim)
        Me.Controls.Add(Me.cmbEdit)
        Me.Controls.Add(Me.numReadBytes)
        Me.Controls.Add(Me.numReadPos)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ItemConfig"
        Me.Size = New System.Drawing.Size(525, 26)
        CType(Me.numReadBytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numReadPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbBinSeq As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEdit As System.Windows.Forms.ComboBox
    Friend WithEvents numReadBytes As System.Windows.Forms.NumericUpDown
    Friend WithEvents numReadPos As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtItemNumber As System.Windows.Forms.TextBox
    Friend WithEvents numDec As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSign As System.Windows.Forms.CheckBox
    Friend WithEvents chkComma As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTrim As System.Windows.Forms.ComboBox

End Class
