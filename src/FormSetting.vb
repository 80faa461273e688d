''' <summary>
''' A tray-resident screen capture tool whose form holds every setting in its controls and saves
''' each capture through a global hotkey. On load the form refuses a second running copy, registers
''' the chosen key in four variants (plain, Alt, Ctrl and Shift), copies the stored settings into
''' the controls and hides itself. When WndProc sees WM_HOTKEY, SaveScreenShotImage releases the
''' hotkeys, sends a PrintScreen key press, re-registers them, reads the bitmap from the clipboard
''' and writes it under a name built by GetFileName. Capture, naming and sound read the controls
''' directly, while My.Settings is written on closing the dialog, on exit, on a key change and on
''' index increment. Failures in the hotkey and capture code go to a log file; elsewhere a message
''' is shown and the application exits.
''' </summary>
Public Class FormSetting

    ''' <summary>
    ''' Modifier bit flags for the fsModifiers argument of RegisterHotKey; SetGlobalHotKey passes
    ''' Alt, Control and Shift one at a time, never combined.
    ''' </summary>
    Const MOD_ALT As Integer = &H1
    Const MOD_CONTROL As Integer = &H2
    Const MOD_SHIFT As Integer = &H4
    Const MOD_WIN As Integer = &H8
    ''' <summary>
    ''' Message number that Windows posts to the registering window when a registered hotkey is
    ''' pressed; WndProc compares each message against it.
    ''' </summary>
    Const WM_HOTKEY As Integer = &H312

    'グローバルホットキーID
    Private hotkeyID_None As Short
    ''' <summary>
    ''' Each of the four IDs is an atom from GlobalAddAtom, used as the hotkey ID of one modifier
    ''' variant and deleted again in ResetGlobalHotKey. WndProc does not tell them apart, so every
    ''' variant triggers the same capture.
    ''' </summary>
    Private hotkeyID_Alt As Short
    Private hotkeyID_Ctrl As Short
    Private hotkeyID_Shift As Short

    Private objSaveClipboard As Object
    Private strSaveClipboardFormat As String

    Private writer As System.IO.StreamWriter 'ログ記録機能
    Private reader As System.IO.StreamReader 'ログ記録機能

#Region "API呼び出し関連"

    '関数宣言などは長くなるのですべてコピペです
    Private Declare Function RegisterHotKey Lib "user32" ( _
            ByVal hwnd As IntPtr, _
            ByVal id As Integer, _
            ByVal fsModifiers As Integer, _
            ByVal vk As Keys) As Integer
    ''' <summary>
    ''' Must be given the same window handle and ID that RegisterHotKey received, which is why the
    ''' form's handle and the stored atom fields are reused.
    ''' </summary>
    Private Declare Function UnregisterHotKey Lib "user32" ( _
            ByVal hwnd As IntPtr, _
            ByVal id As Integer) As Integer
    ''' <summary>
    ''' The ANSI form of the call; it returns an atom for the string, or an existing atom with its
    ''' reference count raised when the same string was added before, and 0 on failure.
    ''' </summary>
    Private Declare Function GlobalAddAtom Lib "kernel32" Alias "GlobalAddAtomA" ( _
            ByVal lpString As String) As Short
    ''' <summary>
    ''' Lowers the atom's reference count; the atom disappears only when the count reaches zero, so
    ''' each GlobalAddAtom needs one matching delete.
    ''' </summary>
    Private Declare Function GlobalDeleteAtom Lib "kernel32" ( _
            ByVal nAtom As Short) As Short

#End Region


#Region "列挙型"

    ''' <summary>
    ''' These values are what is stored in SettingSaveFileType and read back in LoadSettingValue,
    ''' where any other value means JPEG. Renumbering them changes the meaning of saved settings.
    ''' </summary>
    Public Enum intFileType As Integer
        BMP = 0
        PNG = 1
        JPEG = 2
    End Enum

    ''' <summary>
    ''' The values follow the item order of ComboBoxPrintKey, because its SelectedIndex is stored as
    ''' SettingPrintKey and compared against these members in SetGlobalHotKey.
    ''' </summary>
    Public Enum intPrintKey As Integer
        F9 = 0
        F10 = 1
        F11 = 2
        Scroll = 3
        PrintScreen = 4
    End Enum

