Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainForm))
        '
        'LaWiegand4283
        '
        Me.LaWiegand4283.Text = "Wiegand Format"
        Me.LaWiegand4283.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBWiegand4283
        '
        Me.CBWiegand4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBWiegand4283.FormattingEnabled = True
        Me.CBWiegand4283.Location = New System.Drawing.Point(771, 63)
        Me.CBWiegand4283.Margin = New System.Windows.Forms.Padding(4)
        Me.CBWiegand4283.Name = "CBWiegand4283"
        Me.CBWiegand4283.Size = New System.Drawing.Size(243, 33)
        Me.CBWiegand4283.TabIndex = 181
        '
        'CBDoorNo4283
        '
        Me.CBDoorNo4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBDoorNo4283.FormattingEnabled = True
        Me.CBDoorNo4283.ItemHeight = 25
        Me.CBDoorNo4283.Location = New System.Drawing.Point(260, 12)
        Me.CBDoorNo4283.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoorNo4283.Name = "CBDoorNo4283"
        Me.CBDoorNo4283.Size = New System.Drawing.Size(243, 33)
        Me.CBDoorNo4283.TabIndex = 149
        '
        'LaDoorNo4283
        '
        Me.LaDoorNo4283.AutoSize = True
        Me.LaDoorNo4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaDoorNo4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaDoorNo4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDoorNo4283.Location = New System.Drawing.Point(19, 20)
        Me.LaDoorNo4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDoorNo4283.Name = "LaDoorNo4283"
        Me.LaDoorNo4283.Size = New System.Drawing.Size(89, 25)
        Me.LaDoorNo4283.TabIndex = 164
        Me.LaDoorNo4283.Text = "Door No."
        '
        'CBMasterSlave4283
        '
        Me.CBMasterSlave4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBMasterSlave4283.FormattingEnabled = True
        Me.CBMasterSlave4283.Location = New System.Drawing.Point(260, 165)
        Me.CBMasterSlave4283.Margin = New System.Windows.Forms.Padding(4)
        Me.CBMasterSlave4283.Name = "CBMasterSlave4283"
        Me.CBMasterSlave4283.Size = New System.Drawing.Size(243, 33)
        Me.CBMasterSlave4283.TabIndex = 152
        '
        'LaMasterSlave4283
        '
        Me.LaMasterSlave4283.AutoSize = True
        Me.LaMasterSlave4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaMasterSlave4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaMasterSlave4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMasterSlave4283.Location = New System.Drawing.Point(19, 167)
        Me.LaMasterSlave4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMasterSlave4283.Name = "LaMasterSlave4283"
        Me.LaMasterSlave4283.Size = New System.Drawing.Size(128, 25)
        Me.LaMasterSlave4283.TabIndex = 163
        Me.LaMasterSlave4283.Text = "Master/Slave"
        '
        'TBLock4283
        '
        Me.TBLock4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBLock4283.Location = New System.Drawing.Point(260, 217)
        Me.TBLock4283.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLock4283.MaxLength = 3
        Me.TBLock4283.Name = "TBLock4283"
        Me.TBLock4283.Size = New System.Drawing.Size(96, 30)
        Me.TBLock4283.TabIndex = 143
        '
        'LaLock4283
        '
        Me.LaLock4283.AutoSize = True
        Me.LaLock4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaLock4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaLock4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLock4283.Location = New System.Drawing.Point(19, 217)
        Me.LaLock4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLock4283.Name = "LaLock4283"
        Me.LaLock4283.Size = New System.Drawing.Size(103, 25)
        Me.LaLock4283.TabIndex = 160
        Me.LaLock4283.Text = "Lock Time"
        '
        'TBSpeech4283
        '
        Me.TBSpeech4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TBSpeech4283.Location = New System.Drawing.Point(260, 263)
        Me.TBSpeech4283.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSpeech4283.MaxLength = 3
        Me.TBSpeech4283.Name = "TBSpeech4283"
        Me.TBSpeech4283.Size = New System.Drawing.Size(96, 30)
        Me.TBSpeech4283.TabIndex = 144
        '
        'LaSpeech4283
        '
        Me.LaSpeech4283.AutoSize = True
        Me.LaSpeech4283.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaSpeech4283.ImageKey = My.Resources.LangRes.Communication
        Me.LaSpeech4283.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSpeech4283.Location = New System.Drawing.Point(19, 265)
        Me.LaSpeech4283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSpeech4283.Name = "LaSpeech4283"
        Me.LaSpeech4283.Size = New System.Drawing.Size(129, 25)
        Me.LaSpeech4283.TabIndex = 159
        Me.LaSpeech4283.Text = "Speech Time"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.TBDebug)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "DEBUG"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TBDebug
        '
        Me.TBDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TBDebug.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.TBDebug.Location = New System.Drawing.Point(0, 0)
        Me.TBDebug.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TBDebug.Multiline = True
        Me.TBDebug.Name = "TBDebug"
        Me.TBDebug.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBDebug.Size = New System.Drawing.Size(1037, 637)
        Me.TBDebug.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY8)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY8)
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY7)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY7)
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY6)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY6)
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY5)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY5)
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY4)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY4)
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY3)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY3)
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY2)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY2)
        Me.TabPage10.Controls.Add(Me.TB_2216_RLY1)
        Me.TabPage10.Controls.Add(Me.LA_2216_RLY1)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "RELAY TIMES"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TB_2216_RLY8
        '
        Me.TB_2216_RLY8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY8.Location = New System.Drawing.Point(355, 462)
        Me.TB_2216_RLY8.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY8.MaxLength = 5
        Me.TB_2216_RLY8.Name = "TB_2216_RLY8"
        Me.TB_2216_RLY8.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY8.TabIndex = 21
        '
        'LA_2216_RLY8
        '
        Me.LA_2216_RLY8.AutoSize = True
        Me.LA_2216_RLY8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY8.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY8.Location = New System.Drawing.Point(27, 465)
        Me.LA_2216_RLY8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY8.Name = "LA_2216_RLY8"
        Me.LA_2216_RLY8.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY8.TabIndex = 22
        Me.LA_2216_RLY8.Text = "Relay 8 Time (1-65535 Seconds)"
        '
        'TB_2216_RLY7
        '
        Me.TB_2216_RLY7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY7.Location = New System.Drawing.Point(355, 398)
        Me.TB_2216_RLY7.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY7.MaxLength = 5
        Me.TB_2216_RLY7.Name = "TB_2216_RLY7"
        Me.TB_2216_RLY7.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY7.TabIndex = 19
        '
        'LA_2216_RLY7
        '
        Me.LA_2216_RLY7.AutoSize = True
        Me.LA_2216_RLY7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY7.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY7.Location = New System.Drawing.Point(27, 401)
        Me.LA_2216_RLY7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY7.Name = "LA_2216_RLY7"
        Me.LA_2216_RLY7.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY7.TabIndex = 20
        Me.LA_2216_RLY7.Text = "Relay 7 Time (1-65535 Seconds)"
        '
        'TB_2216_RLY6
        '
        Me.TB_2216_RLY6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY6.Location = New System.Drawing.Point(355, 338)
        Me.TB_2216_RLY6.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY6.MaxLength = 5
        Me.TB_2216_RLY6.Name = "TB_2216_RLY6"
        Me.TB_2216_RLY6.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY6.TabIndex = 17
        '
        'LA_2216_RLY6
        '
        Me.LA_2216_RLY6.AutoSize = True
        Me.LA_2216_RLY6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY6.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY6.Location = New System.Drawing.Point(27, 341)
        Me.LA_2216_RLY6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY6.Name = "LA_2216_RLY6"
        Me.LA_2216_RLY6.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY6.TabIndex = 18
        Me.LA_2216_RLY6.Text = "Relay 6 Time (1-65535 Seconds)"
        '
        'TB_2216_RLY5
        '
        Me.TB_2216_RLY5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY5.Location = New System.Drawing.Point(355, 277)
        Me.TB_2216_RLY5.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY5.MaxLength = 5
        Me.TB_2216_RLY5.Name = "TB_2216_RLY5"
        Me.TB_2216_RLY5.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY5.TabIndex = 15
        '
        'LA_2216_RLY5
        '
        Me.LA_2216_RLY5.AutoSize = True
        Me.LA_2216_RLY5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY5.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY5.Location = New System.Drawing.Point(27, 281)
        Me.LA_2216_RLY5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY5.Name = "LA_2216_RLY5"
        Me.LA_2216_RLY5.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY5.TabIndex = 16
        Me.LA_2216_RLY5.Text = "Relay 5 Time (1-65535 Seconds)"
        '
        'TB_2216_RLY4
        '
        Me.TB_2216_RLY4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY4.Location = New System.Drawing.Point(355, 217)
        Me.TB_2216_RLY4.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY4.MaxLength = 5
        Me.TB_2216_RLY4.Name = "TB_2216_RLY4"
        Me.TB_2216_RLY4.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY4.TabIndex = 13
        '
        'LA_2216_RLY4
        '
        Me.LA_2216_RLY4.AutoSize = True
        Me.LA_2216_RLY4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY4.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY4.Location = New System.Drawing.Point(27, 220)
        Me.LA_2216_RLY4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY4.Name = "LA_2216_RLY4"
        Me.LA_2216_RLY4.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY4.TabIndex = 14
        Me.LA_2216_RLY4.Text = "Relay 4 Time (1-65535 Seconds)"
        '
        'TB_2216_RLY3
        '
        Me.TB_2216_RLY3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY3.Location = New System.Drawing.Point(355, 153)
        Me.TB_2216_RLY3.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY3.MaxLength = 5
        Me.TB_2216_RLY3.Name = "TB_2216_RLY3"
        Me.TB_2216_RLY3.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY3.TabIndex = 11
        '
        'LA_2216_RLY3
        '
        Me.LA_2216_RLY3.AutoSize = True
        Me.LA_2216_RLY3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY3.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY3.Location = New System.Drawing.Point(27, 155)
        Me.LA_2216_RLY3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY3.Name = "LA_2216_RLY3"
        Me.LA_2216_RLY3.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY3.TabIndex = 12
        Me.LA_2216_RLY3.Text = "Relay 3 Time (1-65535 Seconds)"
        '
        'TB_2216_RLY2
        '
        Me.TB_2216_RLY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY2.Location = New System.Drawing.Point(355, 94)
        Me.TB_2216_RLY2.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY2.MaxLength = 5
        Me.TB_2216_RLY2.Name = "TB_2216_RLY2"
        Me.TB_2216_RLY2.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY2.TabIndex = 9
        '
        'LA_2216_RLY2
        '
        Me.LA_2216_RLY2.AutoSize = True
        Me.LA_2216_RLY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY2.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY2.Location = New System.Drawing.Point(27, 97)
        Me.LA_2216_RLY2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY2.Name = "LA_2216_RLY2"
        Me.LA_2216_RLY2.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY2.TabIndex = 10
        Me.LA_2216_RLY2.Text = "Relay 2 Time (1-65535 Seconds)"
        '
        'TB_2216_RLY1
        '
        Me.TB_2216_RLY1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TB_2216_RLY1.Location = New System.Drawing.Point(355, 36)
        Me.TB_2216_RLY1.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_2216_RLY1.MaxLength = 5
        Me.TB_2216_RLY1.Name = "TB_2216_RLY1"
        Me.TB_2216_RLY1.Size = New System.Drawing.Size(96, 30)
        Me.TB_2216_RLY1.TabIndex = 7
        '
        'LA_2216_RLY1
        '
        Me.LA_2216_RLY1.AutoSize = True
        Me.LA_2216_RLY1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LA_2216_RLY1.ImageKey = My.Resources.LangRes.Communication
        Me.LA_2216_RLY1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LA_2216_RLY1.Location = New System.Drawing.Point(27, 39)
        Me.LA_2216_RLY1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LA_2216_RLY1.Name = "LA_2216_RLY1"
        Me.LA_2216_RLY1.Size = New System.Drawing.Size(301, 25)
        Me.LA_2216_RLY1.TabIndex = 8
        Me.LA_2216_RLY1.Text = "Relay 1 Time (1-65535 Seconds)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripProgressBar1, Me.infoToolStripStatusLabel, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 657)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1045, 37)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.AutoSize = False
        Me.ToolStripStatusLabel.Image = My.Resources.Resources.Red
        Me.ToolStripStatusLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(80, 32)
        Me.ToolStripStatusLabel.Text = "OFF LINE"
        Me.ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(400, 31)
        '
        'infoToolStripStatusLabel
        '
        Me.infoToolStripStatusLabel.Name = "infoToolStripStatusLabel"
        Me.infoToolStripStatusLabel.Size = New System.Drawing.Size(0, 32)
        Me.infoToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 32)
        '
        'VXSerialPort
        '
        Me.VXSerialPort.BaudRate = 19200
        Me.VXSerialPort.ReadBufferSize = 100000
        Me.VXSerialPort.ReceivedBytesThreshold = 100000
        '
        'datSaveFileDialog
        '
        Me.datSaveFileDialog.Filter = "Data files|*.dat|All files|*.*"
        Me.datSaveFileDialog.Title = My.Resources.LangRes.Communication
        '
        'datOpenFileDialog
        '
        Me.datOpenFileDialog.Filter = "Data files|*.dat|All files|*.*"
        Me.datOpenFileDialog.Title = My.Resources.LangRes.Communication
        '
        'ImageOpenFileDialog
        '
        Me.ImageOpenFileDialog.FileName = "OpenFileDialog1"
        Me.ImageOpenFileDialog.Filter = "Image files|*.bmp|jpeg files|*.jpg|png files|*.png|All files|*.*"
        Me.ImageOpenFileDialog.Title = My.Resources.LangRes.Communication
        '
        'TimRFID
        '
        Me.TimRFID.Interval = 5000
        '
        'mainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 694)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "mainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VX2x02PC"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GB4312Volumes.ResumeLayout(False)
        Me.GB4312Volumes.PerformLayout()
        CType(Me.NUD4312AnnunciationVol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD4312Balance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD4312Mic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD4312SPK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBSETTINGS2.ResumeLayout(False)
        Me.GBSETTINGS2.PerformLayout()
        Me.GB4212Settings.ResumeLayout(False)
        Me.GB4212Settings.PerformLayout()
        CType(Me.NUDLCDContrast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB4212TradeTime.ResumeLayout(False)
        Me.GB4212TradeTime.PerformLayout()
        Me.GB4212DisplayText.ResumeLayout(False)
        Me.GB4212DisplayText.PerformLayout()
        Me.GB4212Codes.ResumeLayout(False)
        Me.GB4212Codes.PerformLayout()
        Me.GB4212Times.ResumeLayout(False)
        Me.GB4212Times.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PBSelectVertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBSelectHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GBRFID.ResumeLayout(False)
        Me.GBRFID.PerformLayout()
        Me.GBEditMode.ResumeLayout(False)
        Me.GBEditMode.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.NUDTransferID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDeviceID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
