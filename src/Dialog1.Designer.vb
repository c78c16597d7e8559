<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelPortName = New System.Windows.Forms.Label()
        Me.LabelBaudRate = New System.Windows.Forms.Label()
        Me.LabelDataBits = New System.Windows.Forms.Label()
        Me.LabelParity = New System.Windows.Forms.Label()
        Me.LabelStopBits = New System.Windows.Forms.Label()
        Me.LabelHandshake = New System.Windows.Forms.Label()
        Me.ComboBoxPortName = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownBaudRate = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownDataBits = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxParity = New System.Windows.Forms.ComboBox()
        Me.ComboBoxStopBits = New System.Windows.Forms.ComboBox()
        Me.ComboBoxHandshake = New System.Windows.Forms.ComboBox()
        Me.CheckBoxDtrEnable = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRtsEnable = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSpaseDisp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCodeDisp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAllCodeDisp = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.NumericUpDownBaudRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDataBits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelPortName
        '
        Me.LabelPortName.AutoSize = True
        Me.LabelPortName.Location = New System.Drawing.Point(12, 18)
        Me.LabelPortName.Size = New System.Drawing.Size(80, 12)
        Me.LabelPortName.TabIndex = 0
        Me.LabelPortName.Text = "ポート名"
        Me.LabelPortName.Name = "LabelPortName"
        '
        'LabelBaudRate
        '
        Me.LabelBaudRate.AutoSize = True
        Me.LabelBaudRate.Location = New System.Drawing.Point(12, 45)
        Me.LabelBaudRate.Size = New System.Drawing.Size(80, 12)
        Me.LabelBaudRate.TabIndex = 2
        Me.LabelBaudRate.Text = "通信速度"
        Me.LabelBaudRate.Name = "LabelBaudRate"
        '
        'LabelDataBits
        '
        Me.LabelDataBits.AutoSize = True
        Me.LabelDataBits.Location = New System.Drawing.Point(12, 72)
        Me.LabelDataBits.Size = New System.Drawing.Size(80, 12)
        Me.LabelDataBits.TabIndex = 4
        Me.LabelDataBits.Text = "データビット"
        Me.LabelDataBits.Name = "LabelDataBits"
        '
        'LabelParity
        '
        Me.LabelParity.AutoSize = True
        Me.LabelParity.Location = New System.Drawing.Point(12, 99)
        Me.LabelParity.Size = New System.Drawing.Size(80, 12)
        Me.LabelParity.TabIndex = 6
        Me.LabelParity.Text = "パリティ"
        Me.LabelParity.Name = "LabelParity"
        '
        'LabelStopBits
        '
        Me.LabelStopBits.AutoSize = True
        Me.LabelStopBits.Location = New System.Drawing.Point(12, 126)
        Me.LabelStopBits.Size = New System.Drawing.Size(80, 12)
        Me.LabelStopBits.TabIndex = 8
        Me.LabelStopBits.Text = "ストップビット"
        Me.LabelStopBits.Name = "LabelStopBits"
        '
        'LabelHandshake
        '
        Me.LabelHandshake.AutoSize = True
        Me.LabelHandshake.Location = New System.Drawing.Point(12, 153)
        Me.LabelHandshake.Size = New System.Drawing.Size(80, 12)
        Me.LabelHandshake.TabIndex = 10
        Me.LabelHandshake.Text = "ハンドシェイク"
        Me.LabelHandshake.Name = "LabelHandshake"
        '
        'ComboBoxPortName
        '
        Me.ComboBoxPortName.Location = New System.Drawing.Point(110, 15)
        Me.ComboBoxPortName.Size = New System.Drawing.Size(138, 20)
        Me.ComboBoxPortName.TabIndex = 1
        Me.ComboBoxPortName.Name = "ComboBoxPortName"
        '
        'NumericUpDownBaudRate
        '
        Me.NumericUpDownBaudRate.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDownBaudRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownBaudRate.Location = New System.Drawing.Point(110, 42)
        Me.NumericUpDownBaudRate.Size = New System.Drawing.Size(138, 20)
        Me.NumericUpDownBaudRate.TabIndex = 3
        Me.NumericUpDownBaudRate.Name = "NumericUpDownBaudRate"
        '
        'NumericUpDownDataBits
        '
        Me.NumericUpDownDataBits.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownDataBits.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownDataBits.Location = New System.Drawing.Point(110, 69)
        Me.NumericUpDownDataBits.Size = New System.Drawing.Size(138, 20)
        Me.NumericUpDownDataBits.TabIndex = 5
        Me.NumericUpDownDataBits.Name = "NumericUpDownDataBits"
        '
        'ComboBoxParity
        '
        Me.ComboBoxParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.ComboBoxParity.Location = New System.Drawing.Point(110, 96)
        Me.ComboBoxParity.Size = New System.Drawing.Size(138, 20)
        Me.ComboBoxParity.TabIndex = 7
        Me.ComboBoxParity.Name = "ComboBoxParity"
        '
        'ComboBoxStopBits
        '
        Me.ComboBoxStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBoxStopBits.Location = New System.Drawing.Point(110, 123)
        Me.ComboBoxStopBits.Size = New System.Drawing.Size(138, 20)
        Me.ComboBoxStopBits.TabIndex = 9
        Me.ComboBoxStopBits.Name = "ComboBoxStopBits"
        '
        'ComboBoxHandshake
        '
        Me.ComboBoxHandshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxHandshake.Items.AddRange(New Object() {"None", "RTS"})
        Me.ComboBoxHandshake.Location = New System.Drawing.Point(110, 150)
        Me.ComboBoxHandshake.Size = New System.Drawing.Size(138, 20)
        Me.ComboBoxHandshake.TabIndex = 11
        Me.ComboBoxHandshake.Name = "ComboBoxHandshake"
        '
        'CheckBoxDtrEnable
        '
        Me.CheckBoxDtrEnable.AutoSize = True
        Me.CheckBoxDtrEnable.Location = New System.Drawing.Point(12, 180)
        Me.CheckBoxDtrEnable.Size = New System.Drawing.Size(200, 16)
        Me.CheckBoxDtrEnable.TabIndex = 12
        Me.CheckBoxDtrEnable.Text = "DTR を有効にする"
        Me.CheckBoxDtrEnable.Name = "CheckBoxDtrEnable"
        '
        'CheckBoxRtsEnable
        '
        Me.CheckBoxRtsEnable.AutoSize = True
        Me.CheckBoxRtsEnable.Location = New System.Drawing.Point(12, 202)
        Me.CheckBoxRtsEnable.Size = New System.Drawing.Size(200, 16)
        Me.CheckBoxRtsEnable.TabIndex = 13
        Me.CheckBoxRtsEnable.Text = "RTS を有効にする"
        Me.CheckBoxRtsEnable.Name = "CheckBoxRtsEnable"
        '
        'CheckBoxSpaseDisp
        '
        Me.CheckBoxSpaseDisp.AutoSize = True
        Me.CheckBoxSpaseDisp.Location = New System.Drawing.Point(12, 224)
        Me.CheckBoxSpaseDisp.Size = New System.Drawing.Size(200, 16)
        Me.CheckBoxSpaseDisp.TabIndex = 14
        Me.CheckBoxSpaseDisp.Text = "スペースを表示する"
        Me.CheckBoxSpaseDisp.Name = "CheckBoxSpaseDisp"
        '
        'CheckBoxCodeDisp
        '
        Me.CheckBoxCodeDisp.AutoSize = True
        Me.CheckBoxCodeDisp.Location = New System.Drawing.Point(12, 246)
        Me.CheckBoxCodeDisp.Size = New System.Drawing.Size(200, 16)
        Me.CheckBoxCodeDisp.TabIndex = 15
        Me.CheckBoxCodeDisp.Text = "制御コードを16進で表示する"
        Me.CheckBoxCodeDisp.Name = "CheckBoxCodeDisp"
        '
        'CheckBoxAllCodeDisp
        '
        Me.CheckBoxAllCodeDisp.AutoSize = True
        Me.CheckBoxAllCodeDisp.Location = New System.Drawing.Point(12, 268)
        Me.CheckBoxAllCodeDisp.Size = New System.Drawing.Size(200, 16)
        Me.CheckBoxAllCodeDisp.TabIndex = 16
        Me.CheckBoxAllCodeDisp.Text = "すべての文字を16進で表示する"
        Me.CheckBoxAllCodeDisp.Name = "CheckBoxAllCodeDisp"
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(92, 298)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 17
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(173, 298)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 18
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'Dialog1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(260, 333)
        Me.Controls.Add(Me.LabelPortName)
        Me.Controls.Add(Me.LabelBaudRate)
        Me.Controls.Add(Me.LabelDataBits)
        Me.Controls.Add(Me.LabelParity)
        Me.Controls.Add(Me.LabelStopBits)
        Me.Controls.Add(Me.LabelHandshake)
        Me.Controls.Add(Me.ComboBoxPortName)
        Me.Controls.Add(Me.NumericUpDownBaudRate)
        Me.Controls.Add(Me.NumericUpDownDataBits)
        Me.Controls.Add(Me.ComboBoxParity)
        Me.Controls.Add(Me.ComboBoxStopBits)
        Me.Controls.Add(Me.ComboBoxHandshake)
        Me.Controls.Add(Me.CheckBoxDtrEnable)
        Me.Controls.Add(Me.CheckBoxRtsEnable)
        Me.Controls.Add(Me.CheckBoxSpaseDisp)
        Me.Controls.Add(Me.CheckBoxCodeDisp)
        Me.Controls.Add(Me.CheckBoxAllCodeDisp)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        CType(Me.NumericUpDownBaudRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDataBits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelPortName As System.Windows.Forms.Label
    Friend WithEvents LabelBaudRate As System.Windows.Forms.Label
    Friend WithEvents LabelDataBits As System.Windows.Forms.Label
    Friend WithEvents LabelParity As System.Windows.Forms.Label
    Friend WithEvents LabelStopBits As System.Windows.Forms.Label
    Friend WithEvents LabelHandshake As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPortName As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDownBaudRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownDataBits As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxParity As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxHandshake As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxDtrEnable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRtsEnable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSpaseDisp As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCodeDisp As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAllCodeDisp As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
