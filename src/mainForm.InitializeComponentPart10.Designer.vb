Partial Class mainForm
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        '
        'RBEditByCardNo
        '
        Me.RBEditByCardNo.TabIndex = 427
        Me.RBEditByCardNo.Text = "Edit by Card No."
        Me.RBEditByCardNo.UseVisualStyleBackColor = True
        '
        'LaCardNo9
        '
        Me.LaCardNo9.Enabled = False
        Me.LaCardNo9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo9.Location = New System.Drawing.Point(691, 418)
        Me.LaCardNo9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo9.MaxLength = 10
        Me.LaCardNo9.Name = "LaCardNo9"
        Me.LaCardNo9.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo9.TabIndex = 425
        '
        'LaCardNo8
        '
        Me.LaCardNo8.Enabled = False
        Me.LaCardNo8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo8.Location = New System.Drawing.Point(691, 380)
        Me.LaCardNo8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo8.MaxLength = 10
        Me.LaCardNo8.Name = "LaCardNo8"
        Me.LaCardNo8.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo8.TabIndex = 424
        '
        'LaCardNo7
        '
        Me.LaCardNo7.Enabled = False
        Me.LaCardNo7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo7.Location = New System.Drawing.Point(691, 341)
        Me.LaCardNo7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo7.MaxLength = 10
        Me.LaCardNo7.Name = "LaCardNo7"
        Me.LaCardNo7.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo7.TabIndex = 423
        '
        'LaCardNo6
        '
        Me.LaCardNo6.Enabled = False
        Me.LaCardNo6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo6.Location = New System.Drawing.Point(691, 302)
        Me.LaCardNo6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo6.MaxLength = 10
        Me.LaCardNo6.Name = "LaCardNo6"
        Me.LaCardNo6.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo6.TabIndex = 422
        '
        'LaCardNo5
        '
        Me.LaCardNo5.Enabled = False
        Me.LaCardNo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo5.Location = New System.Drawing.Point(691, 262)
        Me.LaCardNo5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo5.MaxLength = 10
        Me.LaCardNo5.Name = "LaCardNo5"
        Me.LaCardNo5.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo5.TabIndex = 421
        '
        'LaCardNo4
        '
        Me.LaCardNo4.Enabled = False
        Me.LaCardNo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo4.Location = New System.Drawing.Point(691, 223)
        Me.LaCardNo4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo4.MaxLength = 10
        Me.LaCardNo4.Name = "LaCardNo4"
        Me.LaCardNo4.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo4.TabIndex = 420
        '
        'LaCardNo3
        '
        Me.LaCardNo3.Enabled = False
        Me.LaCardNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo3.Location = New System.Drawing.Point(691, 183)
        Me.LaCardNo3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo3.MaxLength = 10
        Me.LaCardNo3.Name = "LaCardNo3"
        Me.LaCardNo3.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo3.TabIndex = 419
        '
        'LaCardNo2
        '
        Me.LaCardNo2.Enabled = False
        Me.LaCardNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo2.Location = New System.Drawing.Point(691, 144)
        Me.LaCardNo2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo2.MaxLength = 10
        Me.LaCardNo2.Name = "LaCardNo2"
        Me.LaCardNo2.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo2.TabIndex = 418
        '
        'LaCardNo1
        '
        Me.LaCardNo1.Enabled = False
        Me.LaCardNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo1.Location = New System.Drawing.Point(691, 103)
        Me.LaCardNo1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo1.MaxLength = 10
        Me.LaCardNo1.Name = "LaCardNo1"
        Me.LaCardNo1.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo1.TabIndex = 417
        '
        'LaCardNo0
        '
        Me.LaCardNo0.Enabled = False
        Me.LaCardNo0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaCardNo0.Location = New System.Drawing.Point(691, 66)
        Me.LaCardNo0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LaCardNo0.MaxLength = 10
        Me.LaCardNo0.Name = "LaCardNo0"
        Me.LaCardNo0.Size = New System.Drawing.Size(131, 30)
        Me.LaCardNo0.TabIndex = 416
        '
        'BuEnable10
        '
        Me.BuEnable10.FlatAppearance.BorderSize = 0
        Me.BuEnable10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuEnable10.Image = My.Resources.Resources.Online16
        Me.BuEnable10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuEnable10.Location = New System.Drawing.Point(915, 7)
        Me.BuEnable10.Margin = New System.Windows.Forms.Padding(4)
        Me.BuEnable10.Name = "BuEnable10"
        Me.BuEnable10.Size = New System.Drawing.Size(35, 32)
        Me.BuEnable10.TabIndex = 415
        Me.BuEnable10.UseVisualStyleBackColor = True
        '
        'BuDisable10
        '
        Me.BuDisable10.FlatAppearance.BorderSize = 0
        Me.BuDisable10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuDisable10.Image = My.Resources.Resources.Clearl16
        Me.BuDisable10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuDisable10.Location = New System.Drawing.Point(885, 7)
        Me.BuDisable10.Margin = New System.Windows.Forms.Padding(4)
        Me.BuDisable10.Name = "BuDisable10"
        Me.BuDisable10.Size = New System.Drawing.Size(35, 32)
        Me.BuDisable10.TabIndex = 414
        Me.BuDisable10.UseVisualStyleBackColor = True
        '
        'TBProxUser9
        '
        Me.TBProxUser9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser9.Location = New System.Drawing.Point(77, 422)
        Me.TBProxUser9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser9.MaxLength = 20
        Me.TBProxUser9.Name = "TBProxUser9"
        Me.TBProxUser9.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser9.TabIndex = 413
        Me.TBProxUser9.Visible = False
        '
        'TBProxUser8
        '
        Me.TBProxUser8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser8.Location = New System.Drawing.Point(77, 383)
        Me.TBProxUser8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser8.MaxLength = 20
        Me.TBProxUser8.Name = "TBProxUser8"
        Me.TBProxUser8.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser8.TabIndex = 412
        Me.TBProxUser8.Visible = False
        '
        'TBProxUser7
        '
        Me.TBProxUser7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser7.Location = New System.Drawing.Point(77, 343)
        Me.TBProxUser7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser7.MaxLength = 20
        Me.TBProxUser7.Name = "TBProxUser7"
        Me.TBProxUser7.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser7.TabIndex = 411
        Me.TBProxUser7.Visible = False
        '
        'TBProxUser6
        '
        Me.TBProxUser6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser6.Location = New System.Drawing.Point(77, 304)
        Me.TBProxUser6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser6.MaxLength = 20
        Me.TBProxUser6.Name = "TBProxUser6"
        Me.TBProxUser6.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser6.TabIndex = 410
        Me.TBProxUser6.Visible = False
        '
        'TBProxUser5
        '
        Me.TBProxUser5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser5.Location = New System.Drawing.Point(77, 263)
        Me.TBProxUser5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser5.MaxLength = 20
        Me.TBProxUser5.Name = "TBProxUser5"
        Me.TBProxUser5.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser5.TabIndex = 409
        Me.TBProxUser5.Visible = False
        '
        'TBProxUser4
        '
        Me.TBProxUser4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser4.Location = New System.Drawing.Point(77, 225)
        Me.TBProxUser4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser4.MaxLength = 20
        Me.TBProxUser4.Name = "TBProxUser4"
        Me.TBProxUser4.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser4.TabIndex = 408
        Me.TBProxUser4.Visible = False
        '
        'TBProxUser3
        '
        Me.TBProxUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser3.Location = New System.Drawing.Point(77, 186)
        Me.TBProxUser3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser3.MaxLength = 20
        Me.TBProxUser3.Name = "TBProxUser3"
        Me.TBProxUser3.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser3.TabIndex = 407
        Me.TBProxUser3.Visible = False
        '
        'TBProxUser2
        '
        Me.TBProxUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser2.Location = New System.Drawing.Point(77, 146)
        Me.TBProxUser2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser2.MaxLength = 20
        Me.TBProxUser2.Name = "TBProxUser2"
        Me.TBProxUser2.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser2.TabIndex = 406
        Me.TBProxUser2.Visible = False
        '
        'TBProxUser1
        '
        Me.TBProxUser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser1.Location = New System.Drawing.Point(77, 107)
        Me.TBProxUser1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser1.MaxLength = 20
        Me.TBProxUser1.Name = "TBProxUser1"
        Me.TBProxUser1.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser1.TabIndex = 405
        Me.TBProxUser1.Visible = False
        '
        'TBProxUser0
        '
        Me.TBProxUser0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxUser0.Location = New System.Drawing.Point(77, 66)
        Me.TBProxUser0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxUser0.MaxLength = 20
        Me.TBProxUser0.Name = "TBProxUser0"
        Me.TBProxUser0.Size = New System.Drawing.Size(221, 30)
        Me.TBProxUser0.TabIndex = 404
        Me.TBProxUser0.Visible = False
        '
        'BuClearProx10
        '
        Me.BuClearProx10.FlatAppearance.BorderSize = 0
        Me.BuClearProx10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx10.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx10.Location = New System.Drawing.Point(947, 7)
        Me.BuClearProx10.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx10.Name = "BuClearProx10"
        Me.BuClearProx10.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx10.TabIndex = 403
        Me.BuClearProx10.UseVisualStyleBackColor = True
        '
        'BuClearProx9
        '
        Me.BuClearProx9.FlatAppearance.BorderSize = 0
        Me.BuClearProx9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx9.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx9.Location = New System.Drawing.Point(947, 423)
        Me.BuClearProx9.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx9.Name = "BuClearProx9"
        Me.BuClearProx9.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx9.TabIndex = 400
        Me.BuClearProx9.UseVisualStyleBackColor = True
        '
        'BuClearProx8
        '
        Me.BuClearProx8.FlatAppearance.BorderSize = 0
        Me.BuClearProx8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx8.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx8.Location = New System.Drawing.Point(947, 383)
        Me.BuClearProx8.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx8.Name = "BuClearProx8"
        Me.BuClearProx8.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx8.TabIndex = 399
        Me.BuClearProx8.UseVisualStyleBackColor = True
        '
        'BuClearProx7
        '
        Me.BuClearProx7.FlatAppearance.BorderSize = 0
        Me.BuClearProx7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx7.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx7.Location = New System.Drawing.Point(947, 343)
        Me.BuClearProx7.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx7.Name = "BuClearProx7"
        Me.BuClearProx7.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx7.TabIndex = 398
        Me.BuClearProx7.UseVisualStyleBackColor = True
        '
        'BuClearProx6
        '
        Me.BuClearProx6.FlatAppearance.BorderSize = 0
        Me.BuClearProx6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx6.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx6.Location = New System.Drawing.Point(947, 305)
        Me.BuClearProx6.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx6.Name = "BuClearProx6"
        Me.BuClearProx6.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx6.TabIndex = 397
        Me.BuClearProx6.UseVisualStyleBackColor = True
        '
        'BuClearProx5
        '
        Me.BuClearProx5.FlatAppearance.BorderSize = 0
        Me.BuClearProx5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx5.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx5.Location = New System.Drawing.Point(947, 266)
        Me.BuClearProx5.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx5.Name = "BuClearProx5"
        Me.BuClearProx5.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx5.TabIndex = 396
        Me.BuClearProx5.UseVisualStyleBackColor = True
        '
        'BuClearProx4
        '
        Me.BuClearProx4.FlatAppearance.BorderSize = 0
        Me.BuClearProx4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx4.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx4.Location = New System.Drawing.Point(947, 226)
        Me.BuClearProx4.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx4.Name = "BuClearProx4"
        Me.BuClearProx4.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx4.TabIndex = 395
        Me.BuClearProx4.UseVisualStyleBackColor = True
        '
        'BuClearProx3
        '
        Me.BuClearProx3.FlatAppearance.BorderSize = 0
        Me.BuClearProx3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx3.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx3.Location = New System.Drawing.Point(947, 186)
        Me.BuClearProx3.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx3.Name = "BuClearProx3"
        Me.BuClearProx3.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx3.TabIndex = 394
        Me.BuClearProx3.UseVisualStyleBackColor = True
        '
        'BuClearProx2
        '
        Me.BuClearProx2.FlatAppearance.BorderSize = 0
        Me.BuClearProx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx2.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx2.Location = New System.Drawing.Point(947, 145)
        Me.BuClearProx2.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx2.Name = "BuClearProx2"
        Me.BuClearProx2.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx2.TabIndex = 393
        Me.BuClearProx2.UseVisualStyleBackColor = True
        '
        'BuClearProx1
        '
        Me.BuClearProx1.FlatAppearance.BorderSize = 0
        Me.BuClearProx1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx1.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx1.Location = New System.Drawing.Point(947, 106)
        Me.BuClearProx1.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx1.Name = "BuClearProx1"
        Me.BuClearProx1.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx1.TabIndex = 392
        Me.BuClearProx1.UseVisualStyleBackColor = True
        '
        'BuClearProx0
        '
        Me.BuClearProx0.FlatAppearance.BorderSize = 0
        Me.BuClearProx0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuClearProx0.Image = My.Resources.Resources.Clearl16
        Me.BuClearProx0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClearProx0.Location = New System.Drawing.Point(947, 65)
        Me.BuClearProx0.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClearProx0.Name = "BuClearProx0"
        Me.BuClearProx0.Size = New System.Drawing.Size(35, 32)
        Me.BuClearProx0.TabIndex = 391
        Me.BuClearProx0.UseVisualStyleBackColor = True
        '
        'TBProxAccessCode9
        '
        Me.TBProxAccessCode9.Enabled = False
        Me.TBProxAccessCode9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode9.Location = New System.Drawing.Point(827, 418)
        Me.TBProxAccessCode9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode9.MaxLength = 6
        Me.TBProxAccessCode9.Name = "TBProxAccessCode9"
        Me.TBProxAccessCode9.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode9.TabIndex = 390
        '
        'TBProxAccessCode8
        '
        Me.TBProxAccessCode8.Enabled = False
        Me.TBProxAccessCode8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode8.Location = New System.Drawing.Point(827, 380)
        Me.TBProxAccessCode8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode8.MaxLength = 6
        Me.TBProxAccessCode8.Name = "TBProxAccessCode8"
        Me.TBProxAccessCode8.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode8.TabIndex = 389
        '
        'TBProxAccessCode7
        '
        Me.TBProxAccessCode7.Enabled = False
        Me.TBProxAccessCode7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode7.Location = New System.Drawing.Point(827, 341)
        Me.TBProxAccessCode7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode7.MaxLength = 6
        Me.TBProxAccessCode7.Name = "TBProxAccessCode7"
        Me.TBProxAccessCode7.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode7.TabIndex = 388
        '
        'TBProxAccessCode6
        '
        Me.TBProxAccessCode6.Enabled = False
        Me.TBProxAccessCode6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode6.Location = New System.Drawing.Point(827, 302)
        Me.TBProxAccessCode6.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode6.MaxLength = 6
        Me.TBProxAccessCode6.Name = "TBProxAccessCode6"
        Me.TBProxAccessCode6.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode6.TabIndex = 387
        '
        'TBProxAccessCode5
        '
        Me.TBProxAccessCode5.Enabled = False
        Me.TBProxAccessCode5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode5.Location = New System.Drawing.Point(827, 262)
        Me.TBProxAccessCode5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode5.MaxLength = 6
        Me.TBProxAccessCode5.Name = "TBProxAccessCode5"
        Me.TBProxAccessCode5.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode5.TabIndex = 386
        '
        'TBProxAccessCode4
        '
        Me.TBProxAccessCode4.Enabled = False
        Me.TBProxAccessCode4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode4.Location = New System.Drawing.Point(827, 223)
        Me.TBProxAccessCode4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode4.MaxLength = 6
        Me.TBProxAccessCode4.Name = "TBProxAccessCode4"
        Me.TBProxAccessCode4.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode4.TabIndex = 385
        '
        'TBProxAccessCode3
        '
        Me.TBProxAccessCode3.Enabled = False
        Me.TBProxAccessCode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode3.Location = New System.Drawing.Point(827, 183)
        Me.TBProxAccessCode3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode3.MaxLength = 6
        Me.TBProxAccessCode3.Name = "TBProxAccessCode3"
        Me.TBProxAccessCode3.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode3.TabIndex = 384
        '
        'TBProxAccessCode2
        '
        Me.TBProxAccessCode2.Enabled = False
        Me.TBProxAccessCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode2.Location = New System.Drawing.Point(827, 144)
        Me.TBProxAccessCode2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode2.MaxLength = 6
        Me.TBProxAccessCode2.Name = "TBProxAccessCode2"
        Me.TBProxAccessCode2.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode2.TabIndex = 383
        '
        'TBProxAccessCode1
        '
        Me.TBProxAccessCode1.Enabled = False
        Me.TBProxAccessCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode1.Location = New System.Drawing.Point(827, 103)
        Me.TBProxAccessCode1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode1.MaxLength = 6
        Me.TBProxAccessCode1.Name = "TBProxAccessCode1"
        Me.TBProxAccessCode1.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode1.TabIndex = 382
        '
        'LaCode
        '
        Me.LaCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCode.Location = New System.Drawing.Point(813, 38)
        Me.LaCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCode.Name = "LaCode"
        Me.LaCode.Size = New System.Drawing.Size(83, 23)
        Me.LaCode.TabIndex = 381
        Me.LaCode.Text = "CODE"
        Me.LaCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBProxAccessCode0
        '
        Me.TBProxAccessCode0.BackColor = System.Drawing.SystemColors.Window
        Me.TBProxAccessCode0.Enabled = False
        Me.TBProxAccessCode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxAccessCode0.Location = New System.Drawing.Point(827, 66)
        Me.TBProxAccessCode0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxAccessCode0.MaxLength = 6
        Me.TBProxAccessCode0.Name = "TBProxAccessCode0"
        Me.TBProxAccessCode0.Size = New System.Drawing.Size(81, 30)
        Me.TBProxAccessCode0.TabIndex = 380
        '
        'LaPresentCard
        '
        Me.LaPresentCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold)
        Me.LaPresentCard.ForeColor = System.Drawing.Color.Red
        Me.LaPresentCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaPresentCard.Location = New System.Drawing.Point(15, 562)
        Me.LaPresentCard.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaPresentCard.Name = "LaPresentCard"
        Me.LaPresentCard.Size = New System.Drawing.Size(1013, 39)
        Me.LaPresentCard.TabIndex = 379
        Me.LaPresentCard.Text = "Present the card or fob"
        Me.LaPresentCard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LaPresentCard.Visible = False
        '
        'LaProxUserName
        '
        Me.LaProxUserName.ImageKey = My.Resources.LangRes.Communication
        Me.LaProxUserName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxUserName.Location = New System.Drawing.Point(77, 43)
        Me.LaProxUserName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxUserName.Name = "LaProxUserName"
        Me.LaProxUserName.Size = New System.Drawing.Size(223, 23)
        Me.LaProxUserName.TabIndex = 378
        Me.LaProxUserName.Text = "user name"
        Me.LaProxUserName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBProxUser9
        '
        Me.CBProxUser9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser9.FormattingEnabled = True
        Me.CBProxUser9.Location = New System.Drawing.Point(77, 418)
        Me.CBProxUser9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser9.Name = "CBProxUser9"
        Me.CBProxUser9.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser9.TabIndex = 377
        '
        'CBProxUser8
        '
        Me.CBProxUser8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser8.FormattingEnabled = True
        Me.CBProxUser8.Location = New System.Drawing.Point(77, 380)
        Me.CBProxUser8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser8.Name = "CBProxUser8"
        Me.CBProxUser8.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser8.TabIndex = 376
        '
        'CBProxUser7
        '
        Me.CBProxUser7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser7.FormattingEnabled = True
        Me.CBProxUser7.Location = New System.Drawing.Point(77, 341)
        Me.CBProxUser7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser7.Name = "CBProxUser7"
        Me.CBProxUser7.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser7.TabIndex = 375
        '
        'CBProxUser6
        '
        Me.CBProxUser6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser6.FormattingEnabled = True
        Me.CBProxUser6.Location = New System.Drawing.Point(77, 302)
        Me.CBProxUser6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser6.Name = "CBProxUser6"
        Me.CBProxUser6.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser6.TabIndex = 374
        '
        'CBProxUser5
        '
        Me.CBProxUser5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser5.FormattingEnabled = True
        Me.CBProxUser5.Location = New System.Drawing.Point(77, 262)
        Me.CBProxUser5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser5.Name = "CBProxUser5"
        Me.CBProxUser5.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser5.TabIndex = 373
        '
        'CBProxUser4
        '
        Me.CBProxUser4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser4.FormattingEnabled = True
        Me.CBProxUser4.Location = New System.Drawing.Point(77, 223)
        Me.CBProxUser4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser4.Name = "CBProxUser4"
        Me.CBProxUser4.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser4.TabIndex = 372
        '
        'CBProxUser3
        '
        Me.CBProxUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser3.FormattingEnabled = True
        Me.CBProxUser3.Location = New System.Drawing.Point(77, 183)
        Me.CBProxUser3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser3.Name = "CBProxUser3"
        Me.CBProxUser3.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser3.TabIndex = 371
        '
        'CBProxUser2
        '
        Me.CBProxUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser2.FormattingEnabled = True
        Me.CBProxUser2.Location = New System.Drawing.Point(77, 144)
        Me.CBProxUser2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser2.Name = "CBProxUser2"
        Me.CBProxUser2.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser2.TabIndex = 370
        '
        'CBProxUser1
        '
        Me.CBProxUser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser1.FormattingEnabled = True
        Me.CBProxUser1.Location = New System.Drawing.Point(77, 103)
        Me.CBProxUser1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser1.Name = "CBProxUser1"
        Me.CBProxUser1.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser1.TabIndex = 369
        '
        'CBProxUser0
        '
        Me.CBProxUser0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBProxUser0.FormattingEnabled = True
        Me.CBProxUser0.Location = New System.Drawing.Point(77, 66)
        Me.CBProxUser0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBProxUser0.Name = "CBProxUser0"
        Me.CBProxUser0.Size = New System.Drawing.Size(221, 33)
        Me.CBProxUser0.TabIndex = 368
        '
        'LaLSBytes
        '
        Me.LaLSBytes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLSBytes.Location = New System.Drawing.Point(509, 30)
        Me.LaLSBytes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLSBytes.Name = "LaLSBytes"
        Me.LaLSBytes.Size = New System.Drawing.Size(85, 33)
        Me.LaLSBytes.TabIndex = 355
        Me.LaLSBytes.Text = "User code"
        Me.LaLSBytes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaMSBytes
        '
        Me.LaMSBytes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMSBytes.Location = New System.Drawing.Point(429, 30)
        Me.LaMSBytes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMSBytes.Name = "LaMSBytes"
        Me.LaMSBytes.Size = New System.Drawing.Size(79, 33)
        Me.LaMSBytes.TabIndex = 354
        Me.LaMSBytes.Text = "Site code"
        Me.LaMSBytes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt9
        '
        Me.LaProxApt9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt9.Location = New System.Drawing.Point(308, 418)
        Me.LaProxApt9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt9.Name = "LaProxApt9"
        Me.LaProxApt9.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt9.TabIndex = 344
        Me.LaProxApt9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt8
        '
        Me.LaProxApt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt8.Location = New System.Drawing.Point(308, 380)
        Me.LaProxApt8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt8.Name = "LaProxApt8"
        Me.LaProxApt8.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt8.TabIndex = 343
        Me.LaProxApt8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt7
        '
        Me.LaProxApt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt7.Location = New System.Drawing.Point(308, 341)
        Me.LaProxApt7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt7.Name = "LaProxApt7"
        Me.LaProxApt7.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt7.TabIndex = 342
        Me.LaProxApt7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt6
        '
        Me.LaProxApt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt6.Location = New System.Drawing.Point(308, 302)
        Me.LaProxApt6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt6.Name = "LaProxApt6"
        Me.LaProxApt6.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt6.TabIndex = 341
        Me.LaProxApt6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt5
        '
        Me.LaProxApt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt5.Location = New System.Drawing.Point(308, 262)
        Me.LaProxApt5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt5.Name = "LaProxApt5"
        Me.LaProxApt5.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt5.TabIndex = 340
        Me.LaProxApt5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt4
        '
        Me.LaProxApt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt4.Location = New System.Drawing.Point(308, 223)
        Me.LaProxApt4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt4.Name = "LaProxApt4"
        Me.LaProxApt4.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt4.TabIndex = 339
        Me.LaProxApt4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt3
        '
        Me.LaProxApt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt3.Location = New System.Drawing.Point(308, 183)
        Me.LaProxApt3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt3.Name = "LaProxApt3"
        Me.LaProxApt3.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt3.TabIndex = 338
        Me.LaProxApt3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt2
        '
        Me.LaProxApt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt2.Location = New System.Drawing.Point(308, 144)
        Me.LaProxApt2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt2.Name = "LaProxApt2"
        Me.LaProxApt2.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt2.TabIndex = 337
        Me.LaProxApt2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt1
        '
        Me.LaProxApt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt1.Location = New System.Drawing.Point(308, 103)
        Me.LaProxApt1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt1.Name = "LaProxApt1"
        Me.LaProxApt1.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt1.TabIndex = 336
        Me.LaProxApt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxApt0
        '
        Me.LaProxApt0.BackColor = System.Drawing.Color.Transparent
        Me.LaProxApt0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaProxApt0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxApt0.Location = New System.Drawing.Point(308, 66)
        Me.LaProxApt0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxApt0.Name = "LaProxApt0"
        Me.LaProxApt0.Size = New System.Drawing.Size(67, 32)
        Me.LaProxApt0.TabIndex = 335
        Me.LaProxApt0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaCardNo
        '
        Me.LaCardNo.ImageKey = My.Resources.LangRes.Communication
        Me.LaCardNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCardNo.Location = New System.Drawing.Point(689, 30)
        Me.LaCardNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCardNo.Name = "LaCardNo"
        Me.LaCardNo.Size = New System.Drawing.Size(133, 32)
        Me.LaCardNo.TabIndex = 333
        Me.LaCardNo.Text = "CardNo"
        Me.LaCardNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaWiegand26
        '
        Me.LaWiegand26.ImageKey = My.Resources.LangRes.Communication
        Me.LaWiegand26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaWiegand26.Location = New System.Drawing.Point(593, 30)
        Me.LaWiegand26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaWiegand26.Name = "LaWiegand26"
        Me.LaWiegand26.Size = New System.Drawing.Size(100, 32)
        Me.LaWiegand26.TabIndex = 322
        Me.LaWiegand26.Text = "wiegand26"
        Me.LaWiegand26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand9
        '
        Me.La26Wiegand9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand9.Location = New System.Drawing.Point(596, 418)
        Me.La26Wiegand9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand9.Name = "La26Wiegand9"
        Me.La26Wiegand9.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand9.TabIndex = 321
        Me.La26Wiegand9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand8
        '
        Me.La26Wiegand8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand8.Location = New System.Drawing.Point(596, 380)
        Me.La26Wiegand8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand8.Name = "La26Wiegand8"
        Me.La26Wiegand8.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand8.TabIndex = 320
        Me.La26Wiegand8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand7
        '
        Me.La26Wiegand7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand7.Location = New System.Drawing.Point(596, 341)
        Me.La26Wiegand7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand7.Name = "La26Wiegand7"
        Me.La26Wiegand7.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand7.TabIndex = 319
        Me.La26Wiegand7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand6
        '
        Me.La26Wiegand6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand6.Location = New System.Drawing.Point(596, 302)
        Me.La26Wiegand6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand6.Name = "La26Wiegand6"
        Me.La26Wiegand6.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand6.TabIndex = 318
        Me.La26Wiegand6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand5
        '
        Me.La26Wiegand5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand5.Location = New System.Drawing.Point(596, 262)
        Me.La26Wiegand5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand5.Name = "La26Wiegand5"
        Me.La26Wiegand5.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand5.TabIndex = 317
        Me.La26Wiegand5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand4
        '
        Me.La26Wiegand4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand4.Location = New System.Drawing.Point(596, 223)
        Me.La26Wiegand4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand4.Name = "La26Wiegand4"
        Me.La26Wiegand4.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand4.TabIndex = 316
        Me.La26Wiegand4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand3
        '
        Me.La26Wiegand3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand3.Location = New System.Drawing.Point(596, 183)
        Me.La26Wiegand3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand3.Name = "La26Wiegand3"
        Me.La26Wiegand3.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand3.TabIndex = 315
        Me.La26Wiegand3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand2
        '
        Me.La26Wiegand2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand2.Location = New System.Drawing.Point(596, 144)
        Me.La26Wiegand2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand2.Name = "La26Wiegand2"
        Me.La26Wiegand2.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand2.TabIndex = 314
        Me.La26Wiegand2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand1
        '
        Me.La26Wiegand1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand1.Location = New System.Drawing.Point(596, 103)
        Me.La26Wiegand1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand1.Name = "La26Wiegand1"
        Me.La26Wiegand1.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand1.TabIndex = 313
        Me.La26Wiegand1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'La26Wiegand0
        '
        Me.La26Wiegand0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.La26Wiegand0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La26Wiegand0.Location = New System.Drawing.Point(596, 66)
        Me.La26Wiegand0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La26Wiegand0.Name = "La26Wiegand0"
        Me.La26Wiegand0.Size = New System.Drawing.Size(87, 30)
        Me.La26Wiegand0.TabIndex = 312
        Me.La26Wiegand0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaProxUser
        '
        Me.LaProxUser.ImageKey = My.Resources.LangRes.Communication
        Me.LaProxUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaProxUser.Location = New System.Drawing.Point(308, 43)
        Me.LaProxUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaProxUser.Name = "LaProxUser"
        Me.LaProxUser.Size = New System.Drawing.Size(65, 23)
        Me.LaProxUser.TabIndex = 311
        Me.LaProxUser.Text = "Flat"
        Me.LaProxUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBProxCodeU9
        '
        Me.TBProxCodeU9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU9.Location = New System.Drawing.Point(429, 418)
        Me.TBProxCodeU9.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU9.MaxLength = 5
        Me.TBProxCodeU9.Name = "TBProxCodeU9"
        Me.TBProxCodeU9.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU9.TabIndex = 38
        '
        'TBProxCodeU8
        '
        Me.TBProxCodeU8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU8.Location = New System.Drawing.Point(429, 380)
        Me.TBProxCodeU8.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU8.MaxLength = 5
        Me.TBProxCodeU8.Name = "TBProxCodeU8"
        Me.TBProxCodeU8.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU8.TabIndex = 34
        '
        'TBProxCodeU7
        '
        Me.TBProxCodeU7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBProxCodeU7.Location = New System.Drawing.Point(429, 341)
        Me.TBProxCodeU7.Margin = New System.Windows.Forms.Padding(4)
        Me.TBProxCodeU7.MaxLength = 5
        Me.TBProxCodeU7.Name = "TBProxCodeU7"
        Me.TBProxCodeU7.Size = New System.Drawing.Size(77, 30)
        Me.TBProxCodeU7.TabIndex = 30
        '
        'TBProxCodeU6
        '
        Me.TBProxCodeU6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
    End Sub
End Class