#End Region
    ''' <summary>
    ''' The order is fixed: the duplicate check runs before anything is registered, hotkeys are
    ''' registered before the settings are loaded, and the log writer is opened last.
    ''' </summary>
    Private Sub FormSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GetProcessesByName includes this process, so an upper bound above 0 means at least two
        ' processes share the name; this copy then quits before touching hotkeys or settings.
        Try
            '二重起動のチェック
            If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
                MessageBox.Show(My.Application.Info.Title + "は既に起動しています。" + vbCrLf + _
                            "二重起動する事はできません。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit()
                ' Application.Exit does not end the running method, so Exit Sub is what stops the
                ' rest of Load.
                Exit Sub
            End If

            '作成した関数でホットキーIDをゲット
            SetGlobalHotKey()

            '前回値をロード
            LoadSettingValue()

            '設定キー押下時の「フォーム」と「通知領域」のタイトル設定
            With My.Application.Info
                Me.Text = .Title + " Ver " + .Version.Major.ToString + "." + .Version.Minor.ToString
                NotifyIcon1.Text = Me.Text
            End With

            '初回は表示しない
            Me.Visible = False

            ' Opened once in Load, in the user's own data folder, and closed only in
            ' MenuItemExit_Click. The Catch blocks of the hotkey and capture code write through it,
            ' at once, so that no line is lost when the program ends another way.
            writer = New System.IO.StreamWriter(Application.LocalUserAppDataPath + "\log.txt")
            writer.AutoFlush = True

        Catch ex As Exception
            ' Every handler below follows the same pattern: ShowErrorMessage only displays the
            ' message, and the Application.Exit after it ends the program.
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try

    End Sub

#Region "イベント"

    Private Sub ButtonOpenSaveFolderDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenSaveFolderDialog.Click

        Try
            ' Opens the dialog on the current folder; a cancelled dialog leaves the text box
            ' unchanged.
            FolderBrowserDialog1.SelectedPath = TextBoxSaveFolder.Text
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                TextBoxSaveFolder.Text = FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub ButtonMakeFileNameTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMakeFileNameTest.Click

        Try
            ' Shows the name the next capture would get with the current date, time and index,
            ' without creating a folder or advancing the index.
            MessageBox.Show(GetFileName(), My.Application.Info.Title, MessageBoxButtons.OK)
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub CheckBoxAddIndex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAddIndex.CheckedChanged

        Try
            ChangeEnabledControlIndexNumber()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub ButtonWaveFileDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenWaveFileDialog.Click

        Try
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                TextBoxWaveFileName.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub CheckBoxSound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSound.CheckedChanged
        Try
            ChangeEnabledControlSound()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub RadioButtonWave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonWave.CheckedChanged

        Try
            ' Only the radio button is consulted here; ChangeEnabledControlSound, run at the end
            ' of LoadSettingValue and on the sound checkbox, also applies the sound on/off state.
            If RadioButtonWave.Checked = True Then
                TextBoxWaveFileName.Enabled = True
                ButtonOpenWaveFileDialog.Enabled = True
            Else
                TextBoxWaveFileName.Enabled = False
                ButtonOpenWaveFileDialog.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub ComboBoxPrintKey_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPrintKey.SelectedIndexChanged
        Try
            ' The selection goes into My.Settings at once because SetGlobalHotKey reads the key
            ' from there, not from the combo box. Reset comes first so the old key's registrations
            ' and atom references are released. This also fires when LoadSettingValue sets the
            ' index.
            My.Settings.SettingPrintKey = ComboBoxPrintKey.SelectedIndex
            ResetGlobalHotKey()
            SetGlobalHotKey()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub ButtonEndSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEndSetting.Click

        Try
            ' SaveSettingValue also rewrites SettingPrintKey from the combo box before the hotkeys
            ' are registered again below.
            SaveSettingValue()

            '設定された値を反映させるためにわざわざホットキーを再設定
            ResetGlobalHotKey()
            SetGlobalHotKey()

            ' Hiding leaves the form, its handle and the hotkeys alive; only the tray menu exit
            ' ends the program.
            Me.Visible = False
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub MenuItemOpenSaveFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolMenuItemOpenSaveFolder.Click, ContextMenuItemOpenSaveFolder.Click

        Dim strOpenFolder As String

        Try

            ' An empty folder means the program's startup folder, the same default GetFileName
            ' uses for saving.
            If TextBoxSaveFolder.Text = "" Then
                strOpenFolder = Application.StartupPath
            Else
                ' A missing folder is only reported here; folders are created only at capture time
                ' by CreateSaveFolder.
                If System.IO.Directory.Exists(TextBoxSaveFolder.Text) = False Then
                    MessageBox.Show("指定されたフォルダは存在しない為、表示できません", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                strOpenFolder = TextBoxSaveFolder.Text
            End If
            ' Starting a folder path opens it in the shell's file browser.
            Process.Start(strOpenFolder)

        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Also bound to double-clicking the tray icon; Normal restores a minimized window and Activate
    ''' brings it to the front.
    ''' </summary>
    Private Sub MenuItemSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuItemSetting.Click, NotifyIcon1.DoubleClick
        Try
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub MenuItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolMenuItemHelp.Click, ContextMenuItemHelp.Click
        Try
            Dim strFileName As String
            ' The help file is looked up next to the executable and named after the assembly, for
            ' example "<program folder>\<AssemblyName>.chm".
            strFileName = My.Application.Info.DirectoryPath + "\" + My.Application.Info.AssemblyName + ".chm"
            If System.IO.File.Exists(strFileName) = False Then
                MessageBox.Show("ヘルプファイルが見つかりません。" + vbCrLf + vbCrLf + "ヘルプファイル名：" + strFileName, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Help.ShowHelp(New Control, strFileName)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    Private Sub MenuItemInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolMenuItemInfo.Click, ContextMenuItemInfo.Click
        Try
            ' A form shown with ShowDialog is not disposed when it closes, so Dispose is called
            ' once the dialog returns.
            Dim frmInfo As New FormInfo
            Beep()
            frmInfo.ShowDialog()
            frmInfo.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Settings are saved first, then the hotkeys and atoms are released, the tray icon is hidden
    ''' so it does not stay in the notification area, and the log is closed before exiting.
    ''' </summary>
    Private Sub MenuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuItemExit.Click, ToolMenuItemExit.Click
        Try
            '現在の設定値を保持
            SaveSettingValue()
            ResetGlobalHotKey()
            NotifyIcon1.Visible = False
            writer.Close()
            Application.Exit()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

#End Region

#Region "ショートカットキー関係"
    ''' <summary>
    ''' Every call adds four atom references and four registrations, so callers run
    ''' ResetGlobalHotKey first whenever a registration already exists. With F10 chosen, for
    ''' example, F10, Alt+F10, Ctrl+F10 and Shift+F10 all post WM_HOTKEY to this form.
    ''' </summary>
    Private Sub SetGlobalHotKey()
        Dim intKeycode As Integer

        Try
            'ホットキーの組み合わせIDの設定
            hotkeyID_None = GlobalAddAtom("GlobalHotKey " + Me.GetHashCode.ToString)
            hotkeyID_Alt = GlobalAddAtom("GlobalHotKey " + Me.GetHashCode.ToString + "ALT")
            hotkeyID_Ctrl = GlobalAddAtom("GlobalHotKey " + Me.GetHashCode.ToString + "CTRL")
            hotkeyID_Shift = GlobalAddAtom("GlobalHotKey " + Me.GetHashCode.ToString + "SHIFT")

            '押下されたキー設定を取得
            Select Case My.Settings.SettingPrintKey
                ' Any value outside F9 to Scroll, including PrintScreen (4) and an unset index of
                ' -1, falls to the Case Else branch and selects PrintScreen.
                Case intPrintKey.F9
                    intKeycode = Keys.F9
                Case intPrintKey.F10
                    intKeycode = Keys.F10
                Case intPrintKey.F11
                    intKeycode = Keys.F11
                Case intPrintKey.Scroll
                    intKeycode = Keys.Scroll
                Case Else
                    intKeycode = Keys.PrintScreen
            End Select

            '取得したキー設定で、ホットキーを登録する。
            RegisterHotKey(Me.Handle, hotkeyID_None, 0, intKeycode)
            RegisterHotKey(Me.Handle, hotkeyID_Alt, MOD_ALT, intKeycode)
            RegisterHotKey(Me.Handle, hotkeyID_Ctrl, MOD_CONTROL, intKeycode)
            RegisterHotKey(Me.Handle, hotkeyID_Shift, MOD_SHIFT, intKeycode)

        Catch ex As Exception

            'ホットキーの割り当てに失敗すると「既に別の処理がそのキーを使用している」と判断される。
            writer.WriteLine(CStr(Now) + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name + " " + ex.Message + vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Releases what the last SetGlobalHotKey created: first the four registrations, then one
    ''' reference on each atom. Failures are logged, not shown, because this runs during every
    ''' capture.
    ''' </summary>
    Private Sub ResetGlobalHotKey()

        Try
            '登録したホットキーの登録を解除
            UnregisterHotKey(Me.Handle, hotkeyID_None)
            UnregisterHotKey(Me.Handle, hotkeyID_Alt)
            UnregisterHotKey(Me.Handle, hotkeyID_Ctrl)
            UnregisterHotKey(Me.Handle, hotkeyID_Shift)

            '確保したホットキーIDと破棄
            GlobalDeleteAtom(hotkeyID_None)
            GlobalDeleteAtom(hotkeyID_Alt)
            GlobalDeleteAtom(hotkeyID_Ctrl)
            GlobalDeleteAtom(hotkeyID_Shift)
        Catch ex As Exception
            writer.WriteLine(CStr(Now) + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name + " " + ex.Message + vbCrLf)
        End Try

    End Sub

    ''' <summary>
    ''' The base handler runs first for every message. The hotkey ID in the message is not read, so
    ''' all four variants lead to the same capture, and errors are only logged because this method
    ''' runs for every window message.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)

        Try
            MyBase.WndProc(m)

            If m.Msg = WM_HOTKEY Then      'ここにホットキーが押された時の処理
                SaveScreenShotImage()      'ホットキーが押された時にスクリーンショットが押された時の処理
            End If
        Catch ex As Exception
            writer.WriteLine(CStr(Now) + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name + " " + ex.Message + vbCrLf)
        End Try

    End Sub

    ''' <summary>
    ''' Runs in three stages with their own Try blocks, tagged [1], [2] and [3] in the log, so a
    ''' failure in one stage does not stop the next from running.
    ''' </summary>
    Private Sub SaveScreenShotImage()

        Dim imgSource As Image = Nothing

        Try
        Catch ex As Exception
            writer.WriteLine(CStr(Now) + ":[1]" + System.Reflection.MethodBase.GetCurrentMethod.Name + " " + ex.Message + vbCrLf)
        End Try

        Try
            ' The hotkeys are released while the key press is sent, so that when PrintScreen is
            ' the chosen key the generated press reaches the system's screen copy instead of
            ' triggering this handler again.
            ResetGlobalHotKey()
            '「PrintScreen」キーをエミュレーションしてスクリーン画像をクリップボードに
            SendKeys.SendInput(Keys.PrintScreen)
            SetGlobalHotKey()
            ' Lets pending messages run before the clipboard is read in the next stage.
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            writer.WriteLine(CStr(Now) + ":[2]" + System.Reflection.MethodBase.GetCurrentMethod.Name + " " + ex.Message + vbCrLf)
        End Try

        ' When the clipboard holds no bitmap, GetData returns Nothing and the stage ends with no
        ' file, no sound and no index change.
        Try
            'クリップボードに保存されているデータを取得
            Dim iData As IDataObject = Clipboard.GetDataObject()
            '画像であれば画像へ変換
            imgSource = CType(iData.GetData(DataFormats.Bitmap), Image)

            ' 取得したデータが画像だった場合
            If imgSource IsNot Nothing Then

                'フォルダが存在していなければ作成
                CreateSaveFolder()

                '画像ファイルの保存
                Select Case GetFileType()
                    Case intFileType.BMP
                        ' GetFileName is called at save time, so the name carries the moment of
                        ' the capture and the index before it is advanced. With only the time part
                        ' chosen, two captures in the same second get the same name and the later
                        ' one replaces the earlier.
                        imgSource.Save(GetFileName(), System.Drawing.Imaging.ImageFormat.Bmp)
                    Case intFileType.PNG
                        imgSource.Save(GetFileName(), System.Drawing.Imaging.ImageFormat.Png)
                    Case Else
                        imgSource.Save(GetFileName(), System.Drawing.Imaging.ImageFormat.Jpeg)
                End Select

                'サウンドを鳴らす
                PlaySound()

                'インデックス初期値を増分
                AddIndexInitial()

                ' The image is disposed only after saving, sound and index update; the Catch below
                ' disposes it when any of those steps throws.
                imgSource.Dispose()

            End If
        Catch ex As Exception
            If imgSource IsNot Nothing Then imgSource.Dispose()
            writer.WriteLine(CStr(Now) + ":[3]" + System.Reflection.MethodBase.GetCurrentMethod.Name + " " + ex.Message + vbCrLf)
        End Try

    End Sub


    '保存フォルダの存在内容
    Private Sub CreateSaveFolder()
        ' An empty text means the startup folder, which already exists, so nothing is created;
        ' CreateDirectory also makes any missing parent folders.
        Try
            If (TextBoxSaveFolder.Text = "") = False And System.IO.Directory.Exists(TextBoxSaveFolder.Text) = False Then
                System.IO.Directory.CreateDirectory(TextBoxSaveFolder.Text)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    '画像フォーマットを返す
    Private Function GetFileType() As intFileType

        ' BMP wins over PNG, and JPEG is chosen whenever neither is checked; GetFileName and
        ' SaveScreenShotImage both branch on this result, so the extension and the written format
        ' always agree.
        Try
            If Me.RadioButtonBMP.Checked = True Then
                Return intFileType.BMP
            ElseIf Me.RadioButtonPNG.Checked = True Then
                Return intFileType.PNG
            Else
                Return intFileType.JPEG
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try

    End Function

    '保存ファイル名と拡張子を取得
    Private Function GetFileName() As String

        Dim blnAddFlag As Boolean
        Dim strFileName As String

        Try
            ' Parts are appended in a fixed order (prefix, date, time, index) and the flag puts
            ' "_" only between parts. For example, folder C:\Shots, prefix "cap", date, time and
            ' index 7 with 3 digits, PNG, gives "C:\Shots\cap_yyMMdd_HHmmss_007.png" with the
            ' current date and time.
            blnAddFlag = False
            strFileName = ""

            '保存フォルダのチェック
            If TextBoxSaveFolder.Text = "" Then
                strFileName = Application.StartupPath + "\"
            Else
                strFileName = TextBoxSaveFolder.Text + "\"
            End If

            '先頭にテキストを追加 
            If TextBoxSaveFileName.Text <> "" Then
                strFileName = strFileName + TextBoxSaveFileName.Text
                blnAddFlag = True
            End If
            '日付（YYMMDD）を付ける
            If CheckBoxAddDate.Checked = True Then
                If blnAddFlag = True Then
                    strFileName = strFileName + "_"
                End If
                strFileName = strFileName + Now.ToString("yyMMdd")
                blnAddFlag = True
            End If

            '時間（HHMMSS）を付ける
            If CheckBoxAddTime.Checked = True Then
                If blnAddFlag = True Then
                    strFileName = strFileName + "_"
                End If
                strFileName = strFileName + Now.ToString("HHmmss")
                blnAddFlag = True
            End If

            '連番を付ける
            If CheckBoxAddIndex.Checked = True Then
                If blnAddFlag = True Then
                    strFileName = strFileName + "_"
                End If
                ' The index is zero-padded to the chosen digit count, so 7 with 3 digits becomes
                ' "007"; a number with more digits than the pattern is written in full, for
                ' example 1234 as "1234".
                strFileName = strFileName + Format(NumericUpDownIndexInitial.Value, GetIndexStyle(NumericUpDownIndexDigit.Value))
                blnAddFlag = True
            End If

            'ここまで1文字も記録していない場合、強制的に固定名を付ける
            If blnAddFlag = False Then
                ' With no part selected the name falls back to, for example,
                ' "<folder>\Default.jpg", so every capture overwrites the same file.
                strFileName = strFileName + "Default"
            End If

            '拡張子を付ける
            Select Case GetFileType()
                Case intFileType.BMP
                    strFileName = strFileName + ".bmp"
                Case intFileType.PNG
                    strFileName = strFileName + ".png"
                Case Else
                    strFileName = strFileName + ".jpg"
            End Select
            Return strFileName
        Catch ex As Exception
            Return ""
        End Try

    End Function

    'カウントアップの桁を設定 
    Private Function GetIndexStyle(ByVal intDigit As Decimal) As String
        Dim strStyle As String
        Try
            strStyle = ""

            ' Builds one "0" per digit, so 4 gives "0000"; a count of 0 or less skips the loop and
            ' returns an empty pattern.
            For i As Integer = 1 To Convert.ToInt32(intDigit)
                strStyle = strStyle + "0"
            Next
            Return strStyle

        Catch ex As Exception
            Return ""
        End Try

    End Function

    'サウンドの種類によって音を鳴らす
    Private Sub PlaySound()
        Try
            If CheckBoxSound.Checked = True Then

                ' The wave file is played only when it is chosen, named and present; an empty or
                ' missing path falls back to a beep. Background mode returns at once, so the
                ' capture is not held up while the sound plays, and errors here are ignored.
                If RadioButtonBeep.Checked = True Then
                    Beep()
                Else
                    If TextBoxWaveFileName.Text = "" Then
                        Beep()
                    ElseIf System.IO.File.Exists(TextBoxWaveFileName.Text) = False Then
                        Beep()
                    Else
                        My.Computer.Audio.Play(TextBoxWaveFileName.Text, AudioPlayMode.Background)
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    '連番を指定した場合、インクリメント
    Private Sub AddIndexInitial()
        Try
            ' Runs only after a file has been saved, so the saved name used the current index and
            ' the next capture gets the next one.
            If CheckBoxAddIndex.Checked = True Then
                ' Assigning a value above Maximum (999999999) would throw. When the limit is
                ' reached the counter stays put, this message appears on every shot, and the same
                ' index is used again. Example: 999999998 + 5 is refused.
                If NumericUpDownIndexInitial.Value + NumericUpDownIndexIncrement.Value > NumericUpDownIndexInitial.Maximum Then
                    MessageBox.Show("インデックスが9桁を超えた為、カウントアップが行えません。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    NumericUpDownIndexInitial.Value += NumericUpDownIndexIncrement.Value
                End If

                '設定を保持させる
                If CheckBoxAddIndexNumSave.Checked = True Then
                    My.Settings.SettingIndexInitial = Convert.ToInt32(NumericUpDownIndexInitial.Value)
                    My.Settings.Save()
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try

    End Sub

#End Region

#Region "便利ファンクション"

    '設定値を取得する
    Private Sub LoadSettingValue()
        ' Assigning a stored value outside a control's range, such as a NumericUpDown limit or a
        ' combo box index beyond its items, throws, and the Catch then ends the program.
        Try
            TextBoxSaveFolder.Text = My.Settings.SettingSaveFolder
            TextBoxSaveFileName.Text = My.Settings.SettingSaveFileName
            CheckBoxAddDate.Checked = My.Settings.SettingAddDate
            CheckBoxAddTime.Checked = My.Settings.SettingAddTime
            CheckBoxAddIndex.Checked = My.Settings.SettingAddIndex
            ' The stored index is restored only when the save option was on; otherwise each run
            ' starts at 1.
            If My.Settings.SettingAddIndexNumSave = True Then
                NumericUpDownIndexInitial.Value = My.Settings.SettingIndexInitial
            Else
                NumericUpDownIndexInitial.Value = 1
            End If
            NumericUpDownIndexIncrement.Value = My.Settings.SettingIndexIncrement
            NumericUpDownIndexDigit.Value = My.Settings.SettingIndexDigit
            CheckBoxAddIndexNumSave.Checked = My.Settings.SettingAddIndexNumSave
            CheckBoxSound.Checked = My.Settings.SettingSound
            ' "1" is what SaveSettingValue writes for the beep choice; any other string selects
            ' the wave file.
            If My.Settings.SettingSelectSound = "1" Then
                RadioButtonBeep.Checked = True
            Else
                RadioButtonWave.Checked = True
            End If
            TextBoxWaveFileName.Text = My.Settings.SettingSelectWaveFileName
            Select Case My.Settings.SettingSaveFileType
                Case intFileType.BMP
                    RadioButtonBMP.Checked = True
                Case intFileType.PNG
                    RadioButtonPNG.Checked = True
                Case Else
                    RadioButtonJPEG.Checked = True
            End Select
            ' Changing the index here fires ComboBoxPrintKey_SelectedIndexChanged, which registers
            ' the hotkeys again on top of the registration done earlier in Load.
            ComboBoxPrintKey.SelectedIndex = My.Settings.SettingPrintKey
            ' Change events fire only when a value actually changes, so the enabled states are
            ' applied explicitly for values that matched the controls' defaults.
            ChangeEnabledControlIndexNumber()
            ChangeEnabledControlSound()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    '設定値を保持
    Private Sub SaveSettingValue()
        Try
            My.Settings.SettingSaveFolder = TextBoxSaveFolder.Text
            My.Settings.SettingSaveFileName = TextBoxSaveFileName.Text
            My.Settings.SettingAddDate = CheckBoxAddDate.Checked
            My.Settings.SettingAddTime = CheckBoxAddTime.Checked
            My.Settings.SettingAddIndex = CheckBoxAddIndex.Checked
            ' When the save option is off, the previously stored index stays in the settings
            ' untouched.
            If CheckBoxAddIndexNumSave.Checked = True Then
                My.Settings.SettingIndexInitial = Convert.ToInt32(NumericUpDownIndexInitial.Value)
            End If
            My.Settings.SettingIndexIncrement = Convert.ToInt32(NumericUpDownIndexIncrement.Value)
            My.Settings.SettingIndexDigit = Convert.ToInt32(NumericUpDownIndexDigit.Value)
            My.Settings.SettingAddIndexNumSave = CheckBoxAddIndexNumSave.Checked
            My.Settings.SettingSound = CheckBoxSound.Checked
            If RadioButtonBeep.Checked = True Then
                ' "1" and "2" are the codes LoadSettingValue reads back to choose between beep and
                ' wave file.
                My.Settings.SettingSelectSound = "1"
            Else
                My.Settings.SettingSelectSound = "2"
            End If
            My.Settings.SettingSelectWaveFileName = TextBoxWaveFileName.Text
            My.Settings.SettingSaveFileType = Me.GetFileType
            My.Settings.SettingPrintKey = Me.ComboBoxPrintKey.SelectedIndex
            ' Persists every value assigned above, plus any already set elsewhere such as
            ' SettingPrintKey, to the user's settings store.
            My.Settings.Save()
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try

    End Sub

    'チェックボックスによる有効化の変更・・インデックス桁数関連
    Private Sub ChangeEnabledControlIndexNumber()
        Try
            ' The digit, increment, start and save-option controls only affect naming while the
            ' index is in use, so they are disabled otherwise.
            If Me.CheckBoxAddIndex.Checked = True Then
                Me.NumericUpDownIndexInitial.Enabled = True
                Me.NumericUpDownIndexIncrement.Enabled = True
                Me.NumericUpDownIndexDigit.Enabled = True
                Me.CheckBoxAddIndexNumSave.Enabled = True
            Else
                Me.NumericUpDownIndexInitial.Enabled = False
                Me.NumericUpDownIndexIncrement.Enabled = False
                Me.NumericUpDownIndexDigit.Enabled = False
                Me.CheckBoxAddIndexNumSave.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    'チェックボックスによる有効化の変更・・サウンド関連
    Public Sub ChangeEnabledControlSound()
        Try
            ' The wave file controls are enabled only when sound is on and the wave option is
            ' selected; turning sound off disables all sound controls.
            If Me.CheckBoxSound.Checked = True Then
                Me.RadioButtonBeep.Enabled = True
                Me.RadioButtonWave.Enabled = True
                If Me.RadioButtonWave.Checked = True Then
                    Me.TextBoxWaveFileName.Enabled = True
                    Me.ButtonOpenWaveFileDialog.Enabled = True
                Else
                    Me.TextBoxWaveFileName.Enabled = False
                    Me.ButtonOpenWaveFileDialog.Enabled = False
                End If
            Else
                Me.RadioButtonBeep.Enabled = False
                Me.RadioButtonWave.Enabled = False
                Me.TextBoxWaveFileName.Enabled = False
                Me.ButtonOpenWaveFileDialog.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Only displays the message; exiting is left to the caller. If showing the message fails, a
    ''' second message names this method instead and exits here.
    ''' </summary>
    Private Sub ShowErrorMessage(ByVal strErrMessage As String, ByVal strMethodName As String)

        Try
            MessageBox.Show("例外処理を検知しました。" + My.Application.Info.Title + "を終了します。" + vbCrLf + vbCrLf + _
                            "場所　　　：" + strMethodName + vbCrLf + _
                            "エラー内容：" + strErrMessage, _
                            My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("例外処理を検知しました。" + My.Application.Info.Title + "を終了します。" + vbCrLf + vbCrLf + _
                            "場所　　　：" + System.Reflection.MethodBase.GetCurrentMethod.Name + vbCrLf + _
                            "エラー内容：" + ex.Message, _
                            My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try


    End Sub

#End Region

End Class
