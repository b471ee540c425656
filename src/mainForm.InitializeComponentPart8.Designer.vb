Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'TBBlockID5
        '
        Me.TBBlockID5.Enabled = False
        Me.TBBlockID5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID5.Location = New System.Drawing.Point(267, 262)
        Me.TBBlockID5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID5.MaxLength = 2
        Me.TBBlockID5.Name = "TBBlockID5"
        Me.TBBlockID5.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID5.TabIndex = 32
        '
        'TBPhoneID5
        '
        Me.TBPhoneID5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID5.Location = New System.Drawing.Point(180, 262)
        Me.TBPhoneID5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID5.MaxLength = 3
        Me.TBPhoneID5.Name = "TBPhoneID5"
        Me.TBPhoneID5.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID5.TabIndex = 31
        '
        'TBAptNo5
        '
        Me.TBAptNo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo5.Location = New System.Drawing.Point(93, 262)
        Me.TBAptNo5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo5.MaxLength = 6
        Me.TBAptNo5.Name = "TBAptNo5"
        Me.TBAptNo5.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo5.TabIndex = 30
        '
        'TBID5
        '
        Me.TBID5.Enabled = False
        Me.TBID5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID5.Location = New System.Drawing.Point(29, 262)
        Me.TBID5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID5.MaxLength = 3
        Me.TBID5.Name = "TBID5"
        Me.TBID5.ReadOnly = True
        Me.TBID5.Size = New System.Drawing.Size(55, 22)
        Me.TBID5.TabIndex = 30
        Me.TBID5.TabStop = False
        '
        'TBName4
        '
        Me.TBName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName4.Location = New System.Drawing.Point(437, 223)
        Me.TBName4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName4.MaxLength = 16
        Me.TBName4.Name = "TBName4"
        Me.TBName4.Size = New System.Drawing.Size(220, 22)
        Me.TBName4.TabIndex = 28
        '
        'TBAccessCode4
        '
        Me.TBAccessCode4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode4.Location = New System.Drawing.Point(352, 223)
        Me.TBAccessCode4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode4.MaxLength = 6
        Me.TBAccessCode4.Name = "TBAccessCode4"
        Me.TBAccessCode4.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode4.TabIndex = 27
        '
        'TBBlockID4
        '
        Me.TBBlockID4.Enabled = False
        Me.TBBlockID4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID4.Location = New System.Drawing.Point(267, 223)
        Me.TBBlockID4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID4.MaxLength = 2
        Me.TBBlockID4.Name = "TBBlockID4"
        Me.TBBlockID4.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID4.TabIndex = 26
        '
        'TBPhoneID4
        '
        Me.TBPhoneID4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID4.Location = New System.Drawing.Point(180, 223)
        Me.TBPhoneID4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID4.MaxLength = 3
        Me.TBPhoneID4.Name = "TBPhoneID4"
        Me.TBPhoneID4.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID4.TabIndex = 25
        '
        'TBAptNo4
        '
        Me.TBAptNo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo4.Location = New System.Drawing.Point(93, 223)
        Me.TBAptNo4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo4.MaxLength = 6
        Me.TBAptNo4.Name = "TBAptNo4"
        Me.TBAptNo4.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo4.TabIndex = 24
        '
        'TBID4
        '
        Me.TBID4.Enabled = False
        Me.TBID4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID4.Location = New System.Drawing.Point(29, 223)
        Me.TBID4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID4.MaxLength = 3
        Me.TBID4.Name = "TBID4"
        Me.TBID4.ReadOnly = True
        Me.TBID4.Size = New System.Drawing.Size(55, 22)
        Me.TBID4.TabIndex = 24
        Me.TBID4.TabStop = False
        '
        'TBName3
        '
        Me.TBName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName3.Location = New System.Drawing.Point(437, 183)
        Me.TBName3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName3.MaxLength = 16
        Me.TBName3.Name = "TBName3"
        Me.TBName3.Size = New System.Drawing.Size(220, 22)
        Me.TBName3.TabIndex = 22
        '
        'TBAccessCode3
        '
        Me.TBAccessCode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode3.Location = New System.Drawing.Point(352, 183)
        Me.TBAccessCode3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode3.MaxLength = 6
        Me.TBAccessCode3.Name = "TBAccessCode3"
        Me.TBAccessCode3.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode3.TabIndex = 21
        '
        'TBBlockID3
        '
        Me.TBBlockID3.Enabled = False
        Me.TBBlockID3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID3.Location = New System.Drawing.Point(267, 183)
        Me.TBBlockID3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID3.MaxLength = 2
        Me.TBBlockID3.Name = "TBBlockID3"
        Me.TBBlockID3.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID3.TabIndex = 20
        '
        'TBPhoneID3
        '
        Me.TBPhoneID3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID3.Location = New System.Drawing.Point(180, 183)
        Me.TBPhoneID3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID3.MaxLength = 3
        Me.TBPhoneID3.Name = "TBPhoneID3"
        Me.TBPhoneID3.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID3.TabIndex = 19
        '
        'TBAptNo3
        '
        Me.TBAptNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo3.Location = New System.Drawing.Point(93, 183)
        Me.TBAptNo3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo3.MaxLength = 6
        Me.TBAptNo3.Name = "TBAptNo3"
        Me.TBAptNo3.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo3.TabIndex = 18
        '
        'TBID3
        '
        Me.TBID3.Enabled = False
        Me.TBID3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID3.Location = New System.Drawing.Point(29, 183)
        Me.TBID3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID3.MaxLength = 3
        Me.TBID3.Name = "TBID3"
        Me.TBID3.ReadOnly = True
        Me.TBID3.Size = New System.Drawing.Size(55, 22)
        Me.TBID3.TabIndex = 18
        Me.TBID3.TabStop = False
        '
        'TBName2
        '
        Me.TBName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName2.Location = New System.Drawing.Point(437, 144)
        Me.TBName2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName2.MaxLength = 16
        Me.TBName2.Name = "TBName2"
        Me.TBName2.Size = New System.Drawing.Size(220, 22)
        Me.TBName2.TabIndex = 16
        '
        'TBAccessCode2
        '
        Me.TBAccessCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode2.Location = New System.Drawing.Point(352, 144)
        Me.TBAccessCode2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode2.MaxLength = 6
        Me.TBAccessCode2.Name = "TBAccessCode2"
        Me.TBAccessCode2.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode2.TabIndex = 15
        '
        'TBBlockID2
        '
        Me.TBBlockID2.Enabled = False
        Me.TBBlockID2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID2.Location = New System.Drawing.Point(267, 144)
        Me.TBBlockID2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID2.MaxLength = 2
        Me.TBBlockID2.Name = "TBBlockID2"
        Me.TBBlockID2.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID2.TabIndex = 14
        '
        'TBPhoneID2
        '
        Me.TBPhoneID2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID2.Location = New System.Drawing.Point(180, 144)
        Me.TBPhoneID2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID2.MaxLength = 3
        Me.TBPhoneID2.Name = "TBPhoneID2"
        Me.TBPhoneID2.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID2.TabIndex = 13
        '
        'TBAptNo2
        '
        Me.TBAptNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo2.Location = New System.Drawing.Point(93, 144)
        Me.TBAptNo2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo2.MaxLength = 6
        Me.TBAptNo2.Name = "TBAptNo2"
        Me.TBAptNo2.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo2.TabIndex = 12
        '
        'TBID2
        '
        Me.TBID2.Enabled = False
        Me.TBID2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID2.Location = New System.Drawing.Point(29, 144)
        Me.TBID2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID2.MaxLength = 3
        Me.TBID2.Name = "TBID2"
        Me.TBID2.ReadOnly = True
        Me.TBID2.Size = New System.Drawing.Size(55, 22)
        Me.TBID2.TabIndex = 12
        Me.TBID2.TabStop = False
        '
        'TBName1
        '
        Me.TBName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName1.Location = New System.Drawing.Point(437, 105)
        Me.TBName1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName1.MaxLength = 16
        Me.TBName1.Name = "TBName1"
        Me.TBName1.Size = New System.Drawing.Size(220, 22)
        Me.TBName1.TabIndex = 10
        '
        'TBAccessCode1
        '
        Me.TBAccessCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode1.Location = New System.Drawing.Point(352, 105)
        Me.TBAccessCode1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode1.MaxLength = 6
        Me.TBAccessCode1.Name = "TBAccessCode1"
        Me.TBAccessCode1.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode1.TabIndex = 9
        '
        'TBBlockID1
        '
        Me.TBBlockID1.Enabled = False
        Me.TBBlockID1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID1.Location = New System.Drawing.Point(267, 105)
        Me.TBBlockID1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID1.MaxLength = 2
        Me.TBBlockID1.Name = "TBBlockID1"
        Me.TBBlockID1.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID1.TabIndex = 8
        '
        'TBPhoneID1
        '
        Me.TBPhoneID1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID1.Location = New System.Drawing.Point(180, 105)
        Me.TBPhoneID1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID1.MaxLength = 3
        Me.TBPhoneID1.Name = "TBPhoneID1"
        Me.TBPhoneID1.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID1.TabIndex = 7
        '
        'TBAptNo1
        '
        Me.TBAptNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo1.Location = New System.Drawing.Point(93, 105)
        Me.TBAptNo1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo1.MaxLength = 6
        Me.TBAptNo1.Name = "TBAptNo1"
        Me.TBAptNo1.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo1.TabIndex = 6
        '
        'TBID1
        '
        Me.TBID1.Enabled = False
        Me.TBID1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID1.Location = New System.Drawing.Point(29, 105)
        Me.TBID1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID1.MaxLength = 3
        Me.TBID1.Name = "TBID1"
        Me.TBID1.ReadOnly = True
        Me.TBID1.Size = New System.Drawing.Size(55, 22)
        Me.TBID1.TabIndex = 6
        Me.TBID1.TabStop = False
        '
        'LaName
        '
        Me.LaName.ImageKey = My.Resources.LangRes.Communication
        Me.LaName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaName.Location = New System.Drawing.Point(437, 15)
        Me.LaName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaName.Name = "LaName"
        Me.LaName.Size = New System.Drawing.Size(220, 50)
        Me.LaName.TabIndex = 135
        Me.LaName.Text = "NAME"
        Me.LaName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaAccessCode
        '
        Me.LaAccessCode.ImageKey = My.Resources.LangRes.Communication
        Me.LaAccessCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAccessCode.Location = New System.Drawing.Point(352, 15)
        Me.LaAccessCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAccessCode.Name = "LaAccessCode"
        Me.LaAccessCode.Size = New System.Drawing.Size(80, 50)
        Me.LaAccessCode.TabIndex = 134
        Me.LaAccessCode.Text = "ACCESS CODE"
        Me.LaAccessCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaBlockID
        '
        Me.LaBlockID.ImageKey = My.Resources.LangRes.Communication
        Me.LaBlockID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaBlockID.Location = New System.Drawing.Point(267, 15)
        Me.LaBlockID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaBlockID.Name = "LaBlockID"
        Me.LaBlockID.Size = New System.Drawing.Size(80, 50)
        Me.LaBlockID.TabIndex = 133
        Me.LaBlockID.Text = "BLOCK ID"
        Me.LaBlockID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaPhoneID
        '
        Me.LaPhoneID.ImageKey = My.Resources.LangRes.Communication
        Me.LaPhoneID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaPhoneID.Location = New System.Drawing.Point(180, 15)
        Me.LaPhoneID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaPhoneID.Name = "LaPhoneID"
        Me.LaPhoneID.Size = New System.Drawing.Size(80, 50)
        Me.LaPhoneID.TabIndex = 132
        Me.LaPhoneID.Text = "PHONE ID"
        Me.LaPhoneID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'aptVScrollBar
        '
        Me.aptVScrollBar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.aptVScrollBar.Location = New System.Drawing.Point(1012, 65)
        Me.aptVScrollBar.Maximum = 998
        Me.aptVScrollBar.Minimum = 1
        Me.aptVScrollBar.Name = "aptVScrollBar"
        Me.aptVScrollBar.Size = New System.Drawing.Size(20, 377)
        Me.aptVScrollBar.TabIndex = 131
        Me.aptVScrollBar.Value = 1
        '
        'LaAPTNo
        '
        Me.LaAPTNo.ImageKey = My.Resources.LangRes.Communication
        Me.LaAPTNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaAPTNo.Location = New System.Drawing.Point(105, 15)
        Me.LaAPTNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaAPTNo.Name = "LaAPTNo"
        Me.LaAPTNo.Size = New System.Drawing.Size(67, 50)
        Me.LaAPTNo.TabIndex = 130
        Me.LaAPTNo.Text = "APT NO."
        Me.LaAPTNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaMem
        '
        Me.LaMem.ImageKey = My.Resources.LangRes.Communication
        Me.LaMem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMem.Location = New System.Drawing.Point(29, 15)
        Me.LaMem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMem.Name = "LaMem"
        Me.LaMem.Size = New System.Drawing.Size(75, 50)
        Me.LaMem.TabIndex = 129
        Me.LaMem.Text = "MEM"
        Me.LaMem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TBName0
        '
        Me.TBName0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBName0.Location = New System.Drawing.Point(437, 65)
        Me.TBName0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBName0.MaxLength = 16
        Me.TBName0.Name = "TBName0"
        Me.TBName0.Size = New System.Drawing.Size(220, 22)
        Me.TBName0.TabIndex = 4
        '
        'TBAccessCode0
        '
        Me.TBAccessCode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAccessCode0.Location = New System.Drawing.Point(352, 65)
        Me.TBAccessCode0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAccessCode0.MaxLength = 6
        Me.TBAccessCode0.Name = "TBAccessCode0"
        Me.TBAccessCode0.Size = New System.Drawing.Size(80, 22)
        Me.TBAccessCode0.TabIndex = 3
        '
        'TBBlockID0
        '
        Me.TBBlockID0.Enabled = False
        Me.TBBlockID0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBBlockID0.Location = New System.Drawing.Point(267, 65)
        Me.TBBlockID0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBBlockID0.MaxLength = 2
        Me.TBBlockID0.Name = "TBBlockID0"
        Me.TBBlockID0.Size = New System.Drawing.Size(80, 22)
        Me.TBBlockID0.TabIndex = 2
        '
        'TBPhoneID0
        '
        Me.TBPhoneID0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBPhoneID0.Location = New System.Drawing.Point(180, 65)
        Me.TBPhoneID0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPhoneID0.MaxLength = 3
        Me.TBPhoneID0.Name = "TBPhoneID0"
        Me.TBPhoneID0.Size = New System.Drawing.Size(80, 22)
        Me.TBPhoneID0.TabIndex = 1
        '
        'TBAptNo0
        '
        Me.TBAptNo0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBAptNo0.Location = New System.Drawing.Point(93, 65)
        Me.TBAptNo0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAptNo0.MaxLength = 6
        Me.TBAptNo0.Name = "TBAptNo0"
        Me.TBAptNo0.Size = New System.Drawing.Size(80, 22)
        Me.TBAptNo0.TabIndex = 0
        '
        'TBID0
        '
        Me.TBID0.Enabled = False
        Me.TBID0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.TBID0.Location = New System.Drawing.Point(29, 65)
        Me.TBID0.Margin = New System.Windows.Forms.Padding(4)
        Me.TBID0.MaxLength = 3
        Me.TBID0.Name = "TBID0"
        Me.TBID0.ReadOnly = True
        Me.TBID0.Size = New System.Drawing.Size(55, 22)
        Me.TBID0.TabIndex = 0
        Me.TBID0.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CBLogoTextSmall)
        Me.TabPage3.Controls.Add(Me.PBSelectVertical)
        Me.TabPage3.Controls.Add(Me.PBSelectHorizontal)
        Me.TabPage3.Controls.Add(Me.TBColumns)
        Me.TabPage3.Controls.Add(Me.TBPages)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.TBLogoBytes)
        Me.TabPage3.Controls.Add(Me.TrackBar1)
        Me.TabPage3.Controls.Add(Me.CBLogoText)
        Me.TabPage3.Controls.Add(Me.CBEBox)
        Me.TabPage3.Controls.Add(Me.CBBox)
        Me.TabPage3.Controls.Add(Me.BuClear)
        Me.TabPage3.Controls.Add(Me.BuLogoInvert)
        Me.TabPage3.Controls.Add(Me.BuImageDown)
        Me.TabPage3.Controls.Add(Me.BuImageRight)
        Me.TabPage3.Controls.Add(Me.BuImageLeft)
        Me.TabPage3.Controls.Add(Me.BuImageUp)
        Me.TabPage3.Controls.Add(Me.BuLogo1Import)
        Me.TabPage3.Controls.Add(Me.CBErase)
        Me.TabPage3.Controls.Add(Me.CBPaint)
        Me.TabPage3.Controls.Add(Me.PictureBox2)
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "logo"
        Me.TabPage3.ToolTipText = My.Resources.LangRes.Communication
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CBLogoTextSmall
        '
        Me.CBLogoTextSmall.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBLogoTextSmall.Image = My.Resources.Resources.TextIconSmall
        Me.CBLogoTextSmall.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBLogoTextSmall.Location = New System.Drawing.Point(907, 335)
        Me.CBLogoTextSmall.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLogoTextSmall.Name = "CBLogoTextSmall"
        Me.CBLogoTextSmall.Size = New System.Drawing.Size(56, 52)
        Me.CBLogoTextSmall.TabIndex = 98
        Me.CBLogoTextSmall.UseVisualStyleBackColor = True
        '
        'PBSelectVertical
        '
        Me.PBSelectVertical.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PBSelectVertical.Location = New System.Drawing.Point(7, 41)
        Me.PBSelectVertical.Margin = New System.Windows.Forms.Padding(4)
        Me.PBSelectVertical.Name = "PBSelectVertical"
        Me.PBSelectVertical.Size = New System.Drawing.Size(24, 406)
        Me.PBSelectVertical.TabIndex = 97
        Me.PBSelectVertical.TabStop = False
        '
        'PBSelectHorizontal
        '
        Me.PBSelectHorizontal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PBSelectHorizontal.Location = New System.Drawing.Point(32, 16)
        Me.PBSelectHorizontal.Margin = New System.Windows.Forms.Padding(4)
        Me.PBSelectHorizontal.Name = "PBSelectHorizontal"
        Me.PBSelectHorizontal.Size = New System.Drawing.Size(867, 22)
        Me.PBSelectHorizontal.TabIndex = 96
        Me.PBSelectHorizontal.TabStop = False
        '
        'TBColumns
        '
        Me.TBColumns.Location = New System.Drawing.Point(751, 545)
        Me.TBColumns.Margin = New System.Windows.Forms.Padding(4)
        Me.TBColumns.Name = "TBColumns"
        Me.TBColumns.Size = New System.Drawing.Size(55, 22)
        Me.TBColumns.TabIndex = 72
        Me.TBColumns.Visible = False
        '
        'TBPages
        '
        Me.TBPages.Location = New System.Drawing.Point(707, 545)
        Me.TBPages.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPages.Name = "TBPages"
        Me.TBPages.Size = New System.Drawing.Size(35, 22)
        Me.TBPages.TabIndex = 71
        Me.TBPages.Visible = False
        '
        'Button3
        '
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(924, 576)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 28)
        Me.Button3.TabIndex = 70
        Me.Button3.Text = "Show Hex"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(816, 576)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 69
        Me.Button2.Text = "Convert Hex"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(707, 577)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 68
        Me.Button1.Text = "Get Hex"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TBLogoBytes
        '
        Me.TBLogoBytes.Location = New System.Drawing.Point(11, 508)
        Me.TBLogoBytes.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLogoBytes.Multiline = True
        Me.TBLogoBytes.Name = "TBLogoBytes"
        Me.TBLogoBytes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBLogoBytes.Size = New System.Drawing.Size(685, 98)
        Me.TBLogoBytes.TabIndex = 67
        Me.TBLogoBytes.Visible = False
        '
        'TrackBar1
        '
        Me.TrackBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar1.LargeChange = 20
        Me.TrackBar1.Location = New System.Drawing.Point(11, 453)
        Me.TrackBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.TrackBar1.Maximum = 255
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(687, 56)
        Me.TrackBar1.TabIndex = 8
        Me.TrackBar1.Value = 240
        '
        'CBLogoText
        '
        Me.CBLogoText.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBLogoText.Image = My.Resources.Resources.TextIcon
        Me.CBLogoText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBLogoText.Location = New System.Drawing.Point(971, 335)
        Me.CBLogoText.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLogoText.Name = "CBLogoText"
        Me.CBLogoText.Size = New System.Drawing.Size(56, 52)
        Me.CBLogoText.TabIndex = 66
        Me.CBLogoText.UseVisualStyleBackColor = True
        '
        'CBEBox
        '
        Me.CBEBox.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBEBox.Image = My.Resources.Resources.BrushMin
        Me.CBEBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBEBox.Location = New System.Drawing.Point(971, 98)
        Me.CBEBox.Margin = New System.Windows.Forms.Padding(4)
        Me.CBEBox.Name = "CBEBox"
        Me.CBEBox.Size = New System.Drawing.Size(56, 52)
        Me.CBEBox.TabIndex = 64
        Me.CBEBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CBEBox, "Block erase")
        Me.CBEBox.UseVisualStyleBackColor = True
        '
        'CBBox
        '
        Me.CBBox.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBBox.Image = My.Resources.Resources.BrushPlus
        Me.CBBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBBox.Location = New System.Drawing.Point(907, 98)
        Me.CBBox.Margin = New System.Windows.Forms.Padding(4)
        Me.CBBox.Name = "CBBox"
        Me.CBBox.Size = New System.Drawing.Size(56, 52)
        Me.CBBox.TabIndex = 63
        Me.CBBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CBBox, "Block draw")
        Me.CBBox.UseVisualStyleBackColor = True
        '
        'BuClear
        '
        Me.BuClear.Image = My.Resources.Resources.Clearl
        Me.BuClear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuClear.Location = New System.Drawing.Point(971, 394)
        Me.BuClear.Margin = New System.Windows.Forms.Padding(4)
        Me.BuClear.Name = "BuClear"
        Me.BuClear.Size = New System.Drawing.Size(56, 52)
        Me.BuClear.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.BuClear, "Clear image")
        Me.BuClear.UseVisualStyleBackColor = True
        '
        'BuLogoInvert
        '
        Me.BuLogoInvert.Image = My.Resources.Resources.Reverse
        Me.BuLogoInvert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuLogoInvert.Location = New System.Drawing.Point(971, 158)
        Me.BuLogoInvert.Margin = New System.Windows.Forms.Padding(4)
        Me.BuLogoInvert.Name = "BuLogoInvert"
        Me.BuLogoInvert.Size = New System.Drawing.Size(56, 52)
        Me.BuLogoInvert.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.BuLogoInvert, "Reverse")
        Me.BuLogoInvert.UseVisualStyleBackColor = True
        '
        'BuImageDown
        '
        Me.BuImageDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.BuImageDown.Image = My.Resources.Resources.DownIcon
        Me.BuImageDown.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuImageDown.Location = New System.Drawing.Point(907, 276)
        Me.BuImageDown.Margin = New System.Windows.Forms.Padding(4)
        Me.BuImageDown.Name = "BuImageDown"
        Me.BuImageDown.Size = New System.Drawing.Size(56, 52)
        Me.BuImageDown.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.BuImageDown, "Move down")
        Me.BuImageDown.UseVisualStyleBackColor = True
        '
        'BuImageRight
        '
        Me.BuImageRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BuImageRight.Image = My.Resources.Resources.RightIcon
        Me.BuImageRight.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuImageRight.Location = New System.Drawing.Point(971, 217)
        Me.BuImageRight.Margin = New System.Windows.Forms.Padding(4)
        Me.BuImageRight.Name = "BuImageRight"
        Me.BuImageRight.Size = New System.Drawing.Size(56, 52)
        Me.BuImageRight.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.BuImageRight, "Move right")
        Me.BuImageRight.UseVisualStyleBackColor = True
        '
        'BuImageLeft
        '
        Me.BuImageLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BuImageLeft.Image = My.Resources.Resources.LeftIcon
        Me.BuImageLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuImageLeft.Location = New System.Drawing.Point(907, 217)
        Me.BuImageLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.BuImageLeft.Name = "BuImageLeft"
        Me.BuImageLeft.Size = New System.Drawing.Size(56, 52)
        Me.BuImageLeft.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.BuImageLeft, "Move left")
        Me.BuImageLeft.UseVisualStyleBackColor = True
        '
        'BuImageUp
        '
        Me.BuImageUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.BuImageUp.Image = My.Resources.Resources.UpIcon
        Me.BuImageUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuImageUp.Location = New System.Drawing.Point(971, 276)
        Me.BuImageUp.Margin = New System.Windows.Forms.Padding(4)
        Me.BuImageUp.Name = "BuImageUp"
        Me.BuImageUp.Size = New System.Drawing.Size(56, 52)
        Me.BuImageUp.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.BuImageUp, "Move up")
        Me.BuImageUp.UseVisualStyleBackColor = True
        '
        'BuLogo1Import
        '
        Me.BuLogo1Import.Image = My.Resources.Resources.importIcon
        Me.BuLogo1Import.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuLogo1Import.Location = New System.Drawing.Point(907, 158)
        Me.BuLogo1Import.Margin = New System.Windows.Forms.Padding(4)
        Me.BuLogo1Import.Name = "BuLogo1Import"
        Me.BuLogo1Import.Size = New System.Drawing.Size(56, 52)
        Me.BuLogo1Import.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.BuLogo1Import, "import")
        Me.BuLogo1Import.UseVisualStyleBackColor = True
        '
        'CBErase
        '
        Me.CBErase.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBErase.Image = My.Resources.Resources.eraser
        Me.CBErase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBErase.Location = New System.Drawing.Point(971, 39)
        Me.CBErase.Margin = New System.Windows.Forms.Padding(4)
        Me.CBErase.Name = "CBErase"
        Me.CBErase.Size = New System.Drawing.Size(56, 52)
        Me.CBErase.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.CBErase, "Erase")
        Me.CBErase.UseVisualStyleBackColor = True
        '
        'CBPaint
        '
        Me.CBPaint.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBPaint.Checked = True
        Me.CBPaint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBPaint.Image = My.Resources.Resources.paintbrush
        Me.CBPaint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBPaint.Location = New System.Drawing.Point(907, 39)
        Me.CBPaint.Margin = New System.Windows.Forms.Padding(4)
        Me.CBPaint.Name = "CBPaint"
        Me.CBPaint.Size = New System.Drawing.Size(56, 52)
        Me.CBPaint.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.CBPaint, "Draw")
        Me.CBPaint.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(707, 453)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(171, 79)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(32, 39)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(867, 406)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.LaCodeEnable)
        Me.TabPage6.Controls.Add(Me.BuCodeEnable10)
        Me.TabPage6.Controls.Add(Me.BuCodeDisable10)
        Me.TabPage6.Controls.Add(Me.BuCodeClear10)
        Me.TabPage6.Controls.Add(Me.BuCodeClear9)
        Me.TabPage6.Controls.Add(Me.BuCodeClear8)
        Me.TabPage6.Controls.Add(Me.BuCodeClear7)
        Me.TabPage6.Controls.Add(Me.BuCodeClear6)
        Me.TabPage6.Controls.Add(Me.BuCodeClear5)
        Me.TabPage6.Controls.Add(Me.BuCodeClear4)
        Me.TabPage6.Controls.Add(Me.BuCodeClear3)
        Me.TabPage6.Controls.Add(Me.BuCodeClear2)
        Me.TabPage6.Controls.Add(Me.BuCodeClear1)
        Me.TabPage6.Controls.Add(Me.BuCodeClear0)
        Me.TabPage6.Controls.Add(Me.CBCodeUser9)
        Me.TabPage6.Controls.Add(Me.CBCodeUser8)
        Me.TabPage6.Controls.Add(Me.CBCodeUser7)
        Me.TabPage6.Controls.Add(Me.CBCodeUser6)
        Me.TabPage6.Controls.Add(Me.CBCodeUser5)
        Me.TabPage6.Controls.Add(Me.CBCodeUser4)
        Me.TabPage6.Controls.Add(Me.CBCodeUser3)
        Me.TabPage6.Controls.Add(Me.CBCodeUser2)
        Me.TabPage6.Controls.Add(Me.CBCodeUser1)
        Me.TabPage6.Controls.Add(Me.CBCodeUser0)
        Me.TabPage6.Controls.Add(Me.LaCodeUserName)
        Me.TabPage6.Controls.Add(Me.LaCodeApt9)
        Me.TabPage6.Controls.Add(Me.LaCodeApt8)
        Me.TabPage6.Controls.Add(Me.LaCodeApt7)
        Me.TabPage6.Controls.Add(Me.LaCodeApt6)
        Me.TabPage6.Controls.Add(Me.LaCodeApt5)
        Me.TabPage6.Controls.Add(Me.LaCodeApt4)
        Me.TabPage6.Controls.Add(Me.LaCodeApt3)
        Me.TabPage6.Controls.Add(Me.LaCodeApt2)
        Me.TabPage6.Controls.Add(Me.LaCodeApt1)
        Me.TabPage6.Controls.Add(Me.LaCodeApt0)
        Me.TabPage6.Controls.Add(Me.LaCodeUser)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable9)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable8)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable7)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable6)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable5)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable4)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable3)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable2)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable1)
        Me.TabPage6.Controls.Add(Me.TBCodeEnable0)
        Me.TabPage6.Controls.Add(Me.TBCodeCode9)
        Me.TabPage6.Controls.Add(Me.TBCodeMem9)
        Me.TabPage6.Controls.Add(Me.TBCodeCode8)
        Me.TabPage6.Controls.Add(Me.TBCodeMem8)
        Me.TabPage6.Controls.Add(Me.TBCodeCode7)
        Me.TabPage6.Controls.Add(Me.TBCodeMem7)
        Me.TabPage6.Controls.Add(Me.TBCodeCode6)
        Me.TabPage6.Controls.Add(Me.TBCodeMem6)
        Me.TabPage6.Controls.Add(Me.TBCodeCode5)
        Me.TabPage6.Controls.Add(Me.TBCodeMem5)
        Me.TabPage6.Controls.Add(Me.TBCodeCode4)
        Me.TabPage6.Controls.Add(Me.TBCodeMem4)
        Me.TabPage6.Controls.Add(Me.TBCodeCode3)
        Me.TabPage6.Controls.Add(Me.TBCodeMem3)
        Me.TabPage6.Controls.Add(Me.TBCodeCode2)
        Me.TabPage6.Controls.Add(Me.TBCodeMem2)
        Me.TabPage6.Controls.Add(Me.TBCodeCode1)
        Me.TabPage6.Controls.Add(Me.TBCodeMem1)
        Me.TabPage6.Controls.Add(Me.LaCodeCode)
        Me.TabPage6.Controls.Add(Me.VScrollBarCode)
        Me.TabPage6.Controls.Add(Me.LaCodeMem)
        Me.TabPage6.Controls.Add(Me.TBCodeCode0)
        Me.TabPage6.Controls.Add(Me.TBCodeMem0)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "CODES"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'LaCodeEnable
        '
        Me.LaCodeEnable.ImageKey = My.Resources.LangRes.Communication
        Me.LaCodeEnable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaCodeEnable.Location = New System.Drawing.Point(697, 34)
        Me.LaCodeEnable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaCodeEnable.Name = "LaCodeEnable"
        Me.LaCodeEnable.Size = New System.Drawing.Size(97, 23)
        Me.LaCodeEnable.TabIndex = 266
        Me.LaCodeEnable.Text = "ENABLE"
        Me.LaCodeEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BuCodeEnable10
        '
        Me.BuCodeEnable10.FlatAppearance.BorderSize = 0
        Me.BuCodeEnable10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeEnable10.Image = My.Resources.Resources.Online16
        Me.BuCodeEnable10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeEnable10.Location = New System.Drawing.Point(749, 7)
        Me.BuCodeEnable10.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeEnable10.Name = "BuCodeEnable10"
        Me.BuCodeEnable10.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeEnable10.TabIndex = 417
        Me.BuCodeEnable10.UseVisualStyleBackColor = True
        '
        'BuCodeDisable10
        '
        Me.BuCodeDisable10.FlatAppearance.BorderSize = 0
        Me.BuCodeDisable10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeDisable10.Image = My.Resources.Resources.Clearl16
        Me.BuCodeDisable10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeDisable10.Location = New System.Drawing.Point(709, 7)
        Me.BuCodeDisable10.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeDisable10.Name = "BuCodeDisable10"
        Me.BuCodeDisable10.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeDisable10.TabIndex = 416
        Me.BuCodeDisable10.UseVisualStyleBackColor = True
        '
        'BuCodeClear10
        '
        Me.BuCodeClear10.FlatAppearance.BorderSize = 0
        Me.BuCodeClear10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear10.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear10.Location = New System.Drawing.Point(788, 7)
        Me.BuCodeClear10.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear10.Name = "BuCodeClear10"
        Me.BuCodeClear10.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear10.TabIndex = 402
        Me.BuCodeClear10.UseVisualStyleBackColor = True
        '
        'BuCodeClear9
        '
        Me.BuCodeClear9.FlatAppearance.BorderSize = 0
        Me.BuCodeClear9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear9.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear9.Location = New System.Drawing.Point(788, 415)
        Me.BuCodeClear9.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear9.Name = "BuCodeClear9"
        Me.BuCodeClear9.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear9.TabIndex = 401
        Me.BuCodeClear9.UseVisualStyleBackColor = True
        '
        'BuCodeClear8
        '
        Me.BuCodeClear8.FlatAppearance.BorderSize = 0
        Me.BuCodeClear8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear8.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear8.Location = New System.Drawing.Point(788, 375)
        Me.BuCodeClear8.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear8.Name = "BuCodeClear8"
        Me.BuCodeClear8.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear8.TabIndex = 400
        Me.BuCodeClear8.UseVisualStyleBackColor = True
        '
        'BuCodeClear7
        '
        Me.BuCodeClear7.FlatAppearance.BorderSize = 0
        Me.BuCodeClear7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear7.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear7.Location = New System.Drawing.Point(788, 337)
        Me.BuCodeClear7.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear7.Name = "BuCodeClear7"
        Me.BuCodeClear7.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear7.TabIndex = 399
        Me.BuCodeClear7.UseVisualStyleBackColor = True
        '
        'BuCodeClear6
        '
        Me.BuCodeClear6.FlatAppearance.BorderSize = 0
        Me.BuCodeClear6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear6.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear6.Location = New System.Drawing.Point(788, 299)
        Me.BuCodeClear6.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear6.Name = "BuCodeClear6"
        Me.BuCodeClear6.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear6.TabIndex = 398
        Me.BuCodeClear6.UseVisualStyleBackColor = True
        '
        'BuCodeClear5
        '
        Me.BuCodeClear5.FlatAppearance.BorderSize = 0
        Me.BuCodeClear5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCodeClear5.Image = My.Resources.Resources.Clearl16
        Me.BuCodeClear5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuCodeClear5.Location = New System.Drawing.Point(788, 258)
        Me.BuCodeClear5.Margin = New System.Windows.Forms.Padding(4)
        Me.BuCodeClear5.Name = "BuCodeClear5"
        Me.BuCodeClear5.Size = New System.Drawing.Size(35, 32)
        Me.BuCodeClear5.TabIndex = 397
        Me.BuCodeClear5.UseVisualStyleBackColor = True
        '
    End Sub

End Class
