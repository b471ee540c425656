Partial Class mainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TimRFID As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents StartAptAutoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CB4212LockCommand As System.Windows.Forms.ComboBox
    Friend WithEvents La4212LockCommand As System.Windows.Forms.Label
    Friend WithEvents TB4212CallingTime As System.Windows.Forms.TextBox
    Friend WithEvents La4212CallingTime As System.Windows.Forms.Label
    Friend WithEvents GB4212TradeTime As System.Windows.Forms.GroupBox
    Friend WithEvents GB4212DisplayText As System.Windows.Forms.GroupBox
    Friend WithEvents GB4212Codes As System.Windows.Forms.GroupBox
    Friend WithEvents GB4212Times As System.Windows.Forms.GroupBox
    Friend WithEvents LaSpeech4212 As System.Windows.Forms.Label
    Friend WithEvents GBSETTINGS2 As System.Windows.Forms.GroupBox
    Friend WithEvents GB4212Settings As System.Windows.Forms.GroupBox
    Friend WithEvents mnu4312 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CB4312TradeEnable As System.Windows.Forms.CheckBox
    Friend WithEvents CB4312TimeFormat As System.Windows.Forms.ComboBox
    Friend WithEvents La4312TimeFormat As System.Windows.Forms.Label
    Friend WithEvents CB4312DST As System.Windows.Forms.CheckBox
    Friend WithEvents GB4312Volumes As System.Windows.Forms.GroupBox
    Friend WithEvents La4312Speaker As System.Windows.Forms.Label
    Friend WithEvents La4312Mic As System.Windows.Forms.Label
    Friend WithEvents La4312Balance As System.Windows.Forms.Label
    Friend WithEvents TB4312BellUser As System.Windows.Forms.TextBox
    Friend WithEvents La4312BellUser As System.Windows.Forms.Label
    Friend WithEvents NUD4312AnnunciationVol As System.Windows.Forms.NumericUpDown
    Friend WithEvents La4312AnnunciationVol As System.Windows.Forms.Label
    Friend WithEvents NUD4312Balance As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD4312Mic As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD4312SPK As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBLeadingZeroApt As System.Windows.Forms.CheckBox
    Friend WithEvents NUDLCDContrast As System.Windows.Forms.NumericUpDown
    Friend WithEvents LaLCDContrast As System.Windows.Forms.Label
    Friend WithEvents mnuCST2210 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CBIsolation As System.Windows.Forms.CheckBox
    Friend WithEvents LaIsolation As System.Windows.Forms.Label
    Friend WithEvents CBDisableDoorCalls As System.Windows.Forms.CheckBox
    Friend WithEvents LaDisableDoorCalls As System.Windows.Forms.Label
    Friend WithEvents NUDTransferID As System.Windows.Forms.NumericUpDown
    Friend WithEvents LaTransferID As System.Windows.Forms.Label
    Friend WithEvents NUDDeviceID As System.Windows.Forms.NumericUpDown
    Friend WithEvents LaDeviceID As System.Windows.Forms.Label
    Friend WithEvents Bu2210DateTime As System.Windows.Forms.Button
    Friend WithEvents MergeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MergeFromLine As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCST2210500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCST2210998 As System.Windows.Forms.ToolStripMenuItem

End Class
