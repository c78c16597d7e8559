<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelCts = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelDsr = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.再接続ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了xToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBoxFI = New System.Windows.Forms.TextBox()
        Me.LabelOQ = New System.Windows.Forms.Label()
        Me.TextBoxTime = New System.Windows.Forms.TextBox()
        Me.TextBoxDate = New System.Windows.Forms.TextBox()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.LabelNO = New System.Windows.Forms.Label()
        Me.LabelCD = New System.Windows.Forms.Label()
        Me.LabelNM = New System.Windows.Forms.Label()
        Me.TextBoxNO = New System.Windows.Forms.TextBox()
        Me.TextBoxCD = New System.Windows.Forms.TextBox()
        Me.TextBoxNM = New System.Windows.Forms.TextBox()
        Me.TextBoxSF = New System.Windows.Forms.TextBox()
        Me.LabelSF = New System.Windows.Forms.Label()
        Me.MsgText = New System.Windows.Forms.TextBox()
        Me.RcvModeText = New System.Windows.Forms.TextBox()
        Me.ButtonCSV = New System.Windows.Forms.Button()
        Me.TextBoxBP = New System.Windows.Forms.TextBox()
        Me.TextBoxZE = New System.Windows.Forms.TextBox()
        Me.TextBoxZF = New System.Windows.Forms.TextBox()
        Me.TextBoxZG = New System.Windows.Forms.TextBox()
        Me.TextBoxZH = New System.Windows.Forms.TextBox()
        Me.TextBoxZI = New System.Windows.Forms.TextBox()
        Me.LabelZI = New System.Windows.Forms.Label()
        Me.LabelZH = New System.Windows.Forms.Label()
        Me.LabelZG = New System.Windows.Forms.Label()
        Me.LabelZF = New System.Windows.Forms.Label()
        Me.LabelZE = New System.Windows.Forms.Label()
        Me.LabelBP = New System.Windows.Forms.Label()
        Me.TextBoxOQ = New System.Windows.Forms.TextBox()
        Me.LabelFatUnit = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.StatusLabelCts, Me.StatusLabelDsr})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 475)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(515, 24)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(71, 19)
        Me.StatusLabel.Text = "StatusLabel"
        '
        'StatusLabelCts
        '
        Me.StatusLabelCts.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabelCts.Name = "StatusLabelCts"
        Me.StatusLabelCts.Size = New System.Drawing.Size(45, 19)
        Me.StatusLabelCts.Text = "CTS:－"
        '
        'StatusLabelDsr
        '
        Me.StatusLabelDsr.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusLabelDsr.Name = "StatusLabelDsr"
        Me.StatusLabelDsr.Size = New System.Drawing.Size(47, 19)
        Me.StatusLabelDsr.Text = "DSR:－"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(515, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.設定ToolStripMenuItem, Me.再接続ToolStripMenuItem, Me.終了xToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.ファイルToolStripMenuItem.Text = "設定(&F)"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.設定ToolStripMenuItem.Text = "設定(&S)"
        '
        '再接続ToolStripMenuItem
        '
        Me.再接続ToolStripMenuItem.Name = "再接続ToolStripMenuItem"
        Me.再接続ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.再接続ToolStripMenuItem.Text = "再接続(&C)"
        '
        '終了xToolStripMenuItem
        '
        Me.終了xToolStripMenuItem.Name = "終了xToolStripMenuItem"
        Me.終了xToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.終了xToolStripMenuItem.Text = "終了(&X)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxFI, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelOQ, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxTime, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxDate, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelTime, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDate, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelNO, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelCD, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelNM, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxNO, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxCD, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxNM, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxSF, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelSF, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.MsgText, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.RcvModeText, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonCSV, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxBP, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxZE, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxZF, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxZG, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxZH, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxZI, 5, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelZI, 5, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelZH, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelZG, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelZF, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelZE, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBP, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxOQ, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFatUnit, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 3, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 14
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(515, 451)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'TextBoxFI
        '
        Me.TextBoxFI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.TextBoxFI, 2)
        Me.TextBoxFI.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxFI.Location = New System.Drawing.Point(211, 166)
        Me.TextBoxFI.Name = "TextBoxFI"
        Me.TextBoxFI.ReadOnly = True
        Me.TextBoxFI.Size = New System.Drawing.Size(182, 55)
        Me.TextBoxFI.TabIndex = 38
        Me.TextBoxFI.Text = "99"
        Me.TextBoxFI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelOQ
        '
        Me.LabelOQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelOQ.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelOQ, 4)
        Me.LabelOQ.Location = New System.Drawing.Point(23, 236)
        Me.LabelOQ.Name = "LabelOQ"
        Me.LabelOQ.Size = New System.Drawing.Size(370, 31)
        Me.LabelOQ.TabIndex = 35
        Me.LabelOQ.Text = "身質"
        Me.LabelOQ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxTime
        '
        Me.TextBoxTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTime.Location = New System.Drawing.Point(399, 23)
        Me.TextBoxTime.Name = "TextBoxTime"
        Me.TextBoxTime.ReadOnly = True
        Me.TextBoxTime.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxTime.TabIndex = 31
        Me.TextBoxTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxDate
        '
        Me.TextBoxDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxDate.Location = New System.Drawing.Point(305, 23)
        Me.TextBoxDate.Name = "TextBoxDate"
        Me.TextBoxDate.ReadOnly = True
        Me.TextBoxDate.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxDate.TabIndex = 30
        Me.TextBoxDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTime
        '
        Me.LabelTime.AutoSize = True
        Me.LabelTime.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelTime.Location = New System.Drawing.Point(399, 8)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(88, 12)
        Me.LabelTime.TabIndex = 29
        Me.LabelTime.Text = "時刻"
        Me.LabelTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDate.Location = New System.Drawing.Point(305, 8)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(88, 12)
        Me.LabelDate.TabIndex = 28
        Me.LabelDate.Text = "日付"
        Me.LabelDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNO
        '
        Me.LabelNO.AutoSize = True
        Me.LabelNO.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelNO.Location = New System.Drawing.Point(23, 8)
        Me.LabelNO.Name = "LabelNO"
        Me.LabelNO.Size = New System.Drawing.Size(88, 12)
        Me.LabelNO.TabIndex = 0
        Me.LabelNO.Text = "測定番号"
        Me.LabelNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCD
        '
        Me.LabelCD.AutoSize = True
        Me.LabelCD.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelCD.Location = New System.Drawing.Point(117, 8)
        Me.LabelCD.Name = "LabelCD"
        Me.LabelCD.Size = New System.Drawing.Size(88, 12)
        Me.LabelCD.TabIndex = 1
        Me.LabelCD.Text = "魚種番号"
        Me.LabelCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNM
        '
        Me.LabelNM.AutoSize = True
        Me.LabelNM.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelNM.Location = New System.Drawing.Point(23, 58)
        Me.LabelNM.Name = "LabelNM"
        Me.LabelNM.Size = New System.Drawing.Size(88, 12)
        Me.LabelNM.TabIndex = 2
        Me.LabelNM.Text = "魚種名"
        Me.LabelNM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxNO
        '
        Me.TextBoxNO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxNO.Location = New System.Drawing.Point(23, 23)
        Me.TextBoxNO.Name = "TextBoxNO"
        Me.TextBoxNO.ReadOnly = True
        Me.TextBoxNO.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxNO.TabIndex = 13
        Me.TextBoxNO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxCD
        '
        Me.TextBoxCD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxCD.Location = New System.Drawing.Point(117, 23)
        Me.TextBoxCD.Name = "TextBoxCD"
        Me.TextBoxCD.ReadOnly = True
        Me.TextBoxCD.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxCD.TabIndex = 14
        Me.TextBoxCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxNM
        '
        Me.TextBoxNM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.TextBoxNM, 5)
        Me.TextBoxNM.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxNM.Location = New System.Drawing.Point(23, 73)
        Me.TextBoxNM.Name = "TextBoxNM"
        Me.TextBoxNM.ReadOnly = True
        Me.TextBoxNM.Size = New System.Drawing.Size(464, 44)
        Me.TextBoxNM.TabIndex = 15
        Me.TextBoxNM.Text = "キンメ鯛24h"
        '
        'TextBoxSF
        '
        Me.TextBoxSF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSF.Font = New System.Drawing.Font("ＭＳ 明朝", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxSF.Location = New System.Drawing.Point(399, 166)
        Me.TextBoxSF.Name = "TextBoxSF"
        Me.TextBoxSF.ReadOnly = True
        Me.TextBoxSF.Size = New System.Drawing.Size(88, 55)
        Me.TextBoxSF.TabIndex = 33
        Me.TextBoxSF.Text = "S"
        Me.TextBoxSF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelSF
        '
        Me.LabelSF.AutoSize = True
        Me.LabelSF.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelSF.Location = New System.Drawing.Point(399, 151)
        Me.LabelSF.Name = "LabelSF"
        Me.LabelSF.Size = New System.Drawing.Size(88, 12)
        Me.LabelSF.TabIndex = 34
        Me.LabelSF.Text = "状態"
        Me.LabelSF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MsgText
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.MsgText, 5)
        Me.MsgText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MsgText.Location = New System.Drawing.Point(117, 431)
        Me.MsgText.Name = "MsgText"
        Me.MsgText.ReadOnly = True
        Me.MsgText.Size = New System.Drawing.Size(395, 19)
        Me.MsgText.TabIndex = 12
        '
        'RcvModeText
        '
        Me.RcvModeText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RcvModeText.Location = New System.Drawing.Point(23, 431)
        Me.RcvModeText.Name = "RcvModeText"
        Me.RcvModeText.ReadOnly = True
        Me.RcvModeText.Size = New System.Drawing.Size(88, 19)
        Me.RcvModeText.TabIndex = 26
        Me.RcvModeText.TabStop = False
        '
        'ButtonCSV
        '
        Me.ButtonCSV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonCSV.Location = New System.Drawing.Point(23, 405)
        Me.ButtonCSV.Name = "ButtonCSV"
        Me.ButtonCSV.Size = New System.Drawing.Size(88, 20)
        Me.ButtonCSV.TabIndex = 27
        Me.ButtonCSV.Text = "CSV出力:OFF"
        Me.ButtonCSV.UseVisualStyleBackColor = True
        '
        'TextBoxBP
        '
        Me.TextBoxBP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxBP.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxBP.Location = New System.Drawing.Point(23, 166)
        Me.TextBoxBP.Name = "TextBoxBP"
        Me.TextBoxBP.ReadOnly = True
        Me.TextBoxBP.Size = New System.Drawing.Size(88, 55)
        Me.TextBoxBP.TabIndex = 36
        Me.TextBoxBP.Text = "99"
        Me.TextBoxBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxZE
        '
        Me.TextBoxZE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxZE.Location = New System.Drawing.Point(23, 367)
        Me.TextBoxZE.Name = "TextBoxZE"
        Me.TextBoxZE.ReadOnly = True
        Me.TextBoxZE.Size = New System.Drawing.Size(88, 23)
        Me.TextBoxZE.TabIndex = 20
        Me.TextBoxZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxZF
        '
        Me.TextBoxZF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxZF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxZF.Location = New System.Drawing.Point(117, 367)
        Me.TextBoxZF.Name = "TextBoxZF"
        Me.TextBoxZF.ReadOnly = True
        Me.TextBoxZF.Size = New System.Drawing.Size(88, 23)
        Me.TextBoxZF.TabIndex = 21
        Me.TextBoxZF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxZG
        '
        Me.TextBoxZG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxZG.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxZG.Location = New System.Drawing.Point(211, 367)
        Me.TextBoxZG.Name = "TextBoxZG"
        Me.TextBoxZG.ReadOnly = True
        Me.TextBoxZG.Size = New System.Drawing.Size(88, 23)
        Me.TextBoxZG.TabIndex = 22
        Me.TextBoxZG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxZH
        '
        Me.TextBoxZH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxZH.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxZH.Location = New System.Drawing.Point(305, 367)
        Me.TextBoxZH.Name = "TextBoxZH"
        Me.TextBoxZH.ReadOnly = True
        Me.TextBoxZH.Size = New System.Drawing.Size(88, 23)
        Me.TextBoxZH.TabIndex = 23
        Me.TextBoxZH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxZI
        '
        Me.TextBoxZI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxZI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxZI.Location = New System.Drawing.Point(399, 367)
        Me.TextBoxZI.Name = "TextBoxZI"
        Me.TextBoxZI.ReadOnly = True
        Me.TextBoxZI.Size = New System.Drawing.Size(88, 23)
        Me.TextBoxZI.TabIndex = 24
        Me.TextBoxZI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelZI
        '
        Me.LabelZI.AutoSize = True
        Me.LabelZI.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelZI.Location = New System.Drawing.Point(399, 352)
        Me.LabelZI.Name = "LabelZI"
        Me.LabelZI.Size = New System.Drawing.Size(88, 12)
        Me.LabelZI.TabIndex = 11
        Me.LabelZI.Text = "100kHz(Ω)"
        Me.LabelZI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelZH
        '
        Me.LabelZH.AutoSize = True
        Me.LabelZH.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelZH.Location = New System.Drawing.Point(305, 352)
        Me.LabelZH.Name = "LabelZH"
        Me.LabelZH.Size = New System.Drawing.Size(88, 12)
        Me.LabelZH.TabIndex = 10
        Me.LabelZH.Text = "50kHz(Ω)"
        Me.LabelZH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelZG
        '
        Me.LabelZG.AutoSize = True
        Me.LabelZG.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelZG.Location = New System.Drawing.Point(211, 352)
        Me.LabelZG.Name = "LabelZG"
        Me.LabelZG.Size = New System.Drawing.Size(88, 12)
        Me.LabelZG.TabIndex = 9
        Me.LabelZG.Text = "20kHz(Ω)"
        Me.LabelZG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelZF
        '
        Me.LabelZF.AutoSize = True
        Me.LabelZF.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelZF.Location = New System.Drawing.Point(117, 352)
        Me.LabelZF.Name = "LabelZF"
        Me.LabelZF.Size = New System.Drawing.Size(88, 12)
        Me.LabelZF.TabIndex = 8
        Me.LabelZF.Text = "5kHz(Ω)"
        Me.LabelZF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelZE
        '
        Me.LabelZE.AutoSize = True
        Me.LabelZE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelZE.Location = New System.Drawing.Point(23, 352)
        Me.LabelZE.Name = "LabelZE"
        Me.LabelZE.Size = New System.Drawing.Size(88, 12)
        Me.LabelZE.TabIndex = 7
        Me.LabelZE.Text = "2kHz(Ω)"
        Me.LabelZE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelBP
        '
        Me.LabelBP.AutoSize = True
        Me.LabelBP.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelBP.Location = New System.Drawing.Point(23, 151)
        Me.LabelBP.Name = "LabelBP"
        Me.LabelBP.Size = New System.Drawing.Size(88, 12)
        Me.LabelBP.TabIndex = 3
        Me.LabelBP.Text = "脂肪率(%)"
        Me.LabelBP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxOQ
        '
        Me.TextBoxOQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.TextBoxOQ, 4)
        Me.TextBoxOQ.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxOQ.Location = New System.Drawing.Point(23, 270)
        Me.TextBoxOQ.Name = "TextBoxOQ"
        Me.TextBoxOQ.ReadOnly = True
        Me.TextBoxOQ.Size = New System.Drawing.Size(370, 55)
        Me.TextBoxOQ.TabIndex = 16
        Me.TextBoxOQ.Text = "99"
        Me.TextBoxOQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelFatUnit
        '
        Me.LabelFatUnit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelFatUnit.AutoSize = True
        Me.LabelFatUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.0!)
        Me.LabelFatUnit.Location = New System.Drawing.Point(117, 186)
        Me.LabelFatUnit.Name = "LabelFatUnit"
        Me.LabelFatUnit.Size = New System.Drawing.Size(40, 27)
        Me.LabelFatUnit.TabIndex = 32
        Me.LabelFatUnit.Text = "％"
        Me.LabelFatUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(211, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 12)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "鮮度指数"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 499)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(480, 480)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Fish Analyzer to CSV"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusLabelCts As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusLabelDsr As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再接続ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了xToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelNO As System.Windows.Forms.Label
    Friend WithEvents LabelCD As System.Windows.Forms.Label
    Friend WithEvents LabelNM As System.Windows.Forms.Label
    Friend WithEvents LabelBP As System.Windows.Forms.Label
    Friend WithEvents LabelZG As System.Windows.Forms.Label
    Friend WithEvents LabelZF As System.Windows.Forms.Label
    Friend WithEvents LabelZE As System.Windows.Forms.Label
    Friend WithEvents LabelZI As System.Windows.Forms.Label
    Friend WithEvents LabelZH As System.Windows.Forms.Label
    Friend WithEvents MsgText As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNO As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCD As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNM As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOQ As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZE As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZI As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZH As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZG As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZF As System.Windows.Forms.TextBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents RcvModeText As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCSV As System.Windows.Forms.Button
    Friend WithEvents TextBoxDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelTime As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents TextBoxTime As System.Windows.Forms.TextBox
    Friend WithEvents LabelFatUnit As System.Windows.Forms.Label
    Friend WithEvents TextBoxSF As System.Windows.Forms.TextBox
    Friend WithEvents LabelSF As System.Windows.Forms.Label
    Friend WithEvents LabelOQ As System.Windows.Forms.Label
    Friend WithEvents TextBoxBP As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFI As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
