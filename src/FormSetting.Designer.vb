<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetting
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSetting))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonJPEG = New System.Windows.Forms.RadioButton
        Me.RadioButtonPNG = New System.Windows.Forms.RadioButton
        Me.RadioButtonBMP = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ButtonOpenSaveFolderDialog = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxSaveFolder = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ButtonMakeFileNameTest = New System.Windows.Forms.Button
        Me.CheckBoxAddIndexNumSave = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.NumericUpDownIndexDigit = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownIndexIncrement = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownIndexInitial = New System.Windows.Forms.NumericUpDown
        Me.CheckBoxAddIndex = New System.Windows.Forms.CheckBox
        Me.CheckBoxAddTime = New System.Windows.Forms.CheckBox
        Me.CheckBoxAddDate = New System.Windows.Forms.CheckBox
        Me.TextBoxSaveFileName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ButtonOpenWaveFileDialog = New System.Windows.Forms.Button
        Me.TextBoxWaveFileName = New System.Windows.Forms.TextBox
        Me.RadioButtonWave = New System.Windows.Forms.RadioButton
        Me.RadioButtonBeep = New System.Windows.Forms.RadioButton
        Me.CheckBoxSound = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ComboBoxPrintKey = New System.Windows.Forms.ComboBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuItemOpenSaveFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextMenuItemSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextMenuItemHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuItemInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextMenuItemExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ButtonEndSetting = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolMenuItemF = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItemOpenSaveFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItemExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItemH = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItemHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItemInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownIndexDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownIndexIncrement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownIndexInitial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonJPEG)
        Me.GroupBox1.Controls.Add(Me.RadioButtonPNG)
        Me.GroupBox1.Controls.Add(Me.RadioButtonBMP)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 408)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(192, 56)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ファイル出力形式"
        '
        'RadioButtonJPEG
        '
        Me.RadioButtonJPEG.AutoSize = True
        Me.RadioButtonJPEG.Location = New System.Drawing.Point(128, 24)
        Me.RadioButtonJPEG.Name = "RadioButtonJPEG"
        Me.RadioButtonJPEG.Size = New System.Drawing.Size(52, 16)
        Me.RadioButtonJPEG.TabIndex = 18
        Me.RadioButtonJPEG.TabStop = True
        Me.RadioButtonJPEG.Text = "JPEG"
        Me.RadioButtonJPEG.UseVisualStyleBackColor = True
        '
        'RadioButtonPNG
        '
        Me.RadioButtonPNG.AutoSize = True
        Me.RadioButtonPNG.Location = New System.Drawing.Point(72, 24)
        Me.RadioButtonPNG.Name = "RadioButtonPNG"
        Me.RadioButtonPNG.Size = New System.Drawing.Size(46, 16)
        Me.RadioButtonPNG.TabIndex = 17
        Me.RadioButtonPNG.TabStop = True
        Me.RadioButtonPNG.Text = "PNG"
        Me.RadioButtonPNG.UseVisualStyleBackColor = True
        '
        'RadioButtonBMP
        '
        Me.RadioButtonBMP.AutoSize = True
        Me.RadioButtonBMP.Location = New System.Drawing.Point(16, 24)
        Me.RadioButtonBMP.Name = "RadioButtonBMP"
        Me.RadioButtonBMP.Size = New System.Drawing.Size(47, 16)
        Me.RadioButtonBMP.TabIndex = 16
        Me.RadioButtonBMP.TabStop = True
        Me.RadioButtonBMP.Text = "BMP"
        Me.RadioButtonBMP.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonOpenSaveFolderDialog)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBoxSaveFolder)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(464, 72)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "保存フォルダ設定"
        '
        'ButtonOpenSaveFolderDialog
        '
        Me.ButtonOpenSaveFolderDialog.Location = New System.Drawing.Point(376, 40)
        Me.ButtonOpenSaveFolderDialog.Name = "ButtonOpenSaveFolderDialog"
        Me.ButtonOpenSaveFolderDialog.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpenSaveFolderDialog.TabIndex = 1
        Me.ButtonOpenSaveFolderDialog.Text = "参照"
        Me.ButtonOpenSaveFolderDialog.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "保存フォルダ"
        '
        'TextBoxSaveFolder
        '
        Me.TextBoxSaveFolder.Location = New System.Drawing.Point(16, 40)
        Me.TextBoxSaveFolder.Name = "TextBoxSaveFolder"
        Me.TextBoxSaveFolder.Size = New System.Drawing.Size(352, 19)
        Me.TextBoxSaveFolder.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ButtonMakeFileNameTest)
        Me.GroupBox3.Controls.Add(Me.CheckBoxAddIndexNumSave)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownIndexDigit)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownIndexIncrement)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownIndexInitial)
        Me.GroupBox3.Controls.Add(Me.CheckBoxAddIndex)
        Me.GroupBox3.Controls.Add(Me.CheckBoxAddTime)
        Me.GroupBox3.Controls.Add(Me.CheckBoxAddDate)
        Me.GroupBox3.Controls.Add(Me.TextBoxSaveFileName)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(464, 168)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "保存ファイル名設定"
        '
        'ButtonMakeFileNameTest
        '
        Me.ButtonMakeFileNameTest.Location = New System.Drawing.Point(328, 40)
        Me.ButtonMakeFileNameTest.Name = "ButtonMakeFileNameTest"
        Me.ButtonMakeFileNameTest.Size = New System.Drawing.Size(123, 23)
        Me.ButtonMakeFileNameTest.TabIndex = 10
        Me.ButtonMakeFileNameTest.Text = "保存ファイル名チェック"
        Me.ButtonMakeFileNameTest.UseVisualStyleBackColor = True
        '
        'CheckBoxAddIndexNumSave
        '
        Me.CheckBoxAddIndexNumSave.AutoSize = True
        Me.CheckBoxAddIndexNumSave.Location = New System.Drawing.Point(32, 144)
        Me.CheckBoxAddIndexNumSave.Name = "CheckBoxAddIndexNumSave"
        Me.CheckBoxAddIndexNumSave.Size = New System.Drawing.Size(156, 16)
        Me.CheckBoxAddIndexNumSave.TabIndex = 6
        Me.CheckBoxAddIndexNumSave.Text = "終了時、初期値を保存する"
        Me.CheckBoxAddIndexNumSave.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(376, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "桁数"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(296, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "増分"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(200, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "初期値"
        '
        'NumericUpDownIndexDigit
        '
        Me.NumericUpDownIndexDigit.Location = New System.Drawing.Point(376, 136)
        Me.NumericUpDownIndexDigit.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownIndexDigit.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownIndexDigit.Name = "NumericUpDownIndexDigit"
        Me.NumericUpDownIndexDigit.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownIndexDigit.TabIndex = 9
        Me.NumericUpDownIndexDigit.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownIndexIncrement
        '
        Me.NumericUpDownIndexIncrement.Location = New System.Drawing.Point(296, 136)
        Me.NumericUpDownIndexIncrement.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownIndexIncrement.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownIndexIncrement.Name = "NumericUpDownIndexIncrement"
        Me.NumericUpDownIndexIncrement.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownIndexIncrement.TabIndex = 8
        Me.NumericUpDownIndexIncrement.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownIndexInitial
        '
        Me.NumericUpDownIndexInitial.Location = New System.Drawing.Point(200, 136)
        Me.NumericUpDownIndexInitial.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.NumericUpDownIndexInitial.Name = "NumericUpDownIndexInitial"
        Me.NumericUpDownIndexInitial.Size = New System.Drawing.Size(80, 19)
        Me.NumericUpDownIndexInitial.TabIndex = 7
        Me.NumericUpDownIndexInitial.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBoxAddIndex
        '
        Me.CheckBoxAddIndex.AutoSize = True
        Me.CheckBoxAddIndex.Location = New System.Drawing.Point(16, 120)
        Me.CheckBoxAddIndex.Name = "CheckBoxAddIndex"
        Me.CheckBoxAddIndex.Size = New System.Drawing.Size(116, 16)
        Me.CheckBoxAddIndex.TabIndex = 5
        Me.CheckBoxAddIndex.Text = "インデックスを付ける"
        Me.CheckBoxAddIndex.UseVisualStyleBackColor = True
        '
        'CheckBoxAddTime
        '
        Me.CheckBoxAddTime.AutoSize = True
        Me.CheckBoxAddTime.Location = New System.Drawing.Point(16, 96)
        Me.CheckBoxAddTime.Name = "CheckBoxAddTime"
        Me.CheckBoxAddTime.Size = New System.Drawing.Size(148, 16)
        Me.CheckBoxAddTime.TabIndex = 4
        Me.CheckBoxAddTime.Text = "時間（HHMMSS）を付ける"
        Me.CheckBoxAddTime.UseVisualStyleBackColor = True
        '
        'CheckBoxAddDate
        '
        Me.CheckBoxAddDate.AutoSize = True
        Me.CheckBoxAddDate.Location = New System.Drawing.Point(16, 72)
        Me.CheckBoxAddDate.Name = "CheckBoxAddDate"
        Me.CheckBoxAddDate.Size = New System.Drawing.Size(148, 16)
        Me.CheckBoxAddDate.TabIndex = 3
        Me.CheckBoxAddDate.Text = "日付（YYMMDD）を付ける"
        Me.CheckBoxAddDate.UseVisualStyleBackColor = True
        '
        'TextBoxSaveFileName
        '
        Me.TextBoxSaveFileName.Location = New System.Drawing.Point(16, 40)
        Me.TextBoxSaveFileName.Name = "TextBoxSaveFileName"
        Me.TextBoxSaveFileName.Size = New System.Drawing.Size(200, 19)
        Me.TextBoxSaveFileName.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "先頭固定名"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ButtonOpenWaveFileDialog)
        Me.GroupBox4.Controls.Add(Me.TextBoxWaveFileName)
        Me.GroupBox4.Controls.Add(Me.RadioButtonWave)
        Me.GroupBox4.Controls.Add(Me.RadioButtonBeep)
        Me.GroupBox4.Controls.Add(Me.CheckBoxSound)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 288)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(464, 112)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "サウンド設定"
        '
        'ButtonOpenWaveFileDialog
        '
        Me.ButtonOpenWaveFileDialog.Location = New System.Drawing.Point(376, 80)
        Me.ButtonOpenWaveFileDialog.Name = "ButtonOpenWaveFileDialog"
        Me.ButtonOpenWaveFileDialog.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpenWaveFileDialog.TabIndex = 15
        Me.ButtonOpenWaveFileDialog.Text = "参照"
        Me.ButtonOpenWaveFileDialog.UseVisualStyleBackColor = True
        '
        'TextBoxWaveFileName
        '
        Me.TextBoxWaveFileName.Location = New System.Drawing.Point(48, 80)
        Me.TextBoxWaveFileName.Name = "TextBoxWaveFileName"
        Me.TextBoxWaveFileName.Size = New System.Drawing.Size(320, 19)
        Me.TextBoxWaveFileName.TabIndex = 14
        '
        'RadioButtonWave
        '
        Me.RadioButtonWave.AutoSize = True
        Me.RadioButtonWave.Location = New System.Drawing.Point(32, 64)
        Me.RadioButtonWave.Name = "RadioButtonWave"
        Me.RadioButtonWave.Size = New System.Drawing.Size(211, 16)
        Me.RadioButtonWave.TabIndex = 13
        Me.RadioButtonWave.TabStop = True
        Me.RadioButtonWave.Text = "指定したWavファイルを再生してお知らせ"
        Me.RadioButtonWave.UseVisualStyleBackColor = True
        '
        'RadioButtonBeep
        '
        Me.RadioButtonBeep.AutoSize = True
        Me.RadioButtonBeep.Location = New System.Drawing.Point(32, 40)
        Me.RadioButtonBeep.Name = "RadioButtonBeep"
        Me.RadioButtonBeep.Size = New System.Drawing.Size(111, 16)
        Me.RadioButtonBeep.TabIndex = 12
        Me.RadioButtonBeep.TabStop = True
        Me.RadioButtonBeep.Text = "Beep音でお知らせ"
        Me.RadioButtonBeep.UseVisualStyleBackColor = True
        '
        'CheckBoxSound
        '
        Me.CheckBoxSound.AutoSize = True
        Me.CheckBoxSound.Location = New System.Drawing.Point(16, 16)
        Me.CheckBoxSound.Name = "CheckBoxSound"
        Me.CheckBoxSound.Size = New System.Drawing.Size(202, 16)
        Me.CheckBoxSound.TabIndex = 11
        Me.CheckBoxSound.Text = "スクリーンショット撮影時に、音を鳴らす"
        Me.CheckBoxSound.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Wavファイル|*.wav"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ComboBoxPrintKey)
        Me.GroupBox5.Location = New System.Drawing.Point(216, 408)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(120, 56)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "撮影キー設定"
        '
        'ComboBoxPrintKey
        '
        Me.ComboBoxPrintKey.DisplayMember = "1"
        Me.ComboBoxPrintKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPrintKey.FormattingEnabled = True
        Me.ComboBoxPrintKey.Items.AddRange(New Object() {"F9", "F10", "F11", "ScrollLock", "PrintScreen"})
        Me.ComboBoxPrintKey.Location = New System.Drawing.Point(16, 24)
        Me.ComboBoxPrintKey.Name = "ComboBoxPrintKey"
        Me.ComboBoxPrintKey.Size = New System.Drawing.Size(88, 20)
        Me.ComboBoxPrintKey.TabIndex = 19
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuItemOpenSaveFolder, Me.ToolStripSeparator4, Me.ContextMenuItemSetting, Me.ToolStripSeparator5, Me.ContextMenuItemHelp, Me.ContextMenuItemInfo, Me.ToolStripSeparator1, Me.ContextMenuItemExit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(173, 132)
        '
        'ContextMenuItemOpenSaveFolder
        '
        Me.ContextMenuItemOpenSaveFolder.Image = My.Resources.Resources.icon_folder_explore
        Me.ContextMenuItemOpenSaveFolder.Name = "ContextMenuItemOpenSaveFolder"
        Me.ContextMenuItemOpenSaveFolder.Size = New System.Drawing.Size(172, 22)
        Me.ContextMenuItemOpenSaveFolder.Text = "保存フォルダを開く(&O)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(169, 6)
        '
        'ContextMenuItemSetting
        '
        Me.ContextMenuItemSetting.Image = My.Resources.Resources.icon_setting
        Me.ContextMenuItemSetting.Name = "ContextMenuItemSetting"
        Me.ContextMenuItemSetting.Size = New System.Drawing.Size(172, 22)
        Me.ContextMenuItemSetting.Text = "設定(&S)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(169, 6)
        '
        'ContextMenuItemHelp
        '
        Me.ContextMenuItemHelp.Image = My.Resources.Resources.icon_help
        Me.ContextMenuItemHelp.Name = "ContextMenuItemHelp"
        Me.ContextMenuItemHelp.Size = New System.Drawing.Size(172, 22)
        Me.ContextMenuItemHelp.Text = "ヘルプ(&H)"
        '
        'ContextMenuItemInfo
        '
        Me.ContextMenuItemInfo.Image = My.Resources.Resources.icon_information
        Me.ContextMenuItemInfo.Name = "ContextMenuItemInfo"
        Me.ContextMenuItemInfo.Size = New System.Drawing.Size(172, 22)
        Me.ContextMenuItemInfo.Text = "バージョン情報(&A)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(169, 6)
        '
        'ContextMenuItemExit
        '
        Me.ContextMenuItemExit.Image = My.Resources.Resources.icon_exit
        Me.ContextMenuItemExit.Name = "ContextMenuItemExit"
        Me.ContextMenuItemExit.Size = New System.Drawing.Size(172, 22)
        Me.ContextMenuItemExit.Text = "終了(&X)"
        '
        'ButtonEndSetting
        '
        Me.ButtonEndSetting.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonEndSetting.Location = New System.Drawing.Point(368, 432)
        Me.ButtonEndSetting.Name = "ButtonEndSetting"
        Me.ButtonEndSetting.Size = New System.Drawing.Size(115, 31)
        Me.ButtonEndSetting.TabIndex = 10
        Me.ButtonEndSetting.Text = "設定画面を閉じる"
        Me.ButtonEndSetting.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItemF, Me.ToolMenuItemH})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(494, 24)
        Me.MenuStrip1.TabIndex = 999
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolMenuItemF
        '
        Me.ToolMenuItemF.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItemOpenSaveFolder, Me.ToolStripSeparator3, Me.ToolMenuItemExit})
        Me.ToolMenuItemF.Name = "ToolMenuItemF"
        Me.ToolMenuItemF.Size = New System.Drawing.Size(66, 20)
        Me.ToolMenuItemF.Text = "ファイル(&F)"
        '
        'ToolMenuItemOpenSaveFolder
        '
        Me.ToolMenuItemOpenSaveFolder.Image = My.Resources.Resources.icon_folder_explore
        Me.ToolMenuItemOpenSaveFolder.Name = "ToolMenuItemOpenSaveFolder"
        Me.ToolMenuItemOpenSaveFolder.Size = New System.Drawing.Size(188, 22)
        Me.ToolMenuItemOpenSaveFolder.Text = "保存先フォルダを開く(&O)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(185, 6)
        '
        'ToolMenuItemExit
        '
        Me.ToolMenuItemExit.Image = My.Resources.Resources.icon_exit
        Me.ToolMenuItemExit.Name = "ToolMenuItemExit"
        Me.ToolMenuItemExit.Size = New System.Drawing.Size(188, 22)
        Me.ToolMenuItemExit.Text = "アプリケーションの終了(&X)"
        '
        'ToolMenuItemH
        '
        Me.ToolMenuItemH.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItemHelp, Me.ToolStripSeparator2, Me.ToolMenuItemInfo})
        Me.ToolMenuItemH.Name = "ToolMenuItemH"
        Me.ToolMenuItemH.Size = New System.Drawing.Size(62, 20)
        Me.ToolMenuItemH.Text = "ヘルプ(&H)"
        '
        'ToolMenuItemHelp
        '
        Me.ToolMenuItemHelp.Image = My.Resources.Resources.icon_help
        Me.ToolMenuItemHelp.Name = "ToolMenuItemHelp"
        Me.ToolMenuItemHelp.Size = New System.Drawing.Size(155, 22)
        Me.ToolMenuItemHelp.Text = "ヘルプ(&H)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(152, 6)
        '
        'ToolMenuItemInfo
        '
        Me.ToolMenuItemInfo.Image = My.Resources.Resources.icon_information
        Me.ToolMenuItemInfo.Name = "ToolMenuItemInfo"
        Me.ToolMenuItemInfo.Size = New System.Drawing.Size(155, 22)
        Me.ToolMenuItemInfo.Text = "バージョン情報(&A)"
        '
        'FormSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ButtonEndSetting)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSetting"
        Me.Text = "サクッとスクリーンショット Ver x.xx"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDownIndexDigit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownIndexIncrement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownIndexInitial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonJPEG As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPNG As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonBMP As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxSaveFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonOpenSaveFolderDialog As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAddIndex As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAddTime As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAddDate As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxSaveFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAddIndexNumSave As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownIndexDigit As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownIndexIncrement As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownIndexInitial As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonWave As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonBeep As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxSound As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonOpenWaveFileDialog As System.Windows.Forms.Button
    Friend WithEvents TextBoxWaveFileName As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonMakeFileNameTest As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxPrintKey As System.Windows.Forms.ComboBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuItemSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonEndSetting As System.Windows.Forms.Button
    Friend WithEvents ContextMenuItemInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolMenuItemF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItemH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItemHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolMenuItemInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItemOpenSaveFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolMenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuItemOpenSaveFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuItemHelp As System.Windows.Forms.ToolStripMenuItem

End Class
