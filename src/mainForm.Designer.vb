Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'mnuOR3
        '
        Me.mnuOR3.Size = New System.Drawing.Size(89, 24)
        Me.mnuOR3.Text = "3."
        '
        'mnuOR4
        '
        Me.mnuOR4.Name = "mnuOR4"
        Me.mnuOR4.Size = New System.Drawing.Size(89, 24)
        Me.mnuOR4.Text = "4."
        '
        'mnuOR5
        '
        Me.mnuOR5.Name = "mnuOR5"
        Me.mnuOR5.Size = New System.Drawing.Size(89, 24)
        Me.mnuOR5.Text = "5."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'SaveBlockToolStripMenuItem
        '
        Me.SaveBlockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlockIDToolStripMenuItem2, Me.StripAwayAptLettersToolStripMenuItem, Me.SaveBlockAsToolStripMenuItem1})
        Me.SaveBlockToolStripMenuItem.Name = "SaveBlockToolStripMenuItem"
        Me.SaveBlockToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.SaveBlockToolStripMenuItem.Text = "Save Block As"
        '
        'BlockIDToolStripMenuItem2
        '
        Me.BlockIDToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripBlockSave})
        Me.BlockIDToolStripMenuItem2.Name = "BlockIDToolStripMenuItem2"
        Me.BlockIDToolStripMenuItem2.Size = New System.Drawing.Size(225, 24)
        Me.BlockIDToolStripMenuItem2.Text = "Block ID"
        '
        'ToolStripBlockSave
        '
        Me.ToolStripBlockSave.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.ToolStripBlockSave.Name = "ToolStripBlockSave"
        Me.ToolStripBlockSave.Size = New System.Drawing.Size(121, 28)
        Me.ToolStripBlockSave.Text = "0"
        '
        'StripAwayAptLettersToolStripMenuItem
        '
        Me.StripAwayAptLettersToolStripMenuItem.Name = "StripAwayAptLettersToolStripMenuItem"
        Me.StripAwayAptLettersToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.StripAwayAptLettersToolStripMenuItem.Text = "Strip Away Apt Letters"
        '
        'SaveBlockAsToolStripMenuItem1
        '
        Me.SaveBlockAsToolStripMenuItem1.Name = "SaveBlockAsToolStripMenuItem1"
        Me.SaveBlockAsToolStripMenuItem1.Size = New System.Drawing.Size(225, 24)
        Me.SaveBlockAsToolStripMenuItem1.Text = "Save As"
        '
        'MergeToolStripMenuItem
        '
        Me.MergeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.MergeToolStripMenuItem.Name = "MergeToolStripMenuItem"
        Me.MergeToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.MergeToolStripMenuItem.Text = "Merge"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MergeFromLine})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(206, 24)
        Me.ToolStripMenuItem1.Text = "Start Merge At Line"
        '
        'MergeFromLine
        '
        Me.MergeFromLine.Name = "MergeFromLine"
        Me.MergeFromLine.Size = New System.Drawing.Size(121, 28)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(206, 24)
        Me.ToolStripMenuItem2.Text = "Merge"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ImportOldDatToolStripMenuItem
        '
        Me.ImportOldDatToolStripMenuItem.Name = "ImportOldDatToolStripMenuItem"
        Me.ImportOldDatToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.ImportOldDatToolStripMenuItem.Text = "Import old dat"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'mnuSystem
        '
        Me.mnuSystem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu2202, Me.mnuVX2300, Me.mnu4212, Me.mnu4312, Me.mnu4283, Me.mnu4384, Me.mnuUIM138, Me.mnu2216, Me.mnu2216R1, Me.mnuCST2210, Me.mnuCST2310})
        Me.mnuSystem.Name = "mnuSystem"
        Me.mnuSystem.Size = New System.Drawing.Size(68, 24)
        Me.mnuSystem.Text = "System"
        '
        'mnu2202
        '
        Me.mnu2202.Name = "mnu2202"
        Me.mnu2202.Size = New System.Drawing.Size(248, 24)
        Me.mnu2202.Text = "VX2200 Alpha Display"
        '
        'mnuVX2300
        '
        Me.mnuVX2300.Name = "mnuVX2300"
        Me.mnuVX2300.Size = New System.Drawing.Size(248, 24)
        Me.mnuVX2300.Text = "4302"
        '
        'mnu4212
        '
        Me.mnu4212.Name = "mnu4212"
        Me.mnu4212.Size = New System.Drawing.Size(248, 24)
        Me.mnu4212.Text = "VX2200 Graphical Display"
        '
        'mnu4312
        '
        Me.mnu4312.Name = "mnu4312"
        Me.mnu4312.Size = New System.Drawing.Size(248, 24)
        Me.mnu4312.Text = "4312"
        '
        'mnu4283
        '
        Me.mnu4283.Name = "mnu4283"
        Me.mnu4283.Size = New System.Drawing.Size(248, 24)
        Me.mnu4283.Text = "4284X / 4204X"
        '
        'mnu4384
        '
        Me.mnu4384.Name = "mnu4384"
        Me.mnu4384.Size = New System.Drawing.Size(248, 24)
        Me.mnu4384.Text = "4384X / 4304X"
        '
        'mnuUIM138
        '
        Me.mnuUIM138.Name = "mnuUIM138"
        Me.mnuUIM138.Size = New System.Drawing.Size(248, 24)
        Me.mnuUIM138.Text = "UIM-138"
        '
        'mnu2216
        '
        Me.mnu2216.Name = "mnu2216"
        Me.mnu2216.Size = New System.Drawing.Size(248, 24)
        Me.mnu2216.Text = "2216"
        '
        'mnu2216R1
        '
        Me.mnu2216R1.Name = "mnu2216R1"
        Me.mnu2216R1.Size = New System.Drawing.Size(248, 24)
        Me.mnu2216R1.Text = "2216 R1 / 2816"
        '
        'mnuCST2210
        '
        Me.mnuCST2210.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemCST2210500, Me.ToolStripMenuItemCST2210998})
        Me.mnuCST2210.Name = "mnuCST2210"
        Me.mnuCST2210.Size = New System.Drawing.Size(248, 24)
        Me.mnuCST2210.Text = "CST2210"
        '
        'ToolStripMenuItemCST2210500
        '
        Me.ToolStripMenuItemCST2210500.Checked = True
        Me.ToolStripMenuItemCST2210500.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItemCST2210500.Name = "ToolStripMenuItemCST2210500"
        Me.ToolStripMenuItemCST2210500.Size = New System.Drawing.Size(152, 24)
        Me.ToolStripMenuItemCST2210500.Text = "500"
        '
        'ToolStripMenuItemCST2210998
        '
        Me.ToolStripMenuItemCST2210998.Name = "ToolStripMenuItemCST2210998"
        Me.ToolStripMenuItemCST2210998.Size = New System.Drawing.Size(152, 24)
        Me.ToolStripMenuItemCST2210998.Text = "998"
        '
        'mnuCST2310
        '
        Me.mnuCST2310.Name = "mnuCST2310"
        Me.mnuCST2310.Size = New System.Drawing.Size(248, 24)
        Me.mnuCST2310.Text = "CST2310"
        '
        'DownloadToolStripMenuItem
        '
        Me.DownloadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDownloadAll, Me.mnuDownloadApartments, Me.mnuDownloadCodes, Me.mnuDownloadProx, Me.mnuDownloadCodesProx, Me.mnuDownloadLogo, Me.DownloadInternalProxToolStripMenuItem})
        Me.DownloadToolStripMenuItem.Name = "DownloadToolStripMenuItem"
        Me.DownloadToolStripMenuItem.Size = New System.Drawing.Size(90, 24)
        Me.DownloadToolStripMenuItem.Text = "Download"
        '
        'mnuDownloadAll
        '
        Me.mnuDownloadAll.Name = "mnuDownloadAll"
        Me.mnuDownloadAll.Size = New System.Drawing.Size(234, 24)
        Me.mnuDownloadAll.Text = "Download All"
        '
        'mnuDownloadApartments
        '
        Me.mnuDownloadApartments.Name = "mnuDownloadApartments"
        Me.mnuDownloadApartments.Size = New System.Drawing.Size(234, 24)
        Me.mnuDownloadApartments.Text = "Download Apartments"
        '
        'mnuDownloadCodes
        '
        Me.mnuDownloadCodes.Name = "mnuDownloadCodes"
        Me.mnuDownloadCodes.Size = New System.Drawing.Size(234, 24)
        Me.mnuDownloadCodes.Text = "Download Codes"
        '
        'mnuDownloadProx
        '
        Me.mnuDownloadProx.Name = "mnuDownloadProx"
        Me.mnuDownloadProx.Size = New System.Drawing.Size(234, 24)
        Me.mnuDownloadProx.Text = "Download Prox"
        '
        'mnuDownloadCodesProx
        '
        Me.mnuDownloadCodesProx.Name = "mnuDownloadCodesProx"
        Me.mnuDownloadCodesProx.Size = New System.Drawing.Size(234, 24)
        Me.mnuDownloadCodesProx.Text = "Download Codes+Prox"
        '
        'mnuDownloadLogo
        '
        Me.mnuDownloadLogo.Name = "mnuDownloadLogo"
        Me.mnuDownloadLogo.Size = New System.Drawing.Size(234, 24)
        Me.mnuDownloadLogo.Text = "Download Logo"
        '
        'DownloadInternalProxToolStripMenuItem
        '
        Me.DownloadInternalProxToolStripMenuItem.Name = "DownloadInternalProxToolStripMenuItem"
        Me.DownloadInternalProxToolStripMenuItem.Size = New System.Drawing.Size(234, 24)
        Me.DownloadInternalProxToolStripMenuItem.Text = "Download Internal Prox"
        Me.DownloadInternalProxToolStripMenuItem.Visible = False
        '
        'UploadToolStripMenuItem
        '
        Me.UploadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadAllToolStripMenuItem, Me.UploadOnlyBlockToolStripMenuItem, Me.mnuUploadApartments, Me.mnuUploadProx, Me.mnuUploadCode, Me.mnuUploadCodeProx, Me.mnuUploadLogo, Me.SpeedToolStripMenuItem})
        Me.UploadToolStripMenuItem.Name = "UploadToolStripMenuItem"
        Me.UploadToolStripMenuItem.Size = New System.Drawing.Size(70, 24)
        Me.UploadToolStripMenuItem.Text = "Upload"
        '
        'UploadAllToolStripMenuItem
        '
        Me.UploadAllToolStripMenuItem.Name = "UploadAllToolStripMenuItem"
        Me.UploadAllToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.UploadAllToolStripMenuItem.Text = "Upload All"
        '
        'UploadOnlyBlockToolStripMenuItem
        '
        Me.UploadOnlyBlockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripBlockNumber, Me.RemoveLettersToolStripMenuItem, Me.UploadToolStripMenuItem1})
        Me.UploadOnlyBlockToolStripMenuItem.Name = "UploadOnlyBlockToolStripMenuItem"
        Me.UploadOnlyBlockToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.UploadOnlyBlockToolStripMenuItem.Text = "Upload only Block"
        '
        'ToolStripBlockNumber
        '
        Me.ToolStripBlockNumber.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ToolStripBlockNumber.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ToolStripBlockNumber.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.ToolStripBlockNumber.Name = "ToolStripBlockNumber"
        Me.ToolStripBlockNumber.Size = New System.Drawing.Size(121, 28)
        Me.ToolStripBlockNumber.Text = "1"
        '
        'RemoveLettersToolStripMenuItem
        '
        Me.RemoveLettersToolStripMenuItem.Name = "RemoveLettersToolStripMenuItem"
        Me.RemoveLettersToolStripMenuItem.Size = New System.Drawing.Size(181, 24)
        Me.RemoveLettersToolStripMenuItem.Text = "Remove Letters"
        '
        'UploadToolStripMenuItem1
        '
        Me.UploadToolStripMenuItem1.Name = "UploadToolStripMenuItem1"
        Me.UploadToolStripMenuItem1.Size = New System.Drawing.Size(181, 24)
        Me.UploadToolStripMenuItem1.Text = "Upload"
        '
        'mnuUploadApartments
        '
        Me.mnuUploadApartments.Name = "mnuUploadApartments"
        Me.mnuUploadApartments.Size = New System.Drawing.Size(208, 24)
        Me.mnuUploadApartments.Text = "Upload Apartments"
        '
        'mnuUploadProx
        '
        Me.mnuUploadProx.Name = "mnuUploadProx"
        Me.mnuUploadProx.Size = New System.Drawing.Size(208, 24)
        Me.mnuUploadProx.Text = "Upload Prox"
        Me.mnuUploadProx.Visible = False
        '
        'mnuUploadCode
        '
        Me.mnuUploadCode.Name = "mnuUploadCode"
        Me.mnuUploadCode.Size = New System.Drawing.Size(208, 24)
        Me.mnuUploadCode.Text = "Upload Code"
        Me.mnuUploadCode.Visible = False
        '
        'mnuUploadCodeProx
        '
        Me.mnuUploadCodeProx.Name = "mnuUploadCodeProx"
        Me.mnuUploadCodeProx.Size = New System.Drawing.Size(208, 24)
        Me.mnuUploadCodeProx.Text = "Upload Code+Prox"
        '
        'mnuUploadLogo
        '
        Me.mnuUploadLogo.Name = "mnuUploadLogo"
        Me.mnuUploadLogo.Size = New System.Drawing.Size(208, 24)
        Me.mnuUploadLogo.Text = "Upload Logo"
        Me.mnuUploadLogo.Visible = False
        '
        'SpeedToolStripMenuItem
        '
        Me.SpeedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadSpeed})
        Me.SpeedToolStripMenuItem.Name = "SpeedToolStripMenuItem"
        Me.SpeedToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.SpeedToolStripMenuItem.Text = "Speed"
        '
        'UploadSpeed
        '
        Me.UploadSpeed.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.UploadSpeed.Name = "UploadSpeed"
        Me.UploadSpeed.Size = New System.Drawing.Size(121, 28)
        Me.UploadSpeed.Text = "1"
        '
        'SortToolStripMenuItem
        '
        Me.SortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ByNameToolStripMenuItem, Me.ByApartmentNoToolStripMenuItem})
        Me.SortToolStripMenuItem.Name = "SortToolStripMenuItem"
        Me.SortToolStripMenuItem.Size = New System.Drawing.Size(48, 24)
        Me.SortToolStripMenuItem.Text = "Sort"
        '
        'ByNameToolStripMenuItem
        '
        Me.ByNameToolStripMenuItem.Name = "ByNameToolStripMenuItem"
        Me.ByNameToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.ByNameToolStripMenuItem.Text = "By Name"
        '
        'ByApartmentNoToolStripMenuItem
        '
        Me.ByApartmentNoToolStripMenuItem.Name = "ByApartmentNoToolStripMenuItem"
        Me.ByApartmentNoToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.ByApartmentNoToolStripMenuItem.Text = "By Apartment No"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.ItalianoToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(86, 24)
        Me.LanguageToolStripMenuItem.Text = "Language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Checked = True
        Me.EnglishToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(128, 24)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'ItalianoToolStripMenuItem
        '
        Me.ItalianoToolStripMenuItem.Name = "ItalianoToolStripMenuItem"
        Me.ItalianoToolStripMenuItem.Size = New System.Drawing.Size(128, 24)
        Me.ItalianoToolStripMenuItem.Text = "Italiano"
        '
        'mnuAutoFillName
        '
        Me.mnuAutoFillName.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApartmentNoToolStripMenuItem, Me.PhoneIDToolStripMenuItem, Me.BlockIDToolStripMenuItem, Me.NameToolStripMenuItem, Me.FloorToolStripMenuItem})
        Me.mnuAutoFillName.Name = "mnuAutoFillName"
        Me.mnuAutoFillName.Size = New System.Drawing.Size(76, 24)
        Me.mnuAutoFillName.Text = "Auto Fill"
        '
        'ApartmentNoToolStripMenuItem
        '
        Me.ApartmentNoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromMemToolStripMenuItem, Me.ToMemToolStripMenuItem, Me.FromAptToolStripMenuItem, Me.OddsOrEvensOnlyToolStripMenuItem, Me.StartAptAutoToolStripMenuItem2})
        Me.ApartmentNoToolStripMenuItem.Name = "ApartmentNoToolStripMenuItem"
        Me.ApartmentNoToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.ApartmentNoToolStripMenuItem.Text = "Apartment No"
        '
        'FromMemToolStripMenuItem
        '
        Me.FromMemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromMemApt})
        Me.FromMemToolStripMenuItem.Name = "FromMemToolStripMenuItem"
        Me.FromMemToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.FromMemToolStripMenuItem.Text = "From Mem."
        '
        'FromMemApt
        '
        Me.FromMemApt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FromMemApt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FromMemApt.Name = "FromMemApt"
        Me.FromMemApt.Size = New System.Drawing.Size(121, 28)
        '
        'ToMemToolStripMenuItem
        '
        Me.ToMemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToMemApt})
        Me.ToMemToolStripMenuItem.Name = "ToMemToolStripMenuItem"
        Me.ToMemToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.ToMemToolStripMenuItem.Text = "To Mem."
        '
        'ToMemApt
        '
        Me.ToMemApt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ToMemApt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ToMemApt.Name = "ToMemApt"
        Me.ToMemApt.Size = New System.Drawing.Size(121, 28)
        '
        'FromAptToolStripMenuItem
        '
        Me.FromAptToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromAptNo})
        Me.FromAptToolStripMenuItem.Name = "FromAptToolStripMenuItem"
        Me.FromAptToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.FromAptToolStripMenuItem.Text = "From Apt No."
        '
        'FromAptNo
        '
        Me.FromAptNo.MaxLength = 8
        Me.FromAptNo.Name = "FromAptNo"
        Me.FromAptNo.Size = New System.Drawing.Size(100, 27)
        Me.FromAptNo.ToolTipText = "e.g. preffix A = $A1, Suffix A = 1$A"
        '
        'OddsOrEvensOnlyToolStripMenuItem
        '
        Me.OddsOrEvensOnlyToolStripMenuItem.Name = "OddsOrEvensOnlyToolStripMenuItem"
        Me.OddsOrEvensOnlyToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.OddsOrEvensOnlyToolStripMenuItem.Text = "Odds or Evens only"
        '
        'StartAptAutoToolStripMenuItem2
        '
        Me.StartAptAutoToolStripMenuItem2.Name = "StartAptAutoToolStripMenuItem2"
        Me.StartAptAutoToolStripMenuItem2.Size = New System.Drawing.Size(204, 24)
        Me.StartAptAutoToolStripMenuItem2.Text = "Start"
        '
        'PhoneIDToolStripMenuItem
        '
        Me.PhoneIDToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromMemToolStripMenuItem1, Me.ToMemToolStripMenuItem1, Me.FirstID, Me.StartIDFillToolStripMenuItem3})
        Me.PhoneIDToolStripMenuItem.Name = "PhoneIDToolStripMenuItem"
        Me.PhoneIDToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.PhoneIDToolStripMenuItem.Text = "Phone ID"
        '
        'FromMemToolStripMenuItem1
        '
        Me.FromMemToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromMemID})
        Me.FromMemToolStripMenuItem1.Name = "FromMemToolStripMenuItem1"
        Me.FromMemToolStripMenuItem1.Size = New System.Drawing.Size(169, 24)
        Me.FromMemToolStripMenuItem1.Text = "From Mem."
        '
        'FromMemID
        '
        Me.FromMemID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FromMemID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FromMemID.Name = "FromMemID"
        Me.FromMemID.Size = New System.Drawing.Size(121, 28)
        '
        'ToMemToolStripMenuItem1
        '
        Me.ToMemToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToMemID})
        Me.ToMemToolStripMenuItem1.Name = "ToMemToolStripMenuItem1"
        Me.ToMemToolStripMenuItem1.Size = New System.Drawing.Size(169, 24)
        Me.ToMemToolStripMenuItem1.Text = "To Mem."
        '
        'ToMemID
        '
        Me.ToMemID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ToMemID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ToMemID.Name = "ToMemID"
        Me.ToMemID.Size = New System.Drawing.Size(121, 28)
        '
        'FirstID
        '
        Me.FirstID.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstPhoneID})
        Me.FirstID.Name = "FirstID"
        Me.FirstID.Size = New System.Drawing.Size(169, 24)
        Me.FirstID.Text = "First Phone ID"
        '
        'FirstPhoneID
        '
        Me.FirstPhoneID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FirstPhoneID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FirstPhoneID.Name = "FirstPhoneID"
        Me.FirstPhoneID.Size = New System.Drawing.Size(121, 28)
        '
        'StartIDFillToolStripMenuItem3
        '
        Me.StartIDFillToolStripMenuItem3.Name = "StartIDFillToolStripMenuItem3"
        Me.StartIDFillToolStripMenuItem3.Size = New System.Drawing.Size(169, 24)
        Me.StartIDFillToolStripMenuItem3.Text = "Start"
        '
        'BlockIDToolStripMenuItem
        '
        Me.BlockIDToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromMemToolStripMenuItem2, Me.ToMemoToolStripMenuItem, Me.BlockIDToolStripMenuItem1, Me.StartBlockFillToolStripMenuItem4})
        Me.BlockIDToolStripMenuItem.Name = "BlockIDToolStripMenuItem"
        Me.BlockIDToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.BlockIDToolStripMenuItem.Text = "Block ID"
        '
        'FromMemToolStripMenuItem2
        '
        Me.FromMemToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromMemBlock})
        Me.FromMemToolStripMenuItem2.Name = "FromMemToolStripMenuItem2"
        Me.FromMemToolStripMenuItem2.Size = New System.Drawing.Size(153, 24)
        Me.FromMemToolStripMenuItem2.Text = "From Mem."
        '
        'FromMemBlock
        '
        Me.FromMemBlock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FromMemBlock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FromMemBlock.Name = "FromMemBlock"
        Me.FromMemBlock.Size = New System.Drawing.Size(121, 28)
        '
        'ToMemoToolStripMenuItem
        '
        Me.ToMemoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToMemBlock})
        Me.ToMemoToolStripMenuItem.Name = "ToMemoToolStripMenuItem"
        Me.ToMemoToolStripMenuItem.Size = New System.Drawing.Size(153, 24)
        Me.ToMemoToolStripMenuItem.Text = "To Memo."
        '
        'ToMemBlock
        '
        Me.ToMemBlock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ToMemBlock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ToMemBlock.Name = "ToMemBlock"
        Me.ToMemBlock.Size = New System.Drawing.Size(121, 28)
        '
        'BlockIDToolStripMenuItem1
        '
        Me.BlockIDToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoBlockID})
        Me.BlockIDToolStripMenuItem1.Name = "BlockIDToolStripMenuItem1"
        Me.BlockIDToolStripMenuItem1.Size = New System.Drawing.Size(153, 24)
        Me.BlockIDToolStripMenuItem1.Text = "Block ID"
        '
        'AutoBlockID
        '
        Me.AutoBlockID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.AutoBlockID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.AutoBlockID.Name = "AutoBlockID"
        Me.AutoBlockID.Size = New System.Drawing.Size(121, 28)
        '
        'StartBlockFillToolStripMenuItem4
        '
        Me.StartBlockFillToolStripMenuItem4.Name = "StartBlockFillToolStripMenuItem4"
        Me.StartBlockFillToolStripMenuItem4.Size = New System.Drawing.Size(153, 24)
        Me.StartBlockFillToolStripMenuItem4.Text = "Start"
        '
        'NameToolStripMenuItem
        '
        Me.NameToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNameAutofillFromMem, Me.mnuNameAutoFillToMem, Me.mnuNameAutoFillText, Me.mnuNameAutofillStart})
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.NameToolStripMenuItem.Text = "Name"
        '
        'mnuNameAutofillFromMem
        '
        Me.mnuNameAutofillFromMem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMemFromName})
        Me.mnuNameAutofillFromMem.Name = "mnuNameAutofillFromMem"
        Me.mnuNameAutofillFromMem.Size = New System.Drawing.Size(150, 24)
        Me.mnuNameAutofillFromMem.Text = "From Mem"
        '
        'mnuMemFromName
        '
        Me.mnuMemFromName.Name = "mnuMemFromName"
        Me.mnuMemFromName.Size = New System.Drawing.Size(121, 28)
        '
        'mnuNameAutoFillToMem
        '
        Me.mnuNameAutoFillToMem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToMemName})
        Me.mnuNameAutoFillToMem.Name = "mnuNameAutoFillToMem"
        Me.mnuNameAutoFillToMem.Size = New System.Drawing.Size(150, 24)
        Me.mnuNameAutoFillToMem.Text = "To Mem"
        '
        'mnuToMemName
        '
        Me.mnuToMemName.Name = "mnuToMemName"
        Me.mnuToMemName.Size = New System.Drawing.Size(121, 28)
        '
        'mnuNameAutoFillText
        '
        Me.mnuNameAutoFillText.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTextName})
        Me.mnuNameAutoFillText.Name = "mnuNameAutoFillText"
        Me.mnuNameAutoFillText.Size = New System.Drawing.Size(150, 24)
        Me.mnuNameAutoFillText.Text = "Text"
        '
        'mnuTextName
        '
        Me.mnuTextName.Name = "mnuTextName"
        Me.mnuTextName.Size = New System.Drawing.Size(100, 27)
        Me.mnuTextName.ToolTipText = "Include apartment number add #, e.g. Apt # = Apt 100 if apt number field = 100."
        '
        'mnuNameAutofillStart
        '
        Me.mnuNameAutofillStart.Name = "mnuNameAutofillStart"
        Me.mnuNameAutofillStart.Size = New System.Drawing.Size(150, 24)
        Me.mnuNameAutofillStart.Text = "Start"
        '
        'FloorToolStripMenuItem
        '
        Me.FloorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromMemToolStripMenuItem3, Me.ToMemToolStripMenuItem2, Me.FloorToolStripMenuItem1, Me.StartFloorFillToolStripMenuItem})
        Me.FloorToolStripMenuItem.Name = "FloorToolStripMenuItem"
        Me.FloorToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.FloorToolStripMenuItem.Text = "Floor"
        '
        'FromMemToolStripMenuItem3
        '
        Me.FromMemToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CBFloorAutoFrom})
        Me.FromMemToolStripMenuItem3.Name = "FromMemToolStripMenuItem3"
        Me.FromMemToolStripMenuItem3.Size = New System.Drawing.Size(153, 24)
        Me.FromMemToolStripMenuItem3.Text = "From Mem."
        '
        'CBFloorAutoFrom
        '
        Me.CBFloorAutoFrom.Name = "CBFloorAutoFrom"
        Me.CBFloorAutoFrom.Size = New System.Drawing.Size(121, 28)
        '
        'ToMemToolStripMenuItem2
        '
        Me.ToMemToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CBFloorAutoTo})
        Me.ToMemToolStripMenuItem2.Name = "ToMemToolStripMenuItem2"
        Me.ToMemToolStripMenuItem2.Size = New System.Drawing.Size(153, 24)
        Me.ToMemToolStripMenuItem2.Text = "To Mem."
        '
        'CBFloorAutoTo
        '
        Me.CBFloorAutoTo.Name = "CBFloorAutoTo"
        Me.CBFloorAutoTo.Size = New System.Drawing.Size(121, 28)
        '
        'FloorToolStripMenuItem1
        '
        Me.FloorToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CBFloorAutoNo})
        Me.FloorToolStripMenuItem1.Name = "FloorToolStripMenuItem1"
        Me.FloorToolStripMenuItem1.Size = New System.Drawing.Size(153, 24)
        Me.FloorToolStripMenuItem1.Text = "Floor"
        '
        'CBFloorAutoNo
        '
        Me.CBFloorAutoNo.MaxLength = 3
        Me.CBFloorAutoNo.Name = "CBFloorAutoNo"
        Me.CBFloorAutoNo.Size = New System.Drawing.Size(121, 28)
        '
        'StartFloorFillToolStripMenuItem
        '
        Me.StartFloorFillToolStripMenuItem.Name = "StartFloorFillToolStripMenuItem"
        Me.StartFloorFillToolStripMenuItem.Size = New System.Drawing.Size(153, 24)
        Me.StartFloorFillToolStripMenuItem.Text = "Start"
        '
        'mnuComms
        '
        Me.mnuComms.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPort, Me.mnuRefreshList, Me.mnuCheckConnection, Me.mnuManuallyConnect})
        Me.mnuComms.Name = "mnuComms"
        Me.mnuComms.Size = New System.Drawing.Size(126, 24)
        Me.mnuComms.Text = "Communication"
        '
        'mnuPort
        '
        Me.mnuPort.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPortList})
        Me.mnuPort.Name = "mnuPort"
        Me.mnuPort.Size = New System.Drawing.Size(194, 24)
        Me.mnuPort.Text = "Port"
        '
        'mnuPortList
        '
        Me.mnuPortList.Name = "mnuPortList"
        Me.mnuPortList.Size = New System.Drawing.Size(121, 28)
        Me.mnuPortList.Text = "Communication"
        '
        'mnuRefreshList
        '
        Me.mnuRefreshList.Name = "mnuRefreshList"
        Me.mnuRefreshList.Size = New System.Drawing.Size(194, 24)
        Me.mnuRefreshList.Text = "Refresh List"
        '
        'mnuCheckConnection
        '
        Me.mnuCheckConnection.Name = "mnuCheckConnection"
        Me.mnuCheckConnection.Size = New System.Drawing.Size(194, 24)
        Me.mnuCheckConnection.Text = "Check"
        '
        'mnuManuallyConnect
        '
        Me.mnuManuallyConnect.CheckOnClick = True
        Me.mnuManuallyConnect.Name = "mnuManuallyConnect"
        Me.mnuManuallyConnect.Size = New System.Drawing.Size(194, 24)
        Me.mnuManuallyConnect.Text = "Manually connect"
        '
        'BaudToolStripMenuItem
        '
        Me.BaudToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2400, Me.ToolStripMenuItem9600, Me.ToolStripMenuItem19200, Me.ToolStripMenuItem115200})
        Me.BaudToolStripMenuItem.Name = "BaudToolStripMenuItem"
        Me.BaudToolStripMenuItem.Size = New System.Drawing.Size(55, 24)
        Me.BaudToolStripMenuItem.Text = "Baud"
        '
        'ToolStripMenuItem2400
        '
        Me.ToolStripMenuItem2400.Enabled = False
        Me.ToolStripMenuItem2400.Name = "ToolStripMenuItem2400"
        Me.ToolStripMenuItem2400.Size = New System.Drawing.Size(126, 24)
        Me.ToolStripMenuItem2400.Text = "2400"
        '
        'ToolStripMenuItem9600
        '
        Me.ToolStripMenuItem9600.Enabled = False
        Me.ToolStripMenuItem9600.Name = "ToolStripMenuItem9600"
        Me.ToolStripMenuItem9600.Size = New System.Drawing.Size(126, 24)
        Me.ToolStripMenuItem9600.Text = "9600"
        '
        'ToolStripMenuItem19200
        '
        Me.ToolStripMenuItem19200.Enabled = False
        Me.ToolStripMenuItem19200.Name = "ToolStripMenuItem19200"
        Me.ToolStripMenuItem19200.Size = New System.Drawing.Size(126, 24)
        Me.ToolStripMenuItem19200.Text = "19200"
        '
        'ToolStripMenuItem115200
        '
        Me.ToolStripMenuItem115200.Enabled = False
        Me.ToolStripMenuItem115200.Name = "ToolStripMenuItem115200"
        Me.ToolStripMenuItem115200.Size = New System.Drawing.Size(126, 24)
        Me.ToolStripMenuItem115200.Text = "115200"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(62, 24)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1045, 666)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BuTextCentreS)
        Me.TabPage1.Controls.Add(Me.BuTextCentreM)
        Me.TabPage1.Controls.Add(Me.CBSeries)
        Me.TabPage1.Controls.Add(Me.LaSeries)
        Me.TabPage1.Controls.Add(Me.CBLanguage)
        Me.TabPage1.Controls.Add(Me.LaLanguage)
        Me.TabPage1.Controls.Add(Me.CBRingTime)
        Me.TabPage1.Controls.Add(Me.LaRingTime)
        Me.TabPage1.Controls.Add(Me.CBDoorMode)
        Me.TabPage1.Controls.Add(Me.LaDoorMode)
        Me.TabPage1.Controls.Add(Me.CBSpeechPlayback)
        Me.TabPage1.Controls.Add(Me.LaSpeechPlayback)
        Me.TabPage1.Controls.Add(Me.CBDoorNo)
        Me.TabPage1.Controls.Add(Me.LaDoorNo)
        Me.TabPage1.Controls.Add(Me.CBMasterSlave)
        Me.TabPage1.Controls.Add(Me.LaMasterSlave)
        Me.TabPage1.Controls.Add(Me.TBLogo2)
        Me.TabPage1.Controls.Add(Me.LaLogo2)
        Me.TabPage1.Controls.Add(Me.TBLogo1)
        Me.TabPage1.Controls.Add(Me.LaLogo1)
        Me.TabPage1.Controls.Add(Me.TBLock)
        Me.TabPage1.Controls.Add(Me.LaLock)
        Me.TabPage1.Controls.Add(Me.TBSpeech)
        Me.TabPage1.Controls.Add(Me.LaSpeech)
        Me.TabPage1.Controls.Add(Me.TBTradeCode)
        Me.TabPage1.Controls.Add(Me.LaTradeCode)
        Me.TabPage1.Controls.Add(Me.TBMasterCode)
        Me.TabPage1.Controls.Add(Me.LaMasterCode)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1037, 637)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "SETTINGS            "
        Me.TabPage1.ToolTipText = My.Resources.LangRes.Communication
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BuTextCentreS
        '
        Me.BuTextCentreS.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreS.ImageKey = "(none)"
        Me.BuTextCentreS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreS.Location = New System.Drawing.Point(601, 90)
        Me.BuTextCentreS.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreS.Name = "BuTextCentreS"
        Me.BuTextCentreS.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreS.TabIndex = 103
        Me.BuTextCentreS.UseVisualStyleBackColor = True
        '
        'BuTextCentreM
        '
        Me.BuTextCentreM.Appearance = System.Windows.Forms.Appearance.Button
        Me.BuTextCentreM.ImageKey = "(none)"
        Me.BuTextCentreM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BuTextCentreM.Location = New System.Drawing.Point(601, 26)
        Me.BuTextCentreM.Margin = New System.Windows.Forms.Padding(4)
        Me.BuTextCentreM.Name = "BuTextCentreM"
        Me.BuTextCentreM.Size = New System.Drawing.Size(31, 28)
        Me.BuTextCentreM.TabIndex = 102
        Me.BuTextCentreM.UseVisualStyleBackColor = True
        '
        'CBSeries
        '
        Me.CBSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBSeries.FormattingEnabled = True
        Me.CBSeries.Location = New System.Drawing.Point(811, 354)
        Me.CBSeries.Margin = New System.Windows.Forms.Padding(4)
        Me.CBSeries.Name = "CBSeries"
        Me.CBSeries.Size = New System.Drawing.Size(199, 33)
        Me.CBSeries.TabIndex = 12
        '
        'LaSeries
        '
        Me.LaSeries.AutoSize = True
        Me.LaSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaSeries.ImageKey = My.Resources.LangRes.Communication
        Me.LaSeries.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSeries.Location = New System.Drawing.Point(635, 358)
        Me.LaSeries.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSeries.Name = "LaSeries"
        Me.LaSeries.Size = New System.Drawing.Size(130, 25)
        Me.LaSeries.TabIndex = 24
        Me.LaSeries.Text = "Phone Series"
        '
        'CBLanguage
        '
        Me.CBLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBLanguage.FormattingEnabled = True
        Me.CBLanguage.ItemHeight = 25
        Me.CBLanguage.Location = New System.Drawing.Point(811, 155)
        Me.CBLanguage.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLanguage.Name = "CBLanguage"
        Me.CBLanguage.Size = New System.Drawing.Size(199, 33)
        Me.CBLanguage.TabIndex = 9
        '
        'LaLanguage
        '
        Me.LaLanguage.AutoSize = True
        Me.LaLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaLanguage.ImageKey = My.Resources.LangRes.Communication
        Me.LaLanguage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLanguage.Location = New System.Drawing.Point(635, 159)
        Me.LaLanguage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLanguage.Name = "LaLanguage"
        Me.LaLanguage.Size = New System.Drawing.Size(100, 25)
        Me.LaLanguage.TabIndex = 22
        Me.LaLanguage.Text = "Language"
        '
        'CBRingTime
        '
        Me.CBRingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBRingTime.FormattingEnabled = True
        Me.CBRingTime.Location = New System.Drawing.Point(256, 292)
        Me.CBRingTime.Margin = New System.Windows.Forms.Padding(4)
        Me.CBRingTime.Name = "CBRingTime"
        Me.CBRingTime.Size = New System.Drawing.Size(96, 33)
        Me.CBRingTime.TabIndex = 4
        '
        'LaRingTime
        '
        Me.LaRingTime.AutoSize = True
        Me.LaRingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaRingTime.ImageKey = My.Resources.LangRes.Communication
        Me.LaRingTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaRingTime.Location = New System.Drawing.Point(24, 297)
        Me.LaRingTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaRingTime.Name = "LaRingTime"
        Me.LaRingTime.Size = New System.Drawing.Size(100, 25)
        Me.LaRingTime.TabIndex = 20
        Me.LaRingTime.Text = "Ring Time"
        '
        'CBDoorMode
        '
        Me.CBDoorMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBDoorMode.FormattingEnabled = True
        Me.CBDoorMode.Location = New System.Drawing.Point(811, 222)
        Me.CBDoorMode.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoorMode.Name = "CBDoorMode"
        Me.CBDoorMode.Size = New System.Drawing.Size(199, 33)
        Me.CBDoorMode.TabIndex = 10
        '
        'LaDoorMode
        '
        Me.LaDoorMode.AutoSize = True
        Me.LaDoorMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaDoorMode.ImageKey = My.Resources.LangRes.Communication
        Me.LaDoorMode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDoorMode.Location = New System.Drawing.Point(635, 225)
        Me.LaDoorMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDoorMode.Name = "LaDoorMode"
        Me.LaDoorMode.Size = New System.Drawing.Size(109, 25)
        Me.LaDoorMode.TabIndex = 18
        Me.LaDoorMode.Text = "Door Mode"
        '
        'CBSpeechPlayback
        '
        Me.CBSpeechPlayback.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBSpeechPlayback.FormattingEnabled = True
        Me.CBSpeechPlayback.Location = New System.Drawing.Point(811, 22)
        Me.CBSpeechPlayback.Margin = New System.Windows.Forms.Padding(4)
        Me.CBSpeechPlayback.Name = "CBSpeechPlayback"
        Me.CBSpeechPlayback.Size = New System.Drawing.Size(199, 33)
        Me.CBSpeechPlayback.TabIndex = 7
        '
        'LaSpeechPlayback
        '
        Me.LaSpeechPlayback.AutoSize = True
        Me.LaSpeechPlayback.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaSpeechPlayback.ImageKey = My.Resources.LangRes.Communication
        Me.LaSpeechPlayback.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaSpeechPlayback.Location = New System.Drawing.Point(635, 26)
        Me.LaSpeechPlayback.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaSpeechPlayback.Name = "LaSpeechPlayback"
        Me.LaSpeechPlayback.Size = New System.Drawing.Size(165, 25)
        Me.LaSpeechPlayback.TabIndex = 16
        Me.LaSpeechPlayback.Text = "Speech Playback"
        '
        'CBDoorNo
        '
        Me.CBDoorNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBDoorNo.FormattingEnabled = True
        Me.CBDoorNo.ItemHeight = 25
        Me.CBDoorNo.Location = New System.Drawing.Point(811, 89)
        Me.CBDoorNo.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDoorNo.Name = "CBDoorNo"
        Me.CBDoorNo.Size = New System.Drawing.Size(199, 33)
        Me.CBDoorNo.TabIndex = 8
        '
        'LaDoorNo
        '
        Me.LaDoorNo.AutoSize = True
        Me.LaDoorNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaDoorNo.ImageKey = My.Resources.LangRes.Communication
        Me.LaDoorNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaDoorNo.Location = New System.Drawing.Point(635, 92)
        Me.LaDoorNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaDoorNo.Name = "LaDoorNo"
        Me.LaDoorNo.Size = New System.Drawing.Size(89, 25)
        Me.LaDoorNo.TabIndex = 14
        Me.LaDoorNo.Text = "Door No."
        '
        'CBMasterSlave
        '
        Me.CBMasterSlave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CBMasterSlave.FormattingEnabled = True
        Me.CBMasterSlave.Location = New System.Drawing.Point(811, 288)
        Me.CBMasterSlave.Margin = New System.Windows.Forms.Padding(4)
        Me.CBMasterSlave.Name = "CBMasterSlave"
        Me.CBMasterSlave.Size = New System.Drawing.Size(199, 33)
        Me.CBMasterSlave.TabIndex = 11
        '
        'LaMasterSlave
        '
        Me.LaMasterSlave.AutoSize = True
        Me.LaMasterSlave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaMasterSlave.ImageKey = My.Resources.LangRes.Communication
        Me.LaMasterSlave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaMasterSlave.Location = New System.Drawing.Point(635, 292)
        Me.LaMasterSlave.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaMasterSlave.Name = "LaMasterSlave"
        Me.LaMasterSlave.Size = New System.Drawing.Size(128, 25)
        Me.LaMasterSlave.TabIndex = 12
        Me.LaMasterSlave.Text = "Master/Slave"
        '
        'TBLogo2
        '
        Me.TBLogo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBLogo2.Location = New System.Drawing.Point(256, 90)
        Me.TBLogo2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLogo2.MaxLength = 16
        Me.TBLogo2.Name = "TBLogo2"
        Me.TBLogo2.Size = New System.Drawing.Size(344, 26)
        Me.TBLogo2.TabIndex = 1
        '
        'LaLogo2
        '
        Me.LaLogo2.AutoSize = True
        Me.LaLogo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LaLogo2.ImageKey = My.Resources.LangRes.Communication
        Me.LaLogo2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LaLogo2.Location = New System.Drawing.Point(24, 94)
        Me.LaLogo2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LaLogo2.Name = "LaLogo2"
        Me.LaLogo2.Size = New System.Drawing.Size(210, 25)
        Me.LaLogo2.TabIndex = 10
        Me.LaLogo2.Text = "Switched Display Logo"
        '
        'TBLogo1
        '
        Me.TBLogo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TBLogo1.Location = New System.Drawing.Point(256, 26)
        Me.TBLogo1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLogo1.MaxLength = 16
        Me.TBLogo1.Name = "TBLogo1"
        Me.TBLogo1.Size = New System.Drawing.Size(344, 26)
        Me.TBLogo1.TabIndex = 0
        '
        'LaLogo1
        '
        Me.LaLogo1.AutoSize = True
        Me.LaLogo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
    End Sub

End Class
