<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ctxSystem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmHand = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAltSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTransparent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDisplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSnapLR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnUndo = New System.Windows.Forms.Button()
        Me.txtSendString = New System.Windows.Forms.TextBox()
        Me.tlpPad = New System.Windows.Forms.TableLayoutPanel()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.chkSwitch3 = New System.Windows.Forms.CheckBox()
        Me.chkSwitch1 = New System.Windows.Forms.CheckBox()
        Me.chkSwitch2 = New System.Windows.Forms.CheckBox()
        Me.btnPadKey_Enter = New System.Windows.Forms.Button()
        Me.tmrKeyWatcher = New System.Windows.Forms.Timer(Me.components)
        Me.tmrStretch = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxSystem.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tlpPad.SuspendLayout()
        Me.SuspendLayout()
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.picIcon.ContextMenuStrip = Me.ctxSystem
        Me.picIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picIcon.Location = New System.Drawing.Point(0, 0)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.TabIndex = 0
        Me.picIcon.TabStop = False
        '
        'ctxSystem
        '
        Me.ctxSystem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHand, Me.tsmAltSend, Me.tsmTransparent, Me.tsmDisplay, Me.tsmSnapLR, Me.ToolStripSeparator1, Me.tsmAbout, Me.ToolStripSeparator2, Me.tsmExit})
        Me.ctxSystem.Name = "ContextMenuStrip1"
        Me.ctxSystem.ShowCheckMargin = True
        Me.ctxSystem.ShowImageMargin = False
        Me.ctxSystem.Size = New System.Drawing.Size(153, 192)
        '
        'tsmHand
        '
        Me.tsmHand.CheckOnClick = True
        Me.tsmHand.Name = "tsmHand"
        Me.tsmHand.Size = New System.Drawing.Size(152, 22)
        Me.tsmHand.Text = "手動伸縮"
        '
        'tsmAltSend
        '
        Me.tsmAltSend.Checked = True
        Me.tsmAltSend.CheckOnClick = True
        Me.tsmAltSend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmAltSend.Name = "tsmAltSend"
        Me.tsmAltSend.Size = New System.Drawing.Size(152, 22)
        Me.tsmAltSend.Text = "[Alt]キー送信"
        '
        'tsmTransparent
        '
        Me.tsmTransparent.CheckOnClick = True
        Me.tsmTransparent.Name = "tsmTransparent"
        Me.tsmTransparent.Size = New System.Drawing.Size(152, 22)
        Me.tsmTransparent.Text = "半透明"
        '
        'tsmDisplay
        '
        Me.tsmDisplay.Name = "tsmDisplay"
        Me.tsmDisplay.Size = New System.Drawing.Size(152, 22)
        Me.tsmDisplay.Text = "ディスプレイ"
        '
        'tsmSnapLR
        '
        Me.tsmSnapLR.Name = "tsmSnapLR"
        Me.tsmSnapLR.Size = New System.Drawing.Size(152, 22)
        Me.tsmSnapLR.Text = "左/右"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'tsmAbout
        '
        Me.tsmAbout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDocument})
        Me.tsmAbout.Name = "tsmAbout"
        Me.tsmAbout.Size = New System.Drawing.Size(152, 22)
        Me.tsmAbout.Text = "バージョン情報"
        '
        'tsmDocument
        '
        Me.tsmDocument.Name = "tsmDocument"
        Me.tsmDocument.Size = New System.Drawing.Size(152, 22)
        Me.tsmDocument.Text = "ドキュメント"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.Size = New System.Drawing.Size(152, 22)
        Me.tsmExit.Text = "終了"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Controls.Add(Me.btnUndo)
        Me.Panel1.Controls.Add(Me.txtSendString)
        Me.Panel1.Location = New System.Drawing.Point(38, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 32)
        Me.Panel1.TabIndex = 0
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.AutoSize = True
        Me.btnClear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClear.Location = New System.Drawing.Point(186, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(27, 22)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "消"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnUndo
        '
        Me.btnUndo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUndo.AutoSize = True
        Me.btnUndo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUndo.Location = New System.Drawing.Point(153, 3)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(27, 22)
        Me.btnUndo.TabIndex = 1
        Me.btnUndo.Text = "←"
        Me.btnUndo.UseVisualStyleBackColor = True
        '
        'txtSendString
        '
        Me.txtSendString.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSendString.Location = New System.Drawing.Point(3, 5)
        Me.txtSendString.Name = "txtSendString"
        Me.txtSendString.ReadOnly = True
        Me.txtSendString.Size = New System.Drawing.Size(144, 19)
        Me.txtSendString.TabIndex = 0
        '
        'tlpPad
        '
        Me.tlpPad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpPad.ColumnCount = 5
        Me.tlpPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPad.Controls.Add(Me.btnEnd, 0, 0)
        Me.tlpPad.Controls.Add(Me.chkSwitch3, 2, 4)
        Me.tlpPad.Controls.Add(Me.chkSwitch1, 0, 3)
        Me.tlpPad.Controls.Add(Me.chkSwitch2, 1, 4)
        Me.tlpPad.Controls.Add(Me.btnPadKey_Enter, 4, 4)
        Me.tlpPad.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tlpPad.Location = New System.Drawing.Point(12, 50)
        Me.tlpPad.Name = "tlpPad"
        Me.tlpPad.RowCount = 5
        Me.tlpPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPad.Size = New System.Drawing.Size(246, 158)
        Me.tlpPad.TabIndex = 4
        '
        'btnEnd
        '
        Me.btnEnd.AutoSize = True
        Me.btnEnd.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEnd.BackColor = System.Drawing.Color.Red
        Me.btnEnd.Location = New System.Drawing.Point(3, 3)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(39, 22)
        Me.btnEnd.TabIndex = 5
        Me.btnEnd.Text = "終了"
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'chkSwitch3
        '
        Me.chkSwitch3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSwitch3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSwitch3.Location = New System.Drawing.Point(98, 124)
        Me.chkSwitch3.Margin = New System.Windows.Forms.Padding(0)
        Me.chkSwitch3.Name = "chkSwitch3"
        Me.chkSwitch3.Size = New System.Drawing.Size(49, 34)
        Me.chkSwitch3.TabIndex = 3
        Me.chkSwitch3.Tag = ""
        Me.chkSwitch3.Text = "S3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Alt]"
        Me.chkSwitch3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSwitch3.UseVisualStyleBackColor = True
        '
        'chkSwitch1
        '
        Me.chkSwitch1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSwitch1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSwitch1.Location = New System.Drawing.Point(0, 93)
        Me.chkSwitch1.Margin = New System.Windows.Forms.Padding(0)
        Me.chkSwitch1.Name = "chkSwitch1"
        Me.tlpPad.SetRowSpan(Me.chkSwitch1, 2)
        Me.chkSwitch1.Size = New System.Drawing.Size(49, 65)
        Me.chkSwitch1.TabIndex = 1
        Me.chkSwitch1.Text = "S1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Shift]"
        Me.chkSwitch1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSwitch1.UseVisualStyleBackColor = True
        '
        'chkSwitch2
        '
        Me.chkSwitch2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSwitch2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSwitch2.Location = New System.Drawing.Point(49, 124)
        Me.chkSwitch2.Margin = New System.Windows.Forms.Padding(0)
        Me.chkSwitch2.Name = "chkSwitch2"
        Me.chkSwitch2.Size = New System.Drawing.Size(49, 34)
        Me.chkSwitch2.TabIndex = 2
        Me.chkSwitch2.Tag = ""
        Me.chkSwitch2.Text = "S2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Ctrl]"
        Me.chkSwitch2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSwitch2.UseVisualStyleBackColor = True
        '
        'btnPadKey_Enter
        '
        Me.btnPadKey_Enter.AllowDrop = True
        Me.btnPadKey_Enter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPadKey_Enter.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPadKey_Enter.Location = New System.Drawing.Point(196, 124)
        Me.btnPadKey_Enter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPadKey_Enter.Name = "btnPadKey_Enter"
        Me.btnPadKey_Enter.Size = New System.Drawing.Size(50, 34)
        Me.btnPadKey_Enter.TabIndex = 6
        Me.btnPadKey_Enter.Text = "Base"
        Me.btnPadKey_Enter.UseVisualStyleBackColor = True
        '
        'tmrKeyWatcher
        '
        Me.tmrKeyWatcher.Enabled = True
        '
        'tmrStretch
        '
        Me.tmrStretch.Enabled = True
        Me.tmrStretch.Interval = 200
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 220)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.tlpPad)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormMain"
        Me.ShowInTaskbar = False
        Me.Text = "理想十鍵"
        Me.TopMost = True
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxSystem.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlpPad.ResumeLayout(False)
        Me.tlpPad.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnUndo As System.Windows.Forms.Button
    Friend WithEvents txtSendString As System.Windows.Forms.TextBox
    Friend WithEvents tlpPad As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents chkSwitch1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSwitch2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSwitch3 As System.Windows.Forms.CheckBox
    Friend WithEvents tmrKeyWatcher As System.Windows.Forms.Timer
    Friend WithEvents tmrStretch As System.Windows.Forms.Timer
    Friend WithEvents ctxSystem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPadKey_Enter As System.Windows.Forms.Button
    Friend WithEvents tsmHand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAltSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTransparent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSnapLR As System.Windows.Forms.ToolStripMenuItem
End Class
