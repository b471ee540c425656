<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MasterCode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MasterCode))
        Me.BuStart = New System.Windows.Forms.Button()
        Me.BuCancel = New System.Windows.Forms.Button()
        Me.TBMasterCode = New System.Windows.Forms.TextBox()
        Me.LaMasterCode = New System.Windows.Forms.Label()
        Me.LaFirmwareVersion = New System.Windows.Forms.Label()
        Me.CBFireware = New System.Windows.Forms.ComboBox()
        Me.CBType = New System.Windows.Forms.ComboBox()
        Me.LaType = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BuStart
        '
        Me.BuStart.Location = New System.Drawing.Point(35, 122)
        Me.BuStart.Name = "BuStart"
        Me.BuStart.Size = New System.Drawing.Size(118, 23)
        Me.BuStart.TabIndex = 2
        Me.BuStart.Text = "Start"
        Me.BuStart.UseVisualStyleBackColor = True
        '
        'BuCancel
        '
        Me.BuCancel.Location = New System.Drawing.Point(204, 122)
        Me.BuCancel.Name = "BuCancel"
        Me.BuCancel.Size = New System.Drawing.Size(118, 23)
        Me.BuCancel.TabIndex = 1
        Me.BuCancel.Text = "Cancel"
        Me.BuCancel.UseVisualStyleBackColor = True
        '
        'TBMasterCode
        '
        Me.TBMasterCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBMasterCode.Location = New System.Drawing.Point(243, 6)
        Me.TBMasterCode.MaxLength = 6
        Me.TBMasterCode.Name = "TBMasterCode"
        Me.TBMasterCode.Size = New System.Drawing.Size(101, 31)
        Me.TBMasterCode.TabIndex = 0
        '
        'LaMasterCode
        '
        Me.LaMasterCode.AutoSize = True
        Me.LaMasterCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaMasterCode.Location = New System.Drawing.Point(12, 9)
        Me.LaMasterCode.Name = "LaMasterCode"
        Me.LaMasterCode.Size = New System.Drawing.Size(166, 25)
        Me.LaMasterCode.TabIndex = 3
        Me.LaMasterCode.Text = "MASTER CODE"
        '
        'LaFirmwareVersion
        '
        Me.LaFirmwareVersion.AutoSize = True
        Me.LaFirmwareVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaFirmwareVersion.Location = New System.Drawing.Point(12, 81)
        Me.LaFirmwareVersion.Name = "LaFirmwareVersion"
        Me.LaFirmwareVersion.Size = New System.Drawing.Size(225, 25)
        Me.LaFirmwareVersion.TabIndex = 4
        Me.LaFirmwareVersion.Text = "FIRMWARE VERSION"
        '
        'CBFireware
        '
        Me.CBFireware.FormattingEnabled = True
        Me.CBFireware.Location = New System.Drawing.Point(243, 81)
        Me.CBFireware.Name = "CBFireware"
        Me.CBFireware.Size = New System.Drawing.Size(101, 21)
        Me.CBFireware.TabIndex = 5
        '
        'CBType
        '
        Me.CBType.FormattingEnabled = True
        Me.CBType.Items.AddRange(New Object() {"5.7 and higher", "5.0 to 5.6", "4.9 and lower"})
        Me.CBType.Location = New System.Drawing.Point(243, 46)
        Me.CBType.Name = "CBType"
        Me.CBType.Size = New System.Drawing.Size(101, 21)
        Me.CBType.TabIndex = 7
        '
        'LaType
        '
        Me.LaType.AutoSize = True
        Me.LaType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaType.Location = New System.Drawing.Point(12, 46)
        Me.LaType.Name = "LaType"
        Me.LaType.Size = New System.Drawing.Size(179, 25)
        Me.LaType.TabIndex = 6
        Me.LaType.Text = "CONNECTED TO"
        '
        'MasterCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(366, 157)
        Me.Controls.Add(Me.CBType)
        Me.Controls.Add(Me.LaType)
        Me.Controls.Add(Me.CBFireware)
        Me.Controls.Add(Me.LaFirmwareVersion)
        Me.Controls.Add(Me.LaMasterCode)
        Me.Controls.Add(Me.TBMasterCode)
        Me.Controls.Add(Me.BuCancel)
        Me.Controls.Add(Me.BuStart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MasterCode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MasterCode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BuStart As System.Windows.Forms.Button
    Friend WithEvents BuCancel As System.Windows.Forms.Button
    Friend WithEvents TBMasterCode As System.Windows.Forms.TextBox
    Friend WithEvents LaMasterCode As System.Windows.Forms.Label
    Friend WithEvents LaFirmwareVersion As System.Windows.Forms.Label
    Friend WithEvents CBFireware As System.Windows.Forms.ComboBox
    Friend WithEvents CBType As System.Windows.Forms.ComboBox
    Friend WithEvents LaType As System.Windows.Forms.Label
End Class
