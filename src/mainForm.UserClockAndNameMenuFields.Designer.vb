Partial Class mainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents CBCodeUser5 As System.Windows.Forms.ComboBox
    Friend WithEvents CBCodeUser4 As System.Windows.Forms.ComboBox
    Friend WithEvents CBCodeUser3 As System.Windows.Forms.ComboBox
    Friend WithEvents CBCodeUser2 As System.Windows.Forms.ComboBox
    Friend WithEvents CBCodeUser1 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser9 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser8 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser7 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser6 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser5 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser4 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser3 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser2 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser1 As System.Windows.Forms.ComboBox
    Friend WithEvents CBProxUser0 As System.Windows.Forms.ComboBox
    Friend WithEvents LaProxUserName As System.Windows.Forms.Label
    Friend WithEvents BuCheckTime As System.Windows.Forms.Button
    Friend WithEvents BuSetTime As System.Windows.Forms.Button
    Friend WithEvents LaPresentCard As System.Windows.Forms.Label
    Friend WithEvents LaFobBytes As System.Windows.Forms.Label
    Friend WithEvents CBFobBytes As System.Windows.Forms.ComboBox
    Friend WithEvents LaWiegand As System.Windows.Forms.Label
    Friend WithEvents CBWiegand As System.Windows.Forms.ComboBox
    Friend WithEvents CBRFID As System.Windows.Forms.CheckBox
    Friend WithEvents CBHome2 As System.Windows.Forms.CheckBox
    Friend WithEvents TBProxAccessCode0 As System.Windows.Forms.TextBox
    Friend WithEvents LaCode As System.Windows.Forms.Label
    Friend WithEvents TBProxAccessCode9 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode8 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode7 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode6 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode5 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode4 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode3 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode2 As System.Windows.Forms.TextBox
    Friend WithEvents TBProxAccessCode1 As System.Windows.Forms.TextBox
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNameAutofillFromMem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMemFromName As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuNameAutoFillToMem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToMemName As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuNameAutoFillText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextName As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents mnuNameAutofillStart As System.Windows.Forms.ToolStripMenuItem
End Class
