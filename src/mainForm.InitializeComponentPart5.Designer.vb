Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor16Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor15Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor14Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor13Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor12Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor11Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor10Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor9Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor8Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor7Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor6Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor5Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor4Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor3Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor2Lift0)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift9)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift8)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift7)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift6)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift5)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift4)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift3)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift2)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift1)
        Me.TabPage2.Controls.Add(Me.CBDoor1Lift0)
        Me.TabPage2.Controls.Add(Me.LaAptEnable)
        Me.TabPage2.Controls.Add(Me.CBAptEnable9)
        Me.TabPage2.Controls.Add(Me.CBAptEnable8)
        Me.TabPage2.Controls.Add(Me.CBAptEnable7)
        Me.TabPage2.Controls.Add(Me.CBAptEnable6)
        Me.TabPage2.Controls.Add(Me.CBAptEnable5)
        Me.TabPage2.Controls.Add(Me.CBAptEnable4)
        Me.TabPage2.Controls.Add(Me.CBAptEnable3)
        Me.TabPage2.Controls.Add(Me.CBAptEnable2)
        Me.TabPage2.Controls.Add(Me.CBAptEnable1)
        Me.TabPage2.Controls.Add(Me.CBAptEnable0)
        Me.TabPage2.Controls.Add(Me.TBFloor9)
        Me.TabPage2.Controls.Add(Me.TBFloor8)
        Me.TabPage2.Controls.Add(Me.TBFloor7)
        Me.TabPage2.Controls.Add(Me.TBFloor6)
        Me.TabPage2.Controls.Add(Me.TBFloor5)
        Me.TabPage2.Controls.Add(Me.TBFloor4)
        Me.TabPage2.Controls.Add(Me.TBFloor3)
        Me.TabPage2.Controls.Add(Me.TBFloor2)
        Me.TabPage2.Controls.Add(Me.TBFloor1)
        Me.TabPage2.Controls.Add(Me.LaFloor)
        Me.TabPage2.Controls.Add(Me.TBFloor0)
        Me.TabPage2.Controls.Add(Me.TBName9)
        Me.TabPage2.Controls.Add(Me.TBAccessCode9)
        Me.TabPage2.Controls.Add(Me.TBBlockID9)
        Me.TabPage2.Controls.Add(Me.TBPhoneID9)
        Me.TabPage2.Controls.Add(Me.TBAptNo9)
        Me.TabPage2.Controls.Add(Me.TBID9)
        Me.TabPage2.Controls.Add(Me.TBName8)
        Me.TabPage2.Controls.Add(Me.TBAccessCode8)
        Me.TabPage2.Controls.Add(Me.TBBlockID8)
        Me.TabPage2.Controls.Add(Me.TBPhoneID8)
        Me.TabPage2.Controls.Add(Me.TBAptNo8)
        Me.TabPage2.Controls.Add(Me.TBID8)
        Me.TabPage2.Controls.Add(Me.TBName7)
        Me.TabPage2.Controls.Add(Me.TBAccessCode7)
        Me.TabPage2.Controls.Add(Me.TBBlockID7)
        Me.TabPage2.Controls.Add(Me.TBPhoneID7)
        Me.TabPage2.Controls.Add(Me.TBAptNo7)
        Me.TabPage2.Controls.Add(Me.TBID7)
        Me.TabPage2.Controls.Add(Me.TBName6)
        Me.TabPage2.Controls.Add(Me.TBAccessCode6)
        Me.TabPage2.Controls.Add(Me.TBBlockID6)
        Me.TabPage2.Controls.Add(Me.TBPhoneID6)
        Me.TabPage2.Controls.Add(Me.TBAptNo6)
        Me.TabPage2.Controls.Add(Me.TBID6)
        Me.TabPage2.Controls.Add(Me.TBName5)
        Me.TabPage2.Controls.Add(Me.TBAccessCode5)
        Me.TabPage2.Controls.Add(Me.TBBlockID5)
        Me.TabPage2.Controls.Add(Me.TBPhoneID5)
        Me.TabPage2.Controls.Add(Me.TBAptNo5)
        Me.TabPage2.Controls.Add(Me.TBID5)
        Me.TabPage2.Controls.Add(Me.TBName4)
        Me.TabPage2.Controls.Add(Me.TBAccessCode4)
        Me.TabPage2.Controls.Add(Me.TBBlockID4)
        Me.TabPage2.Controls.Add(Me.TBPhoneID4)
        Me.TabPage2.Controls.Add(Me.TBAptNo4)
        Me.TabPage2.Controls.Add(Me.TBID4)
        Me.TabPage2.Controls.Add(Me.TBName3)
        Me.TabPage2.Controls.Add(Me.TBAccessCode3)
        Me.TabPage2.Controls.Add(Me.TBBlockID3)
        Me.TabPage2.Controls.Add(Me.TBPhoneID3)
        Me.TabPage2.Controls.Add(Me.TBAptNo3)
        Me.TabPage2.Controls.Add(Me.TBID3)
        Me.TabPage2.Controls.Add(Me.TBName2)
        Me.TabPage2.Controls.Add(Me.TBAccessCode2)
        Me.TabPage2.Controls.Add(Me.TBBlockID2)
        Me.TabPage2.Controls.Add(Me.TBPhoneID2)
        Me.TabPage2.Controls.Add(Me.TBAptNo2)
        Me.TabPage2.Controls.Add(Me.TBID2)
        Me.TabPage2.Controls.Add(Me.TBName1)
        Me.TabPage2.Controls.Add(Me.TBAccessCode1)
        Me.TabPage2.Controls.Add(Me.TBBlockID1)
        Me.TabPage2.Controls.Add(Me.TBPhoneID1)
        Me.TabPage2.Controls.Add(Me.TBAptNo1)
        Me.TabPage2.Controls.Add(Me.TBID1)
        Me.TabPage2.Controls.Add(Me.LaName)
        Me.TabPage2.Controls.Add(Me.LaAccessCode)
        Me.TabPage2.Controls.Add(Me.LaBlockID)
        Me.TabPage2.Controls.Add(Me.LaPhoneID)
        Me.TabPage2.Controls.Add(Me.aptVScrollBar)
        Me.TabPage2.Controls.Add(Me.LaAPTNo)
        Me.TabPage2.Controls.Add(Me.LaMem)
        Me.TabPage2.Controls.Add(Me.TBName0)
        Me.TabPage2.Controls.Add(Me.TBAccessCode0)
        Me.TabPage2.Controls.Add(Me.TBBlockID0)
        Me.TabPage2.Controls.Add(Me.TBPhoneID0)
        Me.TabPage2.Controls.Add(Me.TBAptNo0)
        Me.TabPage2.Controls.Add(Me.TBID0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "APARTMENTS          "
        Me.TabPage2.ToolTipText = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LaLift1
        '
        Me.LaLift1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift1.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift1.Location = New System.Drawing.Point(720, 39)
        Me.LaLift1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift1.Name = "LaLift1"
        Me.LaLift1.Size = New System.Drawing.Size(25, 25)
        Me.LaLift1.TabIndex = 456
        Me.LaLift1.Text = "1"
        Me.LaLift1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift2
        '
        Me.LaLift2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift2.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift2.Location = New System.Drawing.Point(740, 39)
        Me.LaLift2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift2.Name = "LaLift2"
        Me.LaLift2.Size = New System.Drawing.Size(25, 25)
        Me.LaLift2.TabIndex = 455
        Me.LaLift2.Text = "2"
        Me.LaLift2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift3
        '
        Me.LaLift3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift3.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift3.Location = New System.Drawing.Point(757, 39)
        Me.LaLift3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift3.Name = "LaLift3"
        Me.LaLift3.Size = New System.Drawing.Size(25, 25)
        Me.LaLift3.TabIndex = 454
        Me.LaLift3.Text = "3"
        Me.LaLift3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift4
        '
        Me.LaLift4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift4.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift4.Location = New System.Drawing.Point(776, 39)
        Me.LaLift4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift4.Name = "LaLift4"
        Me.LaLift4.Size = New System.Drawing.Size(25, 25)
        Me.LaLift4.TabIndex = 453
        Me.LaLift4.Text = "4"
        Me.LaLift4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift5
        '
        Me.LaLift5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift5.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift5.Location = New System.Drawing.Point(795, 39)
        Me.LaLift5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift5.Name = "LaLift5"
        Me.LaLift5.Size = New System.Drawing.Size(25, 25)
        Me.LaLift5.TabIndex = 452
        Me.LaLift5.Text = "5"
        Me.LaLift5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift6
        '
        Me.LaLift6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift6.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift6.Location = New System.Drawing.Point(811, 39)
        Me.LaLift6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift6.Name = "LaLift6"
        Me.LaLift6.Size = New System.Drawing.Size(25, 25)
        Me.LaLift6.TabIndex = 451
        Me.LaLift6.Text = "6"
        Me.LaLift6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift7
        '
        Me.LaLift7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift7.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift7.Location = New System.Drawing.Point(829, 39)
        Me.LaLift7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift7.Name = "LaLift7"
        Me.LaLift7.Size = New System.Drawing.Size(25, 25)
        Me.LaLift7.TabIndex = 450
        Me.LaLift7.Text = "7"
        Me.LaLift7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift8
        '
        Me.LaLift8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift8.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift8.Location = New System.Drawing.Point(848, 39)
        Me.LaLift8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift8.Name = "LaLift8"
        Me.LaLift8.Size = New System.Drawing.Size(25, 25)
        Me.LaLift8.TabIndex = 449
        Me.LaLift8.Text = "8"
        Me.LaLift8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift9
        '
        Me.LaLift9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift9.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift9.Location = New System.Drawing.Point(867, 39)
        Me.LaLift9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift9.Name = "LaLift9"
        Me.LaLift9.Size = New System.Drawing.Size(25, 25)
        Me.LaLift9.TabIndex = 448
        Me.LaLift9.Text = "9"
        Me.LaLift9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift10
        '
        Me.LaLift10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift10.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift10.Location = New System.Drawing.Point(884, 39)
        Me.LaLift10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift10.Name = "LaLift10"
        Me.LaLift10.Size = New System.Drawing.Size(25, 25)
        Me.LaLift10.TabIndex = 447
        Me.LaLift10.Text = "10"
        Me.LaLift10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift11
        '
        Me.LaLift11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift11.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift11.Location = New System.Drawing.Point(901, 39)
        Me.LaLift11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift11.Name = "LaLift11"
        Me.LaLift11.Size = New System.Drawing.Size(25, 25)
        Me.LaLift11.TabIndex = 446
        Me.LaLift11.Text = "11"
        Me.LaLift11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift12
        '
        Me.LaLift12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift12.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift12.Location = New System.Drawing.Point(920, 39)
        Me.LaLift12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift12.Name = "LaLift12"
        Me.LaLift12.Size = New System.Drawing.Size(25, 25)
        Me.LaLift12.TabIndex = 445
        Me.LaLift12.Text = "12"
        Me.LaLift12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift13
        '
        Me.LaLift13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift13.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift13.Location = New System.Drawing.Point(939, 39)
        Me.LaLift13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift13.Name = "LaLift13"
        Me.LaLift13.Size = New System.Drawing.Size(25, 25)
        Me.LaLift13.TabIndex = 444
        Me.LaLift13.Text = "13"
        Me.LaLift13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift14
        '
        Me.LaLift14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift14.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift14.Location = New System.Drawing.Point(955, 39)
        Me.LaLift14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift14.Name = "LaLift14"
        Me.LaLift14.Size = New System.Drawing.Size(25, 25)
        Me.LaLift14.TabIndex = 443
        Me.LaLift14.Text = "14"
        Me.LaLift14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift15
        '
        Me.LaLift15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift15.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift15.Location = New System.Drawing.Point(973, 39)
        Me.LaLift15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift15.Name = "LaLift15"
        Me.LaLift15.Size = New System.Drawing.Size(25, 25)
        Me.LaLift15.TabIndex = 442
        Me.LaLift15.Text = "15"
        Me.LaLift15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaLift16
        '
        Me.LaLift16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.LaLift16.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift16.Location = New System.Drawing.Point(991, 39)
        Me.LaLift16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift16.Name = "LaLift16"
        Me.LaLift16.Size = New System.Drawing.Size(25, 25)
        Me.LaLift16.TabIndex = 441
        Me.LaLift16.Text = "16"
        Me.LaLift16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'La4284Info
        '
        Me.La4284Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.La4284Info.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.La4284Info.Location = New System.Drawing.Point(25, 447)
        Me.La4284Info.Name = "La4284Info"
        Me.La4284Info.Size = New System.Drawing.Size(988, 158)
        Me.La4284Info.TabIndex = 440
        Me.La4284Info.Text = "4284-1 (Internal button = button 41)"
        '
        'LaLift
        '
        Me.LaLift.ImageKey = Global.VX2X02PC.My.Resources.LangRes.Communication
        Me.LaLift.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLift.Location = New System.Drawing.Point(725, 15)
        Me.LaLift.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLift.Name = "LaLift"
        Me.LaLift.Size = New System.Drawing.Size(288, 25)
        Me.LaLift.TabIndex = 438
        Me.LaLift.Text = "PANEL ID's FOR LIFT CONTROL"
        Me.LaLift.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBDoor16Lift9
        '
        Me.CBDoor16Lift9.AutoSize = True
        Me.CBDoor16Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift9.Location = New System.Drawing.Point(995, 423)
        Me.CBDoor16Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift9.Name = "CBDoor16Lift9"
        Me.CBDoor16Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift9.TabIndex = 437
        Me.CBDoor16Lift9.TabStop = False
        Me.CBDoor16Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift8
        '
        Me.CBDoor16Lift8.AutoSize = True
        Me.CBDoor16Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift8.Location = New System.Drawing.Point(995, 384)
        Me.CBDoor16Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift8.Name = "CBDoor16Lift8"
        Me.CBDoor16Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift8.TabIndex = 436
        Me.CBDoor16Lift8.TabStop = False
        Me.CBDoor16Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift7
        '
        Me.CBDoor16Lift7.AutoSize = True
        Me.CBDoor16Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift7.Location = New System.Drawing.Point(995, 346)
        Me.CBDoor16Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift7.Name = "CBDoor16Lift7"
        Me.CBDoor16Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift7.TabIndex = 435
        Me.CBDoor16Lift7.TabStop = False
        Me.CBDoor16Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift6
        '
        Me.CBDoor16Lift6.AutoSize = True
        Me.CBDoor16Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift6.Location = New System.Drawing.Point(995, 306)
        Me.CBDoor16Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift6.Name = "CBDoor16Lift6"
        Me.CBDoor16Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift6.TabIndex = 434
        Me.CBDoor16Lift6.TabStop = False
        Me.CBDoor16Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift5
        '
        Me.CBDoor16Lift5.AutoSize = True
        Me.CBDoor16Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift5.Location = New System.Drawing.Point(995, 266)
        Me.CBDoor16Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift5.Name = "CBDoor16Lift5"
        Me.CBDoor16Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift5.TabIndex = 433
        Me.CBDoor16Lift5.TabStop = False
        Me.CBDoor16Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift4
        '
        Me.CBDoor16Lift4.AutoSize = True
        Me.CBDoor16Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift4.Location = New System.Drawing.Point(995, 226)
        Me.CBDoor16Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift4.Name = "CBDoor16Lift4"
        Me.CBDoor16Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift4.TabIndex = 432
        Me.CBDoor16Lift4.TabStop = False
        Me.CBDoor16Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift3
        '
        Me.CBDoor16Lift3.AutoSize = True
        Me.CBDoor16Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift3.Location = New System.Drawing.Point(995, 186)
        Me.CBDoor16Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift3.Name = "CBDoor16Lift3"
        Me.CBDoor16Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift3.TabIndex = 431
        Me.CBDoor16Lift3.TabStop = False
        Me.CBDoor16Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift2
        '
        Me.CBDoor16Lift2.AutoSize = True
        Me.CBDoor16Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift2.Location = New System.Drawing.Point(995, 148)
        Me.CBDoor16Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift2.Name = "CBDoor16Lift2"
        Me.CBDoor16Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift2.TabIndex = 430
        Me.CBDoor16Lift2.TabStop = False
        Me.CBDoor16Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift1
        '
        Me.CBDoor16Lift1.AutoSize = True
        Me.CBDoor16Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift1.Location = New System.Drawing.Point(995, 108)
        Me.CBDoor16Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift1.Name = "CBDoor16Lift1"
        Me.CBDoor16Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift1.TabIndex = 429
        Me.CBDoor16Lift1.TabStop = False
        Me.CBDoor16Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor16Lift0
        '
        Me.CBDoor16Lift0.AutoSize = True
        Me.CBDoor16Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor16Lift0.Location = New System.Drawing.Point(995, 68)
        Me.CBDoor16Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor16Lift0.Name = "CBDoor16Lift0"
        Me.CBDoor16Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor16Lift0.TabIndex = 428
        Me.CBDoor16Lift0.TabStop = False
        Me.CBDoor16Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift9
        '
        Me.CBDoor15Lift9.AutoSize = True
        Me.CBDoor15Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift9.Location = New System.Drawing.Point(977, 423)
        Me.CBDoor15Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift9.Name = "CBDoor15Lift9"
        Me.CBDoor15Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift9.TabIndex = 427
        Me.CBDoor15Lift9.TabStop = False
        Me.CBDoor15Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift8
        '
        Me.CBDoor15Lift8.AutoSize = True
        Me.CBDoor15Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift8.Location = New System.Drawing.Point(977, 384)
        Me.CBDoor15Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift8.Name = "CBDoor15Lift8"
        Me.CBDoor15Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift8.TabIndex = 426
        Me.CBDoor15Lift8.TabStop = False
        Me.CBDoor15Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift7
        '
        Me.CBDoor15Lift7.AutoSize = True
        Me.CBDoor15Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift7.Location = New System.Drawing.Point(977, 346)
        Me.CBDoor15Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift7.Name = "CBDoor15Lift7"
        Me.CBDoor15Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift7.TabIndex = 425
        Me.CBDoor15Lift7.TabStop = False
        Me.CBDoor15Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift6
        '
        Me.CBDoor15Lift6.AutoSize = True
        Me.CBDoor15Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift6.Location = New System.Drawing.Point(977, 306)
        Me.CBDoor15Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift6.Name = "CBDoor15Lift6"
        Me.CBDoor15Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift6.TabIndex = 424
        Me.CBDoor15Lift6.TabStop = False
        Me.CBDoor15Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift5
        '
        Me.CBDoor15Lift5.AutoSize = True
        Me.CBDoor15Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift5.Location = New System.Drawing.Point(977, 266)
        Me.CBDoor15Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift5.Name = "CBDoor15Lift5"
        Me.CBDoor15Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift5.TabIndex = 423
        Me.CBDoor15Lift5.TabStop = False
        Me.CBDoor15Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift4
        '
        Me.CBDoor15Lift4.AutoSize = True
        Me.CBDoor15Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift4.Location = New System.Drawing.Point(977, 226)
        Me.CBDoor15Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift4.Name = "CBDoor15Lift4"
        Me.CBDoor15Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift4.TabIndex = 422
        Me.CBDoor15Lift4.TabStop = False
        Me.CBDoor15Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift3
        '
        Me.CBDoor15Lift3.AutoSize = True
        Me.CBDoor15Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift3.Location = New System.Drawing.Point(977, 186)
        Me.CBDoor15Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift3.Name = "CBDoor15Lift3"
        Me.CBDoor15Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift3.TabIndex = 421
        Me.CBDoor15Lift3.TabStop = False
        Me.CBDoor15Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift2
        '
        Me.CBDoor15Lift2.AutoSize = True
        Me.CBDoor15Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift2.Location = New System.Drawing.Point(977, 148)
        Me.CBDoor15Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift2.Name = "CBDoor15Lift2"
        Me.CBDoor15Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift2.TabIndex = 420
        Me.CBDoor15Lift2.TabStop = False
        Me.CBDoor15Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift1
        '
        Me.CBDoor15Lift1.AutoSize = True
        Me.CBDoor15Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift1.Location = New System.Drawing.Point(977, 108)
        Me.CBDoor15Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift1.Name = "CBDoor15Lift1"
        Me.CBDoor15Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift1.TabIndex = 419
        Me.CBDoor15Lift1.TabStop = False
        Me.CBDoor15Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor15Lift0
        '
        Me.CBDoor15Lift0.AutoSize = True
        Me.CBDoor15Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor15Lift0.Location = New System.Drawing.Point(977, 68)
        Me.CBDoor15Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor15Lift0.Name = "CBDoor15Lift0"
        Me.CBDoor15Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor15Lift0.TabIndex = 418
        Me.CBDoor15Lift0.TabStop = False
        Me.CBDoor15Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift9
        '
        Me.CBDoor14Lift9.AutoSize = True
        Me.CBDoor14Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift9.Location = New System.Drawing.Point(959, 423)
        Me.CBDoor14Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift9.Name = "CBDoor14Lift9"
        Me.CBDoor14Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift9.TabIndex = 417
        Me.CBDoor14Lift9.TabStop = False
        Me.CBDoor14Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift8
        '
        Me.CBDoor14Lift8.AutoSize = True
        Me.CBDoor14Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift8.Location = New System.Drawing.Point(959, 384)
        Me.CBDoor14Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift8.Name = "CBDoor14Lift8"
        Me.CBDoor14Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift8.TabIndex = 416
        Me.CBDoor14Lift8.TabStop = False
        Me.CBDoor14Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift7
        '
        Me.CBDoor14Lift7.AutoSize = True
        Me.CBDoor14Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift7.Location = New System.Drawing.Point(959, 346)
        Me.CBDoor14Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift7.Name = "CBDoor14Lift7"
        Me.CBDoor14Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift7.TabIndex = 415
        Me.CBDoor14Lift7.TabStop = False
        Me.CBDoor14Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift6
        '
        Me.CBDoor14Lift6.AutoSize = True
        Me.CBDoor14Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift6.Location = New System.Drawing.Point(959, 306)
        Me.CBDoor14Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift6.Name = "CBDoor14Lift6"
        Me.CBDoor14Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift6.TabIndex = 414
        Me.CBDoor14Lift6.TabStop = False
        Me.CBDoor14Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift5
        '
        Me.CBDoor14Lift5.AutoSize = True
        Me.CBDoor14Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift5.Location = New System.Drawing.Point(959, 266)
        Me.CBDoor14Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift5.Name = "CBDoor14Lift5"
        Me.CBDoor14Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift5.TabIndex = 413
        Me.CBDoor14Lift5.TabStop = False
        Me.CBDoor14Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift4
        '
        Me.CBDoor14Lift4.AutoSize = True
        Me.CBDoor14Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift4.Location = New System.Drawing.Point(959, 226)
        Me.CBDoor14Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift4.Name = "CBDoor14Lift4"
        Me.CBDoor14Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift4.TabIndex = 412
        Me.CBDoor14Lift4.TabStop = False
        Me.CBDoor14Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift3
        '
        Me.CBDoor14Lift3.AutoSize = True
        Me.CBDoor14Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift3.Location = New System.Drawing.Point(959, 186)
        Me.CBDoor14Lift3.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift3.Name = "CBDoor14Lift3"
        Me.CBDoor14Lift3.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift3.TabIndex = 411
        Me.CBDoor14Lift3.TabStop = False
        Me.CBDoor14Lift3.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift2
        '
        Me.CBDoor14Lift2.AutoSize = True
        Me.CBDoor14Lift2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift2.Location = New System.Drawing.Point(959, 148)
        Me.CBDoor14Lift2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift2.Name = "CBDoor14Lift2"
        Me.CBDoor14Lift2.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift2.TabIndex = 410
        Me.CBDoor14Lift2.TabStop = False
        Me.CBDoor14Lift2.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift1
        '
        Me.CBDoor14Lift1.AutoSize = True
        Me.CBDoor14Lift1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift1.Location = New System.Drawing.Point(959, 108)
        Me.CBDoor14Lift1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift1.Name = "CBDoor14Lift1"
        Me.CBDoor14Lift1.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift1.TabIndex = 409
        Me.CBDoor14Lift1.TabStop = False
        Me.CBDoor14Lift1.UseVisualStyleBackColor = True
        '
        'CBDoor14Lift0
        '
        Me.CBDoor14Lift0.AutoSize = True
        Me.CBDoor14Lift0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor14Lift0.Location = New System.Drawing.Point(959, 68)
        Me.CBDoor14Lift0.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor14Lift0.Name = "CBDoor14Lift0"
        Me.CBDoor14Lift0.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor14Lift0.TabIndex = 408
        Me.CBDoor14Lift0.TabStop = False
        Me.CBDoor14Lift0.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift9
        '
        Me.CBDoor13Lift9.AutoSize = True
        Me.CBDoor13Lift9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift9.Location = New System.Drawing.Point(941, 423)
        Me.CBDoor13Lift9.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift9.Name = "CBDoor13Lift9"
        Me.CBDoor13Lift9.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift9.TabIndex = 407
        Me.CBDoor13Lift9.TabStop = False
        Me.CBDoor13Lift9.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift8
        '
        Me.CBDoor13Lift8.AutoSize = True
        Me.CBDoor13Lift8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift8.Location = New System.Drawing.Point(941, 384)
        Me.CBDoor13Lift8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift8.Name = "CBDoor13Lift8"
        Me.CBDoor13Lift8.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift8.TabIndex = 406
        Me.CBDoor13Lift8.TabStop = False
        Me.CBDoor13Lift8.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift7
        '
        Me.CBDoor13Lift7.AutoSize = True
        Me.CBDoor13Lift7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift7.Location = New System.Drawing.Point(941, 346)
        Me.CBDoor13Lift7.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift7.Name = "CBDoor13Lift7"
        Me.CBDoor13Lift7.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift7.TabIndex = 405
        Me.CBDoor13Lift7.TabStop = False
        Me.CBDoor13Lift7.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift6
        '
        Me.CBDoor13Lift6.AutoSize = True
        Me.CBDoor13Lift6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift6.Location = New System.Drawing.Point(941, 306)
        Me.CBDoor13Lift6.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift6.Name = "CBDoor13Lift6"
        Me.CBDoor13Lift6.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift6.TabIndex = 404
        Me.CBDoor13Lift6.TabStop = False
        Me.CBDoor13Lift6.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift5
        '
        Me.CBDoor13Lift5.AutoSize = True
        Me.CBDoor13Lift5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift5.Location = New System.Drawing.Point(941, 266)
        Me.CBDoor13Lift5.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift5.Name = "CBDoor13Lift5"
        Me.CBDoor13Lift5.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift5.TabIndex = 403
        Me.CBDoor13Lift5.TabStop = False
        Me.CBDoor13Lift5.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift4
        '
        Me.CBDoor13Lift4.AutoSize = True
        Me.CBDoor13Lift4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift4.Location = New System.Drawing.Point(941, 226)
        Me.CBDoor13Lift4.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoor13Lift4.Name = "CBDoor13Lift4"
        Me.CBDoor13Lift4.Size = New System.Drawing.Size(18, 17)
        Me.CBDoor13Lift4.TabIndex = 402
        Me.CBDoor13Lift4.TabStop = False
        Me.CBDoor13Lift4.UseVisualStyleBackColor = True
        '
        'CBDoor13Lift3
        '
        Me.CBDoor13Lift3.AutoSize = True
        Me.CBDoor13Lift3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDoor13Lift3.Location = New System.Drawing.Point(941, 186)
        Me.CBDoor13Lift3.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
