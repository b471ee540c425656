Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'LaLogo1
        '
        Me.LaLogo1.ImageKey = My.Resources.LangRes.Communication
        Me.LaLogo1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLogo1.Location = New System.Drawing.Point(23, 26)
        Me.LaLogo1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLogo1.Name = "LaLogo1"
        Me.LaLogo1.Size = New System.Drawing.Size(173, 25)
        Me.LaLogo1.TabIndex = 8
        Me.LaLogo1.Text = "Main Display Logo"
        '
        'TBLock
        '
        Me.TBLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBLock.Location = New System.Drawing.Point(256, 154)
        Me.TBLock.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLock.MaxLength = 3
        Me.TBLock.Name = "TBLock"
        Me.TBLock.Size = New System.Drawing.Size(96, 30)
        Me.TBLock.TabIndex = 2
        '
        'LaLock
        '
        Me.LaLock.AutoSize = True
        Me.LaLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaLock.ImageKey = My.Resources.LangRes.Communication
        Me.LaLock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLock.Location = New System.Drawing.Point(23, 161)
        Me.LaLock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLock.Name = "LaLock"
        Me.LaLock.Size = New System.Drawing.Size(103, 25)
        Me.LaLock.TabIndex = 6
        Me.LaLock.Text = "Lock Time"
        '
        'TBSpeech
        '
        Me.TBSpeech.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBSpeech.Location = New System.Drawing.Point(256, 223)
        Me.TBSpeech.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSpeech.MaxLength = 3
        Me.TBSpeech.Name = "TBSpeech"
        Me.TBSpeech.Size = New System.Drawing.Size(96, 30)
        Me.TBSpeech.TabIndex = 3
        '
        'LaSpeech
        '
        Me.LaSpeech.AutoSize = True
        Me.LaSpeech.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaSpeech.ImageKey = My.Resources.LangRes.Communication
        Me.LaSpeech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSpeech.Location = New System.Drawing.Point(20, 229)
        Me.LaSpeech.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSpeech.Name = "LaSpeech"
        Me.LaSpeech.Size = New System.Drawing.Size(129, 25)
        Me.LaSpeech.TabIndex = 4
        Me.LaSpeech.Text = "Speech Time"
        '
        'TBTradeCode
        '
        Me.TBTradeCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBTradeCode.Location = New System.Drawing.Point(256, 432)
        Me.TBTradeCode.Margin = New System.Windows.Forms.Padding(4)
        Me.TBTradeCode.MaxLength = 6
        Me.TBTradeCode.Name = "TBTradeCode"
        Me.TBTradeCode.Size = New System.Drawing.Size(96, 30)
        Me.TBTradeCode.TabIndex = 6
        '
        'LaTradeCode
        '
        Me.LaTradeCode.AutoSize = True
        Me.LaTradeCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaTradeCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaTradeCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaTradeCode.Location = New System.Drawing.Point(23, 432)
        Me.LaTradeCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaTradeCode.Name = "LaTradeCode"
        Me.LaTradeCode.Size = New System.Drawing.Size(117, 25)
        Me.LaTradeCode.TabIndex = 2
        Me.LaTradeCode.Text = "Trade Code"
        '
        'TBMasterCode
        '
        Me.TBMasterCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBMasterCode.Location = New System.Drawing.Point(256, 363)
        Me.TBMasterCode.Margin = New System.Windows.Forms.Padding(4)
        Me.TBMasterCode.MaxLength = 6
        Me.TBMasterCode.Name = "TBMasterCode"
        Me.TBMasterCode.Size = New System.Drawing.Size(96, 30)
        Me.TBMasterCode.TabIndex = 5
        '
        'LaMasterCode
        '
        Me.LaMasterCode.AutoSize = True
        Me.LaMasterCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaMasterCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaMasterCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMasterCode.Location = New System.Drawing.Point(24, 364)
        Me.LaMasterCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMasterCode.Name = "LaMasterCode"
        Me.LaMasterCode.Size = New System.Drawing.Size(125, 25)
        Me.LaMasterCode.TabIndex = 0
        Me.LaMasterCode.Text = "Master Code"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.BuTextCentreL52)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL51)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL42)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL41)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL32)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL31)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL22)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL21)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL12)
        Me.TabPage4.Controls.Add(Me.BuTextCentreL11)
        Me.TabPage4.Controls.Add(Me.BuTextCentreS2)
        Me.TabPage4.Controls.Add(Me.BuTextCentreS1)
        Me.TabPage4.Controls.Add(Me.BuTextCentreM2)
        Me.TabPage4.Controls.Add(Me.BuTextCentreM1)
        Me.TabPage4.Controls.Add(Me.CBSpeechPlaybackUIM138)
        Me.TabPage4.Controls.Add(Me.LaSpeechPlaybackUIM138)
        Me.TabPage4.Controls.Add(Me.LaLogo2UIM138)
        Me.TabPage4.Controls.Add(Me.TBLogo2A)
        Me.TabPage4.Controls.Add(Me.TBLogo1A)
        Me.TabPage4.Controls.Add(Me.LaLogo1UIM138)
        Me.TabPage4.Controls.Add(Me.TBAuxOTime)
        Me.TabPage4.Controls.Add(Me.LaAuxOTime)
        Me.TabPage4.Controls.Add(Me.TBA5L2)
        Me.TabPage4.Controls.Add(Me.TBA5L1)
        Me.TabPage4.Controls.Add(Me.LaAux5)
        Me.TabPage4.Controls.Add(Me.TBA4L2)
        Me.TabPage4.Controls.Add(Me.TBA4L1)
        Me.TabPage4.Controls.Add(Me.LaAux4)
        Me.TabPage4.Controls.Add(Me.TBA3L2)
        Me.TabPage4.Controls.Add(Me.TBA3L1)
        Me.TabPage4.Controls.Add(Me.LaAux3)
        Me.TabPage4.Controls.Add(Me.TBA2L2)
        Me.TabPage4.Controls.Add(Me.TBA2L1)
        Me.TabPage4.Controls.Add(Me.LaAux2)
        Me.TabPage4.Controls.Add(Me.TBA1L2)
        Me.TabPage4.Controls.Add(Me.TBA1L1)
        Me.TabPage4.Controls.Add(Me.LaAux1)
        Me.TabPage4.Controls.Add(Me.TBLogo2B)
        Me.TabPage4.Controls.Add(Me.TBLogo1B)
        Me.TabPage4.Controls.Add(Me.CBAuxOMode)
        Me.TabPage4.Controls.Add(Me.LaAuxOMode)
        Me.TabPage4.Controls.Add(Me.CBAux5Mode)
        Me.TabPage4.Controls.Add(Me.LaAux5Mode)
        Me.TabPage4.Controls.Add(Me.CBAux4Mode)
        Me.TabPage4.Controls.Add(Me.LaAux4Mode)
        Me.TabPage4.Controls.Add(Me.CBAux3Mode)
        Me.TabPage4.Controls.Add(Me.LaAux3Mode)
        Me.TabPage4.Controls.Add(Me.CBAux2Mode)
        Me.TabPage4.Controls.Add(Me.LaAux2Mode)
        Me.TabPage4.Controls.Add(Me.CBAux1Mode)
        Me.TabPage4.Controls.Add(Me.LaAux1Mode)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "SETTINGS            "
        Me.TabPage4.ToolTipText = My.Resources.LangRes.Communication
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'BuTextCentreL52
        '
        Me.BuTextCentreL52.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL52.ImageKey = "(none)"
        Me.BuTextCentreL52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL52.Location = New System.Drawing.Point(601, 510)
        Me.BuTextCentreL52.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL52.Name = "BuTextCentreL52"
        Me.BuTextCentreL52.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL52.TabIndex = 114
        Me.BuTextCentreL52.UseVisualStyleBackColor = True
        '
        'BuTextCentreL51
        '
        Me.BuTextCentreL51.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL51.ImageKey = "(none)"
        Me.BuTextCentreL51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL51.Location = New System.Drawing.Point(601, 479)
        Me.BuTextCentreL51.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL51.Name = "BuTextCentreL51"
        Me.BuTextCentreL51.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL51.TabIndex = 113
        Me.BuTextCentreL51.UseVisualStyleBackColor = True
        '
        'BuTextCentreL42
        '
        Me.BuTextCentreL42.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL42.ImageKey = "(none)"
        Me.BuTextCentreL42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL42.Location = New System.Drawing.Point(601, 437)
        Me.BuTextCentreL42.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL42.Name = "BuTextCentreL42"
        Me.BuTextCentreL42.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL42.TabIndex = 112
        Me.BuTextCentreL42.UseVisualStyleBackColor = True
        '
        'BuTextCentreL41
        '
        Me.BuTextCentreL41.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL41.ImageKey = "(none)"
        Me.BuTextCentreL41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL41.Location = New System.Drawing.Point(601, 406)
        Me.BuTextCentreL41.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL41.Name = "BuTextCentreL41"
        Me.BuTextCentreL41.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL41.TabIndex = 111
        Me.BuTextCentreL41.UseVisualStyleBackColor = True
        '
        'BuTextCentreL32
        '
        Me.BuTextCentreL32.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL32.ImageKey = "(none)"
        Me.BuTextCentreL32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL32.Location = New System.Drawing.Point(601, 364)
        Me.BuTextCentreL32.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL32.Name = "BuTextCentreL32"
        Me.BuTextCentreL32.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL32.TabIndex = 110
        Me.BuTextCentreL32.UseVisualStyleBackColor = True
        '
        'BuTextCentreL31
        '
        Me.BuTextCentreL31.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL31.ImageKey = "(none)"
        Me.BuTextCentreL31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL31.Location = New System.Drawing.Point(601, 334)
        Me.BuTextCentreL31.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL31.Name = "BuTextCentreL31"
        Me.BuTextCentreL31.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL31.TabIndex = 109
        Me.BuTextCentreL31.UseVisualStyleBackColor = True
        '
        'BuTextCentreL22
        '
        Me.BuTextCentreL22.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL22.ImageKey = "(none)"
        Me.BuTextCentreL22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL22.Location = New System.Drawing.Point(601, 292)
        Me.BuTextCentreL22.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL22.Name = "BuTextCentreL22"
        Me.BuTextCentreL22.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL22.TabIndex = 108
        Me.BuTextCentreL22.UseVisualStyleBackColor = True
        '
        'BuTextCentreL21
        '
        Me.BuTextCentreL21.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL21.ImageKey = "(none)"
        Me.BuTextCentreL21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL21.Location = New System.Drawing.Point(601, 261)
        Me.BuTextCentreL21.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL21.Name = "BuTextCentreL21"
        Me.BuTextCentreL21.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL21.TabIndex = 107
        Me.BuTextCentreL21.UseVisualStyleBackColor = True
        '
        'BuTextCentreL12
        '
        Me.BuTextCentreL12.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL12.ImageKey = "(none)"
        Me.BuTextCentreL12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL12.Location = New System.Drawing.Point(601, 223)
        Me.BuTextCentreL12.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL12.Name = "BuTextCentreL12"
        Me.BuTextCentreL12.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL12.TabIndex = 106
        Me.BuTextCentreL12.UseVisualStyleBackColor = True
        '
        'BuTextCentreL11
        '
        Me.BuTextCentreL11.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreL11.ImageKey = "(none)"
        Me.BuTextCentreL11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreL11.Location = New System.Drawing.Point(601, 188)
        Me.BuTextCentreL11.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreL11.Name = "BuTextCentreL11"
        Me.BuTextCentreL11.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreL11.TabIndex = 105
        Me.BuTextCentreL11.UseVisualStyleBackColor = True
        '
        'BuTextCentreS2
        '
        Me.BuTextCentreS2.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreS2.ImageKey = "(none)"
        Me.BuTextCentreS2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreS2.Location = New System.Drawing.Point(601, 146)
        Me.BuTextCentreS2.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreS2.Name = "BuTextCentreS2"
        Me.BuTextCentreS2.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreS2.TabIndex = 104
        Me.BuTextCentreS2.UseVisualStyleBackColor = True
        '
        'BuTextCentreS1
        '
        Me.BuTextCentreS1.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreS1.ImageKey = "(none)"
        Me.BuTextCentreS1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreS1.Location = New System.Drawing.Point(601, 116)
        Me.BuTextCentreS1.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreS1.Name = "BuTextCentreS1"
        Me.BuTextCentreS1.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreS1.TabIndex = 103
        Me.BuTextCentreS1.UseVisualStyleBackColor = True
        '
        'BuTextCentreM2
        '
        Me.BuTextCentreM2.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreM2.ImageKey = "(none)"
        Me.BuTextCentreM2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreM2.Location = New System.Drawing.Point(601, 75)
        Me.BuTextCentreM2.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreM2.Name = "BuTextCentreM2"
        Me.BuTextCentreM2.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreM2.TabIndex = 102
        Me.BuTextCentreM2.UseVisualStyleBackColor = True
        '
        'BuTextCentreM1
        '
        Me.BuTextCentreM1.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreM1.ImageKey = "(none)"
        Me.BuTextCentreM1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreM1.Location = New System.Drawing.Point(601, 41)
        Me.BuTextCentreM1.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreM1.Name = "BuTextCentreM1"
        Me.BuTextCentreM1.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreM1.TabIndex = 101
        Me.BuTextCentreM1.UseVisualStyleBackColor = True
        '
        'CBSpeechPlaybackUIM138
        '
        Me.CBSpeechPlaybackUIM138.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBSpeechPlaybackUIM138.FormattingEnabled = True
        Me.CBSpeechPlaybackUIM138.Location = New System.Drawing.Point(824, 41)
        Me.CBSpeechPlaybackUIM138.Margin = New System.Windows.Forms.Padding(4)
        Me.CBSpeechPlaybackUIM138.Name = "CBSpeechPlaybackUIM138"
        Me.CBSpeechPlaybackUIM138.Size = New System.Drawing.Size(199, 33)
        Me.CBSpeechPlaybackUIM138.TabIndex = 15
        '
        'LaSpeechPlaybackUIM138
        '
        Me.LaSpeechPlaybackUIM138.AutoSize = True
        Me.LaSpeechPlaybackUIM138.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaSpeechPlaybackUIM138.ImageKey = My.Resources.LangRes.Communication
        Me.LaSpeechPlaybackUIM138.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSpeechPlaybackUIM138.Location = New System.Drawing.Point(641, 44)
        Me.LaSpeechPlaybackUIM138.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSpeechPlaybackUIM138.Name = "LaSpeechPlaybackUIM138"
        Me.LaSpeechPlaybackUIM138.Size = New System.Drawing.Size(165, 25)
        Me.LaSpeechPlaybackUIM138.TabIndex = 98
        Me.LaSpeechPlaybackUIM138.Text = "Speech Playback"
        '
        'LaLogo2UIM138
        '
        Me.LaLogo2UIM138.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaLogo2UIM138.ImageKey = My.Resources.LangRes.Communication
        Me.LaLogo2UIM138.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLogo2UIM138.Location = New System.Drawing.Point(11, 119)
        Me.LaLogo2UIM138.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLogo2UIM138.Name = "LaLogo2UIM138"
        Me.LaLogo2UIM138.Size = New System.Drawing.Size(229, 54)
        Me.LaLogo2UIM138.TabIndex = 96
        Me.LaLogo2UIM138.Text = "Switched display"
        '
        'TBLogo2A
        '
        Me.TBLogo2A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBLogo2A.Location = New System.Drawing.Point(248, 116)
        Me.TBLogo2A.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLogo2A.MaxLength = 16
        Me.TBLogo2A.Name = "TBLogo2A"
        Me.TBLogo2A.Size = New System.Drawing.Size(344, 26)
        Me.TBLogo2A.TabIndex = 2
        '
        'TBLogo1A
        '
        Me.TBLogo1A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBLogo1A.Location = New System.Drawing.Point(248, 41)
        Me.TBLogo1A.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLogo1A.MaxLength = 16
        Me.TBLogo1A.Name = "TBLogo1A"
        Me.TBLogo1A.Size = New System.Drawing.Size(344, 26)
        Me.TBLogo1A.TabIndex = 0
        '
        'LaLogo1UIM138
        '
        Me.LaLogo1UIM138.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaLogo1UIM138.ImageKey = My.Resources.LangRes.Communication
        Me.LaLogo1UIM138.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLogo1UIM138.Location = New System.Drawing.Point(11, 41)
        Me.LaLogo1UIM138.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLogo1UIM138.Name = "LaLogo1UIM138"
        Me.LaLogo1UIM138.Size = New System.Drawing.Size(229, 58)
        Me.LaLogo1UIM138.TabIndex = 93
        Me.LaLogo1UIM138.Text = "Main Display"
        '
        'TBAuxOTime
        '
        Me.TBAuxOTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBAuxOTime.Location = New System.Drawing.Point(248, 548)
        Me.TBAuxOTime.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAuxOTime.MaxLength = 3
        Me.TBAuxOTime.Name = "TBAuxOTime"
        Me.TBAuxOTime.Size = New System.Drawing.Size(96, 30)
        Me.TBAuxOTime.TabIndex = 14
        '
        'LaAuxOTime
        '
        Me.LaAuxOTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAuxOTime.ImageKey = My.Resources.LangRes.Communication
        Me.LaAuxOTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAuxOTime.Location = New System.Drawing.Point(11, 548)
        Me.LaAuxOTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAuxOTime.Name = "LaAuxOTime"
        Me.LaAuxOTime.Size = New System.Drawing.Size(232, 32)
        Me.LaAuxOTime.TabIndex = 91
        Me.LaAuxOTime.Text = "AuxTime"
        '
        'TBA5L2
        '
        Me.TBA5L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA5L2.Location = New System.Drawing.Point(248, 510)
        Me.TBA5L2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA5L2.MaxLength = 16
        Me.TBA5L2.Name = "TBA5L2"
        Me.TBA5L2.Size = New System.Drawing.Size(344, 26)
        Me.TBA5L2.TabIndex = 13
        '
        'TBA5L1
        '
        Me.TBA5L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA5L1.Location = New System.Drawing.Point(248, 479)
        Me.TBA5L1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA5L1.MaxLength = 16
        Me.TBA5L1.Name = "TBA5L1"
        Me.TBA5L1.Size = New System.Drawing.Size(344, 26)
        Me.TBA5L1.TabIndex = 12
        '
        'LaAux5
        '
        Me.LaAux5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux5.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux5.Location = New System.Drawing.Point(11, 482)
        Me.LaAux5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux5.Name = "LaAux5"
        Me.LaAux5.Size = New System.Drawing.Size(229, 55)
        Me.LaAux5.TabIndex = 89
        Me.LaAux5.Text = "Aux 5 text"
        '
        'TBA4L2
        '
        Me.TBA4L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA4L2.Location = New System.Drawing.Point(248, 437)
        Me.TBA4L2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA4L2.MaxLength = 16
        Me.TBA4L2.Name = "TBA4L2"
        Me.TBA4L2.Size = New System.Drawing.Size(344, 26)
        Me.TBA4L2.TabIndex = 11
        '
        'TBA4L1
        '
        Me.TBA4L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA4L1.Location = New System.Drawing.Point(248, 406)
        Me.TBA4L1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA4L1.MaxLength = 16
        Me.TBA4L1.Name = "TBA4L1"
        Me.TBA4L1.Size = New System.Drawing.Size(344, 26)
        Me.TBA4L1.TabIndex = 10
        '
        'LaAux4
        '
        Me.LaAux4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux4.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux4.Location = New System.Drawing.Point(11, 410)
        Me.LaAux4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux4.Name = "LaAux4"
        Me.LaAux4.Size = New System.Drawing.Size(229, 54)
        Me.LaAux4.TabIndex = 86
        Me.LaAux4.Text = "Aux 4 text"
        '
        'TBA3L2
        '
        Me.TBA3L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA3L2.Location = New System.Drawing.Point(248, 364)
        Me.TBA3L2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA3L2.MaxLength = 16
        Me.TBA3L2.Name = "TBA3L2"
        Me.TBA3L2.Size = New System.Drawing.Size(344, 26)
        Me.TBA3L2.TabIndex = 9
        '
        'TBA3L1
        '
        Me.TBA3L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA3L1.Location = New System.Drawing.Point(248, 334)
        Me.TBA3L1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA3L1.MaxLength = 16
        Me.TBA3L1.Name = "TBA3L1"
        Me.TBA3L1.Size = New System.Drawing.Size(344, 26)
        Me.TBA3L1.TabIndex = 8
        '
        'LaAux3
        '
        Me.LaAux3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux3.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux3.Location = New System.Drawing.Point(11, 337)
        Me.LaAux3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux3.Name = "LaAux3"
        Me.LaAux3.Size = New System.Drawing.Size(229, 54)
        Me.LaAux3.TabIndex = 83
        Me.LaAux3.Text = "Aux 3 text"
        '
        'TBA2L2
        '
        Me.TBA2L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA2L2.Location = New System.Drawing.Point(248, 292)
        Me.TBA2L2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA2L2.MaxLength = 16
        Me.TBA2L2.Name = "TBA2L2"
        Me.TBA2L2.Size = New System.Drawing.Size(344, 26)
        Me.TBA2L2.TabIndex = 7
        '
        'TBA2L1
        '
        Me.TBA2L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA2L1.Location = New System.Drawing.Point(248, 261)
        Me.TBA2L1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA2L1.MaxLength = 16
        Me.TBA2L1.Name = "TBA2L1"
        Me.TBA2L1.Size = New System.Drawing.Size(344, 26)
        Me.TBA2L1.TabIndex = 6
        '
        'LaAux2
        '
        Me.LaAux2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux2.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux2.Location = New System.Drawing.Point(11, 265)
        Me.LaAux2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux2.Name = "LaAux2"
        Me.LaAux2.Size = New System.Drawing.Size(229, 54)
        Me.LaAux2.TabIndex = 80
        Me.LaAux2.Text = "Aux 2 text"
        '
        'TBA1L2
        '
        Me.TBA1L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA1L2.Location = New System.Drawing.Point(248, 219)
        Me.TBA1L2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA1L2.MaxLength = 16
        Me.TBA1L2.Name = "TBA1L2"
        Me.TBA1L2.Size = New System.Drawing.Size(344, 26)
        Me.TBA1L2.TabIndex = 5
        '
        'TBA1L1
        '
        Me.TBA1L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBA1L1.Location = New System.Drawing.Point(248, 188)
        Me.TBA1L1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBA1L1.MaxLength = 16
        Me.TBA1L1.Name = "TBA1L1"
        Me.TBA1L1.Size = New System.Drawing.Size(344, 26)
        Me.TBA1L1.TabIndex = 4
        '
        'LaAux1
        '
        Me.LaAux1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux1.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux1.Location = New System.Drawing.Point(11, 192)
        Me.LaAux1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux1.Name = "LaAux1"
        Me.LaAux1.Size = New System.Drawing.Size(229, 54)
        Me.LaAux1.TabIndex = 77
        Me.LaAux1.Text = "Aux 1 text"
        '
        'TBLogo2B
        '
        Me.TBLogo2B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBLogo2B.Location = New System.Drawing.Point(248, 146)
        Me.TBLogo2B.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLogo2B.MaxLength = 16
        Me.TBLogo2B.Name = "TBLogo2B"
        Me.TBLogo2B.Size = New System.Drawing.Size(344, 26)
        Me.TBLogo2B.TabIndex = 3
        '
        'TBLogo1B
        '
        Me.TBLogo1B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBLogo1B.Location = New System.Drawing.Point(248, 71)
        Me.TBLogo1B.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLogo1B.MaxLength = 16
        Me.TBLogo1B.Name = "TBLogo1B"
        Me.TBLogo1B.Size = New System.Drawing.Size(344, 26)
        Me.TBLogo1B.TabIndex = 1
        '
        'CBAuxOMode
        '
        Me.CBAuxOMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBAuxOMode.FormattingEnabled = True
        Me.CBAuxOMode.Location = New System.Drawing.Point(824, 437)
        Me.CBAuxOMode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAuxOMode.Name = "CBAuxOMode"
        Me.CBAuxOMode.Size = New System.Drawing.Size(199, 33)
        Me.CBAuxOMode.TabIndex = 21
        '
        'LaAuxOMode
        '
        Me.LaAuxOMode.AutoSize = True
        Me.LaAuxOMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAuxOMode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAuxOMode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAuxOMode.Location = New System.Drawing.Point(641, 447)
        Me.LaAuxOMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAuxOMode.Name = "LaAuxOMode"
        Me.LaAuxOMode.Size = New System.Drawing.Size(117, 25)
        Me.LaAuxOMode.TabIndex = 73
        Me.LaAuxOMode.Text = "AuxO mode"
        '
        'CBAux5Mode
        '
        Me.CBAux5Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBAux5Mode.FormattingEnabled = True
        Me.CBAux5Mode.Location = New System.Drawing.Point(824, 377)
        Me.CBAux5Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAux5Mode.Name = "CBAux5Mode"
        Me.CBAux5Mode.Size = New System.Drawing.Size(199, 33)
        Me.CBAux5Mode.TabIndex = 20
        '
        'LaAux5Mode
        '
        Me.LaAux5Mode.AutoSize = True
        Me.LaAux5Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux5Mode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux5Mode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux5Mode.Location = New System.Drawing.Point(641, 386)
        Me.LaAux5Mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux5Mode.Name = "LaAux5Mode"
        Me.LaAux5Mode.Size = New System.Drawing.Size(112, 25)
        Me.LaAux5Mode.TabIndex = 71
        Me.LaAux5Mode.Text = "Aux5 mode"
        '
        'CBAux4Mode
        '
        Me.CBAux4Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBAux4Mode.FormattingEnabled = True
        Me.CBAux4Mode.Location = New System.Drawing.Point(824, 310)
        Me.CBAux4Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAux4Mode.Name = "CBAux4Mode"
        Me.CBAux4Mode.Size = New System.Drawing.Size(199, 33)
        Me.CBAux4Mode.TabIndex = 19
        '
        'LaAux4Mode
        '
        Me.LaAux4Mode.AutoSize = True
        Me.LaAux4Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux4Mode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux4Mode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux4Mode.Location = New System.Drawing.Point(641, 320)
        Me.LaAux4Mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux4Mode.Name = "LaAux4Mode"
        Me.LaAux4Mode.Size = New System.Drawing.Size(112, 25)
        Me.LaAux4Mode.TabIndex = 69
        Me.LaAux4Mode.Text = "Aux4 mode"
        '
        'CBAux3Mode
        '
        Me.CBAux3Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBAux3Mode.FormattingEnabled = True
        Me.CBAux3Mode.Location = New System.Drawing.Point(824, 241)
        Me.CBAux3Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAux3Mode.Name = "CBAux3Mode"
        Me.CBAux3Mode.Size = New System.Drawing.Size(199, 33)
        Me.CBAux3Mode.TabIndex = 18
        '
        'LaAux3Mode
        '
        Me.LaAux3Mode.AutoSize = True
        Me.LaAux3Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux3Mode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux3Mode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux3Mode.Location = New System.Drawing.Point(641, 251)
        Me.LaAux3Mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux3Mode.Name = "LaAux3Mode"
        Me.LaAux3Mode.Size = New System.Drawing.Size(112, 25)
        Me.LaAux3Mode.TabIndex = 67
        Me.LaAux3Mode.Text = "Aux3 mode"
        '
        'CBAux2Mode
        '
        Me.CBAux2Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBAux2Mode.FormattingEnabled = True
        Me.CBAux2Mode.Location = New System.Drawing.Point(824, 177)
        Me.CBAux2Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAux2Mode.Name = "CBAux2Mode"
        Me.CBAux2Mode.Size = New System.Drawing.Size(199, 33)
        Me.CBAux2Mode.TabIndex = 17
        '
        'LaAux2Mode
        '
        Me.LaAux2Mode.AutoSize = True
        Me.LaAux2Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux2Mode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux2Mode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux2Mode.Location = New System.Drawing.Point(641, 187)
        Me.LaAux2Mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux2Mode.Name = "LaAux2Mode"
        Me.LaAux2Mode.Size = New System.Drawing.Size(112, 25)
        Me.LaAux2Mode.TabIndex = 65
        Me.LaAux2Mode.Text = "Aux2 mode"
        '
        'CBAux1Mode
        '
        Me.CBAux1Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBAux1Mode.FormattingEnabled = True
        Me.CBAux1Mode.Location = New System.Drawing.Point(824, 106)
        Me.CBAux1Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAux1Mode.Name = "CBAux1Mode"
        Me.CBAux1Mode.Size = New System.Drawing.Size(199, 33)
        Me.CBAux1Mode.TabIndex = 16
        '
        'LaAux1Mode
        '
        Me.LaAux1Mode.AutoSize = True
        Me.LaAux1Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAux1Mode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAux1Mode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAux1Mode.Location = New System.Drawing.Point(641, 116)
        Me.LaAux1Mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAux1Mode.Name = "LaAux1Mode"
        Me.LaAux1Mode.Size = New System.Drawing.Size(112, 25)
        Me.LaAux1Mode.TabIndex = 63
        Me.LaAux1Mode.Text = "Aux1 mode"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GB4312Volumes)
        Me.TabPage5.Controls.Add(Me.GBSETTINGS2)
        Me.TabPage5.Controls.Add(Me.GB4212Settings)
        Me.TabPage5.Controls.Add(Me.GB4212TradeTime)
        Me.TabPage5.Controls.Add(Me.GB4212DisplayText)
        Me.TabPage5.Controls.Add(Me.GB4212Codes)
        Me.TabPage5.Controls.Add(Me.GB4212Times)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "SETTINGS            "
        Me.TabPage5.ToolTipText = My.Resources.LangRes.Communication
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GB4312Volumes
        '
        Me.GB4312Volumes.Controls.Add(Me.NUD4312AnnunciationVol)
        Me.GB4312Volumes.Controls.Add(Me.La4312AnnunciationVol)
        Me.GB4312Volumes.Controls.Add(Me.NUD4312Balance)
        Me.GB4312Volumes.Controls.Add(Me.NUD4312Mic)
        Me.GB4312Volumes.Controls.Add(Me.NUD4312SPK)
        Me.GB4312Volumes.Controls.Add(Me.La4312Speaker)
        Me.GB4312Volumes.Controls.Add(Me.La4312Mic)
        Me.GB4312Volumes.Controls.Add(Me.La4312Balance)
        Me.GB4312Volumes.Location = New System.Drawing.Point(260, 241)
        Me.GB4312Volumes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4312Volumes.Name = "GB4312Volumes"
        Me.GB4312Volumes.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GB4312Volumes.Size = New System.Drawing.Size(296, 106)
        Me.GB4312Volumes.TabIndex = 205
        Me.GB4312Volumes.TabStop = False
        Me.GB4312Volumes.Text = "VOLUMES"
        '
        'NUD4312AnnunciationVol
        '
        Me.NUD4312AnnunciationVol.Location = New System.Drawing.Point(213, 20)
        Me.NUD4312AnnunciationVol.Margin = New System.Windows.Forms.Padding(4)
        Me.NUD4312AnnunciationVol.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUD4312AnnunciationVol.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD4312AnnunciationVol.Name = "NUD4312AnnunciationVol"
        Me.NUD4312AnnunciationVol.Size = New System.Drawing.Size(69, 22)
        Me.NUD4312AnnunciationVol.TabIndex = 58
        Me.NUD4312AnnunciationVol.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'La4312AnnunciationVol
        '
        Me.La4312AnnunciationVol.AutoSize = True
        Me.La4312AnnunciationVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4312AnnunciationVol.ImageKey = My.Resources.LangRes.Communication
        Me.La4312AnnunciationVol.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4312AnnunciationVol.Location = New System.Drawing.Point(157, 22)
        Me.La4312AnnunciationVol.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4312AnnunciationVol.Name = "La4312AnnunciationVol"
        Me.La4312AnnunciationVol.Size = New System.Drawing.Size(44, 20)
        Me.La4312AnnunciationVol.TabIndex = 57
        Me.La4312AnnunciationVol.Text = "ANN"
        '
        'NUD4312Balance
        '
        Me.NUD4312Balance.Location = New System.Drawing.Point(72, 75)
        Me.NUD4312Balance.Margin = New System.Windows.Forms.Padding(4)
        Me.NUD4312Balance.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUD4312Balance.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD4312Balance.Name = "NUD4312Balance"
        Me.NUD4312Balance.Size = New System.Drawing.Size(69, 22)
        Me.NUD4312Balance.TabIndex = 56
        Me.NUD4312Balance.Value = New Decimal(New Integer() {11, 0, 0, 0})
        '
        'NUD4312Mic
        '
        Me.NUD4312Mic.Location = New System.Drawing.Point(72, 46)
        Me.NUD4312Mic.Margin = New System.Windows.Forms.Padding(4)
        Me.NUD4312Mic.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUD4312Mic.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD4312Mic.Name = "NUD4312Mic"
        Me.NUD4312Mic.Size = New System.Drawing.Size(69, 22)
        Me.NUD4312Mic.TabIndex = 55
        Me.NUD4312Mic.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'NUD4312SPK
        '
        Me.NUD4312SPK.Location = New System.Drawing.Point(72, 16)
        Me.NUD4312SPK.Margin = New System.Windows.Forms.Padding(4)
        Me.NUD4312SPK.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUD4312SPK.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD4312SPK.Name = "NUD4312SPK"
        Me.NUD4312SPK.Size = New System.Drawing.Size(69, 22)
        Me.NUD4312SPK.TabIndex = 54
        Me.NUD4312SPK.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'La4312Speaker
        '
        Me.La4312Speaker.AutoSize = True
        Me.La4312Speaker.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4312Speaker.ImageKey = My.Resources.LangRes.Communication
        Me.La4312Speaker.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4312Speaker.Location = New System.Drawing.Point(16, 18)
        Me.La4312Speaker.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4312Speaker.Name = "La4312Speaker"
        Me.La4312Speaker.Size = New System.Drawing.Size(42, 20)
        Me.La4312Speaker.TabIndex = 25
        Me.La4312Speaker.Text = "SPK"
        '
        'La4312Mic
        '
        Me.La4312Mic.AutoSize = True
        Me.La4312Mic.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4312Mic.ImageKey = My.Resources.LangRes.Communication
        Me.La4312Mic.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4312Mic.Location = New System.Drawing.Point(16, 48)
        Me.La4312Mic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4312Mic.Name = "La4312Mic"
        Me.La4312Mic.Size = New System.Drawing.Size(39, 20)
        Me.La4312Mic.TabIndex = 53
        Me.La4312Mic.Text = "MIC"
        '
        'La4312Balance
        '
        Me.La4312Balance.AutoSize = True
        Me.La4312Balance.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.La4312Balance.ImageKey = My.Resources.LangRes.Communication
        Me.La4312Balance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4312Balance.Location = New System.Drawing.Point(16, 78)
        Me.La4312Balance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La4312Balance.Name = "La4312Balance"
        Me.La4312Balance.Size = New System.Drawing.Size(42, 20)
        Me.La4312Balance.TabIndex = 26
        Me.La4312Balance.Text = "BAL"
        '
        'GBSETTINGS2
        '
        Me.GBSETTINGS2.Controls.Add(Me.CBLeadingZeroApt)
        Me.GBSETTINGS2.Controls.Add(Me.CBDirectCall)
        Me.GBSETTINGS2.Controls.Add(Me.CBHome2)
        Me.GBSETTINGS2.Controls.Add(Me.CBRFID)
        Me.GBSETTINGS2.Location = New System.Drawing.Point(8, 514)
        Me.GBSETTINGS2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBSETTINGS2.Name = "GBSETTINGS2"
        Me.GBSETTINGS2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBSETTINGS2.Size = New System.Drawing.Size(548, 84)
        Me.GBSETTINGS2.TabIndex = 204
        Me.GBSETTINGS2.TabStop = False
        Me.GBSETTINGS2.Text = "SETTINGS"
        '
        'CBLeadingZeroApt
        '
        Me.CBLeadingZeroApt.AutoSize = True
        Me.CBLeadingZeroApt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBLeadingZeroApt.ImageKey = My.Resources.LangRes.Communication
        Me.CBLeadingZeroApt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBLeadingZeroApt.Location = New System.Drawing.Point(307, 48)
        Me.CBLeadingZeroApt.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLeadingZeroApt.Name = "CBLeadingZeroApt"
        Me.CBLeadingZeroApt.Size = New System.Drawing.Size(187, 28)
        Me.CBLeadingZeroApt.TabIndex = 112
        Me.CBLeadingZeroApt.Text = "Leading Zero Apts"
        Me.CBLeadingZeroApt.UseVisualStyleBackColor = True
        '
        'CBDirectCall
        '
        Me.CBDirectCall.AutoSize = True
        Me.CBDirectCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBDirectCall.ImageKey = My.Resources.LangRes.Communication
        Me.CBDirectCall.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDirectCall.Location = New System.Drawing.Point(7, 22)
        Me.CBDirectCall.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDirectCall.Name = "CBDirectCall"
        Me.CBDirectCall.Size = New System.Drawing.Size(116, 28)
        Me.CBDirectCall.TabIndex = 17
    End Sub

End Class
