' Runs a Windows Forms CPU monitor and logger. On load it reads processors from WMI
' Win32_Processor into CPUS and starts Timer2. Each Timer2 tick shows total usage from the "%
' Processor Time" counter and, when chkLive is checked, per-core usage from
' Win32_PerfFormattedData_PerfOS_Processor. Button2 checks the base folder, sets tmrLog's interval
' from FREQ and enables it. Each tmrLog tick builds one text or CSV line from the checked options
' and appends it to a file whose name follows the rollover choice. Say prepends timestamped
' messages to RESULTS, and RegSave and RegLoad keep the settings under the keys "basedir" and
' "freq".
Imports System.Management
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Math

Public Class Main

    Public TOTAL_RESULTS As Integer = 0
    ''' <summary>
    ''' Timer2_Tick and tmrLog_Tick both call NextValue on this one counter, so each reading covers
    ''' the time since whichever of them read it last. The first read after creation returns 0.
    ''' </summary>
    Private PerformanceCounter As System.Diagnostics.PerformanceCounter
    ''' <summary>
    ''' Captured once in Main_Load. Because tmrLog_Tick subtracts it for the trial limit, the hour
    ''' counts from form load, not from when logging starts.
    ''' </summary>
    Public LOGSTARTTIME As Double


    ''' <summary>
    ''' End terminates the whole process, so closing this form also stops both timers and takes away
    ''' any tray icon.
    ''' </summary>
    Private Sub Main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub
    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Loading continues past a failed registry read, WMI query or counter creation. A failed
        ' step leaves its control at the designer default.
        On Error Resume Next

        Call INIT_OBRILIN()

        Call Say("Welcome to CPU Logger.")

        Me.tBase.Text = RegLoad("basedir", "C:\CPU Logs\")

        LOGSTARTTIME = Seconds_Counter()

        Call RefreshSystem()
        ' This fires CPUS_SelectedIndexChanged to fill the detail labels. If WMI returned no
        ' processor, the resulting error is skipped.
        Me.CPUS.SelectedIndex = 0

        ' These are preset intervals in seconds. FREQ also accepts typed text, and
        ' UpdateLogFrequency multiplies whatever number it holds by 1000.
        Me.FREQ.Items.Add("1")
        Me.FREQ.Items.Add("2")
        Me.FREQ.Items.Add("5")
        Me.FREQ.Items.Add("10")

        ' Setting Text raises FREQ_TextChanged, so the stored interval is already on tmrLog before
        ' logging is started.
        Me.FREQ.Text = RegLoad("freq", "2")

        Me.PerformanceCounter = New System.Diagnostics.PerformanceCounter("Processor", "% Processor Time", "_Total")
        Me.Timer2.Enabled = True

    End Sub
    ''' <summary>
    ''' Slots are filled from index 1, so slot 0 stays empty and up to 99 processors fit. The list
    ''' text "1 = name" carries that index back to CPUS_SelectedIndexChanged.
    ''' </summary>
    Dim AllCPUs(99) As ManagementObject
    ''' <summary>
    ''' Rebuilds the list on each call. A failed Connect or query here is absorbed by Main_Load's On
    ''' Error Resume Next. Old AllCPUs slots beyond the new count are not cleared, but no list text
    ''' points to them any more.
    ''' </summary>
    Public Sub RefreshSystem()


        Me.CPUS.Items.Clear()

        Dim scope As ManagementScope = New ManagementScope("\\.\root\cimv2")
        scope.Connect()

        Dim query As ObjectQuery = New ObjectQuery("SELECT * FROM Win32_Processor")
        Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher(scope, query)

        Dim mo As ManagementObject
        Dim index As Integer = 0

        For Each mo In searcher.Get()
            index += 1
            Me.AllCPUs(index) = mo
            ' Example: the second processor found becomes item "2 = name", and AllCPUs(2) holds
            ' its object.
            Me.CPUS.Items.Add(index & " = " & mo("Name"))
        Next

    End Sub

    Private Sub lblURL_Click(sender As System.Object, e As System.EventArgs) Handles lblURL.Click
        Call OPEN_ORDERING_URL()
    End Sub

    Private Sub ORDERBUTTON_Click(sender As System.Object, e As System.EventArgs) Handles ORDERBUTTON.Click
        Call OPEN_ORDERING_URL()
    End Sub

    ''' <summary>
    ''' The newest message goes on top. When the count reaches 1001, the item at index 1000, which
    ''' is the oldest, is removed, so the list holds at most 1000 entries. DoEvents repaints the
    ''' list at once, but it also lets other queued events run inside this call.
    ''' </summary>
    Public Sub Say(ByVal s As String)
        On Error Resume Next
        Dim limit As Integer
        Me.RESULTS.Items.Insert(0, TimeOfDay.ToLongTimeString & " - " & s)
        limit = 1000
        If Me.RESULTS.Items.Count > limit Then
            Me.RESULTS.Items.RemoveAt(limit)
        End If
        Application.DoEvents()
    End Sub

    Private Sub RESULTS_DoubleClick(sender As Object, e As EventArgs) Handles RESULTS.DoubleClick
        ' Double-clicking the message list acts like Button1 and sends the window to the tray.
        Me.Button1.PerformClick()
    End Sub
    Private Sub RESULTS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RESULTS.SelectedIndexChanged

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        ' CInt rounds the float reading, so 37.6 shows as 38. The label refreshes on every Timer2
        ' tick, whether or not logging is on.
        Me.lUsage.Text = CInt(Me.PerformanceCounter.NextValue) & "%"

        If Me.chkLive.Checked = True Then
            Dim searcher As New Management.ManagementObjectSearcher _
                 ("select * from Win32_PerfFormattedData_PerfOS_Processor")

            Dim results As ManagementObjectCollection = searcher.Get
            ' ToList enumerates the rows and reads Name and PercentProcessorTime now, before the
            ' collection is disposed on the next line.
            Dim query = (From mo As ManagementObject In results Select New With {.Name = mo("Name"), .Usage = mo("PercentProcessorTime")}).ToList
            results.Dispose()
            searcher.Dispose()
            Application.DoEvents()
            Dim k As String = ""
            Dim v As String = ""

            ' CORES is cleared and refilled on every tick, so it always shows only the latest
            ' query, with rows in the form "name = value%".
            Me.CORES.Items.Clear()
            For i As Integer = 0 To query.Count - 1
                k = query.Item(i).Name
                v = query.Item(i).Usage
                Me.CORES.Items.Add(k & " = " & v & "%")
            Next

        End If

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Trial builds only show a notice here. Execution continues and logging still starts, and
        ' tmrLog_Tick enforces the hour cap later.
        If IS_TRIAL_VERSION = True Then
            If MsgBox("Upgrade to enable logging for more than 1 hour.", vbYesNo + vbInformation, "Notice") = vbYes Then
                Call OPEN_ORDERING_URL()
            End If
            Call Say("Upgrade to enable logging for more than 1 hour.")
        End If

        Dim folder As String = ""

        folder = Me.tBase.Text
        folder = folder & "\"
        folder = ReplaceAnyCase(folder, "\\", "\")
        Call MakeADir(folder)

        ' The check comes after MakeADir, so the error box appears only when the folder still
        ' cannot be found. Logging then stays off.
        If Directory.Exists(folder) = False Then
            MsgBox("Base Directory not found!" & vbNewLine & vbNewLine & folder, vbCritical, "Error")
            Exit Sub
        End If

        ' The interval is applied again and FREQ is saved here, so the current text takes effect
        ' at start even if no key event saved it.
        Call UpdateLogFrequency()
        RegSave("freq", Me.FREQ.Text)

        ' StopLog reverses exactly these four settings.
        Me.tmrLog.Enabled = True
        Me.lStatus.Text = "Logging Enabled"
        Me.lStatus.ForeColor = Color.Green
        Me.Button2.Enabled = False
        Me.Button3.Enabled = True

        Call Say("Logging Started.")
    End Sub

    Private Sub CPUS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CPUS.SelectedIndexChanged
        On Error Resume Next
        ' Text without "=" is skipped, such as an empty selection after CPUS has been cleared.
        If InStr(Me.CPUS.Text, "=") = 0 Then Exit Sub
        ' Val ignores the spaces and non-numeric text after the number, so a field of "2 " gives
        ' 2, which selects AllCPUs(2).
        Dim index As Integer = Val(Trim(Get_Part(Me.CPUS.Text, "=", 1)))
        ' If the slot is empty or out of range, these reads fail, and On Error Resume Next leaves
        ' the labels unchanged.
        Me.lProc.Text = AllCPUs(index)("Name")
        Me.lManufacturer.Text = AllCPUs(index)("Manufacturer")
        Me.lFrequency.Text = AllCPUs(index)("MaxClockSpeed") & " MHz"
        Me.lLogical.Text = AllCPUs(index)("NumberOfLogicalProcessors")
        Me.lCores.Text = AllCPUs(index)("NumberOfCores")

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        On Error Resume Next

        If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            Me.tBase.Text = FolderBrowserDialog1.SelectedPath & "\"
            ' Picking a new folder while logging stops the log. Logging must then be restarted
            ' with Button2, which checks the new folder.
            If Me.tmrLog.Enabled = True Then Call StopLog()
            RegSave("basedir", Me.tBase.Text)
        End If

    End Sub

    ''' <summary>
    ''' CPUS and CORES have no border, so a 2-pixel band in each control's own back colour is drawn
    ''' around them and Panel2.
    ''' </summary>
    Private Sub Main_Paint(ByVal sender As System.Object, ByVal e As PaintEventArgs) Handles Me.Paint
        On Error Resume Next

        ' The brush is disposed and recreated for each control, because each band uses that
        ' control's own colour.
        Dim bgBrush As Brush = New SolidBrush(Me.CPUS.BackColor)
        Dim gutterWidth As Integer = 2
        ' The rectangle is in form coordinates and starts 2 px left of and above the control. With
        ' a client width of 200 it spans 204 px, and the control painted over it leaves only the 2
        ' px band visible.
        e.Graphics.FillRectangle(bgBrush, _
                                 Me.CPUS.Left - gutterWidth, _
                                 Me.CPUS.Top - gutterWidth, _
                                 Me.CPUS.ClientRectangle.Width + (gutterWidth * 2), _
                                 Me.CPUS.ClientRectangle.Height + (gutterWidth * 2))

        bgBrush.Dispose()
        bgBrush = New SolidBrush(Me.CORES.BackColor)

        e.Graphics.FillRectangle(bgBrush, _
                                 Me.CORES.Left - gutterWidth, _
                                 Me.CORES.Top - gutterWidth, _
                                 Me.CORES.ClientRectangle.Width + (gutterWidth * 2), _
                                 Me.CORES.ClientRectangle.Height + (gutterWidth * 2))


        bgBrush.Dispose()
        bgBrush = New SolidBrush(Me.Panel2.BackColor)

        e.Graphics.FillRectangle(bgBrush, _
                                 Me.Panel2.Left - gutterWidth, _
                                 Me.Panel2.Top - gutterWidth, _
                                 Me.Panel2.ClientRectangle.Width + (gutterWidth * 2), _
                                 Me.Panel2.ClientRectangle.Height + (gutterWidth * 2))
        bgBrush.Dispose()


    End Sub



    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    End Sub



    ''' <summary>
    ''' The form is hidden and removed from the taskbar. NotifyIcon1_DoubleClick is what brings it
    ''' back.
    ''' </summary>
    Public Sub SendToTray()
        On Error Resume Next
        Me.NotifyIcon1.Visible = True
        Me.NotifyIcon1.Icon = Me.Icon
        Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipTitle = APP_NAME
        Me.NotifyIcon1.BalloonTipText = "Minimized to Tray"
        ' The argument is the balloon timeout in milliseconds.
        Me.NotifyIcon1.ShowBalloonTip(1000)
        Me.Hide()
        Me.ShowInTaskbar = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call SendToTray()
    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
        ' This undoes SendToTray in reverse and hides the tray icon again.
        Me.ShowInTaskbar = True
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
    End Sub


    Private Sub FREQ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FREQ.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Val reads the leading number, so "5" gives 5000 ms and "2.5" gives 2500. Zero, negative or
    ''' non-numeric text gives 0 or less, which becomes 1000. Too large a value such as "99999999"
    ''' overflows Integer, the failed assignment is skipped and interval stays 0, which also becomes
    ''' 1000, so the timer never gets an interval below 1.
    ''' </summary>
    Public Sub UpdateLogFrequency()
        On Error Resume Next
        Dim interval As Integer = (Val(Me.FREQ.Text) * 1000)
        If interval <= 0 Then interval = 1000
        Me.tmrLog.Interval = interval
    End Sub

    Private Sub FREQ_KeyUp(sender As Object, e As KeyEventArgs) Handles FREQ.KeyUp
        On Error Resume Next
        ' Saved on every key release, so a typed value is kept even if logging never starts.
        RegSave("freq", Me.FREQ.Text)
    End Sub

    Private Sub FREQ_TextChanged(sender As Object, e As EventArgs) Handles FREQ.TextChanged
        ' Every text change is applied at once, even while tmrLog is running.
        UpdateLogFrequency()
    End Sub

    ''' <summary>
    ''' LOGSTARTTIME and the file naming are untouched, so Button2 resumes appending to the same
    ''' files.
    ''' </summary>
    Public Sub StopLog()
        On Error Resume Next
        Me.tmrLog.Enabled = False
        Me.lStatus.Text = "Stopped"
        Me.lStatus.ForeColor = Color.Maroon
        Me.Button2.Enabled = True
        Me.Button3.Enabled = False
        Call Say("Logging Paused.")
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Call StopLog()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        On Error Resume Next
        ' Creating the folder first lets OPENURL open it before any log has been written.
        Call MakeADir(Me.tBase.Text)
        Call OPENURL(Me.tBase.Text)
    End Sub

    Private Sub tmrLog_Tick(sender As Object, e As EventArgs) Handles tmrLog.Tick
        On Error Resume Next
        Dim thistime As Integer

        If IS_TRIAL_VERSION = True Then
            thistime = Seconds_Counter() - LOGSTARTTIME
            ' After 3600 seconds the timer and both buttons are disabled, so logging cannot be
            ' restarted in this session.
            If thistime > 3600 Then
                Call Say("Upgrade to enable logging for more than 1 hour.")
                Me.tmrLog.Enabled = False
                Me.Button3.Enabled = False
                Me.Button2.Enabled = False
                Exit Sub
            End If
        End If

        Dim filename As String = ""

        ' A backslash is appended because tBase may or may not already end in one. Doubled
        ' separators are collapsed on the next step.
        Dim filepath As String = Me.tBase.Text & "\"
        Dim extension As String = "txt"
        If Me.rCSV.Checked Then extension = "csv"

        filepath = ReplaceAnyCase(filepath, "\\", "\")

        ' chkDaily gives one file per day and chkNever one cpu_log file. Otherwise the name joins
        ' date and hour with "_", so each hour gets its own file.
        If Me.chkDaily.Checked = True Then
            filename = Date_String()

        Else

            If Me.chkNever.Checked = True Then
                filename = "cpu_log"
            Else
                filename = Date_String() & "_" & Hour_String()
            End If


        End If
        Dim logLine As String = ""
        filename = filename & "." & extension
        filepath = filepath & filename


        ' The extension selects the format: fields separated by spaces for txt, by commas for csv.
        If extension = "txt" Then
            If Me.chkDate.Checked = True Then
                logLine = logLine & Date_String_Div() & " "
            End If
            If Me.chkTime.Checked = True Then
                logLine = logLine & Time_String_Div() & " "
            End If

            If Me.chkTotal.Checked = True Then
                If Me.chkDescriptors.Checked = True Then
                    logLine = logLine & "Total: "
                End If

                ' With descriptors and the percent sign on, a text line reads like "date time
                ' Total: 37% name: 12% ...".
                logLine = logLine & CInt(Me.PerformanceCounter.NextValue) & PercentSymbol() & " "
            End If

            If Me.chkCores.Checked = True Then

                ' The per-core query runs again here, so the logged values come from this tick and
                ' not from Timer2's last reading.
                Dim searcher As New Management.ManagementObjectSearcher _
                   ("select * from Win32_PerfFormattedData_PerfOS_Processor")

                Dim results As ManagementObjectCollection = searcher.Get
                Dim query = (From mo As ManagementObject In results Select New With {.Name = mo("Name"), .Usage = mo("PercentProcessorTime")}).ToList
                results.Dispose()
                searcher.Dispose()
                Application.DoEvents()
                Dim k As String = ""
                Dim v As String = ""


                For i As Integer = 0 To query.Count - 1
                    k = query.Item(i).Name
                    v = query.Item(i).Usage
                    If Me.chkDescriptors.Checked = True Then logLine = logLine & k & ": "
                    logLine = logLine & v & PercentSymbol() & " "
                Next

            End If

        Else

            If Me.chkDate.Checked = True Then
                logLine = logLine & Date_String_Div() & ", "
            End If
            If Me.chkTime.Checked = True Then
                logLine = logLine & Time_String_Div() & ", "
            End If

            If Me.chkTotal.Checked = True Then
                If Me.chkDescriptors.Checked = True Then
                    ' With descriptors, each CSV label is a field of its own before its value, so
                    ' a line has twice as many columns as without them.
                    logLine = logLine & "Total,"
                End If

                logLine = logLine & CInt(Me.PerformanceCounter.NextValue) & PercentSymbol() & ", "
            End If

            If Me.chkCores.Checked = True Then

                Dim searcher As New Management.ManagementObjectSearcher _
                   ("select * from Win32_PerfFormattedData_PerfOS_Processor")

                Dim results As ManagementObjectCollection = searcher.Get
                Dim query = (From mo As ManagementObject In results Select New With {.Name = mo("Name"), .Usage = mo("PercentProcessorTime")}).ToList
                results.Dispose()
                searcher.Dispose()
                Application.DoEvents()
                Dim k As String = ""
                Dim v As String = ""


                For i As Integer = 0 To query.Count - 1
                    k = query.Item(i).Name
                    v = query.Item(i).Usage
                    If Me.chkDescriptors.Checked = True Then logLine = logLine & k & ","
                    logLine = logLine & v & PercentSymbol() & ", "
                Next
            End If

        End If

        ' Each field leaves a trailing separator. For CSV, "37%, 12%, " trims to "37%, 12%," and
        ' the final comma is then removed, leaving "37%, 12%".
        logLine = Trim(logLine)
        If Last_Char(logLine) = "," Then logLine = Rem_Last_Char(logLine)

        ' Nothing is written when every field option is unchecked.
        If Trim(logLine) = "" Then Exit Sub
        Call Say("LOGGED: " & logLine)
        ' The file path is worked out on every tick, so a new hour or day starts a new file with
        ' no other step.
        Call SaveTextToFile(logLine & vbNewLine, filepath, "", True, False)

    End Sub

    ''' <summary>
    ''' Both formats call this, so chkAddPercentage controls the unit on every logged number.
    ''' </summary>
    Public Function PercentSymbol() As String

        If Me.chkAddPercentage.Checked = True Then Return "%"
        Return ""

    End Function
    Private Sub chkCores_CheckedChanged(sender As Object, e As EventArgs) Handles chkCores.CheckedChanged

    End Sub

End Class
