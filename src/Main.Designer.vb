<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.ICO = New System.Windows.Forms.PictureBox()
        Me.ORDERBUTTON = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RESULTS = New System.Windows.Forms.ListBox()
        Me.lblShortDesc = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblLogFiles = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.CPUS = New System.Windows.Forms.ListBox()
        Me.lProc = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lManufacturer = New System.Windows.Forms.Label()
        Me.lFrequency = New System.Windows.Forms.Label()
        Me.lLogical = New System.Windows.Forms.Label()
        Me.lCores = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lUsage = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CORES = New System.Windows.Forms.ListBox()
        Me.rCSV = New System.Windows.Forms.RadioButton()
        Me.rTXT = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tBase = New System.Windows.Forms.TextBox()
        Me.chkDaily = New System.Windows.Forms.RadioButton()
        Me.chkHourly = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FREQ = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.chkTime = New System.Windows.Forms.CheckBox()
        Me.chkTotal = New System.Windows.Forms.CheckBox()
        Me.chkCores = New System.Windows.Forms.CheckBox()
        Me.chkLive = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkNever = New System.Windows.Forms.RadioButton()
        Me.lStatus = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tmrLog = New System.Windows.Forms.Timer(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.chkAddPercentage = New System.Windows.Forms.CheckBox()
        Me.chkDescriptors = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        CType(Me.ICO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblURL)
        Me.Panel1.Controls.Add(Me.lblCopyright)
        Me.Panel1.Location = New System.Drawing.Point(15, 497)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 34)
        Me.Panel1.TabIndex = 0
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblURL.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblURL.Location = New System.Drawing.Point(533, 11)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(213, 13)
        Me.lblURL.TabIndex = 1
        Me.lblURL.Text = "https://obrilinsoftware.com"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(10, 11)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(224, 13)
        Me.lblCopyright.TabIndex = 0
        Me.lblCopyright.Text = "Copyright © ObriLin Software"
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.White
        Me.lblTITLE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITLE.Location = New System.Drawing.Point(65, 8)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(171, 24)
        Me.lblTITLE.TabIndex = 1
        Me.lblTITLE.Text = "Application Title"
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.White
        Me.lblLine.Location = New System.Drawing.Point(-39, -1)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(1020, 53)
        Me.lblLine.TabIndex = 2
        '
        'ICO
        '
        Me.ICO.Image = CType(resources.GetObject("ICO.Image"), System.Drawing.Image)
        Me.ICO.Location = New System.Drawing.Point(5, 2)
        Me.ICO.Name = "ICO"
        Me.ICO.Size = New System.Drawing.Size(45, 45)
        Me.ICO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ICO.TabIndex = 3
        Me.ICO.TabStop = False
        '
        'ORDERBUTTON
        '
        Me.ORDERBUTTON.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ORDERBUTTON.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ORDERBUTTON.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ORDERBUTTON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ORDERBUTTON.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ORDERBUTTON.Location = New System.Drawing.Point(661, 10)
        Me.ORDERBUTTON.Name = "ORDERBUTTON"
        Me.ORDERBUTTON.Size = New System.Drawing.Size(110, 30)
        Me.ORDERBUTTON.TabIndex = 4
        Me.ORDERBUTTON.Text = "Buy it Now"
        Me.ORDERBUTTON.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-14, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1020, 1)
        Me.Label1.TabIndex = 5
        '
        'RESULTS
        '
        Me.RESULTS.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RESULTS.FormattingEnabled = True
        Me.RESULTS.ItemHeight = 12
        Me.RESULTS.Location = New System.Drawing.Point(12, 439)
        Me.RESULTS.Name = "RESULTS"
        Me.RESULTS.Size = New System.Drawing.Size(802, 52)
        Me.RESULTS.TabIndex = 6
        '
        'lblShortDesc
        '
        Me.lblShortDesc.AutoSize = True
        Me.lblShortDesc.BackColor = System.Drawing.Color.White
        Me.lblShortDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShortDesc.Location = New System.Drawing.Point(66, 33)
        Me.lblShortDesc.Name = "lblShortDesc"
        Me.lblShortDesc.Size = New System.Drawing.Size(82, 14)
        Me.lblShortDesc.TabIndex = 13
        Me.lblShortDesc.Text = "Application Title"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(642, 386)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(170, 47)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Start Logging"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lblLogFiles
        '
        Me.lblLogFiles.AutoSize = True
        Me.lblLogFiles.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogFiles.Location = New System.Drawing.Point(21, 21)
        Me.lblLogFiles.Name = "lblLogFiles"
        Me.lblLogFiles.Size = New System.Drawing.Size(72, 16)
        Me.lblLogFiles.TabIndex = 15
        Me.lblLogFiles.Text = "Log Files"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'CPUS
        '
        Me.CPUS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CPUS.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CPUS.FormattingEnabled = True
        Me.CPUS.IntegralHeight = False
        Me.CPUS.ItemHeight = 14
        Me.CPUS.Location = New System.Drawing.Point(15, 100)
        Me.CPUS.Name = "CPUS"
        Me.CPUS.Size = New System.Drawing.Size(333, 108)
        Me.CPUS.TabIndex = 17
        '
        'lProc
        '
        Me.lProc.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProc.Location = New System.Drawing.Point(354, 66)
        Me.lProc.Name = "lProc"
        Me.lProc.Size = New System.Drawing.Size(336, 31)
        Me.lProc.TabIndex = 18
        Me.lProc.Text = "Loading"
        Me.lProc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Manufacturer:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Clock Frequency:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Logical Processors:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Total Cores:"
        '
        'lManufacturer
        '
        Me.lManufacturer.AutoSize = True
        Me.lManufacturer.Location = New System.Drawing.Point(156, 11)
        Me.lManufacturer.Name = "lManufacturer"
        Me.lManufacturer.Size = New System.Drawing.Size(51, 13)
        Me.lManufacturer.TabIndex = 23
        Me.lManufacturer.Text = "Loading"
        '
        'lFrequency
        '
        Me.lFrequency.AutoSize = True
        Me.lFrequency.Location = New System.Drawing.Point(156, 31)
        Me.lFrequency.Name = "lFrequency"
        Me.lFrequency.Size = New System.Drawing.Size(51, 13)
        Me.lFrequency.TabIndex = 24
        Me.lFrequency.Text = "Loading"
        '
        'lLogical
        '
        Me.lLogical.AutoSize = True
        Me.lLogical.Location = New System.Drawing.Point(156, 51)
        Me.lLogical.Name = "lLogical"
        Me.lLogical.Size = New System.Drawing.Size(51, 13)
        Me.lLogical.TabIndex = 25
        Me.lLogical.Text = "Loading"
        '
        'lCores
        '
        Me.lCores.AutoSize = True
        Me.lCores.Location = New System.Drawing.Point(156, 71)
        Me.lCores.Name = "lCores"
        Me.lCores.Size = New System.Drawing.Size(51, 13)
        Me.lCores.TabIndex = 26
        Me.lCores.Text = "Loading"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lCores)
        Me.Panel2.Controls.Add(Me.lLogical)
        Me.Panel2.Controls.Add(Me.lFrequency)
        Me.Panel2.Controls.Add(Me.lManufacturer)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(354, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(318, 108)
        Me.Panel2.TabIndex = 27
        '
        'lUsage
        '
        Me.lUsage.AutoSize = True
        Me.lUsage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lUsage.Location = New System.Drawing.Point(111, 72)
        Me.lUsage.Name = "lUsage"
        Me.lUsage.Size = New System.Drawing.Size(23, 16)
        Me.lUsage.TabIndex = 28
        Me.lUsage.Text = "..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Total Usage:"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(363, 386)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 47)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Send to Tray"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 16)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Output Format"
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(515, 386)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(121, 47)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "Pause"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(675, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 16)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Threads"
        '
        'CORES
        '
        Me.CORES.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CORES.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CORES.FormattingEnabled = True
        Me.CORES.IntegralHeight = False
        Me.CORES.Location = New System.Drawing.Point(678, 100)
        Me.CORES.Name = "CORES"
        Me.CORES.Size = New System.Drawing.Size(135, 108)
        Me.CORES.TabIndex = 33
        '
        'rCSV
        '
        Me.rCSV.AutoSize = True
        Me.rCSV.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rCSV.Location = New System.Drawing.Point(13, 28)
        Me.rCSV.Name = "rCSV"
        Me.rCSV.Size = New System.Drawing.Size(105, 20)
        Me.rCSV.TabIndex = 35
        Me.rCSV.Text = "Excel (.csv)"
        Me.rCSV.UseVisualStyleBackColor = True
        '
        'rTXT
        '
        Me.rTXT.AutoSize = True
        Me.rTXT.Checked = True
        Me.rTXT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rTXT.Location = New System.Drawing.Point(13, 7)
        Me.rTXT.Name = "rTXT"
        Me.rTXT.Size = New System.Drawing.Size(125, 20)
        Me.rTXT.TabIndex = 34
        Me.rTXT.TabStop = True
        Me.rTXT.Text = "Text List (.txt)"
        Me.rTXT.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(135, 329)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 12)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Output Directory"
        '
        'tBase
        '
        Me.tBase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBase.Location = New System.Drawing.Point(134, 344)
        Me.tBase.Multiline = True
        Me.tBase.Name = "tBase"
        Me.tBase.ReadOnly = True
        Me.tBase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tBase.Size = New System.Drawing.Size(680, 36)
        Me.tBase.TabIndex = 37
        '
        'chkDaily
        '
        Me.chkDaily.AutoSize = True
        Me.chkDaily.Location = New System.Drawing.Point(24, 70)
        Me.chkDaily.Name = "chkDaily"
        Me.chkDaily.Size = New System.Drawing.Size(54, 17)
        Me.chkDaily.TabIndex = 38
        Me.chkDaily.Text = "Daily"
        Me.chkDaily.UseVisualStyleBackColor = True
        '
        'chkHourly
        '
        Me.chkHourly.AutoSize = True
        Me.chkHourly.Checked = True
        Me.chkHourly.Location = New System.Drawing.Point(24, 49)
        Me.chkHourly.Name = "chkHourly"
        Me.chkHourly.Size = New System.Drawing.Size(62, 17)
        Me.chkHourly.TabIndex = 39
        Me.chkHourly.TabStop = True
        Me.chkHourly.Text = "Hourly"
        Me.chkHourly.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(198, 235)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(146, 16)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Logging Frequency"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(276, 267)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 16)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "second(s)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FREQ
        '
        Me.FREQ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FREQ.FormattingEnabled = True
        Me.FREQ.Location = New System.Drawing.Point(201, 264)
        Me.FREQ.Name = "FREQ"
        Me.FREQ.Size = New System.Drawing.Size(69, 24)
        Me.FREQ.TabIndex = 44
        Me.FREQ.Text = "2"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(12, 344)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(117, 36)
        Me.Button4.TabIndex = 45
        Me.Button4.Text = "Select"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'chkDate
        '
        Me.chkDate.AutoSize = True
        Me.chkDate.Checked = True
        Me.chkDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDate.Location = New System.Drawing.Point(534, 284)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(77, 17)
        Me.chkDate.TabIndex = 46
        Me.chkDate.Text = "Log Date"
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'chkTime
        '
        Me.chkTime.AutoSize = True
        Me.chkTime.Checked = True
        Me.chkTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTime.Location = New System.Drawing.Point(534, 305)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(78, 17)
        Me.chkTime.TabIndex = 47
        Me.chkTime.Text = "Log Time"
        Me.chkTime.UseVisualStyleBackColor = True
        '
        'chkTotal
        '
        Me.chkTotal.AutoSize = True
        Me.chkTotal.Checked = True
        Me.chkTotal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTotal.Location = New System.Drawing.Point(383, 263)
        Me.chkTotal.Name = "chkTotal"
        Me.chkTotal.Size = New System.Drawing.Size(117, 17)
        Me.chkTotal.TabIndex = 48
        Me.chkTotal.Text = "Log Total Usage"
        Me.chkTotal.UseVisualStyleBackColor = True
        '
        'chkCores
        '
        Me.chkCores.AutoSize = True
        Me.chkCores.Location = New System.Drawing.Point(383, 284)
        Me.chkCores.Name = "chkCores"
        Me.chkCores.Size = New System.Drawing.Size(114, 17)
        Me.chkCores.TabIndex = 49
        Me.chkCores.Text = "Log All Threads"
        Me.chkCores.UseVisualStyleBackColor = True
        '
        'chkLive
        '
        Me.chkLive.AutoSize = True
        Me.chkLive.Location = New System.Drawing.Point(749, 72)
        Me.chkLive.Name = "chkLive"
        Me.chkLive.Size = New System.Drawing.Size(68, 17)
        Me.chkLive.TabIndex = 50
        Me.chkLive.Text = "Monitor"
        Me.chkLive.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rCSV)
        Me.Panel3.Controls.Add(Me.rTXT)
        Me.Panel3.Location = New System.Drawing.Point(17, 256)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(148, 58)
        Me.Panel3.TabIndex = 51
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.chkNever)
        Me.Panel4.Controls.Add(Me.chkHourly)
        Me.Panel4.Controls.Add(Me.chkDaily)
        Me.Panel4.Controls.Add(Me.lblLogFiles)
        Me.Panel4.Location = New System.Drawing.Point(658, 214)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(152, 124)
        Me.Panel4.TabIndex = 52
        '
        'chkNever
        '
        Me.chkNever.AutoSize = True
        Me.chkNever.Location = New System.Drawing.Point(24, 91)
        Me.chkNever.Name = "chkNever"
        Me.chkNever.Size = New System.Drawing.Size(59, 17)
        Me.chkNever.TabIndex = 40
        Me.chkNever.Text = "Never"
        Me.chkNever.UseVisualStyleBackColor = True
        '
        'lStatus
        '
        Me.lStatus.BackColor = System.Drawing.Color.White
        Me.lStatus.Font = New System.Drawing.Font("Verdana", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStatus.ForeColor = System.Drawing.Color.Maroon
        Me.lStatus.Location = New System.Drawing.Point(134, 387)
        Me.lStatus.Name = "lStatus"
        Me.lStatus.Size = New System.Drawing.Size(223, 45)
        Me.lStatus.TabIndex = 53
        Me.lStatus.Text = "Idle"
        Me.lStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'tmrLog
        '
        Me.tmrLog.Interval = 1000
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(12, 386)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(117, 47)
        Me.Button5.TabIndex = 54
        Me.Button5.Text = "Explore"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'chkAddPercentage
        '
        Me.chkAddPercentage.AutoSize = True
        Me.chkAddPercentage.Checked = True
        Me.chkAddPercentage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddPercentage.Location = New System.Drawing.Point(383, 307)
        Me.chkAddPercentage.Name = "chkAddPercentage"
        Me.chkAddPercentage.Size = New System.Drawing.Size(111, 17)
        Me.chkAddPercentage.TabIndex = 55
        Me.chkAddPercentage.Text = "Add % Symbol"
        Me.chkAddPercentage.UseVisualStyleBackColor = True
        '
        'chkDescriptors
        '
        Me.chkDescriptors.AutoSize = True
        Me.chkDescriptors.Checked = True
        Me.chkDescriptors.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDescriptors.Location = New System.Drawing.Point(534, 263)
        Me.chkDescriptors.Name = "chkDescriptors"
        Me.chkDescriptors.Size = New System.Drawing.Size(117, 17)
        Me.chkDescriptors.TabIndex = 56
        Me.chkDescriptors.Text = "Add Descriptors"
        Me.chkDescriptors.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(826, 543)
        Me.Controls.Add(Me.chkDescriptors)
        Me.Controls.Add(Me.chkAddPercentage)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.lStatus)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.chkLive)
        Me.Controls.Add(Me.chkCores)
        Me.Controls.Add(Me.chkTotal)
        Me.Controls.Add(Me.chkTime)
        Me.Controls.Add(Me.chkDate)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.FREQ)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tBase)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CORES)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lUsage)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lProc)
        Me.Controls.Add(Me.CPUS)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lblShortDesc)
        Me.Controls.Add(Me.RESULTS)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ORDERBUTTON)
        Me.Controls.Add(Me.ICO)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblLine)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Word List"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ICO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents ICO As System.Windows.Forms.PictureBox
    Friend WithEvents ORDERBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RESULTS As System.Windows.Forms.ListBox
    Friend WithEvents lblShortDesc As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblLogFiles As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents CPUS As System.Windows.Forms.ListBox
    Friend WithEvents lProc As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lManufacturer As System.Windows.Forms.Label
    Friend WithEvents lFrequency As System.Windows.Forms.Label
    Friend WithEvents lLogical As System.Windows.Forms.Label
    Friend WithEvents lCores As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lUsage As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CORES As System.Windows.Forms.ListBox
    Friend WithEvents rCSV As System.Windows.Forms.RadioButton
    Friend WithEvents rTXT As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tBase As System.Windows.Forms.TextBox
    Friend WithEvents chkDaily As System.Windows.Forms.RadioButton
    Friend WithEvents chkHourly As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FREQ As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents chkDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkTotal As System.Windows.Forms.CheckBox
    Friend WithEvents chkCores As System.Windows.Forms.CheckBox
    Friend WithEvents chkLive As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lStatus As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents tmrLog As System.Windows.Forms.Timer
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents chkAddPercentage As System.Windows.Forms.CheckBox
    Friend WithEvents chkNever As System.Windows.Forms.RadioButton
    Friend WithEvents chkDescriptors As System.Windows.Forms.CheckBox

End Class
