Partial Class mainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'CBDoor4Lift9
        '
        Me.CBDoor4Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift9.TabIndex = 317
        Me.CBDoor4Lift9.TabStop = False
        Me.CBDoor4Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift8
        '
        Me.CBDoor4Lift8.AutoSize = True
        Me.CBDoor4Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift8.Location = New System.Drawing.Point(779, 384)
        Me.CBDoor4Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift8.Name = "CBDoor4Lift8"
        Me.CBDoor4Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift8.TabIndex = 316
        Me.CBDoor4Lift8.TabStop = False
        Me.CBDoor4Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift7
        '
        Me.CBDoor4Lift7.AutoSize = True
        Me.CBDoor4Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift7.Location = New System.Drawing.Point(779, 346)
        Me.CBDoor4Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift7.Name = "CBDoor4Lift7"
        Me.CBDoor4Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift7.TabIndex = 315
        Me.CBDoor4Lift7.TabStop = False
        Me.CBDoor4Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift6
        '
        Me.CBDoor4Lift6.AutoSize = True
        Me.CBDoor4Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift6.Location = New System.Drawing.Point(779, 306)
        Me.CBDoor4Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift6.Name = "CBDoor4Lift6"
        Me.CBDoor4Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift6.TabIndex = 314
        Me.CBDoor4Lift6.TabStop = False
        Me.CBDoor4Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift5
        '
        Me.CBDoor4Lift5.AutoSize = True
        Me.CBDoor4Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift5.Location = New System.Drawing.Point(779, 266)
        Me.CBDoor4Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift5.Name = "CBDoor4Lift5"
        Me.CBDoor4Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift5.TabIndex = 313
        Me.CBDoor4Lift5.TabStop = False
        Me.CBDoor4Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift4
        '
        Me.CBDoor4Lift4.AutoSize = True
        Me.CBDoor4Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift4.Location = New System.Drawing.Point(779, 226)
        Me.CBDoor4Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift4.Name = "CBDoor4Lift4"
        Me.CBDoor4Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift4.TabIndex = 312
        Me.CBDoor4Lift4.TabStop = False
        Me.CBDoor4Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift3
        '
        Me.CBDoor4Lift3.AutoSize = True
        Me.CBDoor4Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift3.Location = New System.Drawing.Point(779, 186)
        Me.CBDoor4Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift3.Name = "CBDoor4Lift3"
        Me.CBDoor4Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift3.TabIndex = 311
        Me.CBDoor4Lift3.TabStop = False
        Me.CBDoor4Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift2
        '
        Me.CBDoor4Lift2.AutoSize = True
        Me.CBDoor4Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift2.Location = New System.Drawing.Point(779, 148)
        Me.CBDoor4Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift2.Name = "CBDoor4Lift2"
        Me.CBDoor4Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift2.TabIndex = 310
        Me.CBDoor4Lift2.TabStop = False
        Me.CBDoor4Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift1
        '
        Me.CBDoor4Lift1.AutoSize = True
        Me.CBDoor4Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift1.Location = New System.Drawing.Point(779, 108)
        Me.CBDoor4Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift1.Name = "CBDoor4Lift1"
        Me.CBDoor4Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift1.TabIndex = 309
        Me.CBDoor4Lift1.TabStop = False
        Me.CBDoor4Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor4Lift0
        '
        Me.CBDoor4Lift0.AutoSize = True
        Me.CBDoor4Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor4Lift0.Location = New System.Drawing.Point(779, 68)
        Me.CBDoor4Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor4Lift0.Name = "CBDoor4Lift0"
        Me.CBDoor4Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor4Lift0.TabIndex = 308
        Me.CBDoor4Lift0.TabStop = False
        Me.CBDoor4Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift9
        '
        Me.CBDoor3Lift9.AutoSize = True
        Me.CBDoor3Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift9.Location = New System.Drawing.Point(761, 423)
        Me.CBDoor3Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift9.Name = "CBDoor3Lift9"
        Me.CBDoor3Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift9.TabIndex = 307
        Me.CBDoor3Lift9.TabStop = False
        Me.CBDoor3Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift8
        '
        Me.CBDoor3Lift8.AutoSize = True
        Me.CBDoor3Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift8.Location = New System.Drawing.Point(761, 384)
        Me.CBDoor3Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift8.Name = "CBDoor3Lift8"
        Me.CBDoor3Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift8.TabIndex = 306
        Me.CBDoor3Lift8.TabStop = False
        Me.CBDoor3Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift7
        '
        Me.CBDoor3Lift7.AutoSize = True
        Me.CBDoor3Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift7.Location = New System.Drawing.Point(761, 346)
        Me.CBDoor3Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift7.Name = "CBDoor3Lift7"
        Me.CBDoor3Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift7.TabIndex = 305
        Me.CBDoor3Lift7.TabStop = False
        Me.CBDoor3Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift6
        '
        Me.CBDoor3Lift6.AutoSize = True
        Me.CBDoor3Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift6.Location = New System.Drawing.Point(761, 306)
        Me.CBDoor3Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift6.Name = "CBDoor3Lift6"
        Me.CBDoor3Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift6.TabIndex = 304
        Me.CBDoor3Lift6.TabStop = False
        Me.CBDoor3Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift5
        '
        Me.CBDoor3Lift5.AutoSize = True
        Me.CBDoor3Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift5.Location = New System.Drawing.Point(761, 266)
        Me.CBDoor3Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift5.Name = "CBDoor3Lift5"
        Me.CBDoor3Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift5.TabIndex = 303
        Me.CBDoor3Lift5.TabStop = False
        Me.CBDoor3Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift4
        '
        Me.CBDoor3Lift4.AutoSize = True
        Me.CBDoor3Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift4.Location = New System.Drawing.Point(761, 226)
        Me.CBDoor3Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift4.Name = "CBDoor3Lift4"
        Me.CBDoor3Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift4.TabIndex = 302
        Me.CBDoor3Lift4.TabStop = False
        Me.CBDoor3Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift3
        '
        Me.CBDoor3Lift3.AutoSize = True
        Me.CBDoor3Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift3.Location = New System.Drawing.Point(761, 186)
        Me.CBDoor3Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift3.Name = "CBDoor3Lift3"
        Me.CBDoor3Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift3.TabIndex = 301
        Me.CBDoor3Lift3.TabStop = False
        Me.CBDoor3Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift2
        '
        Me.CBDoor3Lift2.AutoSize = True
        Me.CBDoor3Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift2.Location = New System.Drawing.Point(761, 148)
        Me.CBDoor3Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift2.Name = "CBDoor3Lift2"
        Me.CBDoor3Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift2.TabIndex = 300
        Me.CBDoor3Lift2.TabStop = False
        Me.CBDoor3Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift1
        '
        Me.CBDoor3Lift1.AutoSize = True
        Me.CBDoor3Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift1.Location = New System.Drawing.Point(761, 108)
        Me.CBDoor3Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift1.Name = "CBDoor3Lift1"
        Me.CBDoor3Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift1.TabIndex = 299
        Me.CBDoor3Lift1.TabStop = False
        Me.CBDoor3Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor3Lift0
        '
        Me.CBDoor3Lift0.AutoSize = True
        Me.CBDoor3Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor3Lift0.Location = New System.Drawing.Point(761, 68)
        Me.CBDoor3Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor3Lift0.Name = "CBDoor3Lift0"
        Me.CBDoor3Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor3Lift0.TabIndex = 298
        Me.CBDoor3Lift0.TabStop = False
        Me.CBDoor3Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift9
        '
        Me.CBDoor2Lift9.AutoSize = True
        Me.CBDoor2Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift9.Location = New System.Drawing.Point(743, 423)
        Me.CBDoor2Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift9.Name = "CBDoor2Lift9"
        Me.CBDoor2Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift9.TabIndex = 297
        Me.CBDoor2Lift9.TabStop = False
        Me.CBDoor2Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift8
        '
        Me.CBDoor2Lift8.AutoSize = True
        Me.CBDoor2Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift8.Location = New System.Drawing.Point(743, 384)
        Me.CBDoor2Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift8.Name = "CBDoor2Lift8"
        Me.CBDoor2Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift8.TabIndex = 296
        Me.CBDoor2Lift8.TabStop = False
        Me.CBDoor2Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift7
        '
        Me.CBDoor2Lift7.AutoSize = True
        Me.CBDoor2Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift7.Location = New System.Drawing.Point(743, 346)
        Me.CBDoor2Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift7.Name = "CBDoor2Lift7"
        Me.CBDoor2Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift7.TabIndex = 295
        Me.CBDoor2Lift7.TabStop = False
        Me.CBDoor2Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift6
        '
        Me.CBDoor2Lift6.AutoSize = True
        Me.CBDoor2Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift6.Location = New System.Drawing.Point(743, 306)
        Me.CBDoor2Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift6.Name = "CBDoor2Lift6"
        Me.CBDoor2Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift6.TabIndex = 294
        Me.CBDoor2Lift6.TabStop = False
        Me.CBDoor2Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift5
        '
        Me.CBDoor2Lift5.AutoSize = True
        Me.CBDoor2Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift5.Location = New System.Drawing.Point(743, 266)
        Me.CBDoor2Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift5.Name = "CBDoor2Lift5"
        Me.CBDoor2Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift5.TabIndex = 293
        Me.CBDoor2Lift5.TabStop = False
        Me.CBDoor2Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift4
        '
        Me.CBDoor2Lift4.AutoSize = True
        Me.CBDoor2Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift4.Location = New System.Drawing.Point(743, 226)
        Me.CBDoor2Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift4.Name = "CBDoor2Lift4"
        Me.CBDoor2Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift4.TabIndex = 292
        Me.CBDoor2Lift4.TabStop = False
        Me.CBDoor2Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift3
        '
        Me.CBDoor2Lift3.AutoSize = True
        Me.CBDoor2Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift3.Location = New System.Drawing.Point(743, 186)
        Me.CBDoor2Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift3.Name = "CBDoor2Lift3"
        Me.CBDoor2Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift3.TabIndex = 291
        Me.CBDoor2Lift3.TabStop = False
        Me.CBDoor2Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift2
        '
        Me.CBDoor2Lift2.AutoSize = True
        Me.CBDoor2Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift2.Location = New System.Drawing.Point(743, 148)
        Me.CBDoor2Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift2.Name = "CBDoor2Lift2"
        Me.CBDoor2Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift2.TabIndex = 290
        Me.CBDoor2Lift2.TabStop = False
        Me.CBDoor2Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift1
        '
        Me.CBDoor2Lift1.AutoSize = True
        Me.CBDoor2Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift1.Location = New System.Drawing.Point(743, 108)
        Me.CBDoor2Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift1.Name = "CBDoor2Lift1"
        Me.CBDoor2Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift1.TabIndex = 289
        Me.CBDoor2Lift1.TabStop = False
        Me.CBDoor2Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor2Lift0
        '
        Me.CBDoor2Lift0.AutoSize = True
        Me.CBDoor2Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor2Lift0.Location = New System.Drawing.Point(743, 68)
        Me.CBDoor2Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor2Lift0.Name = "CBDoor2Lift0"
        Me.CBDoor2Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor2Lift0.TabIndex = 288
        Me.CBDoor2Lift0.TabStop = False
        Me.CBDoor2Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift9
        '
        Me.CBDoor1Lift9.AutoSize = True
        Me.CBDoor1Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift9.Location = New System.Drawing.Point(725, 423)
        Me.CBDoor1Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift9.Name = "CBDoor1Lift9"
        Me.CBDoor1Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift9.TabIndex = 287
        Me.CBDoor1Lift9.TabStop = False
        Me.CBDoor1Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift8
        '
        Me.CBDoor1Lift8.AutoSize = True
        Me.CBDoor1Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift8.Location = New System.Drawing.Point(725, 384)
        Me.CBDoor1Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift8.Name = "CBDoor1Lift8"
        Me.CBDoor1Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift8.TabIndex = 286
        Me.CBDoor1Lift8.TabStop = False
        Me.CBDoor1Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift7
        '
        Me.CBDoor1Lift7.AutoSize = True
        Me.CBDoor1Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift7.Location = New System.Drawing.Point(725, 346)
        Me.CBDoor1Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift7.Name = "CBDoor1Lift7"
        Me.CBDoor1Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift7.TabIndex = 285
        Me.CBDoor1Lift7.TabStop = False
        Me.CBDoor1Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift6
        '
        Me.CBDoor1Lift6.AutoSize = True
        Me.CBDoor1Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift6.Location = New System.Drawing.Point(725, 306)
        Me.CBDoor1Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift6.Name = "CBDoor1Lift6"
        Me.CBDoor1Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift6.TabIndex = 284
        Me.CBDoor1Lift6.TabStop = False
        Me.CBDoor1Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift5
        '
        Me.CBDoor1Lift5.AutoSize = True
        Me.CBDoor1Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift5.Location = New System.Drawing.Point(725, 266)
        Me.CBDoor1Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift5.Name = "CBDoor1Lift5"
        Me.CBDoor1Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift5.TabIndex = 283
        Me.CBDoor1Lift5.TabStop = False
        Me.CBDoor1Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift4
        '
        Me.CBDoor1Lift4.AutoSize = True
        Me.CBDoor1Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift4.Location = New System.Drawing.Point(725, 226)
        Me.CBDoor1Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift4.Name = "CBDoor1Lift4"
        Me.CBDoor1Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift4.TabIndex = 282
        Me.CBDoor1Lift4.TabStop = False
        Me.CBDoor1Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift3
        '
        Me.CBDoor1Lift3.AutoSize = True
        Me.CBDoor1Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift3.Location = New System.Drawing.Point(725, 186)
        Me.CBDoor1Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift3.Name = "CBDoor1Lift3"
        Me.CBDoor1Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift3.TabIndex = 281
        Me.CBDoor1Lift3.TabStop = False
        Me.CBDoor1Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift2
        '
        Me.CBDoor1Lift2.AutoSize = True
        Me.CBDoor1Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift2.Location = New System.Drawing.Point(725, 148)
        Me.CBDoor1Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift2.Name = "CBDoor1Lift2"
        Me.CBDoor1Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift2.TabIndex = 280
        Me.CBDoor1Lift2.TabStop = False
        Me.CBDoor1Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift1
        '
        Me.CBDoor1Lift1.AutoSize = True
        Me.CBDoor1Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift1.Location = New System.Drawing.Point(725, 108)
        Me.CBDoor1Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift1.Name = "CBDoor1Lift1"
        Me.CBDoor1Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift1.TabIndex = 279
        Me.CBDoor1Lift1.TabStop = False
        Me.CBDoor1Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor1Lift0
        '
        Me.CBDoor1Lift0.AutoSize = True
        Me.CBDoor1Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor1Lift0.Location = New System.Drawing.Point(725, 68)
        Me.CBDoor1Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor1Lift0.Name = "CBDoor1Lift0"
        Me.CBDoor1Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor1Lift0.TabIndex = 278
        Me.CBDoor1Lift0.TabStop = False
        Me.CBDoor1Lift0.UseVisualStyleBackColor = True
        '
        'LaAptEnable
        '
        Me.LaAptEnable.Enabled = False
        Me.LaAptEnable.ImageKey = My.Resources.LangRes.Communication
        Me.LaAptEnable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAptEnable.Location = New System.Drawing.Point(3, 15)
        Me.LaAptEnable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAptEnable.Name = "LaAptEnable"
        Me.LaAptEnable.Size = New System.Drawing.Size(29, 50)
        Me.LaAptEnable.TabIndex = 277
        Me.LaAptEnable.Text = "EN"
        Me.LaAptEnable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBAptEnable9
        '
        Me.CBAptEnable9.AutoSize = True
        Me.CBAptEnable9.Checked = True
        Me.CBAptEnable9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable9.Enabled = False
        Me.CBAptEnable9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable9.Location = New System.Drawing.Point(7, 423)
        Me.CBAptEnable9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable9.Name = "CBAptEnable9"
        Me.CBAptEnable9.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable9.TabIndex = 276
        Me.CBAptEnable9.TabStop = False
        Me.CBAptEnable9.UseVisualStyleBackColor = True
        '
        'CBAptEnable8
        '
        Me.CBAptEnable8.AutoSize = True
        Me.CBAptEnable8.Checked = True
        Me.CBAptEnable8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable8.Enabled = False
        Me.CBAptEnable8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable8.Location = New System.Drawing.Point(7, 384)
        Me.CBAptEnable8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable8.Name = "CBAptEnable8"
        Me.CBAptEnable8.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable8.TabIndex = 275
        Me.CBAptEnable8.TabStop = False
        Me.CBAptEnable8.UseVisualStyleBackColor = True
        '
        'CBAptEnable7
        '
        Me.CBAptEnable7.AutoSize = True
        Me.CBAptEnable7.Checked = True
        Me.CBAptEnable7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable7.Enabled = False
        Me.CBAptEnable7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable7.Location = New System.Drawing.Point(7, 346)
        Me.CBAptEnable7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable7.Name = "CBAptEnable7"
        Me.CBAptEnable7.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable7.TabIndex = 274
        Me.CBAptEnable7.TabStop = False
        Me.CBAptEnable7.UseVisualStyleBackColor = True
        '
        'CBAptEnable6
        '
        Me.CBAptEnable6.AutoSize = True
        Me.CBAptEnable6.Checked = True
        Me.CBAptEnable6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable6.Enabled = False
        Me.CBAptEnable6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable6.Location = New System.Drawing.Point(7, 306)
        Me.CBAptEnable6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable6.Name = "CBAptEnable6"
        Me.CBAptEnable6.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable6.TabIndex = 273
        Me.CBAptEnable6.TabStop = False
        Me.CBAptEnable6.UseVisualStyleBackColor = True
        '
        'CBAptEnable5
        '
        Me.CBAptEnable5.AutoSize = True
        Me.CBAptEnable5.Checked = True
        Me.CBAptEnable5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable5.Enabled = False
        Me.CBAptEnable5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable5.Location = New System.Drawing.Point(7, 266)
        Me.CBAptEnable5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable5.Name = "CBAptEnable5"
        Me.CBAptEnable5.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable5.TabIndex = 272
        Me.CBAptEnable5.TabStop = False
        Me.CBAptEnable5.UseVisualStyleBackColor = True
        '
        'CBAptEnable4
        '
        Me.CBAptEnable4.AutoSize = True
        Me.CBAptEnable4.Checked = True
        Me.CBAptEnable4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable4.Enabled = False
        Me.CBAptEnable4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable4.Location = New System.Drawing.Point(7, 226)
        Me.CBAptEnable4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable4.Name = "CBAptEnable4"
        Me.CBAptEnable4.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable4.TabIndex = 271
        Me.CBAptEnable4.TabStop = False
        Me.CBAptEnable4.UseVisualStyleBackColor = True
        '
        'CBAptEnable3
        '
        Me.CBAptEnable3.AutoSize = True
        Me.CBAptEnable3.Checked = True
        Me.CBAptEnable3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable3.Enabled = False
        Me.CBAptEnable3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable3.Location = New System.Drawing.Point(7, 186)
        Me.CBAptEnable3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable3.Name = "CBAptEnable3"
        Me.CBAptEnable3.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable3.TabIndex = 270
        Me.CBAptEnable3.TabStop = False
        Me.CBAptEnable3.UseVisualStyleBackColor = True
        '
        'CBAptEnable2
        '
        Me.CBAptEnable2.AutoSize = True
        Me.CBAptEnable2.Checked = True
        Me.CBAptEnable2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable2.Enabled = False
        Me.CBAptEnable2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable2.Location = New System.Drawing.Point(7, 148)
        Me.CBAptEnable2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable2.Name = "CBAptEnable2"
        Me.CBAptEnable2.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable2.TabIndex = 269
        Me.CBAptEnable2.TabStop = False
        Me.CBAptEnable2.UseVisualStyleBackColor = True
        '
        'CBAptEnable1
        '
        Me.CBAptEnable1.AutoSize = True
        Me.CBAptEnable1.Checked = True
        Me.CBAptEnable1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable1.Enabled = False
        Me.CBAptEnable1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable1.Location = New System.Drawing.Point(7, 108)
        Me.CBAptEnable1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable1.Name = "CBAptEnable1"
        Me.CBAptEnable1.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable1.TabIndex = 268
        Me.CBAptEnable1.TabStop = False
        Me.CBAptEnable1.UseVisualStyleBackColor = True
        '
        'CBAptEnable0
        '
        Me.CBAptEnable0.AutoSize = True
        Me.CBAptEnable0.Checked = True
        Me.CBAptEnable0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBAptEnable0.Enabled = False
        Me.CBAptEnable0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBAptEnable0.Location = New System.Drawing.Point(7, 68)
        Me.CBAptEnable0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAptEnable0.Name = "CBAptEnable0"
        Me.CBAptEnable0.Size = New System.Drawing.Size(18, 17)
        Me.CBAptEnable0.TabIndex = 267
        Me.CBAptEnable0.TabStop = False
        Me.CBAptEnable0.UseVisualStyleBackColor = True
        '
        'TBFloor9
        '
        Me.TBFloor9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor9.Location = New System.Drawing.Point(665, 420)
        Me.TBFloor9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor9.MaxLength = 3
        Me.TBFloor9.Name = "TBFloor9"
        Me.TBFloor9.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor9.TabIndex = 59
        '
        'TBFloor8
        '
        Me.TBFloor8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor8.Location = New System.Drawing.Point(665, 380)
        Me.TBFloor8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor8.MaxLength = 3
        Me.TBFloor8.Name = "TBFloor8"
        Me.TBFloor8.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor8.TabIndex = 53
        '
        'TBFloor7
        '
        Me.TBFloor7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor7.Location = New System.Drawing.Point(665, 341)
        Me.TBFloor7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor7.MaxLength = 3
        Me.TBFloor7.Name = "TBFloor7"
        Me.TBFloor7.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor7.TabIndex = 47
        '
        'TBFloor6
        '
        Me.TBFloor6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor6.Location = New System.Drawing.Point(665, 302)
        Me.TBFloor6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor6.MaxLength = 3
        Me.TBFloor6.Name = "TBFloor6"
        Me.TBFloor6.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor6.TabIndex = 41
        '
        'TBFloor5
        '
        Me.TBFloor5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor5.Location = New System.Drawing.Point(665, 262)
        Me.TBFloor5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor5.MaxLength = 3
        Me.TBFloor5.Name = "TBFloor5"
        Me.TBFloor5.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor5.TabIndex = 35
        '
        'TBFloor4
        '
        Me.TBFloor4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor4.Location = New System.Drawing.Point(665, 223)
        Me.TBFloor4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor4.MaxLength = 3
        Me.TBFloor4.Name = "TBFloor4"
        Me.TBFloor4.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor4.TabIndex = 29
        '
        'TBFloor3
        '
        Me.TBFloor3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor3.Location = New System.Drawing.Point(665, 183)
        Me.TBFloor3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor3.MaxLength = 3
        Me.TBFloor3.Name = "TBFloor3"
        Me.TBFloor3.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor3.TabIndex = 23
        '
        'TBFloor2
        '
        Me.TBFloor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor2.Location = New System.Drawing.Point(665, 144)
        Me.TBFloor2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor2.MaxLength = 3
        Me.TBFloor2.Name = "TBFloor2"
        Me.TBFloor2.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor2.TabIndex = 17
        '
        'TBFloor1
        '
        Me.TBFloor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor1.Location = New System.Drawing.Point(665, 105)
        Me.TBFloor1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor1.MaxLength = 3
        Me.TBFloor1.Name = "TBFloor1"
        Me.TBFloor1.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor1.TabIndex = 11
        '
        'LaFloor
        '
        Me.LaFloor.ImageKey = My.Resources.LangRes.Communication
        Me.LaFloor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaFloor.Location = New System.Drawing.Point(653, 15)
        Me.LaFloor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaFloor.Name = "LaFloor"
        Me.LaFloor.Size = New System.Drawing.Size(77, 50)
        Me.LaFloor.TabIndex = 146
        Me.LaFloor.Text = "FLOOR"
        Me.LaFloor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TBFloor0
        '
        Me.TBFloor0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBFloor0.Location = New System.Drawing.Point(665, 65)
        Me.TBFloor0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBFloor0.MaxLength = 3
        Me.TBFloor0.Name = "TBFloor0"
        Me.TBFloor0.Size = New System.Drawing.Size(52, 22)
        Me.TBFloor0.TabIndex = 5
        '
        'TBName9
        '
        Me.TBName9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName9.Location = New System.Drawing.Point(437, 420)
        Me.TBName9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName9.MaxLength = 16
        Me.TBName9.Name = "TBName9"
        Me.TBName9.Size = New System.Drawing.Size(220, 22)
        Me.TBName9.TabIndex = 58
        '
        'TBAccessCode9
        '
        Me.TBAccessCode9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode9.Location = New System.Drawing.Point(352, 420)
        Me.TBAccessCode9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode9.MaxLength = 6
        Me.TBAccessCode9.Name = "TBAccessCode9"
        Me.TBAccessCode9.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode9.TabIndex = 57
        '
        'TBBlockID9
        '
        Me.TBBlockID9.Enabled = False
        Me.TBBlockID9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID9.Location = New System.Drawing.Point(267, 420)
        Me.TBBlockID9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID9.MaxLength = 2
        Me.TBBlockID9.Name = "TBBlockID9"
        Me.TBBlockID9.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID9.TabIndex = 56
        '
        'TBPhoneID9
        '
        Me.TBPhoneID9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID9.Location = New System.Drawing.Point(180, 420)
        Me.TBPhoneID9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID9.MaxLength = 3
        Me.TBPhoneID9.Name = "TBPhoneID9"
        Me.TBPhoneID9.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID9.TabIndex = 55
        '
        'TBAptNo9
        '
        Me.TBAptNo9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo9.Location = New System.Drawing.Point(93, 420)
        Me.TBAptNo9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo9.MaxLength = 6
        Me.TBAptNo9.Name = "TBAptNo9"
        Me.TBAptNo9.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo9.TabIndex = 54
        '
        'TBID9
        '
        Me.TBID9.Enabled = False
        Me.TBID9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID9.Location = New System.Drawing.Point(29, 420)
        Me.TBID9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID9.MaxLength = 3
        Me.TBID9.Name = "TBID9"
        Me.TBID9.ReadOnly = True
        Me.TBID9.Size = New System.Drawing.Size(55, 22)
        Me.TBID9.TabIndex = 54
        Me.TBID9.TabStop = False
        '
        'TBName8
        '
        Me.TBName8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName8.Location = New System.Drawing.Point(437, 380)
        Me.TBName8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName8.MaxLength = 16
        Me.TBName8.Name = "TBName8"
        Me.TBName8.Size = New System.Drawing.Size(220, 22)
        Me.TBName8.TabIndex = 52
        '
        'TBAccessCode8
        '
        Me.TBAccessCode8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode8.Location = New System.Drawing.Point(352, 380)
        Me.TBAccessCode8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode8.MaxLength = 6
        Me.TBAccessCode8.Name = "TBAccessCode8"
        Me.TBAccessCode8.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode8.TabIndex = 51
        '
        'TBBlockID8
        '
        Me.TBBlockID8.Enabled = False
        Me.TBBlockID8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID8.Location = New System.Drawing.Point(267, 380)
        Me.TBBlockID8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID8.MaxLength = 2
        Me.TBBlockID8.Name = "TBBlockID8"
        Me.TBBlockID8.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID8.TabIndex = 50
        '
        'TBPhoneID8
        '
        Me.TBPhoneID8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID8.Location = New System.Drawing.Point(180, 380)
        Me.TBPhoneID8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID8.MaxLength = 3
        Me.TBPhoneID8.Name = "TBPhoneID8"
        Me.TBPhoneID8.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID8.TabIndex = 49
        '
        'TBAptNo8
        '
        Me.TBAptNo8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo8.Location = New System.Drawing.Point(93, 380)
        Me.TBAptNo8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo8.MaxLength = 6
        Me.TBAptNo8.Name = "TBAptNo8"
        Me.TBAptNo8.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo8.TabIndex = 48
        '
        'TBID8
        '
        Me.TBID8.Enabled = False
        Me.TBID8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID8.Location = New System.Drawing.Point(29, 380)
        Me.TBID8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID8.MaxLength = 3
        Me.TBID8.Name = "TBID8"
        Me.TBID8.ReadOnly = True
        Me.TBID8.Size = New System.Drawing.Size(55, 22)
        Me.TBID8.TabIndex = 48
        Me.TBID8.TabStop = False
        '
        'TBName7
        '
        Me.TBName7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName7.Location = New System.Drawing.Point(437, 341)
        Me.TBName7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName7.MaxLength = 16
        Me.TBName7.Name = "TBName7"
        Me.TBName7.Size = New System.Drawing.Size(220, 22)
        Me.TBName7.TabIndex = 46
        '
        'TBAccessCode7
        '
        Me.TBAccessCode7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode7.Location = New System.Drawing.Point(352, 341)
        Me.TBAccessCode7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode7.MaxLength = 6
        Me.TBAccessCode7.Name = "TBAccessCode7"
        Me.TBAccessCode7.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode7.TabIndex = 45
        '
        'TBBlockID7
        '
        Me.TBBlockID7.Enabled = False
        Me.TBBlockID7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID7.Location = New System.Drawing.Point(267, 341)
        Me.TBBlockID7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID7.MaxLength = 2
        Me.TBBlockID7.Name = "TBBlockID7"
        Me.TBBlockID7.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID7.TabIndex = 44
        '
        'TBPhoneID7
        '
        Me.TBPhoneID7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID7.Location = New System.Drawing.Point(180, 341)
        Me.TBPhoneID7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID7.MaxLength = 3
        Me.TBPhoneID7.Name = "TBPhoneID7"
        Me.TBPhoneID7.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID7.TabIndex = 43
        '
        'TBAptNo7
        '
        Me.TBAptNo7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo7.Location = New System.Drawing.Point(93, 341)
        Me.TBAptNo7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo7.MaxLength = 6
        Me.TBAptNo7.Name = "TBAptNo7"
        Me.TBAptNo7.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo7.TabIndex = 42
        '
        'TBID7
        '
        Me.TBID7.Enabled = False
        Me.TBID7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID7.Location = New System.Drawing.Point(29, 341)
        Me.TBID7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID7.MaxLength = 3
        Me.TBID7.Name = "TBID7"
        Me.TBID7.ReadOnly = True
        Me.TBID7.Size = New System.Drawing.Size(55, 22)
        Me.TBID7.TabIndex = 42
        Me.TBID7.TabStop = False
        '
        'TBName6
        '
        Me.TBName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName6.Location = New System.Drawing.Point(437, 302)
        Me.TBName6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName6.MaxLength = 16
        Me.TBName6.Name = "TBName6"
        Me.TBName6.Size = New System.Drawing.Size(220, 22)
        Me.TBName6.TabIndex = 40
        '
        'TBAccessCode6
        '
        Me.TBAccessCode6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode6.Location = New System.Drawing.Point(352, 302)
        Me.TBAccessCode6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode6.MaxLength = 6
        Me.TBAccessCode6.Name = "TBAccessCode6"
        Me.TBAccessCode6.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode6.TabIndex = 39
        '
        'TBBlockID6
        '
        Me.TBBlockID6.Enabled = False
        Me.TBBlockID6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID6.Location = New System.Drawing.Point(267, 302)
        Me.TBBlockID6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID6.MaxLength = 2
        Me.TBBlockID6.Name = "TBBlockID6"
        Me.TBBlockID6.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID6.TabIndex = 38
        '
        'TBPhoneID6
        '
        Me.TBPhoneID6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID6.Location = New System.Drawing.Point(180, 302)
        Me.TBPhoneID6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID6.MaxLength = 3
        Me.TBPhoneID6.Name = "TBPhoneID6"
        Me.TBPhoneID6.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID6.TabIndex = 37
        '
        'TBAptNo6
        '
        Me.TBAptNo6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo6.Location = New System.Drawing.Point(93, 302)
        Me.TBAptNo6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo6.MaxLength = 6
        Me.TBAptNo6.Name = "TBAptNo6"
        Me.TBAptNo6.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo6.TabIndex = 36
        '
        'TBID6
        '
        Me.TBID6.Enabled = False
        Me.TBID6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID6.Location = New System.Drawing.Point(29, 302)
        Me.TBID6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID6.MaxLength = 3
        Me.TBID6.Name = "TBID6"
        Me.TBID6.ReadOnly = True
        Me.TBID6.Size = New System.Drawing.Size(55, 22)
        Me.TBID6.TabIndex = 36
        Me.TBID6.TabStop = False
        '
        'TBName5
        '
        Me.TBName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName5.Location = New System.Drawing.Point(437, 262)
        Me.TBName5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName5.MaxLength = 16
        Me.TBName5.Name = "TBName5"
        Me.TBName5.Size = New System.Drawing.Size(220, 22)
        Me.TBName5.TabIndex = 34
        '
        'TBAccessCode5
        '
        Me.TBAccessCode5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode5.Location = New System.Drawing.Point(352, 262)
        Me.TBAccessCode5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode5.MaxLength = 6
        Me.TBAccessCode5.Name = "TBAccessCode5"
        Me.TBAccessCode5.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode5.TabIndex = 33
    End Sub

End Class
