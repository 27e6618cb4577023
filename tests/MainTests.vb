' Each test works the program's own default form, started afresh (TheProgram).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Class MainTests
    Inherits TheProgram

    ''' <summary>
    ''' The notice the form adds to its activity list both when logging starts (second-newest entry
    ''' after a start) and when the trial hour has run out (newest entry after the stop).
    ''' </summary>
    Private Const Upgrade As String = "Upgrade to enable logging for more than 1 hour."
    ''' <summary>
    ''' Logical processors as the runtime counts them; the form's per-thread list must hold one row
    ''' more than this for _Total, so on 8 threads CORES has 9 items.
    ''' </summary>
    Private ReadOnly Threads As Integer = Environment.ProcessorCount

    ''' <summary>
    ''' The activity list is newest-first, so item 0 is the latest entry; entries carry a prefix
    ''' ending in " - ", which is why the tests match with EndsWith.
    ''' </summary>
    Private Shared Function Newest(ByVal f As Main) As String
        Return f.RESULTS.Items(0)
    End Function

    ''' <summary>
    ''' Clicks Button2 on the form's thread and answers the one dialog it raises, which must be
    ''' titled "Notice"; any other dialog fails the assertion. Answering "Yes" also opens the order
    ''' page, as the folder test checks.
    ''' </summary>
    Private Sub StartLogging(Optional ByVal answer As String = "No")
        Assert.Equal({"Notice"}, Answering(Sub(f) f.Button2.PerformClick(), answer))
    End Sub

    ''' <summary>
    ''' The xdg-open script in Root adds one line per call, and Process.Start does not wait for it,
    ''' so this polls until the shared file reaches count lines. Callers pass OpenedCount() + 1
    ''' because Opened is kept for the whole test process, not per test.
    ''' </summary>
    Private Shared Function OpenedLast(ByVal count As Integer) As String
        WaitFor(Function() File.Exists(Opened) AndAlso File.ReadAllLines(Opened).Length >= count)
        Return File.ReadAllLines(Opened).Last()
    End Function

    ''' <summary>
    ''' Zero until the first xdg-open call of this process creates the file.
    ''' </summary>
    Private Shared Function OpenedCount() As Integer
        Return If(File.Exists(Opened), File.ReadAllLines(Opened).Length, 0)
    End Function

    <Fact>
    Public Sub Start_OpensTheTrialWindowWithTheSavedSettings()
        ' TheProgram saved basedir as Folder & "\" and freq as "5" before the form loaded, so
        ' these values prove the form read both settings: 5 seconds gives a 5000 ms interval.
        OnForm(Sub(f)
                   Assert.Equal("Log CPU Usage [Demo]", f.Text)
                   Assert.Equal("Log CPU Usage", f.lblTITLE.Text)
                   Assert.Equal("Automatically log your CPU usage to files.", f.lblShortDesc.Text)
                   Assert.NotNull(f.ICO.Image)
                   Assert.True(f.ORDERBUTTON.Visible)
                   Assert.EndsWith(" - Welcome to CPU Logger.", Newest(f))
                   Assert.Equal(Folder & "\", f.tBase.Text)
                   Assert.Equal("5", f.FREQ.Text)
                   Assert.Equal(5000, f.tmrLog.Interval)
                   Assert.Equal("Idle", f.lStatus.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TotalUsage_IsRefreshedFromTheCounter()
        ' The usage label is refreshed by the form's own timer, so this polls; the pattern admits
        ' a leading minus sign.
        WaitFor(Function() OnForm(Function(f) Regex.IsMatch(f.lUsage.Text, "^-?\d+%$")))
    End Sub

    <Fact>
    Public Sub Processors_AreListedWithTheSelectedOnesDetails()
        OnForm(Sub(f)
                   ' The first CPUS entry pairs the number 1 with the name shown in lProc; logical
                   ' count equals Threads exactly, while cores only have to fall between 1 and
                   ' Threads.
                   Assert.Equal("1 = " & f.lProc.Text, f.CPUS.Items(0))
                   Assert.NotEqual("Loading", f.lProc.Text)
                   Assert.NotEqual("Loading", f.lManufacturer.Text)
                   Assert.Matches("^[1-9]\d* MHz$", f.lFrequency.Text)
                   Assert.Equal(CStr(Threads), f.lLogical.Text)
                   Assert.InRange(CInt(f.lCores.Text), 1, Threads)
               End Sub)
    End Sub

    <Fact>
    Public Sub Monitor_ShowsEachLogicalProcessorAndTheTotal()
        ' Ticking chkLive starts the per-thread listing, which arrives later, so the test waits
        ' for Threads + 1 rows before checking that rows run 0 to Threads - 1 with _Total last.
        OnForm(Sub(f) f.chkLive.Checked = True)
        WaitFor(Function() OnForm(Function(f) f.CORES.Items.Count = Threads + 1))
        OnForm(Sub(f)
                   For i As Integer = 0 To Threads
                       Assert.Matches("^" & If(i = Threads, "_Total", CStr(i)) & " = \d+%$", f.CORES.Items(i))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub StartLogging_NoticesTheTrialThenMakesTheFolderAndStarts()
        Dim before As Integer = OpenedCount()
        OnForm(Sub(f)
                   ' The folder is typed with backslashes, yet the check below looks for it with a
                   ' slash.
                   f.tBase.Text = Folder & "\new\"
                   f.FREQ.Text = "3"
               End Sub)
        ' "Yes" to the trial notice opens the order page before logging starts, which adds one
        ' line to Opened.
        StartLogging("Yes")
        Assert.Equal("http://www.contoso-labs.example/order/log-cpu-usage", OpenedLast(before + 1))
        OnForm(Sub(f)
                   Assert.True(Directory.Exists(Folder & "/new"))
                   Assert.Equal("Logging Enabled", f.lStatus.Text)
                   Assert.Equal(Color.Green, f.lStatus.ForeColor)
                   Assert.False(f.Button2.Enabled)
                   Assert.True(f.Button3.Enabled)
                   Assert.True(f.tmrLog.Enabled)
                   Assert.Equal(3000, f.tmrLog.Interval)
                   Assert.Equal("3", RegLoad("freq", ""))
                   Assert.EndsWith(" - Logging Started.", Newest(f))
                   ' The upgrade notice is logged before "Logging Started.", so it sits just under
                   ' the newest entry.
                   Assert.EndsWith(" - " & Upgrade, f.RESULTS.Items(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub StartLogging_ShowsAnErrorWhereTheFolderCannotBeMade()
        ' A plain file sits where a folder of the path must go, so the folder can't be made; the
        ' click then raises the notice and an error dialog, and logging stays off.
        File.WriteAllText(Path.Combine(Folder, "file"), "")
        OnForm(Sub(f) f.tBase.Text = Folder & "\file\sub")
        Assert.Equal({"Notice", "Error"}, Answering(Sub(f) f.Button2.PerformClick(), "No", "OK"))
        OnForm(Sub(f)
                   Assert.Equal("Idle", f.lStatus.Text)
                   Assert.False(f.tmrLog.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Logging_AppendsALineEachTick()
        ' One second between ticks; with the default hourly naming the log is named by date and
        ' hour.
        OnForm(Sub(f) f.FREQ.Text = "1")
        StartLogging()
        Dim logFile As String = Path.Combine(Folder, Now.ToString("yyyyMMdd_HH") & ".txt")
        WaitFor(Function() OnForm(Function(f) File.Exists(logFile) AndAlso File.ReadAllLines(logFile).Length >= 2))
        OnForm(Sub(f)
                   Dim lines() As String = File.ReadAllLines(logFile)
                   ' Each tick logs its written line, so the newest entry echoes the last line and
                   ' the one beneath it echoes the first.
                   Assert.EndsWith(" - LOGGED: " & lines.Last(), Newest(f))
                   Assert.EndsWith(" - LOGGED: " & lines(0), f.RESULTS.Items(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub LogFiles_AreNamedHourlyDailyOrNever()
        OnForm(Sub(f)
                   ' Each case ticks once and expects exactly that one file in Folder, then
                   ' deletes it so the next case starts from an empty folder.
                   For Each c In {Tuple.Create(f.chkHourly, Now.ToString("yyyyMMdd_HH") & ".txt"),
                                  Tuple.Create(f.chkDaily, Now.ToString("yyyyMMdd") & ".txt"),
                                  Tuple.Create(f.chkNever, "cpu_log.txt")}
                       c.Item1.Checked = True
                       ' Raise calls the timer's protected OnTick, so the tick handler runs at
                       ' once on the form's thread, inside this step, without waiting for the
                       ' interval.
                       Raise(f.tmrLog, "OnTick", EventArgs.Empty)
                       Assert.Equal({Path.Combine(Folder, c.Item2)}, Directory.GetFiles(Folder))
                       File.Delete(Path.Combine(Folder, c.Item2))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub LogLines_HoldTheTickedFieldsInTheChosenFormat()
        Dim day As String = "\d{4}-\d\d-\d\d"
        Dim time As String = "\d\d:\d\d:\d\d"
        Dim total As String = "-?\d+"
        ' On 2 threads this gives "0: \d+% 1: \d+% _Total: \d+%"; the CSV form below gives
        ' "0,\d+%, 1,\d+%, _Total,\d+%".
        Dim threadsText As String = String.Join(" ", Enumerable.Range(0, Threads).Select(Function(i) i & ": \d+%")) & " _Total: \d+%"
        Dim threadsCsv As String = String.Join(", ", Enumerable.Range(0, Threads).Select(Function(i) i & ",\d+%")) & ", _Total,\d+%"
        ' .csv, descriptors and % symbol, all threads, and the line that must be written.
        Dim cases = {
            Tuple.Create(False, True, True, "^" & day & " " & time & " Total: " & total & "% " & threadsText & "$"),
            Tuple.Create(False, False, True, "^" & day & " " & time & " " & total & "( \d+){" & (Threads + 1) & "}$"),
            Tuple.Create(True, True, True, "^" & day & ", " & time & ", Total," & total & "%, " & threadsCsv & "$"),
            Tuple.Create(True, False, False, "^" & day & ", " & time & ", " & total & "$")}
        ' With chkNever the file name is fixed, and it is deleted after reading, so each case sees
        ' only its own line.
        For Each c In cases
            OnForm(Sub(f)
                       f.chkNever.Checked = True
                       f.rCSV.Checked = c.Item1
                       f.rTXT.Checked = Not c.Item1
                       f.chkDescriptors.Checked = c.Item2
                       f.chkAddPercentage.Checked = c.Item2
                       f.chkCores.Checked = c.Item3
                       Raise(f.tmrLog, "OnTick", EventArgs.Empty)
                       Dim logFile As String = Path.Combine(Folder, "cpu_log." & If(c.Item1, "csv", "txt"))
                       Dim line As String = File.ReadAllText(logFile)
                       File.Delete(logFile)
                       ' The written line ends in a newline; the pattern is matched without it,
                       ' and the log entry lacks it, hence the vbNewLine added below.
                       Assert.Matches(c.Item4, line.Replace(vbNewLine, ""))
                       Assert.EndsWith(" - LOGGED: " & line, Newest(f) & vbNewLine)
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Logging_WritesNothingWhereNoFieldIsTicked()
        ' With every field unticked a tick must create no file and add no LOGGED entry.
        OnForm(Sub(f)
                   f.chkDate.Checked = False
                   f.chkTime.Checked = False
                   f.chkTotal.Checked = False
                   f.chkCores.Checked = False
                   Raise(f.tmrLog, "OnTick", EventArgs.Empty)
                   Assert.Empty(Directory.GetFiles(Folder))
                   Assert.DoesNotContain("LOGGED", Newest(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub TrialHour_StopsLoggingAnHourAfterTheWindowOpened()
        StartLogging()
        OnForm(Sub(f)
                   ' The counter taken at load has run on since.
                   Assert.InRange(Seconds_Counter() - f.LOGSTARTTIME, 0.01, 60)
                   f.chkNever.Checked = True
                   ' LOGSTARTTIME is a Seconds_Counter reading: moving it back 3590 s keeps the
                   ' tick inside the hour and a line is written, while 3610 s puts it past the
                   ' hour, so the tick writes nothing and disables both buttons and the timer.
                   f.LOGSTARTTIME = Seconds_Counter() - 3590
                   Raise(f.tmrLog, "OnTick", EventArgs.Empty)
                   Assert.True(File.Exists(Path.Combine(Folder, "cpu_log.txt")))
                   File.Delete(Path.Combine(Folder, "cpu_log.txt"))
                   f.LOGSTARTTIME = Seconds_Counter() - 3610
                   Raise(f.tmrLog, "OnTick", EventArgs.Empty)
                   Assert.False(File.Exists(Path.Combine(Folder, "cpu_log.txt")))
                   Assert.False(f.tmrLog.Enabled)
                   Assert.False(f.Button2.Enabled)
                   Assert.False(f.Button3.Enabled)
                   Assert.EndsWith(" - " & Upgrade, Newest(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub Pause_StopsLogging()
        StartLogging()
        OnForm(Sub(f)
                   ' Pausing turns the timer off and enables Button2 again so logging can restart.
                   f.Button3.PerformClick()
                   Assert.False(f.tmrLog.Enabled)
                   Assert.Equal("Stopped", f.lStatus.Text)
                   Assert.Equal(Color.Maroon, f.lStatus.ForeColor)
                   Assert.True(f.Button2.Enabled)
                   Assert.False(f.Button3.Enabled)
                   Assert.EndsWith(" - Logging Paused.", Newest(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub Select_ShowsAndSavesTheFolderAndStopsLogging()
        ' FullName gives an absolute path, and presetting SelectedPath makes answering OK return
        ' it; the form then adds "\", saves it as basedir and stops logging.
        Dim chosen As String = Directory.CreateDirectory(Path.Combine(Folder, "chosen")).FullName
        StartLogging()
        OnForm(Sub(f) f.FolderBrowserDialog1.SelectedPath = chosen)
        Answering(Sub(f) f.Button4.PerformClick(), "OK")
        OnForm(Sub(f)
                   Assert.Equal(chosen & "\", f.tBase.Text)
                   Assert.Equal(chosen & "\", RegLoad("basedir", ""))
                   Assert.False(f.tmrLog.Enabled)
                   Assert.Equal("Stopped", f.lStatus.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Explore_MakesAndOpensTheFolder()
        Dim before As Integer = OpenedCount()
        OnForm(Sub(f)
                   f.tBase.Text = Folder & "\explore\"
                   ' Explore makes the folder first, then opens it through OPENURL, which on Unix
                   ' swaps backslashes for slashes: Folder & "\explore\" reaches xdg-open as
                   ' Folder & "/explore/".
                   f.Button5.PerformClick()
               End Sub)
        Assert.True(Directory.Exists(Path.Combine(Folder, "explore")))
        Assert.Equal(Folder & "/explore/", OpenedLast(before + 1))
    End Sub

    <Fact>
    Public Sub Frequency_SetsTheLogTimerWithOneSecondForEmptyOrInvalidText()
        OnForm(Sub(f)
                   ' The fourth list entry gives 10000 ms; empty, non-numeric, zero and negative
                   ' text each fall back to 1000 ms.
                   f.FREQ.SelectedIndex = 3
                   Assert.Equal(10000, f.tmrLog.Interval)
                   For Each text As String In {"", "x", "0", "-2"}
                       f.FREQ.Text = text
                       Assert.Equal(1000, f.tmrLog.Interval)
                   Next
                   f.FREQ.Text = "7"
                   ' Typing a value and releasing the key both sets the interval and saves it as
                   ' freq.
                   Raise(f.FREQ, "OnKeyUp", New KeyEventArgs(Keys.D7))
                   Assert.Equal(7000, f.tmrLog.Interval)
                   Assert.Equal("7", RegLoad("freq", ""))
               End Sub)
    End Sub

    <Fact>
    Public Sub SendToTray_HidesTheWindowUntilTheTrayIconIsDoubleClicked()
        OnForm(Sub(f)
                   ' Double-clicking the activity list hides the window to the tray;
                   ' double-clicking the tray icon brings it back.
                   Raise(f.RESULTS, "OnDoubleClick", EventArgs.Empty)
                   Assert.False(f.Visible)
                   Assert.False(f.ShowInTaskbar)
                   Assert.True(f.NotifyIcon1.Visible)
                   Assert.Equal("Minimized to Tray", f.NotifyIcon1.BalloonTipText)
                   Raise(f.NotifyIcon1, "OnDoubleClick", EventArgs.Empty)
                   Assert.True(f.Visible)
                   Assert.True(f.ShowInTaskbar)
                   Assert.False(f.NotifyIcon1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub BuyItNowAndTheFooterLink_OpenTheOrderPage()
        Dim before As Integer = OpenedCount()
        ' The order button and the footer label each open the same page, adding one line apiece to
        ' Opened, hence before + 1 and then before + 2.
        OnForm(Sub(f) f.ORDERBUTTON.PerformClick())
        Assert.Equal("http://www.contoso-labs.example/order/log-cpu-usage", OpenedLast(before + 1))
        OnForm(Sub(f) Raise(f.lblURL, "OnClick", EventArgs.Empty))
        Assert.Equal("http://www.contoso-labs.example/order/log-cpu-usage", OpenedLast(before + 2))
    End Sub

    <Fact>
    Public Sub ActivityList_KeepsTheNewest1000NewestFirst()
        OnForm(Sub(f)
                   ' The welcome entry plus 1000 more makes 1001, so the list drops the oldest and
                   ' keeps 1000, with entry 1 at the bottom, index 999.
                   For i As Integer = 1 To 1000
                       f.Say("entry " & i)
                   Next
                   Assert.Equal(1000, f.RESULTS.Items.Count)
                   Assert.EndsWith(" - entry 1000", Newest(f))
                   Assert.EndsWith(" - entry 1", f.RESULTS.Items(999))
               End Sub)
    End Sub

End Class
