''' <summary>
''' The jobs of the main window, driven through its controls and menus with My.Settings as the
''' program reads it. One class, so that every form runs on one UI thread.
''' </summary>
Public Class FormYqcTests
    Implements IDisposable

    ''' <summary>
    ''' A new random folder under the temp path holds every file a test writes, and Dispose deletes
    ''' it with all its contents. xUnit builds a fresh instance of the class for each test, so tests
    ''' never share files.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly logFile As String = IO.Path.Combine(folder, "log.txt")
    Private ReadOnly otherLogFile As String = IO.Path.Combine(folder, "other.txt")
    Private ReadOnly resultFile As String = IO.Path.Combine(folder, "result.html")
    ''' <summary>
    ''' WhenOpen matches a window's Text exactly, so this must be the open-file dialog's full title.
    ''' </summary>
    Private Const OpenTitle As String = "yqc : ログファイルを開く"
    Private main As yqc.FormYqc

    ''' <summary>
    ''' Settings are reset first so that no earlier test's choices carry over. The startup window is
    ''' turned off so that Start returns without a modal dialog, and the callsign is set so that the
    ''' title reads "yqc - JA1ABC". The seven records cover these cases: two months of 2023, one
    ''' record in UTC, a PSK record, an FM record, an LSB record and an older year, 2019.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        yqc.My.Settings.Reset()
        yqc.My.Settings.MenuSettingShowStartupWindow = False
        yqc.My.Settings.MyCallsign = "JA1ABC"
        WriteLog(logFile,
                 Record("JA1AAA", "7.005", "CW", "230115", "1200", "J"),
                 Record("JA1BBB", "14.200", "SSB", "230131", "2000", "U"),
                 Record("JA1CCC", "14.010", "CW", "230131", "2000", "J"),
                 Record("JA1DDD", "14.070", "PSK", "230210", "1000", "J"),
                 Record("JA1EEE", "144.10", "FM", "221201", "1000", "J"),
                 Record("JA1FFF", "21.200", "LSB", "220305", "0900", "J"),
                 Record("JA1GGG", "7.010", "CW", "190720", "0900", "J"))
        ' An empty file is written so that the file dialog has an existing second log to accept.
        WriteLog(otherLogFile)
    End Sub

    ''' <summary>
    ''' The dialog answers are stopped first, because a timer still pending could otherwise answer a
    ''' window while the form closes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        StopAnswers()
        If main IsNot Nothing AndAlso Not main.IsDisposed Then main.Close()
        IO.Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' The default instance from My.Forms is taken again on each call, so after the previous form
    ''' is disposed a new FormYqc is built. Show returns only after Load has run any modal startup
    ''' or callsign dialog.
    ''' </summary>
    Private Sub Start()
        main = yqc.My.Forms.FormYqc
        main.Show()
    End Sub

    ''' <summary>Starts with both files set and runs a count; returns the report.</summary>
    Private Function Count(Optional setModes As Action = Nothing) As String
        ' Both files are set before Start because the count button is enabled only when the log
        ' file and the result file are both known.
        yqc.My.Settings.LogFileName = logFile
        yqc.My.Settings.ResultFileName = resultFile
        Start()
        ' setModes runs after Start because the controls it sets exist only once main has been
        ' created.
        If setModes IsNot Nothing Then setModes()
        ' The answer must be registered before the click, because the done dialog is modal and
        ' PerformClick returns only after it closes.
        WhenOpen(yqc.My.Forms.FormDone.Text, Sub(f) yqc.My.Forms.FormDone.ButtonClose.PerformClick())
        main.ButtonExec.PerformClick()
        Return ReadReport(resultFile)
    End Function

    <Fact>
    Public Sub StartShowsStartupWindowWhoseCancelEndsAndOkGoesOn()
        ' With the startup window on, Cancel disposes the main form during Show, and the stored
        ' toggle stays on.
        yqc.My.Settings.MenuSettingShowStartupWindow = True
        WhenOpen(yqc.My.Forms.FormStartUp.Text, Sub(f) yqc.My.Forms.FormStartUp.ButtonCancel.PerformClick())
        Start()
        Assert.True(main.IsDisposed)
        Assert.True(yqc.My.Settings.MenuSettingShowStartupWindow)

        ' The second Start gets a new main form, because the cancelled one was disposed.
        WhenOpen(yqc.My.Forms.FormStartUp.Text, Sub(f) yqc.My.Forms.FormStartUp.ButtonOK.PerformClick())
        Start()
        Assert.True(main.Visible)
        Assert.Equal("yqc - JA1ABC", main.Text)
        Assert.NotNull(main.Icon)
        Assert.NotNull(main.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub StartupToggleIsKeptAndSkipsTheStartupWindow()
        yqc.My.Settings.MenuSettingShowStartupWindow = True
        WhenOpen(yqc.My.Forms.FormStartUp.Text, Sub(f) yqc.My.Forms.FormStartUp.ButtonOK.PerformClick())
        Start()
        ' The menu item toggles the setting at once, without waiting for an exit.
        main.MenuSettingShowStartupWindow.PerformClick()
        Assert.False(yqc.My.Settings.MenuSettingShowStartupWindow)
        main.Close()

        ' The flag stays False unless the startup window opens. The timer left running is disposed
        ' by StopAnswers in Dispose.
        Dim shown = False
        WhenOpen(yqc.My.Forms.FormStartUp.Text,
                 Sub(f)
                     shown = True
                     yqc.My.Forms.FormStartUp.ButtonOK.PerformClick()
                 End Sub)
        Start()
        ' The check can come right after Start, because a shown startup window would have been
        ' answered inside Show.
        Assert.False(shown)
        Assert.False(main.MenuSettingShowStartupWindow.Checked)
    End Sub

    <Fact>
    Public Sub CallsignDialogSetsTheTitle()
        ' An empty stored callsign makes Start open the callsign dialog.
        yqc.My.Settings.MyCallsign = ""
        WhenOpen(yqc.My.Forms.FormSetCallsign.Text,
                 Sub(f)
                     yqc.My.Forms.FormSetCallsign.TextBoxCallsign.Text = "JA1XYZ"
                     yqc.My.Forms.FormSetCallsign.ButtonOK.PerformClick()
                 End Sub)
        Start()
        Assert.Equal("yqc - JA1XYZ", main.Text)

        ' On Cancel, the dialog still offers the current callsign, and the typed value is thrown
        ' away.
        Dim offered As String = Nothing
        WhenOpen(yqc.My.Forms.FormSetCallsign.Text,
                 Sub(f)
                     offered = yqc.My.Forms.FormSetCallsign.TextBoxCallsign.Text
                     yqc.My.Forms.FormSetCallsign.TextBoxCallsign.Text = "JA9ZZZ"
                     yqc.My.Forms.FormSetCallsign.ButtonCancel.PerformClick()
                 End Sub)
        main.MenuSettingCallsign.PerformClick()
        Assert.Equal("JA1XYZ", offered)
        Assert.Equal("yqc - JA1XYZ", main.Text)

        ' OK with an empty box leaves only the product name in the title, because CreateTitle
        ' treats "" like Nothing.
        WhenOpen(yqc.My.Forms.FormSetCallsign.Text,
                 Sub(f)
                     yqc.My.Forms.FormSetCallsign.TextBoxCallsign.Text = ""
                     yqc.My.Forms.FormSetCallsign.ButtonOK.PerformClick()
                 End Sub)
        main.MenuSettingCallsign.PerformClick()
        Assert.Equal("yqc", main.Text)
    End Sub

    <Fact>
    Public Sub ChosenFilesSetLabelsTooltipsAndTheCountButton()
        ' A stored log file opens the dialog in its folder: Mono's file dialog hangs in a folder
        ' that no longer exists, such as an earlier test's.
        yqc.My.Settings.LogFileName = logFile
        ' With only the log file stored, the label shows its file name and the count stays
        ' disabled.
        Start()
        Assert.Equal("log.txt", main.LabelLogFileName.Text)
        Assert.False(main.ButtonExec.Enabled)

        ' Cancelling the dialog keeps the earlier log file.
        WhenOpen(OpenTitle, Sub(f) CType(f.CancelButton, Button).PerformClick())
        main.MenuFileLogFileOpen.PerformClick()
        Assert.Equal("log.txt", main.LabelLogFileName.Text)

        WhenFileDialog(OpenTitle, otherLogFile)
        main.ButtonLogFileOpen.PerformClick()
        Assert.Equal("other.txt", main.LabelLogFileName.Text)
        ' The label shows only the file name, and the tooltip carries the full path.
        Assert.Equal(otherLogFile, main.ToolTip1.GetToolTip(main.LabelLogFileName))
        Assert.False(main.ButtonExec.Enabled)

        WhenFileDialog("yqc : 結果ファイルを指定", resultFile)
        main.ButtonResultFileSelect.PerformClick()
        Assert.Equal("result.html", main.LabelResultFileName.Text)
        Assert.Equal(resultFile, main.ToolTip1.GetToolTip(main.LabelResultFileName))
        Assert.True(main.ButtonExec.Enabled)
    End Sub

    <Fact>
    Public Sub CountWritesTheReportNewestFirstAndShowsTheDoneDialog()
        ' Only the CW and SSB boxes are checked, so the PSK and FM records are left out.
        Dim report = Count(Sub()
                               main.CheckBoxModeAll.Checked = False
                               main.CheckBoxModeCW.Checked = True
                               main.CheckBoxModeSSB.Checked = True
                           End Sub)

        Assert.Equal(resultFile, yqc.My.Forms.FormDone.ResultFileName)
        Assert.Contains("<title>" & vbLf & "yqc - JA1ABC" & vbLf & "</title>", report)
        Assert.Contains("<h2>yqc - JA1ABC</h2>", report)
        Assert.Contains("<p>集計対象モード：CW, SSB</p>", report)
        ' 2023: 7 MHz in January; 14 MHz once in January (J) and once in February (U, 20:00 + 9h).
        Assert.Equal("1,,,,,,,,,,,,1", Row(report, "2023年", "7"))
        ' Each row has twelve month cells and then the total. JA1CCC counts in January, and
        ' JA1BBB's 20:00 UTC becomes 05:00 on 1 February.
        Assert.Equal("1,1,,,,,,,,,,,2", Row(report, "2023年", "14"))
        ' The totals row adds the bands by month: January 2 (JA1AAA and JA1CCC) and February 1,
        ' for 3.
        Assert.Equal("2,1,,,,,,,,,,,3", Row(report, "2023年", "TOTAL"))
        ' 2022: LSB counts as SSB, FM is left out.
        Assert.Equal(",,1,,,,,,,,,,1", Row(report, "2022年", "21"))
        ' The 144 row is still written, but with all thirteen cells empty.
        Assert.Equal(",,,,,,,,,,,,", Row(report, "2022年", "144"))
        ' The 2019 record falls in July, the seventh cell.
        Assert.Equal(",,,,,,1,,,,,,1", Row(report, "2019年", "7"))
        ' The decade overview: years 2020..2029, then the all-years total in the newest decade only.
        Assert.Equal(",,,1,,,,,,,2", Row(report, "2020年台", "7"))
        ' 2022 has 1 and 2023 has 3, and the final 5 adds 2019's record.
        Assert.Equal(",,1,3,,,,,,,5", Row(report, "2020年台", "TOTAL"))
        ' This row has ten cells with no total column; 2019 is the last year of the decade.
        Assert.Equal(",,,,,,,,,1", Row(report, "2010年台", "7"))
        ' Decades come first, newest first, then every year from 2023 down to the oldest record's
        ' year, including the empty years 2021 and 2020.
        Dim order = {"2020年台", "2010年台", "2023年", "2022年", "2021年", "2020年", "2019年"}.
            Select(Function(s) report.IndexOf("summary=""" & s & """")).ToArray()
        Assert.Equal(order.OrderBy(Function(i) i), order)
        Assert.DoesNotContain("summary=""2018年""", report)

        ' After the count, every control is enabled again except the year spinner, which stays off
        ' while the year checkbox is unchecked.
        Assert.All(main.Controls.Cast(Of Control).Where(Function(c) c IsNot main.NumericUpDownYear), Sub(c) Assert.True(c.Enabled))
        Assert.False(main.NumericUpDownYear.Enabled)
    End Sub

    <Fact>
    Public Sub BadRecordShowsTheErrorAndEnablesTheControlsAgain()
        ' This overwrites the constructor's log with one good record and one line far shorter than
        ' the fixed width, so reading that line fails.
        WriteLog(logFile, Record("JA1AAA", "7.005", "CW", "230115", "1200", "J"), "JA1BBB 7.005")
        yqc.My.Settings.LogFileName = logFile
        yqc.My.Settings.ResultFileName = resultFile
        Start()
        Dim message As String = Nothing
        WhenOpen("エラーが発生しました",
                 Sub(f)
                     ' The message box is matched by its title, so capturing that title proves the
                     ' error box appeared.
                     message = f.Text
                     f.Close()
                 End Sub)
        main.ButtonExec.PerformClick()
        Assert.NotNull(message)
        Assert.All(main.Controls.Cast(Of Control).Where(Function(c) c IsNot main.NumericUpDownYear), Sub(c) Assert.True(c.Enabled))
    End Sub

    <Fact>
    Public Sub ModeFilterCountsAllOrTheCheckedModesAndTheFreeText()
        ' With ALL, the mode panel is disabled and every mode counts. FM puts December 2022 in the
        ' 144 row, and the 14 row gains PSK in February: 1, 2, total 3.
        Dim report = Count()
        Assert.False(main.PanelMode.Enabled)
        Assert.Contains("<p>集計対象モード：ALL</p>", report)
        Assert.Equal(",,,,,,,,,,,1,1", Row(report, "2022年", "144"))
        Assert.Equal("1,2,,,,,,,,,,,3", Row(report, "2023年", "14"))
        ' The form is closed so that the next Count starts from a new main form.
        main.Close()

        report = Count(Sub()
                           main.CheckBoxModeAll.Checked = False
                           main.CheckBoxModeCW.Checked = True
                           main.CheckBoxModeSSB.Checked = False
                           ' With CW plus free text PSK, February keeps JA1DDD but drops JA1BBB's
                           ' SSB, and 2022's LSB is left out.
                           main.CheckBoxModeAny.Checked = True
                           main.TextBoxModeAny.Text = "PSK"
                       End Sub)
        Assert.True(main.PanelMode.Enabled)
        Assert.Contains("<p>集計対象モード：CW, PSK</p>", report)
        Assert.Equal("1,1,,,,,,,,,,,2", Row(report, "2023年", "14"))
        Assert.Equal(",,,,,,,,,,,,", Row(report, "2022年", "21"))
    End Sub

    <Fact>
    Public Sub YearFilterCountsOneYearOnly()
        ' When a single year is chosen, the report has no decade tables and no other year's table.
        Dim report = Count(Sub()
                               main.CheckBoxIsYearSelect.Checked = True
                               main.NumericUpDownYear.Value = 2022
                           End Sub)
        Assert.True(main.NumericUpDownYear.Enabled)
        Assert.Contains("<p>集計対象年：2022年</p>", report)
        Assert.DoesNotContain("年台", report)
        Assert.DoesNotContain("summary=""2023年""", report)
        Assert.Equal(",,1,,,,,,,,,,1", Row(report, "2022年", "21"))

        ' Unchecking the year box disables the spinner straight away.
        main.CheckBoxIsYearSelect.Checked = False
        Assert.False(main.NumericUpDownYear.Enabled)
    End Sub

    <Fact>
    Public Sub ResetWarningCancelKeepsAndOkRestoresDefaults()
        yqc.My.Settings.LogFileName = logFile
        yqc.My.Settings.ResultFileName = resultFile
        Start()
        main.MenuSettingShowStartupWindow.PerformClick()

        ' Cancel keeps the files, the count button and the title as they were.
        WhenOpen(yqc.My.Forms.FormSettingResetWarning.Text, Sub(f) yqc.My.Forms.FormSettingResetWarning.ButtonCancel.PerformClick())
        main.MenuSettingReset.PerformClick()
        Assert.Equal("log.txt", main.LabelLogFileName.Text)
        Assert.True(main.ButtonExec.Enabled)
        Assert.Equal("yqc - JA1ABC", main.Text)

        ' OK restores the defaults. The labels fall back to their placeholder, the count is
        ' disabled, and the empty default callsign leaves the title as the bare product name.
        WhenOpen(yqc.My.Forms.FormSettingResetWarning.Text, Sub(f) yqc.My.Forms.FormSettingResetWarning.ButtonOK.PerformClick())
        main.MenuSettingReset.PerformClick()
        Assert.Equal("設定してください", main.LabelLogFileName.Text)
        Assert.Equal("設定してください", main.LabelResultFileName.Text)
        Assert.False(main.ButtonExec.Enabled)
        Assert.Equal("yqc", main.Text)
        Assert.True(main.MenuSettingShowStartupWindow.Checked)
        Assert.Equal("", yqc.My.Settings.MyCallsign)
    End Sub

    <Fact>
    Public Sub AboutShowsProductNameAndVersion()
        Start()
        Dim labels As String = Nothing
        WhenOpen(yqc.My.Forms.FormAbout.Text,
                 Sub(f)
                     ' The two labels are read while the dialog is still open, before it is
                     ' closed.
                     labels = yqc.My.Forms.FormAbout.LabelProductName.Text & " " & yqc.My.Forms.FormAbout.LabelVersion.Text
                     yqc.My.Forms.FormAbout.ButtonClose.PerformClick()
                 End Sub)
        main.MenuHelpAbout.PerformClick()
        Assert.Equal("yqc Version 1.0.0.0", labels)
    End Sub

    <Fact>
    Public Sub ExitStoresFilesAndCallsign()
        yqc.My.Settings.LogFileName = logFile
        Start()
        WhenFileDialog(OpenTitle, otherLogFile)
        main.ButtonLogFileOpen.PerformClick()
        WhenOpen(yqc.My.Forms.FormSetCallsign.Text,
                 Sub(f)
                     yqc.My.Forms.FormSetCallsign.TextBoxCallsign.Text = "JA2DEF"
                     yqc.My.Forms.FormSetCallsign.ButtonOK.PerformClick()
                 End Sub)
        main.MenuSettingCallsign.PerformClick()

        ' Exit disposes the form and stores the log file chosen in the dialog and the newly
        ' entered callsign.
        main.MenuFileExit.PerformClick()
        Assert.True(main.IsDisposed)
        Assert.Equal(otherLogFile, yqc.My.Settings.LogFileName)
        Assert.Equal("JA2DEF", yqc.My.Settings.MyCallsign)
    End Sub

End Class
