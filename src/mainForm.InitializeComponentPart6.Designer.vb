Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'CBDoor13Lift3
        '
        Me.CBDoor13Lift3.Name = "CBDoor13Lift3"
        Me.CBDoor13Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift3.TabIndex = 401
        Me.CBDoor13Lift3.TabStop = False
        Me.CBDoor13Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift2
        '
        Me.CBDoor13Lift2.AutoSize = True
        Me.CBDoor13Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift2.Location = New System.Drawing.Point(941, 148)
        Me.CBDoor13Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift2.Name = "CBDoor13Lift2"
        Me.CBDoor13Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift2.TabIndex = 400
        Me.CBDoor13Lift2.TabStop = False
        Me.CBDoor13Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift1
        '
        Me.CBDoor13Lift1.AutoSize = True
        Me.CBDoor13Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift1.Location = New System.Drawing.Point(941, 108)
        Me.CBDoor13Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift1.Name = "CBDoor13Lift1"
        Me.CBDoor13Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift1.TabIndex = 399
        Me.CBDoor13Lift1.TabStop = False
        Me.CBDoor13Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift0
        '
        Me.CBDoor13Lift0.AutoSize = True
        Me.CBDoor13Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift0.Location = New System.Drawing.Point(941, 68)
        Me.CBDoor13Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift0.Name = "CBDoor13Lift0"
        Me.CBDoor13Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift0.TabIndex = 398
        Me.CBDoor13Lift0.TabStop = False
        Me.CBDoor13Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift9
        '
        Me.CBDoor12Lift9.AutoSize = True
        Me.CBDoor12Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift9.Location = New System.Drawing.Point(923, 423)
        Me.CBDoor12Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift9.Name = "CBDoor12Lift9"
        Me.CBDoor12Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift9.TabIndex = 397
        Me.CBDoor12Lift9.TabStop = False
        Me.CBDoor12Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift8
        '
        Me.CBDoor12Lift8.AutoSize = True
        Me.CBDoor12Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift8.Location = New System.Drawing.Point(923, 384)
        Me.CBDoor12Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift8.Name = "CBDoor12Lift8"
        Me.CBDoor12Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift8.TabIndex = 396
        Me.CBDoor12Lift8.TabStop = False
        Me.CBDoor12Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift7
        '
        Me.CBDoor12Lift7.AutoSize = True
        Me.CBDoor12Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift7.Location = New System.Drawing.Point(923, 346)
        Me.CBDoor12Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift7.Name = "CBDoor12Lift7"
        Me.CBDoor12Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift7.TabIndex = 395
        Me.CBDoor12Lift7.TabStop = False
        Me.CBDoor12Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift6
        '
        Me.CBDoor12Lift6.AutoSize = True
        Me.CBDoor12Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift6.Location = New System.Drawing.Point(923, 306)
        Me.CBDoor12Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift6.Name = "CBDoor12Lift6"
        Me.CBDoor12Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift6.TabIndex = 394
        Me.CBDoor12Lift6.TabStop = False
        Me.CBDoor12Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift5
        '
        Me.CBDoor12Lift5.AutoSize = True
        Me.CBDoor12Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift5.Location = New System.Drawing.Point(923, 266)
        Me.CBDoor12Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift5.Name = "CBDoor12Lift5"
        Me.CBDoor12Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift5.TabIndex = 393
        Me.CBDoor12Lift5.TabStop = False
        Me.CBDoor12Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift4
        '
        Me.CBDoor12Lift4.AutoSize = True
        Me.CBDoor12Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift4.Location = New System.Drawing.Point(923, 226)
        Me.CBDoor12Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift4.Name = "CBDoor12Lift4"
        Me.CBDoor12Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift4.TabIndex = 392
        Me.CBDoor12Lift4.TabStop = False
        Me.CBDoor12Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift3
        '
        Me.CBDoor12Lift3.AutoSize = True
        Me.CBDoor12Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift3.Location = New System.Drawing.Point(923, 186)
        Me.CBDoor12Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift3.Name = "CBDoor12Lift3"
        Me.CBDoor12Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift3.TabIndex = 391
        Me.CBDoor12Lift3.TabStop = False
        Me.CBDoor12Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift2
        '
        Me.CBDoor12Lift2.AutoSize = True
        Me.CBDoor12Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift2.Location = New System.Drawing.Point(923, 148)
        Me.CBDoor12Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift2.Name = "CBDoor12Lift2"
        Me.CBDoor12Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift2.TabIndex = 390
        Me.CBDoor12Lift2.TabStop = False
        Me.CBDoor12Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift1
        '
        Me.CBDoor12Lift1.AutoSize = True
        Me.CBDoor12Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift1.Location = New System.Drawing.Point(923, 108)
        Me.CBDoor12Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift1.Name = "CBDoor12Lift1"
        Me.CBDoor12Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift1.TabIndex = 389
        Me.CBDoor12Lift1.TabStop = False
        Me.CBDoor12Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor12Lift0
        '
        Me.CBDoor12Lift0.AutoSize = True
        Me.CBDoor12Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor12Lift0.Location = New System.Drawing.Point(923, 68)
        Me.CBDoor12Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor12Lift0.Name = "CBDoor12Lift0"
        Me.CBDoor12Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor12Lift0.TabIndex = 388
        Me.CBDoor12Lift0.TabStop = False
        Me.CBDoor12Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift9
        '
        Me.CBDoor11Lift9.AutoSize = True
        Me.CBDoor11Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift9.Location = New System.Drawing.Point(905, 423)
        Me.CBDoor11Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift9.Name = "CBDoor11Lift9"
        Me.CBDoor11Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift9.TabIndex = 387
        Me.CBDoor11Lift9.TabStop = False
        Me.CBDoor11Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift8
        '
        Me.CBDoor11Lift8.AutoSize = True
        Me.CBDoor11Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift8.Location = New System.Drawing.Point(905, 384)
        Me.CBDoor11Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift8.Name = "CBDoor11Lift8"
        Me.CBDoor11Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift8.TabIndex = 386
        Me.CBDoor11Lift8.TabStop = False
        Me.CBDoor11Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift7
        '
        Me.CBDoor11Lift7.AutoSize = True
        Me.CBDoor11Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift7.Location = New System.Drawing.Point(905, 346)
        Me.CBDoor11Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift7.Name = "CBDoor11Lift7"
        Me.CBDoor11Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift7.TabIndex = 385
        Me.CBDoor11Lift7.TabStop = False
        Me.CBDoor11Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift6
        '
        Me.CBDoor11Lift6.AutoSize = True
        Me.CBDoor11Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift6.Location = New System.Drawing.Point(905, 306)
        Me.CBDoor11Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift6.Name = "CBDoor11Lift6"
        Me.CBDoor11Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift6.TabIndex = 384
        Me.CBDoor11Lift6.TabStop = False
        Me.CBDoor11Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift5
        '
        Me.CBDoor11Lift5.AutoSize = True
        Me.CBDoor11Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift5.Location = New System.Drawing.Point(905, 266)
        Me.CBDoor11Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift5.Name = "CBDoor11Lift5"
        Me.CBDoor11Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift5.TabIndex = 383
        Me.CBDoor11Lift5.TabStop = False
        Me.CBDoor11Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift4
        '
        Me.CBDoor11Lift4.AutoSize = True
        Me.CBDoor11Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift4.Location = New System.Drawing.Point(905, 226)
        Me.CBDoor11Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift4.Name = "CBDoor11Lift4"
        Me.CBDoor11Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift4.TabIndex = 382
        Me.CBDoor11Lift4.TabStop = False
        Me.CBDoor11Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift3
        '
        Me.CBDoor11Lift3.AutoSize = True
        Me.CBDoor11Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift3.Location = New System.Drawing.Point(905, 186)
        Me.CBDoor11Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift3.Name = "CBDoor11Lift3"
        Me.CBDoor11Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift3.TabIndex = 381
        Me.CBDoor11Lift3.TabStop = False
        Me.CBDoor11Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift2
        '
        Me.CBDoor11Lift2.AutoSize = True
        Me.CBDoor11Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift2.Location = New System.Drawing.Point(905, 148)
        Me.CBDoor11Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift2.Name = "CBDoor11Lift2"
        Me.CBDoor11Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift2.TabIndex = 380
        Me.CBDoor11Lift2.TabStop = False
        Me.CBDoor11Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift1
        '
        Me.CBDoor11Lift1.AutoSize = True
        Me.CBDoor11Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift1.Location = New System.Drawing.Point(905, 108)
        Me.CBDoor11Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift1.Name = "CBDoor11Lift1"
        Me.CBDoor11Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift1.TabIndex = 379
        Me.CBDoor11Lift1.TabStop = False
        Me.CBDoor11Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor11Lift0
        '
        Me.CBDoor11Lift0.AutoSize = True
        Me.CBDoor11Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor11Lift0.Location = New System.Drawing.Point(905, 68)
        Me.CBDoor11Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor11Lift0.Name = "CBDoor11Lift0"
        Me.CBDoor11Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor11Lift0.TabIndex = 378
        Me.CBDoor11Lift0.TabStop = False
        Me.CBDoor11Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift9
        '
        Me.CBDoor10Lift9.AutoSize = True
        Me.CBDoor10Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift9.Location = New System.Drawing.Point(887, 423)
        Me.CBDoor10Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift9.Name = "CBDoor10Lift9"
        Me.CBDoor10Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift9.TabIndex = 377
        Me.CBDoor10Lift9.TabStop = False
        Me.CBDoor10Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift8
        '
        Me.CBDoor10Lift8.AutoSize = True
        Me.CBDoor10Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift8.Location = New System.Drawing.Point(887, 384)
        Me.CBDoor10Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift8.Name = "CBDoor10Lift8"
        Me.CBDoor10Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift8.TabIndex = 376
        Me.CBDoor10Lift8.TabStop = False
        Me.CBDoor10Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift7
        '
        Me.CBDoor10Lift7.AutoSize = True
        Me.CBDoor10Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift7.Location = New System.Drawing.Point(887, 346)
        Me.CBDoor10Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift7.Name = "CBDoor10Lift7"
        Me.CBDoor10Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift7.TabIndex = 375
        Me.CBDoor10Lift7.TabStop = False
        Me.CBDoor10Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift6
        '
        Me.CBDoor10Lift6.AutoSize = True
        Me.CBDoor10Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift6.Location = New System.Drawing.Point(887, 306)
        Me.CBDoor10Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift6.Name = "CBDoor10Lift6"
        Me.CBDoor10Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift6.TabIndex = 374
        Me.CBDoor10Lift6.TabStop = False
        Me.CBDoor10Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift5
        '
        Me.CBDoor10Lift5.AutoSize = True
        Me.CBDoor10Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift5.Location = New System.Drawing.Point(887, 266)
        Me.CBDoor10Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift5.Name = "CBDoor10Lift5"
        Me.CBDoor10Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift5.TabIndex = 373
        Me.CBDoor10Lift5.TabStop = False
        Me.CBDoor10Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift4
        '
        Me.CBDoor10Lift4.AutoSize = True
        Me.CBDoor10Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift4.Location = New System.Drawing.Point(887, 226)
        Me.CBDoor10Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift4.Name = "CBDoor10Lift4"
        Me.CBDoor10Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift4.TabIndex = 372
        Me.CBDoor10Lift4.TabStop = False
        Me.CBDoor10Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift3
        '
        Me.CBDoor10Lift3.AutoSize = True
        Me.CBDoor10Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift3.Location = New System.Drawing.Point(887, 186)
        Me.CBDoor10Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift3.Name = "CBDoor10Lift3"
        Me.CBDoor10Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift3.TabIndex = 371
        Me.CBDoor10Lift3.TabStop = False
        Me.CBDoor10Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift2
        '
        Me.CBDoor10Lift2.AutoSize = True
        Me.CBDoor10Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift2.Location = New System.Drawing.Point(887, 148)
        Me.CBDoor10Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift2.Name = "CBDoor10Lift2"
        Me.CBDoor10Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift2.TabIndex = 370
        Me.CBDoor10Lift2.TabStop = False
        Me.CBDoor10Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift1
        '
        Me.CBDoor10Lift1.AutoSize = True
        Me.CBDoor10Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift1.Location = New System.Drawing.Point(887, 108)
        Me.CBDoor10Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift1.Name = "CBDoor10Lift1"
        Me.CBDoor10Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift1.TabIndex = 369
        Me.CBDoor10Lift1.TabStop = False
        Me.CBDoor10Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor10Lift0
        '
        Me.CBDoor10Lift0.AutoSize = True
        Me.CBDoor10Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor10Lift0.Location = New System.Drawing.Point(887, 68)
        Me.CBDoor10Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor10Lift0.Name = "CBDoor10Lift0"
        Me.CBDoor10Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor10Lift0.TabIndex = 368
        Me.CBDoor10Lift0.TabStop = False
        Me.CBDoor10Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift9
        '
        Me.CBDoor9Lift9.AutoSize = True
        Me.CBDoor9Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift9.Location = New System.Drawing.Point(869, 423)
        Me.CBDoor9Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift9.Name = "CBDoor9Lift9"
        Me.CBDoor9Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift9.TabIndex = 367
        Me.CBDoor9Lift9.TabStop = False
        Me.CBDoor9Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift8
        '
        Me.CBDoor9Lift8.AutoSize = True
        Me.CBDoor9Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift8.Location = New System.Drawing.Point(869, 384)
        Me.CBDoor9Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift8.Name = "CBDoor9Lift8"
        Me.CBDoor9Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift8.TabIndex = 366
        Me.CBDoor9Lift8.TabStop = False
        Me.CBDoor9Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift7
        '
        Me.CBDoor9Lift7.AutoSize = True
        Me.CBDoor9Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift7.Location = New System.Drawing.Point(869, 346)
        Me.CBDoor9Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift7.Name = "CBDoor9Lift7"
        Me.CBDoor9Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift7.TabIndex = 365
        Me.CBDoor9Lift7.TabStop = False
        Me.CBDoor9Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift6
        '
        Me.CBDoor9Lift6.AutoSize = True
        Me.CBDoor9Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift6.Location = New System.Drawing.Point(869, 306)
        Me.CBDoor9Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift6.Name = "CBDoor9Lift6"
        Me.CBDoor9Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift6.TabIndex = 364
        Me.CBDoor9Lift6.TabStop = False
        Me.CBDoor9Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift5
        '
        Me.CBDoor9Lift5.AutoSize = True
        Me.CBDoor9Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift5.Location = New System.Drawing.Point(869, 266)
        Me.CBDoor9Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift5.Name = "CBDoor9Lift5"
        Me.CBDoor9Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift5.TabIndex = 363
        Me.CBDoor9Lift5.TabStop = False
        Me.CBDoor9Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift4
        '
        Me.CBDoor9Lift4.AutoSize = True
        Me.CBDoor9Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift4.Location = New System.Drawing.Point(869, 226)
        Me.CBDoor9Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift4.Name = "CBDoor9Lift4"
        Me.CBDoor9Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift4.TabIndex = 362
        Me.CBDoor9Lift4.TabStop = False
        Me.CBDoor9Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift3
        '
        Me.CBDoor9Lift3.AutoSize = True
        Me.CBDoor9Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift3.Location = New System.Drawing.Point(869, 186)
        Me.CBDoor9Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift3.Name = "CBDoor9Lift3"
        Me.CBDoor9Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift3.TabIndex = 361
        Me.CBDoor9Lift3.TabStop = False
        Me.CBDoor9Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift2
        '
        Me.CBDoor9Lift2.AutoSize = True
        Me.CBDoor9Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift2.Location = New System.Drawing.Point(869, 148)
        Me.CBDoor9Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift2.Name = "CBDoor9Lift2"
        Me.CBDoor9Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift2.TabIndex = 360
        Me.CBDoor9Lift2.TabStop = False
        Me.CBDoor9Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift1
        '
        Me.CBDoor9Lift1.AutoSize = True
        Me.CBDoor9Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift1.Location = New System.Drawing.Point(869, 108)
        Me.CBDoor9Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift1.Name = "CBDoor9Lift1"
        Me.CBDoor9Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift1.TabIndex = 359
        Me.CBDoor9Lift1.TabStop = False
        Me.CBDoor9Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor9Lift0
        '
        Me.CBDoor9Lift0.AutoSize = True
        Me.CBDoor9Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor9Lift0.Location = New System.Drawing.Point(869, 68)
        Me.CBDoor9Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor9Lift0.Name = "CBDoor9Lift0"
        Me.CBDoor9Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor9Lift0.TabIndex = 358
        Me.CBDoor9Lift0.TabStop = False
        Me.CBDoor9Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift9
        '
        Me.CBDoor8Lift9.AutoSize = True
        Me.CBDoor8Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift9.Location = New System.Drawing.Point(851, 423)
        Me.CBDoor8Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift9.Name = "CBDoor8Lift9"
        Me.CBDoor8Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift9.TabIndex = 357
        Me.CBDoor8Lift9.TabStop = False
        Me.CBDoor8Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift8
        '
        Me.CBDoor8Lift8.AutoSize = True
        Me.CBDoor8Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift8.Location = New System.Drawing.Point(851, 384)
        Me.CBDoor8Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift8.Name = "CBDoor8Lift8"
        Me.CBDoor8Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift8.TabIndex = 356
        Me.CBDoor8Lift8.TabStop = False
        Me.CBDoor8Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift7
        '
        Me.CBDoor8Lift7.AutoSize = True
        Me.CBDoor8Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift7.Location = New System.Drawing.Point(851, 346)
        Me.CBDoor8Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift7.Name = "CBDoor8Lift7"
        Me.CBDoor8Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift7.TabIndex = 355
        Me.CBDoor8Lift7.TabStop = False
        Me.CBDoor8Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift6
        '
        Me.CBDoor8Lift6.AutoSize = True
        Me.CBDoor8Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift6.Location = New System.Drawing.Point(851, 306)
        Me.CBDoor8Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift6.Name = "CBDoor8Lift6"
        Me.CBDoor8Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift6.TabIndex = 354
        Me.CBDoor8Lift6.TabStop = False
        Me.CBDoor8Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift5
        '
        Me.CBDoor8Lift5.AutoSize = True
        Me.CBDoor8Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift5.Location = New System.Drawing.Point(851, 266)
        Me.CBDoor8Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift5.Name = "CBDoor8Lift5"
        Me.CBDoor8Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift5.TabIndex = 353
        Me.CBDoor8Lift5.TabStop = False
        Me.CBDoor8Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift4
        '
        Me.CBDoor8Lift4.AutoSize = True
        Me.CBDoor8Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift4.Location = New System.Drawing.Point(851, 226)
        Me.CBDoor8Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift4.Name = "CBDoor8Lift4"
        Me.CBDoor8Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift4.TabIndex = 352
        Me.CBDoor8Lift4.TabStop = False
        Me.CBDoor8Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift3
        '
        Me.CBDoor8Lift3.AutoSize = True
        Me.CBDoor8Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift3.Location = New System.Drawing.Point(851, 186)
        Me.CBDoor8Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift3.Name = "CBDoor8Lift3"
        Me.CBDoor8Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift3.TabIndex = 351
        Me.CBDoor8Lift3.TabStop = False
        Me.CBDoor8Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift2
        '
        Me.CBDoor8Lift2.AutoSize = True
        Me.CBDoor8Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift2.Location = New System.Drawing.Point(851, 148)
        Me.CBDoor8Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift2.Name = "CBDoor8Lift2"
        Me.CBDoor8Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift2.TabIndex = 350
        Me.CBDoor8Lift2.TabStop = False
        Me.CBDoor8Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift1
        '
        Me.CBDoor8Lift1.AutoSize = True
        Me.CBDoor8Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift1.Location = New System.Drawing.Point(851, 108)
        Me.CBDoor8Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift1.Name = "CBDoor8Lift1"
        Me.CBDoor8Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift1.TabIndex = 349
        Me.CBDoor8Lift1.TabStop = False
        Me.CBDoor8Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor8Lift0
        '
        Me.CBDoor8Lift0.AutoSize = True
        Me.CBDoor8Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor8Lift0.Location = New System.Drawing.Point(851, 68)
        Me.CBDoor8Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor8Lift0.Name = "CBDoor8Lift0"
        Me.CBDoor8Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor8Lift0.TabIndex = 348
        Me.CBDoor8Lift0.TabStop = False
        Me.CBDoor8Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift9
        '
        Me.CBDoor7Lift9.AutoSize = True
        Me.CBDoor7Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift9.Location = New System.Drawing.Point(833, 423)
        Me.CBDoor7Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift9.Name = "CBDoor7Lift9"
        Me.CBDoor7Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift9.TabIndex = 347
        Me.CBDoor7Lift9.TabStop = False
        Me.CBDoor7Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift8
        '
        Me.CBDoor7Lift8.AutoSize = True
        Me.CBDoor7Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift8.Location = New System.Drawing.Point(833, 384)
        Me.CBDoor7Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift8.Name = "CBDoor7Lift8"
        Me.CBDoor7Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift8.TabIndex = 346
        Me.CBDoor7Lift8.TabStop = False
        Me.CBDoor7Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift7
        '
        Me.CBDoor7Lift7.AutoSize = True
        Me.CBDoor7Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift7.Location = New System.Drawing.Point(833, 346)
        Me.CBDoor7Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift7.Name = "CBDoor7Lift7"
        Me.CBDoor7Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift7.TabIndex = 345
        Me.CBDoor7Lift7.TabStop = False
        Me.CBDoor7Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift6
        '
        Me.CBDoor7Lift6.AutoSize = True
        Me.CBDoor7Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift6.Location = New System.Drawing.Point(833, 306)
        Me.CBDoor7Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift6.Name = "CBDoor7Lift6"
        Me.CBDoor7Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift6.TabIndex = 344
        Me.CBDoor7Lift6.TabStop = False
        Me.CBDoor7Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift5
        '
        Me.CBDoor7Lift5.AutoSize = True
        Me.CBDoor7Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift5.Location = New System.Drawing.Point(833, 266)
        Me.CBDoor7Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift5.Name = "CBDoor7Lift5"
        Me.CBDoor7Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift5.TabIndex = 343
        Me.CBDoor7Lift5.TabStop = False
        Me.CBDoor7Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift4
        '
        Me.CBDoor7Lift4.AutoSize = True
        Me.CBDoor7Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift4.Location = New System.Drawing.Point(833, 226)
        Me.CBDoor7Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift4.Name = "CBDoor7Lift4"
        Me.CBDoor7Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift4.TabIndex = 342
        Me.CBDoor7Lift4.TabStop = False
        Me.CBDoor7Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift3
        '
        Me.CBDoor7Lift3.AutoSize = True
        Me.CBDoor7Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift3.Location = New System.Drawing.Point(833, 186)
        Me.CBDoor7Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift3.Name = "CBDoor7Lift3"
        Me.CBDoor7Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift3.TabIndex = 341
        Me.CBDoor7Lift3.TabStop = False
        Me.CBDoor7Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift2
        '
        Me.CBDoor7Lift2.AutoSize = True
        Me.CBDoor7Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift2.Location = New System.Drawing.Point(833, 148)
        Me.CBDoor7Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift2.Name = "CBDoor7Lift2"
        Me.CBDoor7Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift2.TabIndex = 340
        Me.CBDoor7Lift2.TabStop = False
        Me.CBDoor7Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift1
        '
        Me.CBDoor7Lift1.AutoSize = True
        Me.CBDoor7Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift1.Location = New System.Drawing.Point(833, 108)
        Me.CBDoor7Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift1.Name = "CBDoor7Lift1"
        Me.CBDoor7Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift1.TabIndex = 339
        Me.CBDoor7Lift1.TabStop = False
        Me.CBDoor7Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor7Lift0
        '
        Me.CBDoor7Lift0.AutoSize = True
        Me.CBDoor7Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor7Lift0.Location = New System.Drawing.Point(833, 68)
        Me.CBDoor7Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor7Lift0.Name = "CBDoor7Lift0"
        Me.CBDoor7Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor7Lift0.TabIndex = 338
        Me.CBDoor7Lift0.TabStop = False
        Me.CBDoor7Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift9
        '
        Me.CBDoor6Lift9.AutoSize = True
        Me.CBDoor6Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift9.Location = New System.Drawing.Point(815, 423)
        Me.CBDoor6Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift9.Name = "CBDoor6Lift9"
        Me.CBDoor6Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift9.TabIndex = 337
        Me.CBDoor6Lift9.TabStop = False
        Me.CBDoor6Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift8
        '
        Me.CBDoor6Lift8.AutoSize = True
        Me.CBDoor6Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift8.Location = New System.Drawing.Point(815, 384)
        Me.CBDoor6Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift8.Name = "CBDoor6Lift8"
        Me.CBDoor6Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift8.TabIndex = 336
        Me.CBDoor6Lift8.TabStop = False
        Me.CBDoor6Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift7
        '
        Me.CBDoor6Lift7.AutoSize = True
        Me.CBDoor6Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift7.Location = New System.Drawing.Point(815, 346)
        Me.CBDoor6Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift7.Name = "CBDoor6Lift7"
        Me.CBDoor6Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift7.TabIndex = 335
        Me.CBDoor6Lift7.TabStop = False
        Me.CBDoor6Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift6
        '
        Me.CBDoor6Lift6.AutoSize = True
        Me.CBDoor6Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift6.Location = New System.Drawing.Point(815, 306)
        Me.CBDoor6Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift6.Name = "CBDoor6Lift6"
        Me.CBDoor6Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift6.TabIndex = 334
        Me.CBDoor6Lift6.TabStop = False
        Me.CBDoor6Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift5
        '
        Me.CBDoor6Lift5.AutoSize = True
        Me.CBDoor6Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift5.Location = New System.Drawing.Point(815, 266)
        Me.CBDoor6Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift5.Name = "CBDoor6Lift5"
        Me.CBDoor6Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift5.TabIndex = 333
        Me.CBDoor6Lift5.TabStop = False
        Me.CBDoor6Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift4
        '
        Me.CBDoor6Lift4.AutoSize = True
        Me.CBDoor6Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift4.Location = New System.Drawing.Point(815, 226)
        Me.CBDoor6Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift4.Name = "CBDoor6Lift4"
        Me.CBDoor6Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift4.TabIndex = 332
        Me.CBDoor6Lift4.TabStop = False
        Me.CBDoor6Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift3
        '
        Me.CBDoor6Lift3.AutoSize = True
        Me.CBDoor6Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift3.Location = New System.Drawing.Point(815, 186)
        Me.CBDoor6Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift3.Name = "CBDoor6Lift3"
        Me.CBDoor6Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift3.TabIndex = 331
        Me.CBDoor6Lift3.TabStop = False
        Me.CBDoor6Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift2
        '
        Me.CBDoor6Lift2.AutoSize = True
        Me.CBDoor6Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift2.Location = New System.Drawing.Point(815, 148)
        Me.CBDoor6Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift2.Name = "CBDoor6Lift2"
        Me.CBDoor6Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift2.TabIndex = 330
        Me.CBDoor6Lift2.TabStop = False
        Me.CBDoor6Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift1
        '
        Me.CBDoor6Lift1.AutoSize = True
        Me.CBDoor6Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift1.Location = New System.Drawing.Point(815, 108)
        Me.CBDoor6Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift1.Name = "CBDoor6Lift1"
        Me.CBDoor6Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift1.TabIndex = 329
        Me.CBDoor6Lift1.TabStop = False
        Me.CBDoor6Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor6Lift0
        '
        Me.CBDoor6Lift0.AutoSize = True
        Me.CBDoor6Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor6Lift0.Location = New System.Drawing.Point(815, 68)
        Me.CBDoor6Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor6Lift0.Name = "CBDoor6Lift0"
        Me.CBDoor6Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor6Lift0.TabIndex = 328
        Me.CBDoor6Lift0.TabStop = False
        Me.CBDoor6Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift9
        '
        Me.CBDoor5Lift9.AutoSize = True
        Me.CBDoor5Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift9.Location = New System.Drawing.Point(797, 423)
        Me.CBDoor5Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift9.Name = "CBDoor5Lift9"
        Me.CBDoor5Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift9.TabIndex = 327
        Me.CBDoor5Lift9.TabStop = False
        Me.CBDoor5Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift8
        '
        Me.CBDoor5Lift8.AutoSize = True
        Me.CBDoor5Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift8.Location = New System.Drawing.Point(797, 384)
        Me.CBDoor5Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift8.Name = "CBDoor5Lift8"
        Me.CBDoor5Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift8.TabIndex = 326
        Me.CBDoor5Lift8.TabStop = False
        Me.CBDoor5Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift7
        '
        Me.CBDoor5Lift7.AutoSize = True
        Me.CBDoor5Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift7.Location = New System.Drawing.Point(797, 346)
        Me.CBDoor5Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift7.Name = "CBDoor5Lift7"
        Me.CBDoor5Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift7.TabIndex = 325
        Me.CBDoor5Lift7.TabStop = False
        Me.CBDoor5Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift6
        '
        Me.CBDoor5Lift6.AutoSize = True
        Me.CBDoor5Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift6.Location = New System.Drawing.Point(797, 306)
        Me.CBDoor5Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift6.Name = "CBDoor5Lift6"
        Me.CBDoor5Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift6.TabIndex = 324
        Me.CBDoor5Lift6.TabStop = False
        Me.CBDoor5Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift5
        '
        Me.CBDoor5Lift5.AutoSize = True
        Me.CBDoor5Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift5.Location = New System.Drawing.Point(797, 266)
        Me.CBDoor5Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift5.Name = "CBDoor5Lift5"
        Me.CBDoor5Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift5.TabIndex = 323
        Me.CBDoor5Lift5.TabStop = False
        Me.CBDoor5Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift4
        '
        Me.CBDoor5Lift4.AutoSize = True
        Me.CBDoor5Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift4.Location = New System.Drawing.Point(797, 226)
        Me.CBDoor5Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift4.Name = "CBDoor5Lift4"
        Me.CBDoor5Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift4.TabIndex = 322
        Me.CBDoor5Lift4.TabStop = False
        Me.CBDoor5Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift3
        '
        Me.CBDoor5Lift3.AutoSize = True
        Me.CBDoor5Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift3.Location = New System.Drawing.Point(797, 186)
        Me.CBDoor5Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift3.Name = "CBDoor5Lift3"
        Me.CBDoor5Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift3.TabIndex = 321
        Me.CBDoor5Lift3.TabStop = False
        Me.CBDoor5Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift2
        '
        Me.CBDoor5Lift2.AutoSize = True
        Me.CBDoor5Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift2.Location = New System.Drawing.Point(797, 148)
        Me.CBDoor5Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift2.Name = "CBDoor5Lift2"
        Me.CBDoor5Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift2.TabIndex = 320
        Me.CBDoor5Lift2.TabStop = False
        Me.CBDoor5Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift1
        '
        Me.CBDoor5Lift1.AutoSize = True
        Me.CBDoor5Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift1.Location = New System.Drawing.Point(797, 108)
        Me.CBDoor5Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift1.Name = "CBDoor5Lift1"
        Me.CBDoor5Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift1.TabIndex = 319
        Me.CBDoor5Lift1.TabStop = False
        Me.CBDoor5Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor5Lift0
        '
        Me.CBDoor5Lift0.AutoSize = True
        Me.CBDoor5Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor5Lift0.Location = New System.Drawing.Point(797, 68)
        Me.CBDoor5Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor5Lift0.Name = "CBDoor5Lift0"
        Me.CBDoor5Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor5Lift0.TabIndex = 318
        Me.CBDoor5Lift0.TabStop = False
        Me.CBDoor5Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift9
        '
        Me.CBDoor4Lift9.AutoSize = True
        Me.CBDoor4Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift9.Location = New System.Drawing.Point(779, 423)
        Me.CBDoor4Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift9.Name = "CBDoor4Lift9"

    End Sub

End Class
