<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormYqc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormYqc))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFileLogFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFileResultFileSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSettingCallsign = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSettingShowStartupWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSettingReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonLogFileOpen = New System.Windows.Forms.Button()
        Me.ButtonResultFileSelect = New System.Windows.Forms.Button()
        Me.LabelLogFileName = New System.Windows.Forms.Label()
        Me.LabelResultFileName = New System.Windows.Forms.Label()
        Me.GroupBoxMode = New System.Windows.Forms.GroupBox()
        Me.PanelMode = New System.Windows.Forms.Panel()
        Me.TextBoxModeAny = New System.Windows.Forms.TextBox()
        Me.CheckBoxModeAny = New System.Windows.Forms.CheckBox()
        Me.CheckBoxModeAM = New System.Windows.Forms.CheckBox()
        Me.CheckBoxModeSSB = New System.Windows.Forms.CheckBox()
        Me.CheckBoxModeCW = New System.Windows.Forms.CheckBox()
        Me.CheckBoxModeFM = New System.Windows.Forms.CheckBox()
        Me.CheckBoxModeRTTY = New System.Windows.Forms.CheckBox()
        Me.CheckBoxModeAll = New System.Windows.Forms.CheckBox()
        Me.ButtonExec = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxIsYearSelect = New System.Windows.Forms.CheckBox()
        Me.NumericUpDownYear = New System.Windows.Forms.NumericUpDown()
        Me.MenuStrip1.SuspendLayout
        Me.GroupBoxMode.SuspendLayout
        Me.PanelMode.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.NumericUpDownYear,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuSetting, Me.MenuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(215, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFileLogFileOpen, Me.MenuFileResultFileSelect, Me.ToolStripSeparator1, Me.MenuFileExit})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Size = New System.Drawing.Size(66, 20)
        Me.MenuFile.Text = "ファイル(&F)"
        '
        'MenuFileLogFileOpen
        '
        Me.MenuFileLogFileOpen.Name = "MenuFileLogFileOpen"
        Me.MenuFileLogFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O),System.Windows.Forms.Keys)
        Me.MenuFileLogFileOpen.Size = New System.Drawing.Size(219, 22)
        Me.MenuFileLogFileOpen.Text = "ログファイルを開く...(&O)"
        '
        'MenuFileResultFileSelect
        '
        Me.MenuFileResultFileSelect.Name = "MenuFileResultFileSelect"
        Me.MenuFileResultFileSelect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S),System.Windows.Forms.Keys)
        Me.MenuFileResultFileSelect.Size = New System.Drawing.Size(219, 22)
        Me.MenuFileResultFileSelect.Text = "結果ファイルを選択...(&S)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(216, 6)
        '
        'MenuFileExit
        '
        Me.MenuFileExit.Name = "MenuFileExit"
        Me.MenuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4),System.Windows.Forms.Keys)
        Me.MenuFileExit.Size = New System.Drawing.Size(219, 22)
        Me.MenuFileExit.Text = "終了(&X)"
        '
        'MenuSetting
        '
        Me.MenuSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSettingCallsign, Me.ToolStripSeparator2, Me.MenuSettingShowStartupWindow, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.MenuSettingReset})
        Me.MenuSetting.Name = "MenuSetting"
        Me.MenuSetting.Size = New System.Drawing.Size(56, 20)
        Me.MenuSetting.Text = "設定(&S)"
        '
        'MenuSettingCallsign
        '
        Me.MenuSettingCallsign.Name = "MenuSettingCallsign"
        Me.MenuSettingCallsign.Size = New System.Drawing.Size(151, 22)
        Me.MenuSettingCallsign.Text = "コールサイン...(&C)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(148, 6)
        '
        'MenuSettingShowStartupWindow
        '
        Me.MenuSettingShowStartupWindow.Checked = My.MySettings.Default.MenuSettingShowStartupWindow
        Me.MenuSettingShowStartupWindow.CheckOnClick = true
        Me.MenuSettingShowStartupWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuSettingShowStartupWindow.Name = "MenuSettingShowStartupWindow"
        Me.MenuSettingShowStartupWindow.Size = New System.Drawing.Size(151, 22)
        Me.MenuSettingShowStartupWindow.Text = "起動画面を表示"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(148, 6)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(148, 6)
        '
        'MenuSettingReset
        '
        Me.MenuSettingReset.Name = "MenuSettingReset"
        Me.MenuSettingReset.Size = New System.Drawing.Size(151, 22)
        Me.MenuSettingReset.Text = "設定を初期化"
        '
        'MenuHelp
        '
        Me.MenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHelpAbout})
        Me.MenuHelp.Name = "MenuHelp"
        Me.MenuHelp.Size = New System.Drawing.Size(62, 20)
        Me.MenuHelp.Text = "ヘルプ(&H)"
        '
        'MenuHelpAbout
        '
        Me.MenuHelpAbout.Name = "MenuHelpAbout"
        Me.MenuHelpAbout.Size = New System.Drawing.Size(155, 22)
        Me.MenuHelpAbout.Text = "バージョン情報(&A)"
        '
        'ButtonLogFileOpen
        '
        Me.ButtonLogFileOpen.Location = New System.Drawing.Point(12, 29)
        Me.ButtonLogFileOpen.Name = "ButtonLogFileOpen"
        Me.ButtonLogFileOpen.Size = New System.Drawing.Size(75, 23)
        Me.ButtonLogFileOpen.TabIndex = 1
        Me.ButtonLogFileOpen.Text = "ログファイル"
        Me.ButtonLogFileOpen.UseVisualStyleBackColor = true
        '
        'ButtonResultFileSelect
        '
        Me.ButtonResultFileSelect.Location = New System.Drawing.Point(12, 58)
        Me.ButtonResultFileSelect.Name = "ButtonResultFileSelect"
        Me.ButtonResultFileSelect.Size = New System.Drawing.Size(75, 23)
        Me.ButtonResultFileSelect.TabIndex = 2
        Me.ButtonResultFileSelect.Text = "結果ファイル"
        Me.ButtonResultFileSelect.UseVisualStyleBackColor = true
        '
        'LabelLogFileName
        '
        Me.LabelLogFileName.AutoSize = true
        Me.LabelLogFileName.Location = New System.Drawing.Point(93, 34)
        Me.LabelLogFileName.Name = "LabelLogFileName"
        Me.LabelLogFileName.Size = New System.Drawing.Size(41, 12)
        Me.LabelLogFileName.TabIndex = 3
        Me.LabelLogFileName.Text = "未設定"
        '
        'LabelResultFileName
        '
        Me.LabelResultFileName.AutoSize = true
        Me.LabelResultFileName.Location = New System.Drawing.Point(93, 63)
        Me.LabelResultFileName.Name = "LabelResultFileName"
        Me.LabelResultFileName.Size = New System.Drawing.Size(41, 12)
        Me.LabelResultFileName.TabIndex = 5
        Me.LabelResultFileName.Text = "未設定"
        '
        'GroupBoxMode
        '
        Me.GroupBoxMode.Controls.Add(Me.PanelMode)
        Me.GroupBoxMode.Controls.Add(Me.CheckBoxModeAll)
        Me.GroupBoxMode.Location = New System.Drawing.Point(12, 87)
        Me.GroupBoxMode.Name = "GroupBoxMode"
        Me.GroupBoxMode.Size = New System.Drawing.Size(193, 87)
        Me.GroupBoxMode.TabIndex = 3
        Me.GroupBoxMode.TabStop = false
        Me.GroupBoxMode.Text = "集計対象モード"
        Me.ToolTip1.SetToolTip(Me.GroupBoxMode, "集計対象モードを設定できます")
        '
        'PanelMode
        '
        Me.PanelMode.Controls.Add(Me.TextBoxModeAny)
        Me.PanelMode.Controls.Add(Me.CheckBoxModeAny)
        Me.PanelMode.Controls.Add(Me.CheckBoxModeAM)
        Me.PanelMode.Controls.Add(Me.CheckBoxModeSSB)
        Me.PanelMode.Controls.Add(Me.CheckBoxModeCW)
        Me.PanelMode.Controls.Add(Me.CheckBoxModeFM)
        Me.PanelMode.Controls.Add(Me.CheckBoxModeRTTY)
        Me.PanelMode.Location = New System.Drawing.Point(50, 15)
        Me.PanelMode.Name = "PanelMode"
        Me.PanelMode.Size = New System.Drawing.Size(139, 69)
        Me.PanelMode.TabIndex = 1
        '
        'TextBoxModeAny
        '
        Me.TextBoxModeAny.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "TextBoxModeAny", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxModeAny.Location = New System.Drawing.Point(86, 45)
        Me.TextBoxModeAny.Name = "TextBoxModeAny"
        Me.TextBoxModeAny.Size = New System.Drawing.Size(42, 19)
        Me.TextBoxModeAny.TabIndex = 7
        Me.TextBoxModeAny.Text = My.MySettings.Default.TextBoxModeAny
        '
        'CheckBoxModeAny
        '
        Me.CheckBoxModeAny.AutoSize = true
        Me.CheckBoxModeAny.Checked = My.MySettings.Default.CheckBoxModeAny
        Me.CheckBoxModeAny.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxModeAny", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxModeAny.Location = New System.Drawing.Point(71, 48)
        Me.CheckBoxModeAny.Name = "CheckBoxModeAny"
        Me.CheckBoxModeAny.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxModeAny.TabIndex = 6
        Me.CheckBoxModeAny.UseVisualStyleBackColor = true
        '
        'CheckBoxModeAM
        '
        Me.CheckBoxModeAM.AutoSize = true
        Me.CheckBoxModeAM.Checked = My.MySettings.Default.CheckBoxModeAM
        Me.CheckBoxModeAM.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxModeAM", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxModeAM.Location = New System.Drawing.Point(71, 25)
        Me.CheckBoxModeAM.Name = "CheckBoxModeAM"
        Me.CheckBoxModeAM.Size = New System.Drawing.Size(41, 16)
        Me.CheckBoxModeAM.TabIndex = 5
        Me.CheckBoxModeAM.Text = "AM"
        Me.CheckBoxModeAM.UseVisualStyleBackColor = true
        '
        'CheckBoxModeSSB
        '
        Me.CheckBoxModeSSB.AutoSize = true
        Me.CheckBoxModeSSB.Checked = My.MySettings.Default.CheckBoxModeSSB
        Me.CheckBoxModeSSB.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxModeSSB", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxModeSSB.Location = New System.Drawing.Point(6, 25)
        Me.CheckBoxModeSSB.Name = "CheckBoxModeSSB"
        Me.CheckBoxModeSSB.Size = New System.Drawing.Size(46, 16)
        Me.CheckBoxModeSSB.TabIndex = 2
        Me.CheckBoxModeSSB.Text = "SSB"
        Me.CheckBoxModeSSB.UseVisualStyleBackColor = true
        '
        'CheckBoxModeCW
        '
        Me.CheckBoxModeCW.AutoSize = true
        Me.CheckBoxModeCW.Checked = My.MySettings.Default.CheckBoxModeCW
        Me.CheckBoxModeCW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxModeCW.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxModeCW", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxModeCW.Location = New System.Drawing.Point(6, 3)
        Me.CheckBoxModeCW.Name = "CheckBoxModeCW"
        Me.CheckBoxModeCW.Size = New System.Drawing.Size(41, 16)
        Me.CheckBoxModeCW.TabIndex = 1
        Me.CheckBoxModeCW.Text = "CW"
        Me.CheckBoxModeCW.UseVisualStyleBackColor = true
        '
        'CheckBoxModeFM
        '
        Me.CheckBoxModeFM.AutoSize = true
        Me.CheckBoxModeFM.Checked = My.MySettings.Default.CheckBoxModeFM
        Me.CheckBoxModeFM.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxModeFM", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxModeFM.Location = New System.Drawing.Point(71, 3)
        Me.CheckBoxModeFM.Name = "CheckBoxModeFM"
        Me.CheckBoxModeFM.Size = New System.Drawing.Size(40, 16)
        Me.CheckBoxModeFM.TabIndex = 4
        Me.CheckBoxModeFM.Text = "FM"
        Me.CheckBoxModeFM.UseVisualStyleBackColor = true
        '
        'CheckBoxModeRTTY
        '
        Me.CheckBoxModeRTTY.AutoSize = true
        Me.CheckBoxModeRTTY.Checked = My.MySettings.Default.CheckBoxModeRTTY
        Me.CheckBoxModeRTTY.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxModeRTTY", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxModeRTTY.Location = New System.Drawing.Point(6, 47)
        Me.CheckBoxModeRTTY.Name = "CheckBoxModeRTTY"
        Me.CheckBoxModeRTTY.Size = New System.Drawing.Size(53, 16)
        Me.CheckBoxModeRTTY.TabIndex = 3
        Me.CheckBoxModeRTTY.Text = "RTTY"
        Me.CheckBoxModeRTTY.UseVisualStyleBackColor = true
        '
        'CheckBoxModeAll
        '
        Me.CheckBoxModeAll.AutoSize = true
        Me.CheckBoxModeAll.Checked = My.MySettings.Default.CheckBoxModeAll
        Me.CheckBoxModeAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxModeAll.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxModeAll", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxModeAll.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxModeAll.Name = "CheckBoxModeAll"
        Me.CheckBoxModeAll.Size = New System.Drawing.Size(44, 16)
        Me.CheckBoxModeAll.TabIndex = 0
        Me.CheckBoxModeAll.Text = "ALL"
        Me.CheckBoxModeAll.UseVisualStyleBackColor = true
        '
        'ButtonExec
        '
        Me.ButtonExec.Location = New System.Drawing.Point(12, 207)
        Me.ButtonExec.Name = "ButtonExec"
        Me.ButtonExec.Size = New System.Drawing.Size(75, 23)
        Me.ButtonExec.TabIndex = 4
        Me.ButtonExec.Text = "集計開始"
        Me.ButtonExec.UseVisualStyleBackColor = true
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.yqc
        Me.PictureBox1.Location = New System.Drawing.Point(155, 180)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = false
        '
        'CheckBoxIsYearSelect
        '
        Me.CheckBoxIsYearSelect.AutoSize = true
        Me.CheckBoxIsYearSelect.Checked = My.MySettings.Default.CheckBoxIsYearSelect
        Me.CheckBoxIsYearSelect.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CheckBoxIsYearSelect", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxIsYearSelect.Location = New System.Drawing.Point(18, 180)
        Me.CheckBoxIsYearSelect.Name = "CheckBoxIsYearSelect"
        Me.CheckBoxIsYearSelect.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxIsYearSelect.TabIndex = 14
        Me.CheckBoxIsYearSelect.Text = "年指定"
        Me.ToolTip1.SetToolTip(Me.CheckBoxIsYearSelect, "集計対象年を設定できます")
        Me.CheckBoxIsYearSelect.UseVisualStyleBackColor = true
        '
        'NumericUpDownYear
        '
        Me.NumericUpDownYear.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "NumericUpDownYear", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownYear.Enabled = false
        Me.NumericUpDownYear.Location = New System.Drawing.Point(84, 179)
        Me.NumericUpDownYear.Maximum = New Decimal(New Integer() {2049, 0, 0, 0})
        Me.NumericUpDownYear.Minimum = New Decimal(New Integer() {1950, 0, 0, 0})
        Me.NumericUpDownYear.Name = "NumericUpDownYear"
        Me.NumericUpDownYear.Size = New System.Drawing.Size(56, 19)
        Me.NumericUpDownYear.TabIndex = 15
        Me.NumericUpDownYear.Value = My.MySettings.Default.NumericUpDownYear
        '
        'FormYqc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(215, 238)
        Me.Controls.Add(Me.NumericUpDownYear)
        Me.Controls.Add(Me.CheckBoxIsYearSelect)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonExec)
        Me.Controls.Add(Me.GroupBoxMode)
        Me.Controls.Add(Me.LabelResultFileName)
        Me.Controls.Add(Me.LabelLogFileName)
        Me.Controls.Add(Me.ButtonResultFileSelect)
        Me.Controls.Add(Me.ButtonLogFileOpen)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "FormYqcLocation", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = My.MySettings.Default.FormYqcLocation
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = false
        Me.Name = "FormYqc"
        Me.Text = "yqc"
        Me.MenuStrip1.ResumeLayout(false)
        Me.MenuStrip1.PerformLayout
        Me.GroupBoxMode.ResumeLayout(false)
        Me.GroupBoxMode.PerformLayout
        Me.PanelMode.ResumeLayout(false)
        Me.PanelMode.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDownYear,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFileLogFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFileResultFileSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSettingCallsign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSettingShowStartupWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonLogFileOpen As System.Windows.Forms.Button
    Friend WithEvents ButtonResultFileSelect As System.Windows.Forms.Button
    Friend WithEvents LabelLogFileName As System.Windows.Forms.Label
    Friend WithEvents LabelResultFileName As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMode As System.Windows.Forms.GroupBox
    Friend WithEvents PanelMode As System.Windows.Forms.Panel
    Friend WithEvents TextBoxModeAny As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxModeAny As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxModeAM As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxModeSSB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxModeCW As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxModeFM As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxModeRTTY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxModeAll As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonExec As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSettingReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxIsYearSelect As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownYear As System.Windows.Forms.NumericUpDown

End Class
