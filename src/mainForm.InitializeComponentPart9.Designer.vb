Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'BuCodeClear4
        '
        Me.BuCodeClear4.FlatAppearance.BorderSize = 0
        Me.BuCodeClear4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear4.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear4.Location = New System.Drawing.Point(788, 220)
        Me.BuCodeClear4.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear4.Name = "BuCodeClear4"
        Me.BuCodeClear4.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear4.TabIndex = 396
        Me.BuCodeClear4.UseVisualStyleBackColor = True
        '
        'BuCodeClear3
        '
        Me.BuCodeClear3.FlatAppearance.BorderSize = 0
        Me.BuCodeClear3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear3.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear3.Location = New System.Drawing.Point(788, 180)
        Me.BuCodeClear3.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear3.Name = "BuCodeClear3"
        Me.BuCodeClear3.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear3.TabIndex = 395
        Me.BuCodeClear3.UseVisualStyleBackColor = True
        '
        'BuCodeClear2
        '
        Me.BuCodeClear2.FlatAppearance.BorderSize = 0
        Me.BuCodeClear2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear2.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear2.Location = New System.Drawing.Point(788, 142)
        Me.BuCodeClear2.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear2.Name = "BuCodeClear2"
        Me.BuCodeClear2.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear2.TabIndex = 394
        Me.BuCodeClear2.UseVisualStyleBackColor = True
        '
        'BuCodeClear1
        '
        Me.BuCodeClear1.FlatAppearance.BorderSize = 0
        Me.BuCodeClear1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear1.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear1.Location = New System.Drawing.Point(788, 102)
        Me.BuCodeClear1.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear1.Name = "BuCodeClear1"
        Me.BuCodeClear1.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear1.TabIndex = 393
        Me.BuCodeClear1.UseVisualStyleBackColor = True
        '
        'BuCodeClear0
        '
        Me.BuCodeClear0.FlatAppearance.BorderSize = 0
        Me.BuCodeClear0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear0.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear0.Location = New System.Drawing.Point(788, 63)
        Me.BuCodeClear0.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear0.Name = "BuCodeClear0"
        Me.BuCodeClear0.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear0.TabIndex = 392
        Me.BuCodeClear0.UseVisualStyleBackColor = True
        '
        'CBCodeUser9
        '
        Me.CBCodeUser9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser9.FormattingEnabled = True
        Me.CBCodeUser9.Location = New System.Drawing.Point(149, 414)
        Me.CBCodeUser9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser9.Name = "CBCodeUser9"
        Me.CBCodeUser9.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser9.TabIndex = 367
        '
        'CBCodeUser8
        '
        Me.CBCodeUser8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser8.FormattingEnabled = True
        Me.CBCodeUser8.Location = New System.Drawing.Point(149, 374)
        Me.CBCodeUser8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser8.Name = "CBCodeUser8"
        Me.CBCodeUser8.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser8.TabIndex = 366
        '
        'CBCodeUser7
        '
        Me.CBCodeUser7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser7.FormattingEnabled = True
        Me.CBCodeUser7.Location = New System.Drawing.Point(149, 335)
        Me.CBCodeUser7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser7.Name = "CBCodeUser7"
        Me.CBCodeUser7.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser7.TabIndex = 365
        '
        'CBCodeUser6
        '
        Me.CBCodeUser6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser6.FormattingEnabled = True
        Me.CBCodeUser6.Location = New System.Drawing.Point(149, 295)
        Me.CBCodeUser6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser6.Name = "CBCodeUser6"
        Me.CBCodeUser6.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser6.TabIndex = 364
        '
        'CBCodeUser5
        '
        Me.CBCodeUser5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser5.FormattingEnabled = True
        Me.CBCodeUser5.Location = New System.Drawing.Point(149, 256)
        Me.CBCodeUser5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser5.Name = "CBCodeUser5"
        Me.CBCodeUser5.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser5.TabIndex = 363
        '
        'CBCodeUser4
        '
        Me.CBCodeUser4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser4.FormattingEnabled = True
        Me.CBCodeUser4.Location = New System.Drawing.Point(149, 217)
        Me.CBCodeUser4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser4.Name = "CBCodeUser4"
        Me.CBCodeUser4.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser4.TabIndex = 362
        '
        'CBCodeUser3
        '
        Me.CBCodeUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser3.FormattingEnabled = True
        Me.CBCodeUser3.Location = New System.Drawing.Point(149, 177)
        Me.CBCodeUser3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser3.Name = "CBCodeUser3"
        Me.CBCodeUser3.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser3.TabIndex = 361
        '
        'CBCodeUser2
        '
        Me.CBCodeUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser2.FormattingEnabled = True
        Me.CBCodeUser2.Location = New System.Drawing.Point(149, 138)
        Me.CBCodeUser2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser2.Name = "CBCodeUser2"
        Me.CBCodeUser2.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser2.TabIndex = 360
        '
        'CBCodeUser1
        '
        Me.CBCodeUser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser1.FormattingEnabled = True
        Me.CBCodeUser1.Location = New System.Drawing.Point(149, 98)
        Me.CBCodeUser1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser1.Name = "CBCodeUser1"
        Me.CBCodeUser1.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser1.TabIndex = 359
        '
        'CBCodeUser0
        '
        Me.CBCodeUser0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBCodeUser0.FormattingEnabled = True
        Me.CBCodeUser0.Location = New System.Drawing.Point(149, 59)
        Me.CBCodeUser0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCodeUser0.Name = "CBCodeUser0"
        Me.CBCodeUser0.Size = New System.Drawing.Size(281, 33)
        Me.CBCodeUser0.TabIndex = 358
        '
        'LaCodeUserName
        '
        Me.LaCodeUserName.ImageKey = My.Resources.LangRes.Communication
        Me.LaCodeUserName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeUserName.Location = New System.Drawing.Point(149, 34)
        Me.LaCodeUserName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeUserName.Name = "LaCodeUserName"
        Me.LaCodeUserName.Size = New System.Drawing.Size(283, 23)
        Me.LaCodeUserName.TabIndex = 357
        Me.LaCodeUserName.Text = "User name"
        Me.LaCodeUserName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt9
        '
        Me.LaCodeApt9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt9.Location = New System.Drawing.Point(456, 416)
        Me.LaCodeApt9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt9.Name = "LaCodeApt9"
        Me.LaCodeApt9.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt9.TabIndex = 354
        Me.LaCodeApt9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt8
        '
        Me.LaCodeApt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt8.Location = New System.Drawing.Point(456, 377)
        Me.LaCodeApt8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt8.Name = "LaCodeApt8"
        Me.LaCodeApt8.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt8.TabIndex = 353
        Me.LaCodeApt8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt7
        '
        Me.LaCodeApt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt7.Location = New System.Drawing.Point(456, 337)
        Me.LaCodeApt7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt7.Name = "LaCodeApt7"
        Me.LaCodeApt7.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt7.TabIndex = 352
        Me.LaCodeApt7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt6
        '
        Me.LaCodeApt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt6.Location = New System.Drawing.Point(456, 298)
        Me.LaCodeApt6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt6.Name = "LaCodeApt6"
        Me.LaCodeApt6.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt6.TabIndex = 351
        Me.LaCodeApt6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt5
        '
        Me.LaCodeApt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt5.Location = New System.Drawing.Point(456, 258)
        Me.LaCodeApt5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt5.Name = "LaCodeApt5"
        Me.LaCodeApt5.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt5.TabIndex = 350
        Me.LaCodeApt5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt4
        '
        Me.LaCodeApt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt4.Location = New System.Drawing.Point(456, 219)
        Me.LaCodeApt4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt4.Name = "LaCodeApt4"
        Me.LaCodeApt4.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt4.TabIndex = 349
        Me.LaCodeApt4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt3
        '
        Me.LaCodeApt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt3.Location = New System.Drawing.Point(456, 180)
        Me.LaCodeApt3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt3.Name = "LaCodeApt3"
        Me.LaCodeApt3.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt3.TabIndex = 348
        Me.LaCodeApt3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt2
        '
        Me.LaCodeApt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt2.Location = New System.Drawing.Point(456, 140)
        Me.LaCodeApt2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt2.Name = "LaCodeApt2"
        Me.LaCodeApt2.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt2.TabIndex = 347
        Me.LaCodeApt2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt1
        '
        Me.LaCodeApt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt1.Location = New System.Drawing.Point(456, 101)
        Me.LaCodeApt1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt1.Name = "LaCodeApt1"
        Me.LaCodeApt1.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt1.TabIndex = 346
        Me.LaCodeApt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeApt0
        '
        Me.LaCodeApt0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaCodeApt0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeApt0.Location = New System.Drawing.Point(456, 62)
        Me.LaCodeApt0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeApt0.Name = "LaCodeApt0"
        Me.LaCodeApt0.Size = New System.Drawing.Size(77, 32)
        Me.LaCodeApt0.TabIndex = 345
        Me.LaCodeApt0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCodeUser
        '
        Me.LaCodeUser.ImageKey = My.Resources.LangRes.Communication
        Me.LaCodeUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeUser.Location = New System.Drawing.Point(456, 34)
        Me.LaCodeUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeUser.Name = "LaCodeUser"
        Me.LaCodeUser.Size = New System.Drawing.Size(77, 23)
        Me.LaCodeUser.TabIndex = 277
        Me.LaCodeUser.Text = "Flat"
        Me.LaCodeUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBCodeEnable9
        '
        Me.TBCodeEnable9.AutoSize = True
        Me.TBCodeEnable9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable9.Location = New System.Drawing.Point(739, 426)
        Me.TBCodeEnable9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable9.Name = "TBCodeEnable9"
        Me.TBCodeEnable9.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable9.TabIndex = 265
        Me.TBCodeEnable9.TabStop = False
        Me.TBCodeEnable9.UseVisualStyleBackColor = True
        '
        'TBCodeEnable8
        '
        Me.TBCodeEnable8.AutoSize = True
        Me.TBCodeEnable8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable8.Location = New System.Drawing.Point(739, 386)
        Me.TBCodeEnable8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable8.Name = "TBCodeEnable8"
        Me.TBCodeEnable8.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable8.TabIndex = 264
        Me.TBCodeEnable8.TabStop = False
        Me.TBCodeEnable8.UseVisualStyleBackColor = True
        '
        'TBCodeEnable7
        '
        Me.TBCodeEnable7.AutoSize = True
        Me.TBCodeEnable7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable7.Location = New System.Drawing.Point(739, 347)
        Me.TBCodeEnable7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable7.Name = "TBCodeEnable7"
        Me.TBCodeEnable7.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable7.TabIndex = 263
        Me.TBCodeEnable7.TabStop = False
        Me.TBCodeEnable7.UseVisualStyleBackColor = True
        '
        'TBCodeEnable6
        '
        Me.TBCodeEnable6.AutoSize = True
        Me.TBCodeEnable6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable6.Location = New System.Drawing.Point(739, 308)
        Me.TBCodeEnable6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable6.Name = "TBCodeEnable6"
        Me.TBCodeEnable6.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable6.TabIndex = 262
        Me.TBCodeEnable6.TabStop = False
        Me.TBCodeEnable6.UseVisualStyleBackColor = True
        '
        'TBCodeEnable5
        '
        Me.TBCodeEnable5.AutoSize = True
        Me.TBCodeEnable5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable5.Location = New System.Drawing.Point(739, 268)
        Me.TBCodeEnable5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable5.Name = "TBCodeEnable5"
        Me.TBCodeEnable5.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable5.TabIndex = 261
        Me.TBCodeEnable5.TabStop = False
        Me.TBCodeEnable5.UseVisualStyleBackColor = True
        '
        'TBCodeEnable4
        '
        Me.TBCodeEnable4.AutoSize = True
        Me.TBCodeEnable4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable4.Location = New System.Drawing.Point(739, 229)
        Me.TBCodeEnable4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable4.Name = "TBCodeEnable4"
        Me.TBCodeEnable4.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable4.TabIndex = 260
        Me.TBCodeEnable4.TabStop = False
        Me.TBCodeEnable4.UseVisualStyleBackColor = True
        '
        'TBCodeEnable3
        '
        Me.TBCodeEnable3.AutoSize = True
        Me.TBCodeEnable3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable3.Location = New System.Drawing.Point(739, 190)
        Me.TBCodeEnable3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable3.Name = "TBCodeEnable3"
        Me.TBCodeEnable3.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable3.TabIndex = 259
        Me.TBCodeEnable3.TabStop = False
        Me.TBCodeEnable3.UseVisualStyleBackColor = True
        '
        'TBCodeEnable2
        '
        Me.TBCodeEnable2.AutoSize = True
        Me.TBCodeEnable2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable2.Location = New System.Drawing.Point(739, 150)
        Me.TBCodeEnable2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable2.Name = "TBCodeEnable2"
        Me.TBCodeEnable2.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable2.TabIndex = 258
        Me.TBCodeEnable2.TabStop = False
        Me.TBCodeEnable2.UseVisualStyleBackColor = True
        '
        'TBCodeEnable1
        '
        Me.TBCodeEnable1.AutoSize = True
        Me.TBCodeEnable1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable1.Location = New System.Drawing.Point(739, 111)
        Me.TBCodeEnable1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable1.Name = "TBCodeEnable1"
        Me.TBCodeEnable1.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable1.TabIndex = 257
        Me.TBCodeEnable1.TabStop = False
        Me.TBCodeEnable1.UseVisualStyleBackColor = True
        '
        'TBCodeEnable0
        '
        Me.TBCodeEnable0.AutoSize = True
        Me.TBCodeEnable0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBCodeEnable0.Location = New System.Drawing.Point(739, 71)
        Me.TBCodeEnable0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeEnable0.Name = "TBCodeEnable0"
        Me.TBCodeEnable0.Size = New System.Drawing.Size(18, 17)
        Me.TBCodeEnable0.TabIndex = 256
        Me.TBCodeEnable0.TabStop = False
        Me.TBCodeEnable0.UseVisualStyleBackColor = True
        '
        'TBCodeCode9
        '
        Me.TBCodeCode9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode9.Location = New System.Drawing.Point(564, 416)
        Me.TBCodeCode9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode9.MaxLength = 6
        Me.TBCodeCode9.Name = "TBCodeCode9"
        Me.TBCodeCode9.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode9.TabIndex = 19
        '
        'TBCodeMem9
        '
        Me.TBCodeMem9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem9.Location = New System.Drawing.Point(43, 416)
        Me.TBCodeMem9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem9.MaxLength = 3
        Me.TBCodeMem9.Name = "TBCodeMem9"
        Me.TBCodeMem9.ReadOnly = True
        Me.TBCodeMem9.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem9.TabIndex = 251
        Me.TBCodeMem9.TabStop = False
        '
        'TBCodeCode8
        '
        Me.TBCodeCode8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode8.Location = New System.Drawing.Point(564, 377)
        Me.TBCodeCode8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode8.MaxLength = 6
        Me.TBCodeCode8.Name = "TBCodeCode8"
        Me.TBCodeCode8.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode8.TabIndex = 17
        '
        'TBCodeMem8
        '
        Me.TBCodeMem8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem8.Location = New System.Drawing.Point(43, 377)
        Me.TBCodeMem8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem8.MaxLength = 3
        Me.TBCodeMem8.Name = "TBCodeMem8"
        Me.TBCodeMem8.ReadOnly = True
        Me.TBCodeMem8.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem8.TabIndex = 245
        Me.TBCodeMem8.TabStop = False
        '
        'TBCodeCode7
        '
        Me.TBCodeCode7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode7.Location = New System.Drawing.Point(564, 337)
        Me.TBCodeCode7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode7.MaxLength = 6
        Me.TBCodeCode7.Name = "TBCodeCode7"
        Me.TBCodeCode7.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode7.TabIndex = 15
        '
        'TBCodeMem7
        '
        Me.TBCodeMem7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem7.Location = New System.Drawing.Point(43, 337)
        Me.TBCodeMem7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem7.MaxLength = 3
        Me.TBCodeMem7.Name = "TBCodeMem7"
        Me.TBCodeMem7.ReadOnly = True
        Me.TBCodeMem7.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem7.TabIndex = 239
        Me.TBCodeMem7.TabStop = False
        '
        'TBCodeCode6
        '
        Me.TBCodeCode6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode6.Location = New System.Drawing.Point(564, 298)
        Me.TBCodeCode6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode6.MaxLength = 6
        Me.TBCodeCode6.Name = "TBCodeCode6"
        Me.TBCodeCode6.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode6.TabIndex = 13
        '
        'TBCodeMem6
        '
        Me.TBCodeMem6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem6.Location = New System.Drawing.Point(43, 298)
        Me.TBCodeMem6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem6.MaxLength = 3
        Me.TBCodeMem6.Name = "TBCodeMem6"
        Me.TBCodeMem6.ReadOnly = True
        Me.TBCodeMem6.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem6.TabIndex = 233
        Me.TBCodeMem6.TabStop = False
        '
        'TBCodeCode5
        '
        Me.TBCodeCode5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode5.Location = New System.Drawing.Point(564, 258)
        Me.TBCodeCode5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode5.MaxLength = 6
        Me.TBCodeCode5.Name = "TBCodeCode5"
        Me.TBCodeCode5.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode5.TabIndex = 11
        '
        'TBCodeMem5
        '
        Me.TBCodeMem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem5.Location = New System.Drawing.Point(43, 258)
        Me.TBCodeMem5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem5.MaxLength = 3
        Me.TBCodeMem5.Name = "TBCodeMem5"
        Me.TBCodeMem5.ReadOnly = True
        Me.TBCodeMem5.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem5.TabIndex = 227
        Me.TBCodeMem5.TabStop = False
        '
        'TBCodeCode4
        '
        Me.TBCodeCode4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode4.Location = New System.Drawing.Point(564, 219)
        Me.TBCodeCode4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode4.MaxLength = 6
        Me.TBCodeCode4.Name = "TBCodeCode4"
        Me.TBCodeCode4.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode4.TabIndex = 9
        '
        'TBCodeMem4
        '
        Me.TBCodeMem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem4.Location = New System.Drawing.Point(43, 219)
        Me.TBCodeMem4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem4.MaxLength = 3
        Me.TBCodeMem4.Name = "TBCodeMem4"
        Me.TBCodeMem4.ReadOnly = True
        Me.TBCodeMem4.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem4.TabIndex = 221
        Me.TBCodeMem4.TabStop = False
        '
        'TBCodeCode3
        '
        Me.TBCodeCode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode3.Location = New System.Drawing.Point(564, 180)
        Me.TBCodeCode3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode3.MaxLength = 6
        Me.TBCodeCode3.Name = "TBCodeCode3"
        Me.TBCodeCode3.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode3.TabIndex = 7
        '
        'TBCodeMem3
        '
        Me.TBCodeMem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem3.Location = New System.Drawing.Point(43, 180)
        Me.TBCodeMem3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem3.MaxLength = 3
        Me.TBCodeMem3.Name = "TBCodeMem3"
        Me.TBCodeMem3.ReadOnly = True
        Me.TBCodeMem3.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem3.TabIndex = 215
        Me.TBCodeMem3.TabStop = False
        '
        'TBCodeCode2
        '
        Me.TBCodeCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode2.Location = New System.Drawing.Point(564, 140)
        Me.TBCodeCode2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode2.MaxLength = 6
        Me.TBCodeCode2.Name = "TBCodeCode2"
        Me.TBCodeCode2.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode2.TabIndex = 5
        '
        'TBCodeMem2
        '
        Me.TBCodeMem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem2.Location = New System.Drawing.Point(43, 140)
        Me.TBCodeMem2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem2.MaxLength = 3
        Me.TBCodeMem2.Name = "TBCodeMem2"
        Me.TBCodeMem2.ReadOnly = True
        Me.TBCodeMem2.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem2.TabIndex = 209
        Me.TBCodeMem2.TabStop = False
        '
        'TBCodeCode1
        '
        Me.TBCodeCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode1.Location = New System.Drawing.Point(564, 101)
        Me.TBCodeCode1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode1.MaxLength = 6
        Me.TBCodeCode1.Name = "TBCodeCode1"
        Me.TBCodeCode1.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode1.TabIndex = 3
        '
        'TBCodeMem1
        '
        Me.TBCodeMem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem1.Location = New System.Drawing.Point(43, 101)
        Me.TBCodeMem1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem1.MaxLength = 3
        Me.TBCodeMem1.Name = "TBCodeMem1"
        Me.TBCodeMem1.ReadOnly = True
        Me.TBCodeMem1.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem1.TabIndex = 203
        Me.TBCodeMem1.TabStop = False
        '
        'LaCodeCode
        '
        Me.LaCodeCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaCodeCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeCode.Location = New System.Drawing.Point(564, 34)
        Me.LaCodeCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeCode.Name = "LaCodeCode"
        Me.LaCodeCode.Size = New System.Drawing.Size(125, 23)
        Me.LaCodeCode.TabIndex = 201
        Me.LaCodeCode.Text = "ACCESS CODE"
        Me.LaCodeCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VScrollBarCode
        '
        Me.VScrollBarCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.VScrollBarCode.Location = New System.Drawing.Point(844, 34)
        Me.VScrollBarCode.Maximum = 2800
        Me.VScrollBarCode.Minimum = 1
        Me.VScrollBarCode.Name = "VScrollBarCode"
        Me.VScrollBarCode.Size = New System.Drawing.Size(32, 430)
        Me.VScrollBarCode.TabIndex = 11
        Me.VScrollBarCode.Value = 1
        '
        'LaCodeMem
        '
        Me.LaCodeMem.ImageKey = My.Resources.LangRes.Communication
        Me.LaCodeMem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeMem.Location = New System.Drawing.Point(43, 34)
        Me.LaCodeMem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeMem.Name = "LaCodeMem"
        Me.LaCodeMem.Size = New System.Drawing.Size(76, 23)
        Me.LaCodeMem.TabIndex = 196
        Me.LaCodeMem.Text = "MEM"
        Me.LaCodeMem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBCodeCode0
        '
        Me.TBCodeCode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeCode0.Location = New System.Drawing.Point(564, 62)
        Me.TBCodeCode0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeCode0.MaxLength = 6
        Me.TBCodeCode0.Name = "TBCodeCode0"
        Me.TBCodeCode0.Size = New System.Drawing.Size(124, 30)
        Me.TBCodeCode0.TabIndex = 1
        '
        'TBCodeMem0
        '
        Me.TBCodeMem0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBCodeMem0.Location = New System.Drawing.Point(43, 62)
        Me.TBCodeMem0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCodeMem0.MaxLength = 3
        Me.TBCodeMem0.Name = "TBCodeMem0"
        Me.TBCodeMem0.ReadOnly = True
        Me.TBCodeMem0.Size = New System.Drawing.Size(75, 30)
        Me.TBCodeMem0.TabIndex = 190
        Me.TBCodeMem0.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox2)
        Me.TabPage7.Controls.Add(Me.GBRFID)
        Me.TabPage7.Controls.Add(Me.GBEditMode)
        Me.TabPage7.Controls.Add(Me.LaCardNo9)
        Me.TabPage7.Controls.Add(Me.LaCardNo8)
        Me.TabPage7.Controls.Add(Me.LaCardNo7)
        Me.TabPage7.Controls.Add(Me.LaCardNo6)
        Me.TabPage7.Controls.Add(Me.LaCardNo5)
        Me.TabPage7.Controls.Add(Me.LaCardNo4)
        Me.TabPage7.Controls.Add(Me.LaCardNo3)
        Me.TabPage7.Controls.Add(Me.LaCardNo2)
        Me.TabPage7.Controls.Add(Me.LaCardNo1)
        Me.TabPage7.Controls.Add(Me.LaCardNo0)
        Me.TabPage7.Controls.Add(Me.BuEnable10)
        Me.TabPage7.Controls.Add(Me.BuDisable10)
        Me.TabPage7.Controls.Add(Me.TBProxUser9)
        Me.TabPage7.Controls.Add(Me.TBProxUser8)
        Me.TabPage7.Controls.Add(Me.TBProxUser7)
        Me.TabPage7.Controls.Add(Me.TBProxUser6)
        Me.TabPage7.Controls.Add(Me.TBProxUser5)
        Me.TabPage7.Controls.Add(Me.TBProxUser4)
        Me.TabPage7.Controls.Add(Me.TBProxUser3)
        Me.TabPage7.Controls.Add(Me.TBProxUser2)
        Me.TabPage7.Controls.Add(Me.TBProxUser1)
        Me.TabPage7.Controls.Add(Me.TBProxUser0)
        Me.TabPage7.Controls.Add(Me.BuClearProx10)
        Me.TabPage7.Controls.Add(Me.BuClearProx9)
        Me.TabPage7.Controls.Add(Me.BuClearProx8)
        Me.TabPage7.Controls.Add(Me.BuClearProx7)
        Me.TabPage7.Controls.Add(Me.BuClearProx6)
        Me.TabPage7.Controls.Add(Me.BuClearProx5)
        Me.TabPage7.Controls.Add(Me.BuClearProx4)
        Me.TabPage7.Controls.Add(Me.BuClearProx3)
        Me.TabPage7.Controls.Add(Me.BuClearProx2)
        Me.TabPage7.Controls.Add(Me.BuClearProx1)
        Me.TabPage7.Controls.Add(Me.BuClearProx0)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode9)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode8)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode7)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode6)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode5)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode4)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode3)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode2)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode1)
        Me.TabPage7.Controls.Add(Me.LaCode)
        Me.TabPage7.Controls.Add(Me.TBProxAccessCode0)
        Me.TabPage7.Controls.Add(Me.LaPresentCard)
        Me.TabPage7.Controls.Add(Me.LaProxUserName)
        Me.TabPage7.Controls.Add(Me.CBProxUser9)
        Me.TabPage7.Controls.Add(Me.CBProxUser8)
        Me.TabPage7.Controls.Add(Me.CBProxUser7)
        Me.TabPage7.Controls.Add(Me.CBProxUser6)
        Me.TabPage7.Controls.Add(Me.CBProxUser5)
        Me.TabPage7.Controls.Add(Me.CBProxUser4)
        Me.TabPage7.Controls.Add(Me.CBProxUser3)
        Me.TabPage7.Controls.Add(Me.CBProxUser2)
        Me.TabPage7.Controls.Add(Me.CBProxUser1)
        Me.TabPage7.Controls.Add(Me.CBProxUser0)
        Me.TabPage7.Controls.Add(Me.LaLSBytes)
        Me.TabPage7.Controls.Add(Me.LaMSBytes)
        Me.TabPage7.Controls.Add(Me.LaProxApt9)
        Me.TabPage7.Controls.Add(Me.LaProxApt8)
        Me.TabPage7.Controls.Add(Me.LaProxApt7)
        Me.TabPage7.Controls.Add(Me.LaProxApt6)
        Me.TabPage7.Controls.Add(Me.LaProxApt5)
        Me.TabPage7.Controls.Add(Me.LaProxApt4)
        Me.TabPage7.Controls.Add(Me.LaProxApt3)
        Me.TabPage7.Controls.Add(Me.LaProxApt2)
        Me.TabPage7.Controls.Add(Me.LaProxApt1)
        Me.TabPage7.Controls.Add(Me.LaProxApt0)
        Me.TabPage7.Controls.Add(Me.LaCardNo)
        Me.TabPage7.Controls.Add(Me.LaWiegand26)
        Me.TabPage7.Controls.Add(Me.La26Wiegand9)
        Me.TabPage7.Controls.Add(Me.La26Wiegand8)
        Me.TabPage7.Controls.Add(Me.La26Wiegand7)
        Me.TabPage7.Controls.Add(Me.La26Wiegand6)
        Me.TabPage7.Controls.Add(Me.La26Wiegand5)
        Me.TabPage7.Controls.Add(Me.La26Wiegand4)
        Me.TabPage7.Controls.Add(Me.La26Wiegand3)
        Me.TabPage7.Controls.Add(Me.La26Wiegand2)
        Me.TabPage7.Controls.Add(Me.La26Wiegand1)
        Me.TabPage7.Controls.Add(Me.La26Wiegand0)
        Me.TabPage7.Controls.Add(Me.LaProxUser)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU9)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU8)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU7)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU6)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU5)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU4)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU3)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU2)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU1)
        Me.TabPage7.Controls.Add(Me.TBProxCodeU0)
        Me.TabPage7.Controls.Add(Me.LaProxEnable)
        Me.TabPage7.Controls.Add(Me.CBProxEnable9)
        Me.TabPage7.Controls.Add(Me.CBProxEnable8)
        Me.TabPage7.Controls.Add(Me.CBProxEnable7)
        Me.TabPage7.Controls.Add(Me.CBProxEnable6)
        Me.TabPage7.Controls.Add(Me.CBProxEnable5)
        Me.TabPage7.Controls.Add(Me.CBProxEnable4)
        Me.TabPage7.Controls.Add(Me.CBProxEnable3)
        Me.TabPage7.Controls.Add(Me.CBProxEnable2)
        Me.TabPage7.Controls.Add(Me.CBProxEnable1)
        Me.TabPage7.Controls.Add(Me.CBProxEnable0)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL9)
        Me.TabPage7.Controls.Add(Me.TBProxID9)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL8)
        Me.TabPage7.Controls.Add(Me.TBProxID8)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL7)
        Me.TabPage7.Controls.Add(Me.TBProxID7)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL6)
        Me.TabPage7.Controls.Add(Me.TBProxID6)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL5)
        Me.TabPage7.Controls.Add(Me.TBProxID5)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL4)
        Me.TabPage7.Controls.Add(Me.TBProxID4)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL3)
        Me.TabPage7.Controls.Add(Me.TBProxID3)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL2)
        Me.TabPage7.Controls.Add(Me.TBProxID2)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL1)
        Me.TabPage7.Controls.Add(Me.TBProxID1)
        Me.TabPage7.Controls.Add(Me.LaProxCode)
        Me.TabPage7.Controls.Add(Me.VScrollBarProx)
        Me.TabPage7.Controls.Add(Me.LaProxMem)
        Me.TabPage7.Controls.Add(Me.TBProxCodeL0)
        Me.TabPage7.Controls.Add(Me.TBProxID0)
        Me.TabPage7.Controls.Add(Me.BUFobRead9)
        Me.TabPage7.Controls.Add(Me.BUFobRead8)
        Me.TabPage7.Controls.Add(Me.BUFobRead7)
        Me.TabPage7.Controls.Add(Me.BUFobRead6)
        Me.TabPage7.Controls.Add(Me.BUFobRead5)
        Me.TabPage7.Controls.Add(Me.BUFobRead4)
        Me.TabPage7.Controls.Add(Me.BUFobRead3)
        Me.TabPage7.Controls.Add(Me.BUFobRead2)
        Me.TabPage7.Controls.Add(Me.BUFobRead1)
        Me.TabPage7.Controls.Add(Me.BUFobRead0)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "PROX"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(611, 459)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(401, 100)
        Me.GroupBox2.TabIndex = 431
        Me.GroupBox2.TabStop = False
        '
        'GBRFID
        '
        Me.GBRFID.Controls.Add(Me.LaFormat)
        Me.GBRFID.Controls.Add(Me.RB10D)
        Me.GBRFID.Controls.Add(Me.RB8D)
        Me.GBRFID.Controls.Add(Me.RB10H)
        Me.GBRFID.Controls.Add(Me.RB8H)
        Me.GBRFID.Controls.Add(Me.CBEN_RFID)
        Me.GBRFID.Location = New System.Drawing.Point(277, 459)
        Me.GBRFID.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBRFID.Name = "GBRFID"
        Me.GBRFID.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBRFID.Size = New System.Drawing.Size(327, 100)
        Me.GBRFID.TabIndex = 430
        Me.GBRFID.TabStop = False
        Me.GBRFID.Text = "Third party RFID USB reader"
        '
        'LaFormat
        '
        Me.LaFormat.AutoSize = True
        Me.LaFormat.Location = New System.Drawing.Point(127, 22)
        Me.LaFormat.Name = "LaFormat"
        Me.LaFormat.Size = New System.Drawing.Size(66, 17)
        Me.LaFormat.TabIndex = 436
        Me.LaFormat.Text = "FORMAT"
        '
        'RB10D
        '
        Me.RB10D.AutoSize = True
        Me.RB10D.Location = New System.Drawing.Point(171, 69)
        Me.RB10D.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RB10D.Name = "RB10D"
        Me.RB10D.Size = New System.Drawing.Size(55, 21)
        Me.RB10D.TabIndex = 435
        Me.RB10D.Text = "10D"
        Me.RB10D.UseVisualStyleBackColor = True
        '
        'RB8D
        '
        Me.RB8D.AutoSize = True
        Me.RB8D.Location = New System.Drawing.Point(171, 42)
        Me.RB8D.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RB8D.Name = "RB8D"
        Me.RB8D.Size = New System.Drawing.Size(47, 21)
        Me.RB8D.TabIndex = 434
        Me.RB8D.Text = "8D"
        Me.RB8D.UseVisualStyleBackColor = True
        '
        'RB10H
        '
        Me.RB10H.AutoSize = True
        Me.RB10H.Checked = True
        Me.RB10H.Location = New System.Drawing.Point(107, 69)
        Me.RB10H.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RB10H.Name = "RB10H"
        Me.RB10H.Size = New System.Drawing.Size(55, 21)
        Me.RB10H.TabIndex = 433
        Me.RB10H.TabStop = True
        Me.RB10H.Text = "10H"
        Me.RB10H.UseVisualStyleBackColor = True
        '
        'RB8H
        '
        Me.RB8H.AutoSize = True
        Me.RB8H.Location = New System.Drawing.Point(107, 42)
        Me.RB8H.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RB8H.Name = "RB8H"
        Me.RB8H.Size = New System.Drawing.Size(47, 21)
        Me.RB8H.TabIndex = 432
        Me.RB8H.Text = "8H"
        Me.RB8H.UseVisualStyleBackColor = True
        '
        'CBEN_RFID
        '
        Me.CBEN_RFID.AutoSize = True
        Me.CBEN_RFID.Location = New System.Drawing.Point(17, 28)
        Me.CBEN_RFID.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CBEN_RFID.Name = "CBEN_RFID"
        Me.CBEN_RFID.Size = New System.Drawing.Size(74, 21)
        Me.CBEN_RFID.TabIndex = 431
        Me.CBEN_RFID.Text = "Enable"
        Me.CBEN_RFID.UseVisualStyleBackColor = True
        '
        'GBEditMode
        '
        Me.GBEditMode.Controls.Add(Me.RBEditBySiteUserCode)
        Me.GBEditMode.Controls.Add(Me.RBEditByCardNo)
        Me.GBEditMode.Location = New System.Drawing.Point(12, 459)
        Me.GBEditMode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBEditMode.Name = "GBEditMode"
        Me.GBEditMode.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBEditMode.Size = New System.Drawing.Size(260, 100)
        Me.GBEditMode.TabIndex = 429
        Me.GBEditMode.TabStop = False
        Me.GBEditMode.Text = "Edit mode"
        '
        'RBEditBySiteUserCode
        '
        Me.RBEditBySiteUserCode.AutoSize = True
        Me.RBEditBySiteUserCode.Checked = True
        Me.RBEditBySiteUserCode.Location = New System.Drawing.Point(11, 27)
        Me.RBEditBySiteUserCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBEditBySiteUserCode.Name = "RBEditBySiteUserCode"
        Me.RBEditBySiteUserCode.Size = New System.Drawing.Size(219, 21)
        Me.RBEditBySiteUserCode.TabIndex = 426
        Me.RBEditBySiteUserCode.TabStop = True
        Me.RBEditBySiteUserCode.Text = "Edit by Site code && User Code"
        Me.RBEditBySiteUserCode.UseVisualStyleBackColor = True
        '
        'RBEditByCardNo
        '
        Me.RBEditByCardNo.AutoSize = True
        Me.RBEditByCardNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RBEditByCardNo.Location = New System.Drawing.Point(11, 54)
        Me.RBEditByCardNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBEditByCardNo.Name = "RBEditByCardNo"
        Me.RBEditByCardNo.Size = New System.Drawing.Size(132, 21)
    End Sub
End Class
