Partial Class mainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'CBDirectCall
        '
        Me.CBDirectCall.Text = "Direct Call"
        Me.CBDirectCall.UseVisualStyleBackColor = True
        '
        'CBHome2
        '
        Me.CBHome2.AutoSize = True
        Me.CBHome2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBHome2.ImageKey = My.Resources.LangRes.Communication
        Me.CBHome2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBHome2.Location = New System.Drawing.Point(7, 48)
        Me.CBHome2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBHome2.Name = "CBHome2"
        Me.CBHome2.Size = New System.Drawing.Size(162, 28)
        Me.CBHome2.TabIndex = 110
        Me.CBHome2.Text = "Home2 present"
        Me.CBHome2.UseVisualStyleBackColor = True
        '
        'CBRFID
        '
        Me.CBRFID.AutoSize = True
        Me.CBRFID.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBRFID.ImageKey = My.Resources.LangRes.Communication
        Me.CBRFID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBRFID.Location = New System.Drawing.Point(307, 22)
        Me.CBRFID.Margin = New System.Windows.Forms.Padding(4)
        Me.CBRFID.Name = "CBRFID"
        Me.CBRFID.Size = New System.Drawing.Size(148, 28)
        Me.CBRFID.TabIndex = 111
        Me.CBRFID.Text = "RFID enabled"
        Me.CBRFID.UseVisualStyleBackColor = True
        '
        'GB4212Settings
        '
        Me.GB4212Settings.Controls.Add(Me.NUDLCDContrast)
        Me.GB4212Settings.Controls.Add(Me.LaLCDContrast)
        Me.GB4212Settings.Controls.Add(Me.TB4312BellUser)
        Me.GB4212Settings.Controls.Add(Me.La4312BellUser)
        Me.GB4212Settings.Controls.Add(Me.LaSpeechPlayback4212)
        Me.GB4212Settings.Controls.Add(Me.LaMasterSlave4212)
        Me.GB4212Settings.Controls.Add(Me.CBMasterSlave4212)
        Me.GB4212Settings.Controls.Add(Me.LaDoorNo4212)
        Me.GB4212Settings.Controls.Add(Me.CBDoorNo4212)
        Me.GB4212Settings.Controls.Add(Me.CB4212LockCommand)
        Me.GB4212Settings.Controls.Add(Me.CBSpeechPlayback4212)
        Me.GB4212Settings.Controls.Add(Me.La4212LockCommand)
        Me.GB4212Settings.Controls.Add(Me.LaDoorMode4212)
        Me.GB4212Settings.Controls.Add(Me.LaProxType)
        Me.GB4212Settings.Controls.Add(Me.CBDoorMode4212)
        Me.GB4212Settings.Controls.Add(Me.CBProxType)
        Me.GB4212Settings.Controls.Add(Me.LaLanguage4212)
        Me.GB4212Settings.Controls.Add(Me.LaFobBytes)
        Me.GB4212Settings.Controls.Add(Me.CBLanguage4212)
        Me.GB4212Settings.Controls.Add(Me.CBFobBytes)
        Me.GB4212Settings.Controls.Add(Me.LaDateFormat)
        Me.GB4212Settings.Controls.Add(Me.LaWiegand)
        Me.GB4212Settings.Controls.Add(Me.CBDateFormat)
        Me.GB4212Settings.Controls.Add(Me.CBWiegand)
        Me.GB4212Settings.Controls.Add(Me.LaMode)
        Me.GB4212Settings.Controls.Add(Me.CBMode)
        Me.GB4212Settings.Controls.Add(Me.LaSecurityLevel)
        Me.GB4212Settings.Controls.Add(Me.CBSecurityLevel)
        Me.GB4212Settings.Location = New System.Drawing.Point(572, 9)
        Me.GB4212Settings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212Settings.Name = "GB4212Settings"
        Me.GB4212Settings.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212Settings.Size = New System.Drawing.Size(465, 590)
        Me.GB4212Settings.TabIndex = 203
        Me.GB4212Settings.TabStop = False
        Me.GB4212Settings.Text = "SETTINGS"
        '
        'NUDLCDContrast
        '
        Me.NUDLCDContrast.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUDLCDContrast.Location = New System.Drawing.Point(191, 560)
        Me.NUDLCDContrast.Margin = New System.Windows.Forms.Padding(4)
        Me.NUDLCDContrast.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDLCDContrast.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDLCDContrast.Name = "NUDLCDContrast"
        Me.NUDLCDContrast.Size = New System.Drawing.Size(244, 29)
        Me.NUDLCDContrast.TabIndex = 202
        Me.NUDLCDContrast.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'LaLCDContrast
        '
        Me.LaLCDContrast.AutoSize = True
        Me.LaLCDContrast.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaLCDContrast.ImageKey = My.Resources.LangRes.Communication
        Me.LaLCDContrast.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLCDContrast.Location = New System.Drawing.Point(13, 560)
        Me.LaLCDContrast.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLCDContrast.Name = "LaLCDContrast"
        Me.LaLCDContrast.Size = New System.Drawing.Size(131, 20)
        Me.LaLCDContrast.TabIndex = 201
        Me.LaLCDContrast.Text = "Screen Contrast"
        Me.ToolTip1.SetToolTip(Me.LaLCDContrast, "4212: Firmware 3.3.0 or later only")
        '
        'TB4312BellUser
        '
        Me.TB4312BellUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB4312BellUser.Location = New System.Drawing.Point(191, 527)
        Me.TB4312BellUser.Margin = New System.Windows.Forms.Padding(4)
        Me.TB4312BellUser.Name = "TB4312BellUser"
        Me.TB4312BellUser.Size = New System.Drawing.Size(243, 29)
        Me.TB4312BellUser.TabIndex = 200
        '
        'La4312BellUser
        '
        Me.La4312BellUser.AutoSize = True
        Me.La4312BellUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4312BellUser.ImageKey = My.Resources.LangRes.Communication
        Me.La4312BellUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4312BellUser.Location = New System.Drawing.Point(13, 530)
        Me.La4312BellUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4312BellUser.Name = "La4312BellUser"
        Me.La4312BellUser.Size = New System.Drawing.Size(101, 20)
        Me.La4312BellUser.TabIndex = 199
        Me.La4312BellUser.Text = "Bell User ID"
        Me.ToolTip1.SetToolTip(Me.La4312BellUser, "4212: Firmware 3.3.0 or later only")
        '
        'LaSpeechPlayback4212
        '
        Me.LaSpeechPlayback4212.AutoSize = True
        Me.LaSpeechPlayback4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaSpeechPlayback4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaSpeechPlayback4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSpeechPlayback4212.Location = New System.Drawing.Point(13, 43)
        Me.LaSpeechPlayback4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSpeechPlayback4212.Name = "LaSpeechPlayback4212"
        Me.LaSpeechPlayback4212.Size = New System.Drawing.Size(137, 20)
        Me.LaSpeechPlayback4212.TabIndex = 44
        Me.LaSpeechPlayback4212.Text = "Speech Playback"
        '
        'LaMasterSlave4212
        '
        Me.LaMasterSlave4212.AutoSize = True
        Me.LaMasterSlave4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaMasterSlave4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaMasterSlave4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMasterSlave4212.Location = New System.Drawing.Point(13, 206)
        Me.LaMasterSlave4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMasterSlave4212.Name = "LaMasterSlave4212"
        Me.LaMasterSlave4212.Size = New System.Drawing.Size(107, 20)
        Me.LaMasterSlave4212.TabIndex = 36
        Me.LaMasterSlave4212.Text = "Master/Slave"
        '
        'CBMasterSlave4212
        '
        Me.CBMasterSlave4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBMasterSlave4212.FormattingEnabled = True
        Me.CBMasterSlave4212.Location = New System.Drawing.Point(191, 202)
        Me.CBMasterSlave4212.Margin = New System.Windows.Forms.Padding(4)
        Me.CBMasterSlave4212.Name = "CBMasterSlave4212"
        Me.CBMasterSlave4212.Size = New System.Drawing.Size(243, 28)
        Me.CBMasterSlave4212.TabIndex = 13
        '
        'LaDoorNo4212
        '
        Me.LaDoorNo4212.AutoSize = True
        Me.LaDoorNo4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaDoorNo4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaDoorNo4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDoorNo4212.Location = New System.Drawing.Point(13, 84)
        Me.LaDoorNo4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDoorNo4212.Name = "LaDoorNo4212"
        Me.LaDoorNo4212.Size = New System.Drawing.Size(76, 20)
        Me.LaDoorNo4212.TabIndex = 39
        Me.LaDoorNo4212.Text = "Door No."
        '
        'CBDoorNo4212
        '
        Me.CBDoorNo4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBDoorNo4212.FormattingEnabled = True
        Me.CBDoorNo4212.ItemHeight = 20
        Me.CBDoorNo4212.Location = New System.Drawing.Point(191, 80)
        Me.CBDoorNo4212.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoorNo4212.Name = "CBDoorNo4212"
        Me.CBDoorNo4212.Size = New System.Drawing.Size(243, 28)
        Me.CBDoorNo4212.TabIndex = 10
        '
        'CB4212LockCommand
        '
        Me.CB4212LockCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CB4212LockCommand.FormattingEnabled = True
        Me.CB4212LockCommand.Location = New System.Drawing.Point(191, 486)
        Me.CB4212LockCommand.Margin = New System.Windows.Forms.Padding(4)
        Me.CB4212LockCommand.Name = "CB4212LockCommand"
        Me.CB4212LockCommand.Size = New System.Drawing.Size(243, 28)
        Me.CB4212LockCommand.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.CB4212LockCommand, "4212: Firmware 3.3.0 or later only")
        '
        'CBSpeechPlayback4212
        '
        Me.CBSpeechPlayback4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBSpeechPlayback4212.FormattingEnabled = True
        Me.CBSpeechPlayback4212.Location = New System.Drawing.Point(191, 39)
        Me.CBSpeechPlayback4212.Margin = New System.Windows.Forms.Padding(4)
        Me.CBSpeechPlayback4212.Name = "CBSpeechPlayback4212"
        Me.CBSpeechPlayback4212.Size = New System.Drawing.Size(243, 28)
        Me.CBSpeechPlayback4212.TabIndex = 9
        '
        'La4212LockCommand
        '
        Me.La4212LockCommand.AutoSize = True
        Me.La4212LockCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4212LockCommand.ImageKey = My.Resources.LangRes.Communication
        Me.La4212LockCommand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4212LockCommand.Location = New System.Drawing.Point(13, 490)
        Me.La4212LockCommand.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4212LockCommand.Name = "La4212LockCommand"
        Me.La4212LockCommand.Size = New System.Drawing.Size(126, 20)
        Me.La4212LockCommand.TabIndex = 142
        Me.La4212LockCommand.Text = "Lock Command"
        Me.ToolTip1.SetToolTip(Me.La4212LockCommand, "4212: Firmware 3.3.0 or later only")
        '
        'LaDoorMode4212
        '
        Me.LaDoorMode4212.AutoSize = True
        Me.LaDoorMode4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaDoorMode4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaDoorMode4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDoorMode4212.Location = New System.Drawing.Point(13, 165)
        Me.LaDoorMode4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDoorMode4212.Name = "LaDoorMode4212"
        Me.LaDoorMode4212.Size = New System.Drawing.Size(92, 20)
        Me.LaDoorMode4212.TabIndex = 46
        Me.LaDoorMode4212.Text = "Door Mode"
        '
        'LaProxType
        '
        Me.LaProxType.AutoSize = True
        Me.LaProxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaProxType.ImageKey = My.Resources.LangRes.Communication
        Me.LaProxType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxType.Location = New System.Drawing.Point(13, 449)
        Me.LaProxType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxType.Name = "LaProxType"
        Me.LaProxType.Size = New System.Drawing.Size(43, 20)
        Me.LaProxType.TabIndex = 138
        Me.LaProxType.Text = "Prox"
        Me.LaProxType.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBDoorMode4212
        '
        Me.CBDoorMode4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBDoorMode4212.FormattingEnabled = True
        Me.CBDoorMode4212.Location = New System.Drawing.Point(191, 161)
        Me.CBDoorMode4212.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoorMode4212.Name = "CBDoorMode4212"
        Me.CBDoorMode4212.Size = New System.Drawing.Size(243, 28)
        Me.CBDoorMode4212.TabIndex = 12
        '
        'CBProxType
        '
        Me.CBProxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBProxType.FormattingEnabled = True
        Me.CBProxType.Location = New System.Drawing.Point(191, 446)
        Me.CBProxType.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxType.Name = "CBProxType"
        Me.CBProxType.Size = New System.Drawing.Size(243, 28)
        Me.CBProxType.TabIndex = 137
        '
        'LaLanguage4212
        '
        Me.LaLanguage4212.AutoSize = True
        Me.LaLanguage4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaLanguage4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaLanguage4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLanguage4212.Location = New System.Drawing.Point(13, 124)
        Me.LaLanguage4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLanguage4212.Name = "LaLanguage4212"
        Me.LaLanguage4212.Size = New System.Drawing.Size(82, 20)
        Me.LaLanguage4212.TabIndex = 48
        Me.LaLanguage4212.Text = "Language"
        '
        'LaFobBytes
        '
        Me.LaFobBytes.AutoSize = True
        Me.LaFobBytes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaFobBytes.ImageKey = My.Resources.LangRes.Communication
        Me.LaFobBytes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaFobBytes.Location = New System.Drawing.Point(13, 409)
        Me.LaFobBytes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaFobBytes.Name = "LaFobBytes"
        Me.LaFobBytes.Size = New System.Drawing.Size(82, 20)
        Me.LaFobBytes.TabIndex = 115
        Me.LaFobBytes.Text = "Fob bytes"
        Me.LaFobBytes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBLanguage4212
        '
        Me.CBLanguage4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBLanguage4212.FormattingEnabled = True
        Me.CBLanguage4212.ItemHeight = 20
        Me.CBLanguage4212.Location = New System.Drawing.Point(191, 121)
        Me.CBLanguage4212.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLanguage4212.Name = "CBLanguage4212"
        Me.CBLanguage4212.Size = New System.Drawing.Size(243, 28)
        Me.CBLanguage4212.TabIndex = 11
        '
        'CBFobBytes
        '
        Me.CBFobBytes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBFobBytes.FormattingEnabled = True
        Me.CBFobBytes.Location = New System.Drawing.Point(191, 405)
        Me.CBFobBytes.Margin = New System.Windows.Forms.Padding(4)
        Me.CBFobBytes.Name = "CBFobBytes"
        Me.CBFobBytes.Size = New System.Drawing.Size(243, 28)
        Me.CBFobBytes.TabIndex = 114
        '
        'LaDateFormat
        '
        Me.LaDateFormat.AutoSize = True
        Me.LaDateFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaDateFormat.ImageKey = My.Resources.LangRes.Communication
        Me.LaDateFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDateFormat.Location = New System.Drawing.Point(13, 246)
        Me.LaDateFormat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDateFormat.Name = "LaDateFormat"
        Me.LaDateFormat.Size = New System.Drawing.Size(98, 20)
        Me.LaDateFormat.TabIndex = 57
        Me.LaDateFormat.Text = "Date format"
        '
        'LaWiegand
        '
        Me.LaWiegand.AutoSize = True
        Me.LaWiegand.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaWiegand.ImageKey = My.Resources.LangRes.Communication
        Me.LaWiegand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaWiegand.Location = New System.Drawing.Point(13, 368)
        Me.LaWiegand.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaWiegand.Name = "LaWiegand"
        Me.LaWiegand.Size = New System.Drawing.Size(132, 20)
        Me.LaWiegand.TabIndex = 113
        Me.LaWiegand.Text = "Wiegand Format"
        Me.LaWiegand.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBDateFormat
        '
        Me.CBDateFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBDateFormat.FormattingEnabled = True
        Me.CBDateFormat.Location = New System.Drawing.Point(191, 242)
        Me.CBDateFormat.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDateFormat.Name = "CBDateFormat"
        Me.CBDateFormat.Size = New System.Drawing.Size(243, 28)
        Me.CBDateFormat.TabIndex = 14
        '
        'CBWiegand
        '
        Me.CBWiegand.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBWiegand.FormattingEnabled = True
        Me.CBWiegand.Location = New System.Drawing.Point(191, 364)
        Me.CBWiegand.Margin = New System.Windows.Forms.Padding(4)
        Me.CBWiegand.Name = "CBWiegand"
        Me.CBWiegand.Size = New System.Drawing.Size(243, 28)
        Me.CBWiegand.TabIndex = 112
        '
        'LaMode
        '
        Me.LaMode.AutoSize = True
        Me.LaMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaMode.ImageKey = My.Resources.LangRes.Communication
        Me.LaMode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMode.Location = New System.Drawing.Point(13, 287)
        Me.LaMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMode.Name = "LaMode"
        Me.LaMode.Size = New System.Drawing.Size(50, 20)
        Me.LaMode.TabIndex = 59
        Me.LaMode.Text = "Mode"
        '
        'CBMode
        '
        Me.CBMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBMode.FormattingEnabled = True
        Me.CBMode.Location = New System.Drawing.Point(191, 283)
        Me.CBMode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBMode.Name = "CBMode"
        Me.CBMode.Size = New System.Drawing.Size(243, 28)
        Me.CBMode.TabIndex = 15
        '
        'LaSecurityLevel
        '
        Me.LaSecurityLevel.AutoSize = True
        Me.LaSecurityLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaSecurityLevel.ImageKey = My.Resources.LangRes.Communication
        Me.LaSecurityLevel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSecurityLevel.Location = New System.Drawing.Point(13, 327)
        Me.LaSecurityLevel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSecurityLevel.Name = "LaSecurityLevel"
        Me.LaSecurityLevel.Size = New System.Drawing.Size(115, 20)
        Me.LaSecurityLevel.TabIndex = 106
        Me.LaSecurityLevel.Text = "Security Level"
        '
        'CBSecurityLevel
        '
        Me.CBSecurityLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CBSecurityLevel.FormattingEnabled = True
        Me.CBSecurityLevel.Location = New System.Drawing.Point(191, 324)
        Me.CBSecurityLevel.Margin = New System.Windows.Forms.Padding(4)
        Me.CBSecurityLevel.Name = "CBSecurityLevel"
        Me.CBSecurityLevel.Size = New System.Drawing.Size(243, 28)
        Me.CBSecurityLevel.TabIndex = 16
        '
        'GB4212TradeTime
        '
        Me.GB4212TradeTime.Controls.Add(Me.CB4312TimeFormat)
        Me.GB4212TradeTime.Controls.Add(Me.La4312TimeFormat)
        Me.GB4212TradeTime.Controls.Add(Me.CB4312DST)
        Me.GB4212TradeTime.Controls.Add(Me.CB4312TradeEnable)
        Me.GB4212TradeTime.Controls.Add(Me.BuSetTime)
        Me.GB4212TradeTime.Controls.Add(Me.BuCheckTime)
        Me.GB4212TradeTime.Controls.Add(Me.BuSetTradeStart)
        Me.GB4212TradeTime.Controls.Add(Me.BuGetTradeStart)
        Me.GB4212TradeTime.Controls.Add(Me.BuSetTradeEnd)
        Me.GB4212TradeTime.Controls.Add(Me.BuGetTradeEnd)
        Me.GB4212TradeTime.Controls.Add(Me.LaTradeStart)
        Me.GB4212TradeTime.Controls.Add(Me.LaTradeEnd)
        Me.GB4212TradeTime.Controls.Add(Me.TradeEndTime)
        Me.GB4212TradeTime.Controls.Add(Me.TradeStartTime)
        Me.GB4212TradeTime.Location = New System.Drawing.Point(8, 352)
        Me.GB4212TradeTime.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212TradeTime.Name = "GB4212TradeTime"
        Me.GB4212TradeTime.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212TradeTime.Size = New System.Drawing.Size(548, 155)
        Me.GB4212TradeTime.TabIndex = 202
        Me.GB4212TradeTime.TabStop = False
        Me.GB4212TradeTime.Text = "TIME / TRADE"
        '
        'CB4312TimeFormat
        '
        Me.CB4312TimeFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.CB4312TimeFormat.FormattingEnabled = True
        Me.CB4312TimeFormat.Items.AddRange(New Object() {"00 - 23", "01 - 12"})
        Me.CB4312TimeFormat.Location = New System.Drawing.Point(120, 59)
        Me.CB4312TimeFormat.Margin = New System.Windows.Forms.Padding(4)
        Me.CB4312TimeFormat.Name = "CB4312TimeFormat"
        Me.CB4312TimeFormat.Size = New System.Drawing.Size(141, 28)
        Me.CB4312TimeFormat.TabIndex = 200
        Me.CB4312TimeFormat.Text = "00 - 23"
        Me.ToolTip1.SetToolTip(Me.CB4312TimeFormat, "4212: Firmware 3.3.0 or later only")
        '
        'La4312TimeFormat
        '
        Me.La4312TimeFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4312TimeFormat.ImageKey = My.Resources.LangRes.Communication
        Me.La4312TimeFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4312TimeFormat.Location = New System.Drawing.Point(13, 59)
        Me.La4312TimeFormat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4312TimeFormat.Name = "La4312TimeFormat"
        Me.La4312TimeFormat.Size = New System.Drawing.Size(99, 31)
        Me.La4312TimeFormat.TabIndex = 199
        Me.La4312TimeFormat.Text = "Format"
        Me.ToolTip1.SetToolTip(Me.La4312TimeFormat, "4212: Firmware 3.3.0 or later only")
        '
        'CB4312DST
        '
        Me.CB4312DST.AutoSize = True
        Me.CB4312DST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB4312DST.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB4312DST.ImageKey = My.Resources.LangRes.Communication
        Me.CB4312DST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB4312DST.Location = New System.Drawing.Point(81, 92)
        Me.CB4312DST.Margin = New System.Windows.Forms.Padding(4)
        Me.CB4312DST.Name = "CB4312DST"
        Me.CB4312DST.Size = New System.Drawing.Size(171, 28)
        Me.CB4312DST.TabIndex = 138
        Me.CB4312DST.Text = "Day Light Saving"
        Me.CB4312DST.UseVisualStyleBackColor = True
        '
        'CB4312TradeEnable
        '
        Me.CB4312TradeEnable.AutoSize = True
        Me.CB4312TradeEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB4312TradeEnable.ImageKey = My.Resources.LangRes.Communication
        Me.CB4312TradeEnable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB4312TradeEnable.Location = New System.Drawing.Point(291, 10)
        Me.CB4312TradeEnable.Margin = New System.Windows.Forms.Padding(4)
        Me.CB4312TradeEnable.Name = "CB4312TradeEnable"
        Me.CB4312TradeEnable.Size = New System.Drawing.Size(147, 28)
        Me.CB4312TradeEnable.TabIndex = 137
        Me.CB4312TradeEnable.Text = "Enable Trade"
        Me.CB4312TradeEnable.UseVisualStyleBackColor = True
        '
        'BuSetTime
        '
        Me.BuSetTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuSetTime.Location = New System.Drawing.Point(8, 122)
        Me.BuSetTime.Margin = New System.Windows.Forms.Padding(4)
        Me.BuSetTime.Name = "BuSetTime"
        Me.BuSetTime.Size = New System.Drawing.Size(115, 26)
        Me.BuSetTime.TabIndex = 107
        Me.BuSetTime.Text = "Set Time"
        Me.BuSetTime.UseVisualStyleBackColor = True
        '
        'BuCheckTime
        '
        Me.BuCheckTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCheckTime.Location = New System.Drawing.Point(148, 122)
        Me.BuCheckTime.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCheckTime.Name = "BuCheckTime"
        Me.BuCheckTime.Size = New System.Drawing.Size(115, 26)
        Me.BuCheckTime.TabIndex = 108
        Me.BuCheckTime.Text = "Check time"
        Me.BuCheckTime.UseVisualStyleBackColor = True
        '
        'BuSetTradeStart
        '
        Me.BuSetTradeStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuSetTradeStart.Location = New System.Drawing.Point(283, 94)
        Me.BuSetTradeStart.Margin = New System.Windows.Forms.Padding(4)
        Me.BuSetTradeStart.Name = "BuSetTradeStart"
        Me.BuSetTradeStart.Size = New System.Drawing.Size(125, 26)
        Me.BuSetTradeStart.TabIndex = 131
        Me.BuSetTradeStart.Text = "Set Trade start"
        Me.BuSetTradeStart.UseVisualStyleBackColor = True
        '
        'BuGetTradeStart
        '
        Me.BuGetTradeStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuGetTradeStart.Location = New System.Drawing.Point(283, 122)
        Me.BuGetTradeStart.Margin = New System.Windows.Forms.Padding(4)
        Me.BuGetTradeStart.Name = "BuGetTradeStart"
        Me.BuGetTradeStart.Size = New System.Drawing.Size(125, 26)
        Me.BuGetTradeStart.TabIndex = 132
        Me.BuGetTradeStart.Text = "Get Trade start"
        Me.BuGetTradeStart.UseVisualStyleBackColor = True
        '
        'BuSetTradeEnd
        '
        Me.BuSetTradeEnd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuSetTradeEnd.Location = New System.Drawing.Point(416, 94)
        Me.BuSetTradeEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.BuSetTradeEnd.Name = "BuSetTradeEnd"
        Me.BuSetTradeEnd.Size = New System.Drawing.Size(125, 26)
        Me.BuSetTradeEnd.TabIndex = 133
        Me.BuSetTradeEnd.Text = "Set Trade end"
        Me.BuSetTradeEnd.UseVisualStyleBackColor = True
        '
        'BuGetTradeEnd
        '
        Me.BuGetTradeEnd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuGetTradeEnd.Location = New System.Drawing.Point(416, 122)
        Me.BuGetTradeEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.BuGetTradeEnd.Name = "BuGetTradeEnd"
        Me.BuGetTradeEnd.Size = New System.Drawing.Size(125, 26)
        Me.BuGetTradeEnd.TabIndex = 134
        Me.BuGetTradeEnd.Text = "get Trade end"
        Me.BuGetTradeEnd.UseVisualStyleBackColor = True
        '
        'LaTradeStart
        '
        Me.LaTradeStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaTradeStart.ImageKey = My.Resources.LangRes.Communication
        Me.LaTradeStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaTradeStart.Location = New System.Drawing.Point(287, 37)
        Me.LaTradeStart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaTradeStart.Name = "LaTradeStart"
        Me.LaTradeStart.Size = New System.Drawing.Size(107, 21)
        Me.LaTradeStart.TabIndex = 119
        Me.LaTradeStart.Text = "Trade Start"
        '
        'LaTradeEnd
        '
        Me.LaTradeEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaTradeEnd.ImageKey = My.Resources.LangRes.Communication
        Me.LaTradeEnd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaTradeEnd.Location = New System.Drawing.Point(416, 37)
        Me.LaTradeEnd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaTradeEnd.Name = "LaTradeEnd"
        Me.LaTradeEnd.Size = New System.Drawing.Size(119, 21)
        Me.LaTradeEnd.TabIndex = 123
        Me.LaTradeEnd.Text = "Trade End"
        '
        'TradeEndTime
        '
        Me.TradeEndTime.CustomFormat = "HH:mm:ss"
        Me.TradeEndTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TradeEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TradeEndTime.Location = New System.Drawing.Point(416, 62)
        Me.TradeEndTime.Margin = New System.Windows.Forms.Padding(4)
        Me.TradeEndTime.Name = "TradeEndTime"
        Me.TradeEndTime.ShowUpDown = True
        Me.TradeEndTime.Size = New System.Drawing.Size(124, 27)
        Me.TradeEndTime.TabIndex = 136
        Me.TradeEndTime.Value = New Date(2014, 10, 13, 23, 59, 59, 0)
        '
        'TradeStartTime
        '
        Me.TradeStartTime.CustomFormat = "HH:mm:ss"
        Me.TradeStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TradeStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TradeStartTime.Location = New System.Drawing.Point(283, 62)
        Me.TradeStartTime.Margin = New System.Windows.Forms.Padding(4)
        Me.TradeStartTime.Name = "TradeStartTime"
        Me.TradeStartTime.ShowUpDown = True
        Me.TradeStartTime.Size = New System.Drawing.Size(124, 27)
        Me.TradeStartTime.TabIndex = 135
        Me.TradeStartTime.Value = New Date(2014, 10, 13, 0, 0, 0, 0)
        '
        'GB4212DisplayText
        '
        Me.GB4212DisplayText.Controls.Add(Me.LaLine3)
        Me.GB4212DisplayText.Controls.Add(Me.LaLine1)
        Me.GB4212DisplayText.Controls.Add(Me.TBLine1)
        Me.GB4212DisplayText.Controls.Add(Me.LaLine2)
        Me.GB4212DisplayText.Controls.Add(Me.TBLine2)
        Me.GB4212DisplayText.Controls.Add(Me.TBLine3)
        Me.GB4212DisplayText.Location = New System.Drawing.Point(8, 9)
        Me.GB4212DisplayText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212DisplayText.Name = "GB4212DisplayText"
        Me.GB4212DisplayText.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212DisplayText.Size = New System.Drawing.Size(548, 122)
        Me.GB4212DisplayText.TabIndex = 201
        Me.GB4212DisplayText.TabStop = False
        Me.GB4212DisplayText.Text = "DISPLAY TEXT"
        '
        'LaLine3
        '
        Me.LaLine3.AutoSize = True
        Me.LaLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaLine3.ImageKey = My.Resources.LangRes.Communication
        Me.LaLine3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLine3.Location = New System.Drawing.Point(13, 90)
        Me.LaLine3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLine3.Name = "LaLine3"
        Me.LaLine3.Size = New System.Drawing.Size(92, 20)
        Me.LaLine3.TabIndex = 52
        Me.LaLine3.Text = "Text Line 3"
        '
        'LaLine1
        '
        Me.LaLine1.AutoSize = True
        Me.LaLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaLine1.ImageKey = My.Resources.LangRes.Communication
        Me.LaLine1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLine1.Location = New System.Drawing.Point(13, 18)
        Me.LaLine1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLine1.Name = "LaLine1"
        Me.LaLine1.Size = New System.Drawing.Size(97, 20)
        Me.LaLine1.TabIndex = 31
        Me.LaLine1.Text = "Text Line  1"
        Me.LaLine1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TBLine1
        '
        Me.TBLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBLine1.Location = New System.Drawing.Point(155, 15)
        Me.TBLine1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLine1.MaxLength = 16
        Me.TBLine1.Name = "TBLine1"
        Me.TBLine1.Size = New System.Drawing.Size(387, 27)
        Me.TBLine1.TabIndex = 0
        '
        'LaLine2
        '
        Me.LaLine2.AutoSize = True
        Me.LaLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaLine2.ImageKey = My.Resources.LangRes.Communication
        Me.LaLine2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLine2.Location = New System.Drawing.Point(13, 54)
        Me.LaLine2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLine2.Name = "LaLine2"
        Me.LaLine2.Size = New System.Drawing.Size(92, 20)
        Me.LaLine2.TabIndex = 33
        Me.LaLine2.Text = "Text Line 2"
        '
        'TBLine2
        '
        Me.TBLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBLine2.Location = New System.Drawing.Point(155, 49)
        Me.TBLine2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLine2.MaxLength = 16
        Me.TBLine2.Name = "TBLine2"
        Me.TBLine2.Size = New System.Drawing.Size(387, 27)
        Me.TBLine2.TabIndex = 1
        '
        'TBLine3
        '
        Me.TBLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBLine3.Location = New System.Drawing.Point(155, 84)
        Me.TBLine3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLine3.MaxLength = 16
        Me.TBLine3.Name = "TBLine3"
        Me.TBLine3.Size = New System.Drawing.Size(387, 27)
        Me.TBLine3.TabIndex = 2
        '
        'GB4212Codes
        '
        Me.GB4212Codes.Controls.Add(Me.LaMasterCode4212)
        Me.GB4212Codes.Controls.Add(Me.TBMasterCode4212)
        Me.GB4212Codes.Controls.Add(Me.TBAdminCode)
        Me.GB4212Codes.Controls.Add(Me.LaAdminCode)
        Me.GB4212Codes.Controls.Add(Me.TBTradeCode4212)
        Me.GB4212Codes.Controls.Add(Me.LaTradeCode4212)
        Me.GB4212Codes.Location = New System.Drawing.Point(5, 241)
        Me.GB4212Codes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212Codes.Name = "GB4212Codes"
        Me.GB4212Codes.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212Codes.Size = New System.Drawing.Size(249, 106)
        Me.GB4212Codes.TabIndex = 200
        Me.GB4212Codes.TabStop = False
        Me.GB4212Codes.Text = "CODES"
        '
        'LaMasterCode4212
        '
        Me.LaMasterCode4212.AutoSize = True
        Me.LaMasterCode4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaMasterCode4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaMasterCode4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMasterCode4212.Location = New System.Drawing.Point(16, 18)
        Me.LaMasterCode4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMasterCode4212.Name = "LaMasterCode4212"
        Me.LaMasterCode4212.Size = New System.Drawing.Size(105, 20)
        Me.LaMasterCode4212.TabIndex = 25
        Me.LaMasterCode4212.Text = "Master Code"
        '
        'TBMasterCode4212
        '
        Me.TBMasterCode4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBMasterCode4212.Location = New System.Drawing.Point(157, 14)
        Me.TBMasterCode4212.Margin = New System.Windows.Forms.Padding(4)
        Me.TBMasterCode4212.MaxLength = 6
        Me.TBMasterCode4212.Name = "TBMasterCode4212"
        Me.TBMasterCode4212.Size = New System.Drawing.Size(75, 27)
        Me.TBMasterCode4212.TabIndex = 6
        '
        'TBAdminCode
        '
        Me.TBAdminCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBAdminCode.Location = New System.Drawing.Point(157, 43)
        Me.TBAdminCode.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAdminCode.MaxLength = 6
        Me.TBAdminCode.Name = "TBAdminCode"
        Me.TBAdminCode.Size = New System.Drawing.Size(75, 27)
        Me.TBAdminCode.TabIndex = 8
        '
        'LaAdminCode
        '
        Me.LaAdminCode.AutoSize = True
        Me.LaAdminCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaAdminCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAdminCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAdminCode.Location = New System.Drawing.Point(16, 48)
        Me.LaAdminCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAdminCode.Name = "LaAdminCode"
        Me.LaAdminCode.Size = New System.Drawing.Size(100, 20)
        Me.LaAdminCode.TabIndex = 53
        Me.LaAdminCode.Text = "Admin Code"
        '
        'TBTradeCode4212
        '
        Me.TBTradeCode4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBTradeCode4212.Location = New System.Drawing.Point(157, 73)
        Me.TBTradeCode4212.Margin = New System.Windows.Forms.Padding(4)
        Me.TBTradeCode4212.MaxLength = 6
        Me.TBTradeCode4212.Name = "TBTradeCode4212"
        Me.TBTradeCode4212.Size = New System.Drawing.Size(75, 27)
        Me.TBTradeCode4212.TabIndex = 7
        '
        'LaTradeCode4212
        '
        Me.LaTradeCode4212.AutoSize = True
        Me.LaTradeCode4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaTradeCode4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaTradeCode4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaTradeCode4212.Location = New System.Drawing.Point(16, 78)
        Me.LaTradeCode4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaTradeCode4212.Name = "LaTradeCode4212"
        Me.LaTradeCode4212.Size = New System.Drawing.Size(96, 20)
        Me.LaTradeCode4212.TabIndex = 26
        Me.LaTradeCode4212.Text = "Trade Code"
        '
        'GB4212Times
        '
        Me.GB4212Times.Controls.Add(Me.LaSpeech4212)
        Me.GB4212Times.Controls.Add(Me.TBHomeSwitch)
        Me.GB4212Times.Controls.Add(Me.LaHomeSwitch)
        Me.GB4212Times.Controls.Add(Me.TB4212CallingTime)
        Me.GB4212Times.Controls.Add(Me.La4212CallingTime)
        Me.GB4212Times.Controls.Add(Me.TBSpeech4212)
        Me.GB4212Times.Controls.Add(Me.TBLock4212)
        Me.GB4212Times.Controls.Add(Me.LaLock4212)
        Me.GB4212Times.Location = New System.Drawing.Point(8, 137)
        Me.GB4212Times.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212Times.Name = "GB4212Times"
        Me.GB4212Times.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4212Times.Size = New System.Drawing.Size(548, 100)
        Me.GB4212Times.TabIndex = 199
        Me.GB4212Times.TabStop = False
        Me.GB4212Times.Text = "TIMES"
        '
        'LaSpeech4212
        '
        Me.LaSpeech4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaSpeech4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaSpeech4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSpeech4212.Location = New System.Drawing.Point(15, 62)
        Me.LaSpeech4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSpeech4212.Name = "LaSpeech4212"
        Me.LaSpeech4212.Size = New System.Drawing.Size(204, 28)
        Me.LaSpeech4212.TabIndex = 141
        Me.LaSpeech4212.Text = "Speech Time"
        '
        'TBHomeSwitch
        '
        Me.TBHomeSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBHomeSwitch.Location = New System.Drawing.Point(227, 16)
        Me.TBHomeSwitch.Margin = New System.Windows.Forms.Padding(4)
        Me.TBHomeSwitch.MaxLength = 3
        Me.TBHomeSwitch.Name = "TBHomeSwitch"
        Me.TBHomeSwitch.Size = New System.Drawing.Size(49, 27)
        Me.TBHomeSwitch.TabIndex = 3
        '
        'LaHomeSwitch
        '
        Me.LaHomeSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaHomeSwitch.ImageKey = My.Resources.LangRes.Communication
        Me.LaHomeSwitch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaHomeSwitch.Location = New System.Drawing.Point(15, 16)
        Me.LaHomeSwitch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaHomeSwitch.Name = "LaHomeSwitch"
        Me.LaHomeSwitch.Size = New System.Drawing.Size(204, 28)
        Me.LaHomeSwitch.TabIndex = 55
        Me.LaHomeSwitch.Text = "Screen Switch Time"
        '
        'TB4212CallingTime
        '
        Me.TB4212CallingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TB4212CallingTime.Location = New System.Drawing.Point(492, 20)
        Me.TB4212CallingTime.Margin = New System.Windows.Forms.Padding(4)
        Me.TB4212CallingTime.MaxLength = 3
        Me.TB4212CallingTime.Name = "TB4212CallingTime"
        Me.TB4212CallingTime.Size = New System.Drawing.Size(49, 27)
        Me.TB4212CallingTime.TabIndex = 139
        Me.ToolTip1.SetToolTip(Me.TB4212CallingTime, "4212: Firmware 3.3.0 or later only")
        '
        'La4212CallingTime
        '
        Me.La4212CallingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4212CallingTime.ImageKey = My.Resources.LangRes.Communication
        Me.La4212CallingTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4212CallingTime.Location = New System.Drawing.Point(303, 18)
        Me.La4212CallingTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4212CallingTime.Name = "La4212CallingTime"
        Me.La4212CallingTime.Size = New System.Drawing.Size(181, 30)
        Me.La4212CallingTime.TabIndex = 140
        Me.La4212CallingTime.Text = "Calling Time"
        Me.ToolTip1.SetToolTip(Me.La4212CallingTime, "4212: Firmware 3.3.0 or later only")
        '
        'TBSpeech4212
        '
        Me.TBSpeech4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBSpeech4212.Location = New System.Drawing.Point(227, 55)
        Me.TBSpeech4212.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSpeech4212.MaxLength = 3
        Me.TBSpeech4212.Name = "TBSpeech4212"
        Me.TBSpeech4212.Size = New System.Drawing.Size(49, 27)
        Me.TBSpeech4212.TabIndex = 5
        '
        'TBLock4212
        '
        Me.TBLock4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.TBLock4212.Location = New System.Drawing.Point(492, 62)
        Me.TBLock4212.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLock4212.MaxLength = 3
        Me.TBLock4212.Name = "TBLock4212"
        Me.TBLock4212.Size = New System.Drawing.Size(49, 27)
        Me.TBLock4212.TabIndex = 4
        '
        'LaLock4212
        '
        Me.LaLock4212.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.LaLock4212.ImageKey = My.Resources.LangRes.Communication
        Me.LaLock4212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLock4212.Location = New System.Drawing.Point(303, 59)
        Me.LaLock4212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLock4212.Name = "LaLock4212"
        Me.LaLock4212.Size = New System.Drawing.Size(181, 31)
        Me.LaLock4212.TabIndex = 29
        Me.LaLock4212.Text = "Lock Time"
        '
        'TabPage2
        '
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.LaLift1)
        Me.TabPage2.Controls.Add(Me.LaLift2)
        Me.TabPage2.Controls.Add(Me.LaLift3)
        Me.TabPage2.Controls.Add(Me.LaLift4)
        Me.TabPage2.Controls.Add(Me.LaLift5)
        Me.TabPage2.Controls.Add(Me.LaLift6)
        Me.TabPage2.Controls.Add(Me.LaLift7)
        Me.TabPage2.Controls.Add(Me.LaLift8)
        Me.TabPage2.Controls.Add(Me.LaLift9)
        Me.TabPage2.Controls.Add(Me.LaLift10)
        Me.TabPage2.Controls.Add(Me.LaLift11)
        Me.TabPage2.Controls.Add(Me.LaLift12)
        Me.TabPage2.Controls.Add(Me.LaLift13)
        Me.TabPage2.Controls.Add(Me.LaLift14)
        Me.TabPage2.Controls.Add(Me.LaLift15)
        Me.TabPage2.Controls.Add(Me.LaLift16)
        Me.TabPage2.Controls.Add(Me.La4284Info)
        Me.TabPage2.Controls.Add(Me.LaLift)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift9)
    End Sub

End Class
