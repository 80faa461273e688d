''' <summary>
''' Tests of FormSetting and FormInfo on forms that each test creates. The controls are reached
''' through InternalsVisibleTo and the private methods through reflection.
''' A fault that ends in a MessageBox hangs the run, which the test command ends after 60 s.
''' </summary>
<TestFixture>
Public Class FormSettingTests

    Private form As FormSetting

    ''' <summary>
    ''' Every access returns the shared MySettings.Default instance, so values written in one test
    ''' carry into the next unless SetUp resets them.
    ''' </summary>
    Private Shared ReadOnly Property Settings() As Global.TorviTia.My.MySettings
        Get
            Return Global.TorviTia.My.MySettings.Default
        End Get
    End Property

    Private Shared Function CallPrivate(ByVal target As FormSetting, ByVal name As String) As Object
        ' The binding flags let GetMethod find private instance methods as well as public ones.
        ' Invoke passes no arguments, so only parameterless methods can be called this way, and a
        ' Sub returns Nothing.
        Return GetType(FormSetting).GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, Nothing)
    End Function

    Private Function FileName() As String
        ' GetFileName builds the path from the current control values, so each test sets the
        ' controls first and then reads the result.
        Return CStr(CallPrivate(form, "GetFileName"))
    End Function

    <SetUp>
    Public Sub SetUp()
        ' Reset restores the default settings before the form is built, so the form's load code
        ' sees the same starting values in every test.
        Settings.Reset()
        form = New FormSetting
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Each test gets a new form, so disposing here releases its window and controls before the
        ' next SetUp.
        form.Dispose()
    End Sub

    <Test>
    Public Sub StartOpensTheLogInTheUsersDataFolder()
        ' The test expects log.txt to exist under LocalUserAppDataPath once Show has run the
        ' form's load code.
        form.Show()
        Assert.IsTrue(IO.File.Exists(IO.Path.Combine(Application.LocalUserAppDataPath, "log.txt")))
    End Sub

    <Test>
    Public Sub FileNameJoinsFolderPrefixDateTimeAndPaddedIndex()
        form.TextBoxSaveFolder.Text = "shots"
        form.TextBoxSaveFileName.Text = "ss"
        form.CheckBoxAddDate.Checked = True
        form.CheckBoxAddTime.Checked = True
        form.CheckBoxAddIndex.Checked = True
        form.NumericUpDownIndexInitial.Value = 7
        form.NumericUpDownIndexDigit.Value = 3
        form.RadioButtonPNG.Checked = True
        ' The name is built between the two timestamps. If the second changes during the call,
        ' either formatted time is accepted, e.g. 123456 or 123457.
        Dim before As DateTime = Now
        Dim name As String = FileName()
        Dim expected = Function(t As DateTime) "shots\ss_" + t.ToString("yyMMdd_HHmmss") + "_007.png"
        CollectionAssert.Contains({expected(before), expected(Now)}, name)
    End Sub

    <Test>
    Public Sub FileNameJoinsOnlyThePartsPresent()
        form.TextBoxSaveFolder.Text = "shots"
        form.RadioButtonBMP.Checked = True
        ' With no prefix, date, time or index, the base name becomes Default.
        Assert.AreEqual("shots\Default.bmp", FileName())
        form.CheckBoxAddIndex.Checked = True
        form.NumericUpDownIndexInitial.Value = 1234
        form.NumericUpDownIndexDigit.Value = 3
        ' Padding sets only a minimum width. With 3 digits the value 1234 stays 1234 and is not
        ' cut short.
        Assert.AreEqual("shots\1234.bmp", FileName())
        form.TextBoxSaveFileName.Text = "ss"
        form.RadioButtonJPEG.Checked = True
        ' A prefix is joined to the index with an underscore, and JPEG maps to the .jpg extension.
        Assert.AreEqual("shots\ss_1234.jpg", FileName())
        form.TextBoxSaveFolder.Text = ""
        form.TextBoxSaveFileName.Text = ""
        form.CheckBoxAddIndex.Checked = False
        form.CheckBoxAddDate.Checked = True
        form.CheckBoxAddTime.Checked = True
        ' An empty folder falls back to Application.StartupPath. Without a prefix, the date and
        ' time start the name with no leading underscore, giving six digits, an underscore, then
        ' six more digits.
        StringAssert.IsMatch("^" + Text.RegularExpressions.Regex.Escape(Application.StartupPath + "\") + "\d{6}_\d{6}\.jpg$", FileName())
    End Sub

    <Test>
    Public Sub SettingsSavedAreLoadedByANewForm()
        form.TextBoxSaveFolder.Text = "shots"
        form.TextBoxSaveFileName.Text = "ss"
        form.CheckBoxAddDate.Checked = True
        form.CheckBoxAddTime.Checked = True
        form.CheckBoxAddIndex.Checked = True
        form.NumericUpDownIndexInitial.Value = 42
        form.NumericUpDownIndexIncrement.Value = 5
        form.NumericUpDownIndexDigit.Value = 4
        form.CheckBoxAddIndexNumSave.Checked = True
        form.CheckBoxSound.Checked = True
        form.RadioButtonWave.Checked = True
        form.TextBoxWaveFileName.Text = "a.wav"
        form.RadioButtonBMP.Checked = True
        form.ComboBoxPrintKey.SelectedIndex = 1
        CallPrivate(form, "SaveSettingValue")
        ' Reload discards in-memory values and rereads stored ones, so the checks that follow
        ' prove SaveSettingValue persisted them.
        Settings.Reload()
        ' The sound choice is stored as a string: "2" for Wave here, and "1" for Beep further
        ' down.
        Assert.AreEqual("2", Settings.SettingSelectSound)
        Using loaded As New FormSetting
            CallPrivate(loaded, "LoadSettingValue")
            Assert.AreEqual("shots", loaded.TextBoxSaveFolder.Text)
            Assert.AreEqual("ss", loaded.TextBoxSaveFileName.Text)
            Assert.IsTrue(loaded.CheckBoxAddDate.Checked And loaded.CheckBoxAddTime.Checked And loaded.CheckBoxAddIndex.Checked)
            Assert.AreEqual(42, loaded.NumericUpDownIndexInitial.Value)
            Assert.AreEqual(5, loaded.NumericUpDownIndexIncrement.Value)
            Assert.AreEqual(4, loaded.NumericUpDownIndexDigit.Value)
            Assert.IsTrue(loaded.CheckBoxAddIndexNumSave.Checked And loaded.CheckBoxSound.Checked)
            Assert.IsTrue(loaded.RadioButtonWave.Checked And loaded.RadioButtonBMP.Checked)
            Assert.AreEqual("a.wav", loaded.TextBoxWaveFileName.Text)
            Assert.AreEqual(1, loaded.ComboBoxPrintKey.SelectedIndex)
            ' Changing the loaded form and saving again checks that the other radio choices also
            ' make the round trip.
            loaded.RadioButtonBeep.Checked = True
            loaded.RadioButtonJPEG.Checked = True
            CallPrivate(loaded, "SaveSettingValue")
        End Using
        Settings.Reload()
        Assert.AreEqual("1", Settings.SettingSelectSound)
        Using loaded As New FormSetting
            CallPrivate(loaded, "LoadSettingValue")
            Assert.IsTrue(loaded.RadioButtonBeep.Checked And loaded.RadioButtonJPEG.Checked)
        End Using
    End Sub

    <Test>
    Public Sub IndexStartsAtOneWhenNotKept()
        Settings.SettingIndexInitial = 42
        CallPrivate(form, "LoadSettingValue")
        ' After Reset, the stored value of 42 is ignored by LoadSettingValue, which puts the index
        ' back to 1.
        Assert.AreEqual(1, form.NumericUpDownIndexInitial.Value)
    End Sub

    <Test>
    Public Sub ChoosingACaptureKeyStoresItsIndex()
        form.ComboBoxPrintKey.SelectedIndex = 2
        ' Choosing an item writes SettingPrintKey right away, without any call to
        ' SaveSettingValue.
        Assert.AreEqual(2, Settings.SettingPrintKey)
    End Sub

    <Test>
    Public Sub IndexCountsUpOnlyWhenAddedAndIsKeptWhenAsked()
        form.NumericUpDownIndexInitial.Value = 5
        form.NumericUpDownIndexIncrement.Value = 3
        CallPrivate(form, "AddIndexInitial")
        ' While CheckBoxAddIndex is unchecked, AddIndexInitial leaves the value at 5.
        Assert.AreEqual(5, form.NumericUpDownIndexInitial.Value)
        form.CheckBoxAddIndex.Checked = True
        CallPrivate(form, "AddIndexInitial")
        ' Once checked, the increment is added: 5 + 3 = 8. The stored setting keeps its reset
        ' value of 1.
        Assert.AreEqual(8, form.NumericUpDownIndexInitial.Value)
        Assert.AreEqual(1, Settings.SettingIndexInitial)
        form.CheckBoxAddIndexNumSave.Checked = True
        CallPrivate(form, "AddIndexInitial")
        ' With CheckBoxAddIndexNumSave checked, the next step (8 + 3 = 11) is also written to
        ' SettingIndexInitial.
        Assert.AreEqual(11, Settings.SettingIndexInitial)
    End Sub

    <Test>
    Public Sub IndexControlsAreEnabledWithAddIndex()
        form.CheckBoxAddIndex.Checked = True
        ' One call switches all four index controls together, based only on CheckBoxAddIndex.
        CallPrivate(form, "ChangeEnabledControlIndexNumber")
        Assert.IsTrue(form.NumericUpDownIndexInitial.Enabled And form.NumericUpDownIndexIncrement.Enabled And form.NumericUpDownIndexDigit.Enabled And form.CheckBoxAddIndexNumSave.Enabled)
        form.CheckBoxAddIndex.Checked = False
        CallPrivate(form, "ChangeEnabledControlIndexNumber")
        Assert.IsFalse(form.NumericUpDownIndexInitial.Enabled Or form.NumericUpDownIndexIncrement.Enabled Or form.NumericUpDownIndexDigit.Enabled Or form.CheckBoxAddIndexNumSave.Enabled)
    End Sub

    <Test>
    Public Sub SoundControlsAreEnabledBySoundAndWave()
        form.CheckBoxSound.Checked = False
        ' ChangeEnabledControlSound is public, so it is called directly rather than through
        ' CallPrivate.
        form.ChangeEnabledControlSound()
        Assert.IsFalse(form.RadioButtonBeep.Enabled Or form.RadioButtonWave.Enabled Or form.TextBoxWaveFileName.Enabled Or form.ButtonOpenWaveFileDialog.Enabled)
        form.CheckBoxSound.Checked = True
        form.RadioButtonBeep.Checked = True
        form.ChangeEnabledControlSound()
        Assert.IsTrue(form.RadioButtonBeep.Enabled And form.RadioButtonWave.Enabled)
        ' With Beep chosen, both radio buttons are enabled, but the wave file box and its dialog
        ' button stay disabled.
        Assert.IsFalse(form.TextBoxWaveFileName.Enabled Or form.ButtonOpenWaveFileDialog.Enabled)
        form.RadioButtonWave.Checked = True
        form.ChangeEnabledControlSound()
        Assert.IsTrue(form.TextBoxWaveFileName.Enabled And form.ButtonOpenWaveFileDialog.Enabled)
    End Sub

    <Test>
    Public Sub SaveFolderIsMadeWhenMissingAndNotWhenEmpty()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        form.TextBoxSaveFolder.Text = folder
        CallPrivate(form, "CreateSaveFolder")
        Assert.IsTrue(IO.Directory.Exists(folder))
        ' The random name under the temp path makes sure the folder is missing before the call. It
        ' is then deleted so nothing is left behind.
        IO.Directory.Delete(folder)
        form.TextBoxSaveFolder.Text = ""
        ' There is no assertion here: an empty folder passes as long as CreateSaveFolder returns
        ' without an exception or a message box.
        CallPrivate(form, "CreateSaveFolder")
    End Sub

    <Test>
    Public Sub VersionDialogShowsTitleAndVersion()
        Using info As New FormInfo
            info.Show()
            With Global.TorviTia.My.MyProject.Application.Info
                Assert.AreEqual(.Title, info.LabelTitle.Text)
                ' The expected text is built with & concatenation, which must match the + and
                ' ToString form used in FormInfo_Load.
                Assert.AreEqual("Ver " & .Version.Major & "." & .Version.Minor, info.LabelVersion.Text)
            End With
        End Using
    End Sub

    <Test>
    Public Sub HelpFileIsBesideTheProgram()
        ' The help file must sit beside the assembly with the same base name, for example App.dll
        ' and App.chm.
        Assert.IsTrue(IO.File.Exists(IO.Path.ChangeExtension(GetType(FormSetting).Assembly.Location, ".chm")))
    End Sub

End Class
