Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        '
        'TBProxCodeU6
        '
        Me.TBProxCodeU6.Location = New System.Drawing.Point(429, 302)
        Me.TBProxCodeU6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU6.MaxLength = 5
        Me.TBProxCodeU6.Name = "TBProxCodeU6"
        Me.TBProxCodeU6.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU6.TabIndex = 26
        '
        'TBProxCodeU5
        '
        Me.TBProxCodeU5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU5.Location = New System.Drawing.Point(429, 262)
        Me.TBProxCodeU5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU5.MaxLength = 5
        Me.TBProxCodeU5.Name = "TBProxCodeU5"
        Me.TBProxCodeU5.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU5.TabIndex = 22
        '
        'TBProxCodeU4
        '
        Me.TBProxCodeU4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU4.Location = New System.Drawing.Point(429, 223)
        Me.TBProxCodeU4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU4.MaxLength = 5
        Me.TBProxCodeU4.Name = "TBProxCodeU4"
        Me.TBProxCodeU4.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU4.TabIndex = 18
        '
        'TBProxCodeU3
        '
        Me.TBProxCodeU3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU3.Location = New System.Drawing.Point(429, 183)
        Me.TBProxCodeU3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU3.MaxLength = 5
        Me.TBProxCodeU3.Name = "TBProxCodeU3"
        Me.TBProxCodeU3.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU3.TabIndex = 14
        '
        'TBProxCodeU2
        '
        Me.TBProxCodeU2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU2.Location = New System.Drawing.Point(429, 144)
        Me.TBProxCodeU2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU2.MaxLength = 5
        Me.TBProxCodeU2.Name = "TBProxCodeU2"
        Me.TBProxCodeU2.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU2.TabIndex = 10
        '
        'TBProxCodeU1
        '
        Me.TBProxCodeU1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU1.Location = New System.Drawing.Point(429, 103)
        Me.TBProxCodeU1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU1.MaxLength = 5
        Me.TBProxCodeU1.Name = "TBProxCodeU1"
        Me.TBProxCodeU1.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU1.TabIndex = 6
        '
        'TBProxCodeU0
        '
        Me.TBProxCodeU0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU0.Location = New System.Drawing.Point(429, 66)
        Me.TBProxCodeU0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU0.MaxLength = 5
        Me.TBProxCodeU0.Name = "TBProxCodeU0"
        Me.TBProxCodeU0.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU0.TabIndex = 2
        '
        'LaProxEnable
        '
        Me.LaProxEnable.ImageKey = My.Resources.LangRes.Communication
        Me.LaProxEnable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxEnable.Location = New System.Drawing.Point(893, 38)
        Me.LaProxEnable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxEnable.Name = "LaProxEnable"
        Me.LaProxEnable.Size = New System.Drawing.Size(59, 23)
        Me.LaProxEnable.TabIndex = 300
        Me.LaProxEnable.Text = "Enable"
        Me.LaProxEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBProxEnable9
        '
        Me.CBProxEnable9.AutoSize = True
        Me.CBProxEnable9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable9.Location = New System.Drawing.Point(917, 430)
        Me.CBProxEnable9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable9.Name = "CBProxEnable9"
        Me.CBProxEnable9.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable9.TabIndex = 299
        Me.CBProxEnable9.TabStop = False
        Me.CBProxEnable9.UseVisualStyleBackColor = True
        '
        'CBProxEnable8
        '
        Me.CBProxEnable8.AutoSize = True
        Me.CBProxEnable8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable8.Location = New System.Drawing.Point(917, 390)
        Me.CBProxEnable8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable8.Name = "CBProxEnable8"
        Me.CBProxEnable8.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable8.TabIndex = 298
        Me.CBProxEnable8.TabStop = False
        Me.CBProxEnable8.UseVisualStyleBackColor = True
        '
        'CBProxEnable7
        '
        Me.CBProxEnable7.AutoSize = True
        Me.CBProxEnable7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable7.Location = New System.Drawing.Point(917, 351)
        Me.CBProxEnable7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable7.Name = "CBProxEnable7"
        Me.CBProxEnable7.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable7.TabIndex = 297
        Me.CBProxEnable7.TabStop = False
        Me.CBProxEnable7.UseVisualStyleBackColor = True
        '
        'CBProxEnable6
        '
        Me.CBProxEnable6.AutoSize = True
        Me.CBProxEnable6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable6.Location = New System.Drawing.Point(917, 311)
        Me.CBProxEnable6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable6.Name = "CBProxEnable6"
        Me.CBProxEnable6.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable6.TabIndex = 296
        Me.CBProxEnable6.TabStop = False
        Me.CBProxEnable6.UseVisualStyleBackColor = True
        '
        'CBProxEnable5
        '
        Me.CBProxEnable5.AutoSize = True
        Me.CBProxEnable5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable5.Location = New System.Drawing.Point(917, 272)
        Me.CBProxEnable5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable5.Name = "CBProxEnable5"
        Me.CBProxEnable5.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable5.TabIndex = 295
        Me.CBProxEnable5.TabStop = False
        Me.CBProxEnable5.UseVisualStyleBackColor = True
        '
        'CBProxEnable4
        '
        Me.CBProxEnable4.AutoSize = True
        Me.CBProxEnable4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable4.Location = New System.Drawing.Point(917, 231)
        Me.CBProxEnable4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable4.Name = "CBProxEnable4"
        Me.CBProxEnable4.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable4.TabIndex = 294
        Me.CBProxEnable4.TabStop = False
        Me.CBProxEnable4.UseVisualStyleBackColor = True
        '
        'CBProxEnable3
        '
        Me.CBProxEnable3.AutoSize = True
        Me.CBProxEnable3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable3.Location = New System.Drawing.Point(917, 193)
        Me.CBProxEnable3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable3.Name = "CBProxEnable3"
        Me.CBProxEnable3.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable3.TabIndex = 293
        Me.CBProxEnable3.TabStop = False
        Me.CBProxEnable3.UseVisualStyleBackColor = True
        '
        'CBProxEnable2
        '
        Me.CBProxEnable2.AutoSize = True
        Me.CBProxEnable2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable2.Location = New System.Drawing.Point(917, 154)
        Me.CBProxEnable2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable2.Name = "CBProxEnable2"
        Me.CBProxEnable2.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable2.TabIndex = 292
        Me.CBProxEnable2.TabStop = False
        Me.CBProxEnable2.UseVisualStyleBackColor = True
        '
        'CBProxEnable1
        '
        Me.CBProxEnable1.AutoSize = True
        Me.CBProxEnable1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable1.Location = New System.Drawing.Point(917, 114)
        Me.CBProxEnable1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable1.Name = "CBProxEnable1"
        Me.CBProxEnable1.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable1.TabIndex = 291
        Me.CBProxEnable1.TabStop = False
        Me.CBProxEnable1.UseVisualStyleBackColor = True
        '
        'CBProxEnable0
        '
        Me.CBProxEnable0.AutoSize = True
        Me.CBProxEnable0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBProxEnable0.Location = New System.Drawing.Point(917, 75)
        Me.CBProxEnable0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxEnable0.Name = "CBProxEnable0"
        Me.CBProxEnable0.Size = New System.Drawing.Size(18, 17)
        Me.CBProxEnable0.TabIndex = 290
        Me.CBProxEnable0.TabStop = False
        Me.CBProxEnable0.UseVisualStyleBackColor = True
        '
        'TBProxCodeL9
        '
        Me.TBProxCodeL9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL9.Location = New System.Drawing.Point(512, 418)
        Me.TBProxCodeL9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL9.MaxLength = 5
        Me.TBProxCodeL9.Name = "TBProxCodeL9"
        Me.TBProxCodeL9.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL9.TabIndex = 39
        '
        'TBProxID9
        '
        Me.TBProxID9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID9.Location = New System.Drawing.Point(12, 422)
        Me.TBProxID9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID9.MaxLength = 3
        Me.TBProxID9.Name = "TBProxID9"
        Me.TBProxID9.ReadOnly = True
        Me.TBProxID9.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID9.TabIndex = 289
        Me.TBProxID9.TabStop = False
        '
        'TBProxCodeL8
        '
        Me.TBProxCodeL8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL8.Location = New System.Drawing.Point(512, 380)
        Me.TBProxCodeL8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL8.MaxLength = 5
        Me.TBProxCodeL8.Name = "TBProxCodeL8"
        Me.TBProxCodeL8.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL8.TabIndex = 35
        '
        'TBProxID8
        '
        Me.TBProxID8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID8.Location = New System.Drawing.Point(12, 383)
        Me.TBProxID8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID8.MaxLength = 3
        Me.TBProxID8.Name = "TBProxID8"
        Me.TBProxID8.ReadOnly = True
        Me.TBProxID8.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID8.TabIndex = 288
        Me.TBProxID8.TabStop = False
        '
        'TBProxCodeL7
        '
        Me.TBProxCodeL7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL7.Location = New System.Drawing.Point(512, 341)
        Me.TBProxCodeL7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL7.MaxLength = 5
        Me.TBProxCodeL7.Name = "TBProxCodeL7"
        Me.TBProxCodeL7.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL7.TabIndex = 31
        '
        'TBProxID7
        '
        Me.TBProxID7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID7.Location = New System.Drawing.Point(12, 343)
        Me.TBProxID7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID7.MaxLength = 3
        Me.TBProxID7.Name = "TBProxID7"
        Me.TBProxID7.ReadOnly = True
        Me.TBProxID7.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID7.TabIndex = 287
        Me.TBProxID7.TabStop = False
        '
        'TBProxCodeL6
        '
        Me.TBProxCodeL6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL6.Location = New System.Drawing.Point(512, 302)
        Me.TBProxCodeL6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL6.MaxLength = 5
        Me.TBProxCodeL6.Name = "TBProxCodeL6"
        Me.TBProxCodeL6.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL6.TabIndex = 27
        '
        'TBProxID6
        '
        Me.TBProxID6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID6.Location = New System.Drawing.Point(12, 304)
        Me.TBProxID6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID6.MaxLength = 3
        Me.TBProxID6.Name = "TBProxID6"
        Me.TBProxID6.ReadOnly = True
        Me.TBProxID6.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID6.TabIndex = 286
        Me.TBProxID6.TabStop = False
        '
        'TBProxCodeL5
        '
        Me.TBProxCodeL5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL5.Location = New System.Drawing.Point(512, 262)
        Me.TBProxCodeL5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL5.MaxLength = 5
        Me.TBProxCodeL5.Name = "TBProxCodeL5"
        Me.TBProxCodeL5.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL5.TabIndex = 23
        '
        'TBProxID5
        '
        Me.TBProxID5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID5.Location = New System.Drawing.Point(12, 263)
        Me.TBProxID5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID5.MaxLength = 3
        Me.TBProxID5.Name = "TBProxID5"
        Me.TBProxID5.ReadOnly = True
        Me.TBProxID5.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID5.TabIndex = 285
        Me.TBProxID5.TabStop = False
        '
        'TBProxCodeL4
        '
        Me.TBProxCodeL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL4.Location = New System.Drawing.Point(512, 223)
        Me.TBProxCodeL4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL4.MaxLength = 5
        Me.TBProxCodeL4.Name = "TBProxCodeL4"
        Me.TBProxCodeL4.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL4.TabIndex = 19
        '
        'TBProxID4
        '
        Me.TBProxID4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID4.Location = New System.Drawing.Point(12, 225)
        Me.TBProxID4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID4.MaxLength = 3
        Me.TBProxID4.Name = "TBProxID4"
        Me.TBProxID4.ReadOnly = True
        Me.TBProxID4.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID4.TabIndex = 284
        Me.TBProxID4.TabStop = False
        '
        'TBProxCodeL3
        '
        Me.TBProxCodeL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL3.Location = New System.Drawing.Point(512, 183)
        Me.TBProxCodeL3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL3.MaxLength = 5
        Me.TBProxCodeL3.Name = "TBProxCodeL3"
        Me.TBProxCodeL3.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL3.TabIndex = 15
        '
        'TBProxID3
        '
        Me.TBProxID3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID3.Location = New System.Drawing.Point(12, 186)
        Me.TBProxID3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID3.MaxLength = 3
        Me.TBProxID3.Name = "TBProxID3"
        Me.TBProxID3.ReadOnly = True
        Me.TBProxID3.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID3.TabIndex = 283
        Me.TBProxID3.TabStop = False
        '
        'TBProxCodeL2
        '
        Me.TBProxCodeL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL2.Location = New System.Drawing.Point(512, 144)
        Me.TBProxCodeL2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL2.MaxLength = 5
        Me.TBProxCodeL2.Name = "TBProxCodeL2"
        Me.TBProxCodeL2.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL2.TabIndex = 11
        '
        'TBProxID2
        '
        Me.TBProxID2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID2.Location = New System.Drawing.Point(12, 146)
        Me.TBProxID2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID2.MaxLength = 3
        Me.TBProxID2.Name = "TBProxID2"
        Me.TBProxID2.ReadOnly = True
        Me.TBProxID2.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID2.TabIndex = 282
        Me.TBProxID2.TabStop = False
        '
        'TBProxCodeL1
        '
        Me.TBProxCodeL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL1.Location = New System.Drawing.Point(512, 103)
        Me.TBProxCodeL1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL1.MaxLength = 5
        Me.TBProxCodeL1.Name = "TBProxCodeL1"
        Me.TBProxCodeL1.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL1.TabIndex = 7
        '
        'TBProxID1
        '
        Me.TBProxID1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID1.Location = New System.Drawing.Point(12, 107)
        Me.TBProxID1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID1.MaxLength = 3
        Me.TBProxID1.Name = "TBProxID1"
        Me.TBProxID1.ReadOnly = True
        Me.TBProxID1.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID1.TabIndex = 281
        Me.TBProxID1.TabStop = False
        '
        'LaProxCode
        '
        Me.LaProxCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaProxCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxCode.Location = New System.Drawing.Point(448, 7)
        Me.LaProxCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxCode.Name = "LaProxCode"
        Me.LaProxCode.Size = New System.Drawing.Size(375, 22)
        Me.LaProxCode.TabIndex = 280
        Me.LaProxCode.Text = "Prox CODE"
        Me.LaProxCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VScrollBarProx
        '
        Me.VScrollBarProx.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.VScrollBarProx.Location = New System.Drawing.Point(989, 39)
        Me.VScrollBarProx.Maximum = 2800
        Me.VScrollBarProx.Minimum = 1
        Me.VScrollBarProx.Name = "VScrollBarProx"
        Me.VScrollBarProx.Size = New System.Drawing.Size(23, 416)
        Me.VScrollBarProx.TabIndex = 277
        Me.VScrollBarProx.Value = 1
        '
        'LaProxMem
        '
        Me.LaProxMem.ImageKey = My.Resources.LangRes.Communication
        Me.LaProxMem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxMem.Location = New System.Drawing.Point(12, 39)
        Me.LaProxMem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxMem.Name = "LaProxMem"
        Me.LaProxMem.Size = New System.Drawing.Size(61, 23)
        Me.LaProxMem.TabIndex = 279
        Me.LaProxMem.Text = "MEM"
        Me.LaProxMem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBProxCodeL0
        '
        Me.TBProxCodeL0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeL0.Location = New System.Drawing.Point(512, 66)
        Me.TBProxCodeL0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeL0.MaxLength = 5
        Me.TBProxCodeL0.Name = "TBProxCodeL0"
        Me.TBProxCodeL0.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeL0.TabIndex = 3
        '
        'TBProxID0
        '
        Me.TBProxID0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxID0.Location = New System.Drawing.Point(12, 66)
        Me.TBProxID0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxID0.MaxLength = 3
        Me.TBProxID0.Name = "TBProxID0"
        Me.TBProxID0.ReadOnly = True
        Me.TBProxID0.Size = New System.Drawing.Size(60, 30)
        Me.TBProxID0.TabIndex = 278
        Me.TBProxID0.TabStop = False
        '
        'BUFobRead9
        '
        Me.BUFobRead9.Enabled = False
        Me.BUFobRead9.Image = My.Resources.Resources.PROXE
        Me.BUFobRead9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead9.Location = New System.Drawing.Point(381, 418)
        Me.BUFobRead9.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead9.Name = "BUFobRead9"
        Me.BUFobRead9.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead9.TabIndex = 37
        Me.BUFobRead9.UseVisualStyleBackColor = True
        '
        'BUFobRead8
        '
        Me.BUFobRead8.Enabled = False
        Me.BUFobRead8.Image = My.Resources.Resources.PROXE
        Me.BUFobRead8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead8.Location = New System.Drawing.Point(381, 380)
        Me.BUFobRead8.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead8.Name = "BUFobRead8"
        Me.BUFobRead8.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead8.TabIndex = 33
        Me.BUFobRead8.UseVisualStyleBackColor = True
        '
        'BUFobRead7
        '
        Me.BUFobRead7.Enabled = False
        Me.BUFobRead7.Image = My.Resources.Resources.PROXE
        Me.BUFobRead7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead7.Location = New System.Drawing.Point(381, 341)
        Me.BUFobRead7.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead7.Name = "BUFobRead7"
        Me.BUFobRead7.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead7.TabIndex = 29
        Me.BUFobRead7.UseVisualStyleBackColor = True
        '
        'BUFobRead6
        '
        Me.BUFobRead6.Enabled = False
        Me.BUFobRead6.Image = My.Resources.Resources.PROXE
        Me.BUFobRead6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead6.Location = New System.Drawing.Point(381, 302)
        Me.BUFobRead6.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead6.Name = "BUFobRead6"
        Me.BUFobRead6.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead6.TabIndex = 25
        Me.BUFobRead6.UseVisualStyleBackColor = True
        '
        'BUFobRead5
        '
        Me.BUFobRead5.Enabled = False
        Me.BUFobRead5.Image = My.Resources.Resources.PROXE
        Me.BUFobRead5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead5.Location = New System.Drawing.Point(381, 262)
        Me.BUFobRead5.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead5.Name = "BUFobRead5"
        Me.BUFobRead5.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead5.TabIndex = 21
        Me.BUFobRead5.UseVisualStyleBackColor = True
        '
        'BUFobRead4
        '
        Me.BUFobRead4.Enabled = False
        Me.BUFobRead4.Image = My.Resources.Resources.PROXE
        Me.BUFobRead4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead4.Location = New System.Drawing.Point(381, 223)
        Me.BUFobRead4.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead4.Name = "BUFobRead4"
        Me.BUFobRead4.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead4.TabIndex = 17
        Me.BUFobRead4.UseVisualStyleBackColor = True
        '
        'BUFobRead3
        '
        Me.BUFobRead3.Enabled = False
        Me.BUFobRead3.Image = My.Resources.Resources.PROXE
        Me.BUFobRead3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead3.Location = New System.Drawing.Point(381, 183)
        Me.BUFobRead3.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead3.Name = "BUFobRead3"
        Me.BUFobRead3.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead3.TabIndex = 13
        Me.BUFobRead3.UseVisualStyleBackColor = True
        '
        'BUFobRead2
        '
        Me.BUFobRead2.Enabled = False
        Me.BUFobRead2.Image = My.Resources.Resources.PROXE
        Me.BUFobRead2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead2.Location = New System.Drawing.Point(381, 144)
        Me.BUFobRead2.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead2.Name = "BUFobRead2"
        Me.BUFobRead2.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead2.TabIndex = 9
        Me.BUFobRead2.UseVisualStyleBackColor = True
        '
        'BUFobRead1
        '
        Me.BUFobRead1.Enabled = False
        Me.BUFobRead1.Image = My.Resources.Resources.PROXE
        Me.BUFobRead1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead1.Location = New System.Drawing.Point(381, 103)
        Me.BUFobRead1.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead1.Name = "BUFobRead1"
        Me.BUFobRead1.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead1.TabIndex = 5
        Me.BUFobRead1.UseVisualStyleBackColor = True
        '
        'BUFobRead0
        '
        Me.BUFobRead0.Enabled = False
        Me.BUFobRead0.Image = My.Resources.Resources.PROXE
        Me.BUFobRead0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BUFobRead0.Location = New System.Drawing.Point(381, 66)
        Me.BUFobRead0.Margin = New System.Windows.Forms.Padding(4)
        Me.BUFobRead0.Name = "BUFobRead0"
        Me.BUFobRead0.Size = New System.Drawing.Size(43, 32)
        Me.BUFobRead0.TabIndex = 1
        Me.BUFobRead0.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Bu2210DateTime)
        Me.TabPage8.Controls.Add(Me.CBIsolation)
        Me.TabPage8.Controls.Add(Me.LaIsolation)
        Me.TabPage8.Controls.Add(Me.CBDisableDoorCalls)
        Me.TabPage8.Controls.Add(Me.LaDisableDoorCalls)
        Me.TabPage8.Controls.Add(Me.NUDTransferID)
        Me.TabPage8.Controls.Add(Me.LaTransferID)
        Me.TabPage8.Controls.Add(Me.NUDDeviceID)
        Me.TabPage8.Controls.Add(Me.LaDeviceID)
        Me.TabPage8.Controls.Add(Me.CBLanguage2310)
        Me.TabPage8.Controls.Add(Me.LaLanguage2310)
        Me.TabPage8.Controls.Add(Me.CBCallingMode)
        Me.TabPage8.Controls.Add(Me.LaCallingMode)
        Me.TabPage8.Controls.Add(Me.CBAlarms)
        Me.TabPage8.Controls.Add(Me.LaAlarms)
        Me.TabPage8.Controls.Add(Me.CBPrimaryCamera)
        Me.TabPage8.Controls.Add(Me.LaPrimaryCamera)
        Me.TabPage8.Controls.Add(Me.LaFobBytes4283)
        Me.TabPage8.Controls.Add(Me.CBFobBytes4283)
        Me.TabPage8.Controls.Add(Me.TBMasterCode4283)
        Me.TabPage8.Controls.Add(Me.LaMasterCode4283)
        Me.TabPage8.Controls.Add(Me.CBDoorCode)
        Me.TabPage8.Controls.Add(Me.LaDoorCode)
        Me.TabPage8.Controls.Add(Me.CBDoorMode4283)
        Me.TabPage8.Controls.Add(Me.LaDoorMode4283)
        Me.TabPage8.Controls.Add(Me.LaProxType4283)
        Me.TabPage8.Controls.Add(Me.CBProxType4283)
        Me.TabPage8.Controls.Add(Me.LaWiegand4283)
        Me.TabPage8.Controls.Add(Me.CBWiegand4283)
        Me.TabPage8.Controls.Add(Me.CBDoorNo4283)
        Me.TabPage8.Controls.Add(Me.LaDoorNo4283)
        Me.TabPage8.Controls.Add(Me.CBMasterSlave4283)
        Me.TabPage8.Controls.Add(Me.LaMasterSlave4283)
        Me.TabPage8.Controls.Add(Me.TBLock4283)
        Me.TabPage8.Controls.Add(Me.LaLock4283)
        Me.TabPage8.Controls.Add(Me.TBSpeech4283)
        Me.TabPage8.Controls.Add(Me.LaSpeech4283)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "SETTINGS"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Bu2210DateTime
        '
        Me.Bu2210DateTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bu2210DateTime.Location = New System.Drawing.Point(843, 546)
        Me.Bu2210DateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.Bu2210DateTime.Name = "Bu2210DateTime"
        Me.Bu2210DateTime.Size = New System.Drawing.Size(172, 26)
        Me.Bu2210DateTime.TabIndex = 219
        Me.Bu2210DateTime.Text = "Set Date && Time"
        Me.Bu2210DateTime.UseVisualStyleBackColor = True
        '
        'CBIsolation
        '
        Me.CBIsolation.AutoSize = True
        Me.CBIsolation.Location = New System.Drawing.Point(995, 321)
        Me.CBIsolation.Margin = New System.Windows.Forms.Padding(4)
        Me.CBIsolation.Name = "CBIsolation"
        Me.CBIsolation.Size = New System.Drawing.Size(18, 17)
        Me.CBIsolation.TabIndex = 218
        Me.CBIsolation.UseVisualStyleBackColor = True
        '
        'LaIsolation
        '
        Me.LaIsolation.AutoSize = True
        Me.LaIsolation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaIsolation.ImageKey = My.Resources.LangRes.Communication
        Me.LaIsolation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaIsolation.Location = New System.Drawing.Point(535, 320)
        Me.LaIsolation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaIsolation.Name = "LaIsolation"
        Me.LaIsolation.Size = New System.Drawing.Size(135, 25)
        Me.LaIsolation.TabIndex = 217
        Me.LaIsolation.Text = "Isolation Used"
        Me.LaIsolation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBDisableDoorCalls
        '
        Me.CBDisableDoorCalls.AutoSize = True
        Me.CBDisableDoorCalls.Location = New System.Drawing.Point(995, 278)
        Me.CBDisableDoorCalls.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDisableDoorCalls.Name = "CBDisableDoorCalls"
        Me.CBDisableDoorCalls.Size = New System.Drawing.Size(18, 17)
        Me.CBDisableDoorCalls.TabIndex = 216
        Me.CBDisableDoorCalls.UseVisualStyleBackColor = True
        '
        'LaDisableDoorCalls
        '
        Me.LaDisableDoorCalls.AutoSize = True
        Me.LaDisableDoorCalls.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaDisableDoorCalls.ImageKey = My.Resources.LangRes.Communication
        Me.LaDisableDoorCalls.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDisableDoorCalls.Location = New System.Drawing.Point(535, 271)
        Me.LaDisableDoorCalls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDisableDoorCalls.Name = "LaDisableDoorCalls"
        Me.LaDisableDoorCalls.Size = New System.Drawing.Size(173, 25)
        Me.LaDisableDoorCalls.TabIndex = 215
        Me.LaDisableDoorCalls.Text = "Disable Door Calls"
        Me.LaDisableDoorCalls.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NUDTransferID
        '
        Me.NUDTransferID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUDTransferID.Location = New System.Drawing.Point(947, 220)
        Me.NUDTransferID.Margin = New System.Windows.Forms.Padding(4)
        Me.NUDTransferID.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.NUDTransferID.Name = "NUDTransferID"
        Me.NUDTransferID.Size = New System.Drawing.Size(68, 30)
        Me.NUDTransferID.TabIndex = 214
        '
        'LaTransferID
        '
        Me.LaTransferID.AutoSize = True
        Me.LaTransferID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaTransferID.ImageKey = My.Resources.LangRes.Communication
        Me.LaTransferID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaTransferID.Location = New System.Drawing.Point(535, 223)
        Me.LaTransferID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaTransferID.Name = "LaTransferID"
        Me.LaTransferID.Size = New System.Drawing.Size(266, 25)
        Me.LaTransferID.TabIndex = 213
        Me.LaTransferID.Text = "Transfer To ID on No Answer"
        Me.LaTransferID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NUDDeviceID
        '
        Me.NUDDeviceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUDDeviceID.Location = New System.Drawing.Point(947, 165)
        Me.NUDDeviceID.Margin = New System.Windows.Forms.Padding(4)
        Me.NUDDeviceID.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NUDDeviceID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDDeviceID.Name = "NUDDeviceID"
        Me.NUDDeviceID.Size = New System.Drawing.Size(68, 30)
        Me.NUDDeviceID.TabIndex = 212
        Me.NUDDeviceID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LaDeviceID
        '
        Me.LaDeviceID.AutoSize = True
        Me.LaDeviceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaDeviceID.ImageKey = My.Resources.LangRes.Communication
        Me.LaDeviceID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDeviceID.Location = New System.Drawing.Point(535, 169)
        Me.LaDeviceID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDeviceID.Name = "LaDeviceID"
        Me.LaDeviceID.Size = New System.Drawing.Size(96, 25)
        Me.LaDeviceID.TabIndex = 211
        Me.LaDeviceID.Text = "Device ID"
        Me.LaDeviceID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBLanguage2310
        '
        Me.CBLanguage2310.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBLanguage2310.FormattingEnabled = True
        Me.CBLanguage2310.Location = New System.Drawing.Point(260, 538)
        Me.CBLanguage2310.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLanguage2310.Name = "CBLanguage2310"
        Me.CBLanguage2310.Size = New System.Drawing.Size(243, 33)
        Me.CBLanguage2310.TabIndex = 209
        '
        'LaLanguage2310
        '
        Me.LaLanguage2310.AutoSize = True
        Me.LaLanguage2310.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaLanguage2310.ImageKey = My.Resources.LangRes.Communication
        Me.LaLanguage2310.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLanguage2310.Location = New System.Drawing.Point(29, 540)
        Me.LaLanguage2310.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLanguage2310.Name = "LaLanguage2310"
        Me.LaLanguage2310.Size = New System.Drawing.Size(100, 25)
        Me.LaLanguage2310.TabIndex = 210
        Me.LaLanguage2310.Text = "Lauguage"
        '
        'CBCallingMode
        '
        Me.CBCallingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCallingMode.FormattingEnabled = True
        Me.CBCallingMode.Location = New System.Drawing.Point(260, 481)
        Me.CBCallingMode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCallingMode.Name = "CBCallingMode"
        Me.CBCallingMode.Size = New System.Drawing.Size(243, 33)
        Me.CBCallingMode.TabIndex = 207
        '
        'LaCallingMode
        '
        Me.LaCallingMode.AutoSize = True
        Me.LaCallingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCallingMode.ImageKey = My.Resources.LangRes.Communication
        Me.LaCallingMode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCallingMode.Location = New System.Drawing.Point(29, 482)
        Me.LaCallingMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCallingMode.Name = "LaCallingMode"
        Me.LaCallingMode.Size = New System.Drawing.Size(127, 25)
        Me.LaCallingMode.TabIndex = 208
        Me.LaCallingMode.Text = "Calling Mode"
        '
        'CBAlarms
        '
        Me.CBAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBAlarms.FormattingEnabled = True
        Me.CBAlarms.Location = New System.Drawing.Point(260, 426)
        Me.CBAlarms.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAlarms.Name = "CBAlarms"
        Me.CBAlarms.Size = New System.Drawing.Size(243, 33)
        Me.CBAlarms.TabIndex = 205
        '
        'LaAlarms
        '
        Me.LaAlarms.AutoSize = True
        Me.LaAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaAlarms.ImageKey = My.Resources.LangRes.Communication
        Me.LaAlarms.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAlarms.Location = New System.Drawing.Point(29, 428)
        Me.LaAlarms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAlarms.Name = "LaAlarms"
        Me.LaAlarms.Size = New System.Drawing.Size(73, 25)
        Me.LaAlarms.TabIndex = 206
        Me.LaAlarms.Text = "Alarms"
        '
        'CBPrimaryCamera
        '
        Me.CBPrimaryCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBPrimaryCamera.FormattingEnabled = True
        Me.CBPrimaryCamera.Location = New System.Drawing.Point(260, 370)
        Me.CBPrimaryCamera.Margin = New System.Windows.Forms.Padding(4)
        Me.CBPrimaryCamera.Name = "CBPrimaryCamera"
        Me.CBPrimaryCamera.Size = New System.Drawing.Size(243, 33)
        Me.CBPrimaryCamera.TabIndex = 203
        '
        'LaPrimaryCamera
        '
        Me.LaPrimaryCamera.AutoSize = True
        Me.LaPrimaryCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaPrimaryCamera.ImageKey = My.Resources.LangRes.Communication
        Me.LaPrimaryCamera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaPrimaryCamera.Location = New System.Drawing.Point(29, 372)
        Me.LaPrimaryCamera.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaPrimaryCamera.Name = "LaPrimaryCamera"
        Me.LaPrimaryCamera.Size = New System.Drawing.Size(148, 25)
        Me.LaPrimaryCamera.TabIndex = 204
        Me.LaPrimaryCamera.Text = "Primary camera"
        '
        'LaFobBytes4283
        '
        Me.LaFobBytes4283.AutoSize = True
        Me.LaFobBytes4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaFobBytes4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaFobBytes4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaFobBytes4283.Location = New System.Drawing.Point(535, 20)
        Me.LaFobBytes4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaFobBytes4283.Name = "LaFobBytes4283"
        Me.LaFobBytes4283.Size = New System.Drawing.Size(98, 25)
        Me.LaFobBytes4283.TabIndex = 202
        Me.LaFobBytes4283.Text = "Fob bytes"
        Me.LaFobBytes4283.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBFobBytes4283
        '
        Me.CBFobBytes4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBFobBytes4283.FormattingEnabled = True
        Me.CBFobBytes4283.Location = New System.Drawing.Point(771, 12)
        Me.CBFobBytes4283.Margin = New System.Windows.Forms.Padding(4)
        Me.CBFobBytes4283.Name = "CBFobBytes4283"
        Me.CBFobBytes4283.Size = New System.Drawing.Size(243, 33)
        Me.CBFobBytes4283.TabIndex = 201
        '
        'TBMasterCode4283
        '
        Me.TBMasterCode4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBMasterCode4283.Location = New System.Drawing.Point(260, 313)
        Me.TBMasterCode4283.Margin = New System.Windows.Forms.Padding(4)
        Me.TBMasterCode4283.MaxLength = 6
        Me.TBMasterCode4283.Name = "TBMasterCode4283"
        Me.TBMasterCode4283.Size = New System.Drawing.Size(96, 30)
        Me.TBMasterCode4283.TabIndex = 200
        '
        'LaMasterCode4283
        '
        Me.LaMasterCode4283.AutoSize = True
        Me.LaMasterCode4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaMasterCode4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaMasterCode4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMasterCode4283.Location = New System.Drawing.Point(19, 314)
        Me.LaMasterCode4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMasterCode4283.Name = "LaMasterCode4283"
        Me.LaMasterCode4283.Size = New System.Drawing.Size(125, 25)
        Me.LaMasterCode4283.TabIndex = 199
        Me.LaMasterCode4283.Text = "Master Code"
        '
        'CBDoorCode
        '
        Me.CBDoorCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBDoorCode.FormattingEnabled = True
        Me.CBDoorCode.Location = New System.Drawing.Point(260, 114)
        Me.CBDoorCode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoorCode.Name = "CBDoorCode"
        Me.CBDoorCode.Size = New System.Drawing.Size(243, 33)
        Me.CBDoorCode.TabIndex = 197
        '
        'LaDoorCode
        '
        Me.LaDoorCode.AutoSize = True
        Me.LaDoorCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaDoorCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaDoorCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDoorCode.Location = New System.Drawing.Point(19, 118)
        Me.LaDoorCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDoorCode.Name = "LaDoorCode"
        Me.LaDoorCode.Size = New System.Drawing.Size(150, 25)
        Me.LaDoorCode.TabIndex = 198
        Me.LaDoorCode.Text = "Door Command"
        '
        'CBDoorMode4283
        '
        Me.CBDoorMode4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBDoorMode4283.FormattingEnabled = True
        Me.CBDoorMode4283.Location = New System.Drawing.Point(260, 63)
        Me.CBDoorMode4283.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoorMode4283.Name = "CBDoorMode4283"
        Me.CBDoorMode4283.Size = New System.Drawing.Size(243, 33)
        Me.CBDoorMode4283.TabIndex = 195
        '
        'LaDoorMode4283
        '
        Me.LaDoorMode4283.AutoSize = True
        Me.LaDoorMode4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaDoorMode4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaDoorMode4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDoorMode4283.Location = New System.Drawing.Point(19, 69)
        Me.LaDoorMode4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDoorMode4283.Name = "LaDoorMode4283"
        Me.LaDoorMode4283.Size = New System.Drawing.Size(109, 25)
        Me.LaDoorMode4283.TabIndex = 196
        Me.LaDoorMode4283.Text = "Door Mode"
        '
        'LaProxType4283
        '
        Me.LaProxType4283.AutoSize = True
        Me.LaProxType4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaProxType4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaProxType4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxType4283.Location = New System.Drawing.Point(535, 118)
        Me.LaProxType4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxType4283.Name = "LaProxType4283"
        Me.LaProxType4283.Size = New System.Drawing.Size(52, 25)
        Me.LaProxType4283.TabIndex = 194
        Me.LaProxType4283.Text = "Prox"
        Me.LaProxType4283.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBProxType4283
        '
        Me.CBProxType4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxType4283.FormattingEnabled = True
        Me.CBProxType4283.Location = New System.Drawing.Point(771, 114)
        Me.CBProxType4283.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxType4283.Name = "CBProxType4283"
        Me.CBProxType4283.Size = New System.Drawing.Size(243, 33)
        Me.CBProxType4283.TabIndex = 193
        '
        'LaWiegand4283
        '
        Me.LaWiegand4283.AutoSize = True
        Me.LaWiegand4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaWiegand4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaWiegand4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaWiegand4283.Location = New System.Drawing.Point(535, 69)
        Me.LaWiegand4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaWiegand4283.Name = "LaWiegand4283"
        Me.LaWiegand4283.Size = New System.Drawing.Size(157, 25)
        Me.LaWiegand4283.TabIndex = 182
    End Sub

End Class
