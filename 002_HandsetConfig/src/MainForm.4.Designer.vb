Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        resources.ApplyResources(Me.ChkReppollinoLifecheck, "ChkReppollinoLifecheck")
        Me.ChkReppollinoLifecheck.Name = "ChkReppollinoLifecheck"
        Me.TT.SetToolTip(Me.ChkReppollinoLifecheck, resources.GetString("ChkReppollinoLifecheck.ToolTip"))
        Me.ChkReppollinoLifecheck.UseVisualStyleBackColor = True
        '
        'TabPhonebookVoiceBox
        '
        resources.ApplyResources(Me.TabPhonebookVoiceBox, "TabPhonebookVoiceBox")
        Me.TabPhonebookVoiceBox.BackColor = System.Drawing.SystemColors.Control
        Me.TabPhonebookVoiceBox.Controls.Add(Me.GrpVoiceBoxDetection)
        Me.TabPhonebookVoiceBox.Name = "TabPhonebookVoiceBox"
        Me.TT.SetToolTip(Me.TabPhonebookVoiceBox, resources.GetString("TabPhonebookVoiceBox.ToolTip"))
        '
        'GrpVoiceBoxDetection
        '
        resources.ApplyResources(Me.GrpVoiceBoxDetection, "GrpVoiceBoxDetection")
        Me.GrpVoiceBoxDetection.Controls.Add(Me.Label105)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.Label104)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.UpDownDTMFTimeMachine)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.UpDownDTMFTimeHuman)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel49)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel48)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel47)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel46)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel45)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel44)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel43)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel42)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel41)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel40)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel39)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel38)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel37)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel36)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel35)
        Me.GrpVoiceBoxDetection.Controls.Add(Me.FlowLayoutPanel34)
        Me.GrpVoiceBoxDetection.Name = "GrpVoiceBoxDetection"
        Me.GrpVoiceBoxDetection.TabStop = False
        Me.TT.SetToolTip(Me.GrpVoiceBoxDetection, resources.GetString("GrpVoiceBoxDetection.ToolTip"))
        '
        'Label105
        '
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.Name = "Label105"
        Me.TT.SetToolTip(Me.Label105, resources.GetString("Label105.ToolTip"))
        '
        'Label104
        '
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.Name = "Label104"
        Me.TT.SetToolTip(Me.Label104, resources.GetString("Label104.ToolTip"))
        '
        'UpDownDTMFTimeMachine
        '
        resources.ApplyResources(Me.UpDownDTMFTimeMachine, "UpDownDTMFTimeMachine")
        Me.UpDownDTMFTimeMachine.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.UpDownDTMFTimeMachine.Name = "UpDownDTMFTimeMachine"
        Me.TT.SetToolTip(Me.UpDownDTMFTimeMachine, resources.GetString("UpDownDTMFTimeMachine.ToolTip"))
        '
        'UpDownDTMFTimeHuman
        '
        resources.ApplyResources(Me.UpDownDTMFTimeHuman, "UpDownDTMFTimeHuman")
        Me.UpDownDTMFTimeHuman.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.UpDownDTMFTimeHuman.Name = "UpDownDTMFTimeHuman"
        Me.TT.SetToolTip(Me.UpDownDTMFTimeHuman, resources.GetString("UpDownDTMFTimeHuman.ToolTip"))
        '
        'FlowLayoutPanel49
        '
        resources.ApplyResources(Me.FlowLayoutPanel49, "FlowLayoutPanel49")
        Me.FlowLayoutPanel49.Controls.Add(Me.TXTPhonebookVoiceBoxSlot16)
        Me.FlowLayoutPanel49.Controls.Add(Me.CbxPhonebookVoiceBoxMode16)
        Me.FlowLayoutPanel49.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber16)
        Me.FlowLayoutPanel49.Name = "FlowLayoutPanel49"
        Me.TT.SetToolTip(Me.FlowLayoutPanel49, resources.GetString("FlowLayoutPanel49.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot16
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot16, "TXTPhonebookVoiceBoxSlot16")
        Me.TXTPhonebookVoiceBoxSlot16.Name = "TXTPhonebookVoiceBoxSlot16"
        Me.TXTPhonebookVoiceBoxSlot16.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot16, resources.GetString("TXTPhonebookVoiceBoxSlot16.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode16
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode16, "CbxPhonebookVoiceBoxMode16")
        Me.CbxPhonebookVoiceBoxMode16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode16.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode16.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode16.Items"), resources.GetString("CbxPhonebookVoiceBoxMode16.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode16.Items2")})
        Me.CbxPhonebookVoiceBoxMode16.Name = "CbxPhonebookVoiceBoxMode16"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode16, resources.GetString("CbxPhonebookVoiceBoxMode16.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber16
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber16, "NumUpDownPhonebookVoiceboxNumber16")
        Me.NumUpDownPhonebookVoiceboxNumber16.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber16.Name = "NumUpDownPhonebookVoiceboxNumber16"
        Me.NumUpDownPhonebookVoiceboxNumber16.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber16, resources.GetString("NumUpDownPhonebookVoiceboxNumber16.ToolTip"))
        '
        'FlowLayoutPanel48
        '
        resources.ApplyResources(Me.FlowLayoutPanel48, "FlowLayoutPanel48")
        Me.FlowLayoutPanel48.Controls.Add(Me.TXTPhonebookVoiceBoxSlot15)
        Me.FlowLayoutPanel48.Controls.Add(Me.CbxPhonebookVoiceBoxMode15)
        Me.FlowLayoutPanel48.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber15)
        Me.FlowLayoutPanel48.Name = "FlowLayoutPanel48"
        Me.TT.SetToolTip(Me.FlowLayoutPanel48, resources.GetString("FlowLayoutPanel48.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot15
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot15, "TXTPhonebookVoiceBoxSlot15")
        Me.TXTPhonebookVoiceBoxSlot15.Name = "TXTPhonebookVoiceBoxSlot15"
        Me.TXTPhonebookVoiceBoxSlot15.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot15, resources.GetString("TXTPhonebookVoiceBoxSlot15.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode15
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode15, "CbxPhonebookVoiceBoxMode15")
        Me.CbxPhonebookVoiceBoxMode15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode15.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode15.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode15.Items"), resources.GetString("CbxPhonebookVoiceBoxMode15.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode15.Items2")})
        Me.CbxPhonebookVoiceBoxMode15.Name = "CbxPhonebookVoiceBoxMode15"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode15, resources.GetString("CbxPhonebookVoiceBoxMode15.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber15
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber15, "NumUpDownPhonebookVoiceboxNumber15")
        Me.NumUpDownPhonebookVoiceboxNumber15.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber15.Name = "NumUpDownPhonebookVoiceboxNumber15"
        Me.NumUpDownPhonebookVoiceboxNumber15.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber15, resources.GetString("NumUpDownPhonebookVoiceboxNumber15.ToolTip"))
        '
        'FlowLayoutPanel47
        '
        resources.ApplyResources(Me.FlowLayoutPanel47, "FlowLayoutPanel47")
        Me.FlowLayoutPanel47.Controls.Add(Me.TXTPhonebookVoiceBoxSlot14)
        Me.FlowLayoutPanel47.Controls.Add(Me.CbxPhonebookVoiceBoxMode14)
        Me.FlowLayoutPanel47.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber14)
        Me.FlowLayoutPanel47.Name = "FlowLayoutPanel47"
        Me.TT.SetToolTip(Me.FlowLayoutPanel47, resources.GetString("FlowLayoutPanel47.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot14
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot14, "TXTPhonebookVoiceBoxSlot14")
        Me.TXTPhonebookVoiceBoxSlot14.Name = "TXTPhonebookVoiceBoxSlot14"
        Me.TXTPhonebookVoiceBoxSlot14.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot14, resources.GetString("TXTPhonebookVoiceBoxSlot14.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode14
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode14, "CbxPhonebookVoiceBoxMode14")
        Me.CbxPhonebookVoiceBoxMode14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode14.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode14.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode14.Items"), resources.GetString("CbxPhonebookVoiceBoxMode14.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode14.Items2")})
        Me.CbxPhonebookVoiceBoxMode14.Name = "CbxPhonebookVoiceBoxMode14"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode14, resources.GetString("CbxPhonebookVoiceBoxMode14.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber14
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber14, "NumUpDownPhonebookVoiceboxNumber14")
        Me.NumUpDownPhonebookVoiceboxNumber14.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber14.Name = "NumUpDownPhonebookVoiceboxNumber14"
        Me.NumUpDownPhonebookVoiceboxNumber14.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber14, resources.GetString("NumUpDownPhonebookVoiceboxNumber14.ToolTip"))
        '
        'FlowLayoutPanel46
        '
        resources.ApplyResources(Me.FlowLayoutPanel46, "FlowLayoutPanel46")
        Me.FlowLayoutPanel46.Controls.Add(Me.TXTPhonebookVoiceBoxSlot13)
        Me.FlowLayoutPanel46.Controls.Add(Me.CbxPhonebookVoiceBoxMode13)
        Me.FlowLayoutPanel46.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber13)
        Me.FlowLayoutPanel46.Name = "FlowLayoutPanel46"
        Me.TT.SetToolTip(Me.FlowLayoutPanel46, resources.GetString("FlowLayoutPanel46.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot13
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot13, "TXTPhonebookVoiceBoxSlot13")
        Me.TXTPhonebookVoiceBoxSlot13.Name = "TXTPhonebookVoiceBoxSlot13"
        Me.TXTPhonebookVoiceBoxSlot13.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot13, resources.GetString("TXTPhonebookVoiceBoxSlot13.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode13
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode13, "CbxPhonebookVoiceBoxMode13")
        Me.CbxPhonebookVoiceBoxMode13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode13.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode13.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode13.Items"), resources.GetString("CbxPhonebookVoiceBoxMode13.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode13.Items2")})
        Me.CbxPhonebookVoiceBoxMode13.Name = "CbxPhonebookVoiceBoxMode13"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode13, resources.GetString("CbxPhonebookVoiceBoxMode13.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber13
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber13, "NumUpDownPhonebookVoiceboxNumber13")
        Me.NumUpDownPhonebookVoiceboxNumber13.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber13.Name = "NumUpDownPhonebookVoiceboxNumber13"
        Me.NumUpDownPhonebookVoiceboxNumber13.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber13, resources.GetString("NumUpDownPhonebookVoiceboxNumber13.ToolTip"))
        '
        'FlowLayoutPanel45
        '
        resources.ApplyResources(Me.FlowLayoutPanel45, "FlowLayoutPanel45")
        Me.FlowLayoutPanel45.Controls.Add(Me.TXTPhonebookVoiceBoxSlot12)
        Me.FlowLayoutPanel45.Controls.Add(Me.CbxPhonebookVoiceBoxMode12)
        Me.FlowLayoutPanel45.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber12)
        Me.FlowLayoutPanel45.Name = "FlowLayoutPanel45"
        Me.TT.SetToolTip(Me.FlowLayoutPanel45, resources.GetString("FlowLayoutPanel45.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot12
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot12, "TXTPhonebookVoiceBoxSlot12")
        Me.TXTPhonebookVoiceBoxSlot12.Name = "TXTPhonebookVoiceBoxSlot12"
        Me.TXTPhonebookVoiceBoxSlot12.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot12, resources.GetString("TXTPhonebookVoiceBoxSlot12.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode12
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode12, "CbxPhonebookVoiceBoxMode12")
        Me.CbxPhonebookVoiceBoxMode12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode12.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode12.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode12.Items"), resources.GetString("CbxPhonebookVoiceBoxMode12.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode12.Items2")})
        Me.CbxPhonebookVoiceBoxMode12.Name = "CbxPhonebookVoiceBoxMode12"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode12, resources.GetString("CbxPhonebookVoiceBoxMode12.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber12
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber12, "NumUpDownPhonebookVoiceboxNumber12")
        Me.NumUpDownPhonebookVoiceboxNumber12.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber12.Name = "NumUpDownPhonebookVoiceboxNumber12"
        Me.NumUpDownPhonebookVoiceboxNumber12.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber12, resources.GetString("NumUpDownPhonebookVoiceboxNumber12.ToolTip"))
        '
        'FlowLayoutPanel44
        '
        resources.ApplyResources(Me.FlowLayoutPanel44, "FlowLayoutPanel44")
        Me.FlowLayoutPanel44.Controls.Add(Me.TXTPhonebookVoiceBoxSlot11)
        Me.FlowLayoutPanel44.Controls.Add(Me.CbxPhonebookVoiceBoxMode11)
        Me.FlowLayoutPanel44.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber11)
        Me.FlowLayoutPanel44.Name = "FlowLayoutPanel44"
        Me.TT.SetToolTip(Me.FlowLayoutPanel44, resources.GetString("FlowLayoutPanel44.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot11
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot11, "TXTPhonebookVoiceBoxSlot11")
        Me.TXTPhonebookVoiceBoxSlot11.Name = "TXTPhonebookVoiceBoxSlot11"
        Me.TXTPhonebookVoiceBoxSlot11.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot11, resources.GetString("TXTPhonebookVoiceBoxSlot11.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode11
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode11, "CbxPhonebookVoiceBoxMode11")
        Me.CbxPhonebookVoiceBoxMode11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode11.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode11.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode11.Items"), resources.GetString("CbxPhonebookVoiceBoxMode11.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode11.Items2")})
        Me.CbxPhonebookVoiceBoxMode11.Name = "CbxPhonebookVoiceBoxMode11"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode11, resources.GetString("CbxPhonebookVoiceBoxMode11.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber11
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber11, "NumUpDownPhonebookVoiceboxNumber11")
        Me.NumUpDownPhonebookVoiceboxNumber11.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber11.Name = "NumUpDownPhonebookVoiceboxNumber11"
        Me.NumUpDownPhonebookVoiceboxNumber11.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber11, resources.GetString("NumUpDownPhonebookVoiceboxNumber11.ToolTip"))
        '
        'FlowLayoutPanel43
        '
        resources.ApplyResources(Me.FlowLayoutPanel43, "FlowLayoutPanel43")
        Me.FlowLayoutPanel43.Controls.Add(Me.TXTPhonebookVoiceBoxSlot10)
        Me.FlowLayoutPanel43.Controls.Add(Me.CbxPhonebookVoiceBoxMode10)
        Me.FlowLayoutPanel43.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber10)
        Me.FlowLayoutPanel43.Name = "FlowLayoutPanel43"
        Me.TT.SetToolTip(Me.FlowLayoutPanel43, resources.GetString("FlowLayoutPanel43.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot10
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot10, "TXTPhonebookVoiceBoxSlot10")
        Me.TXTPhonebookVoiceBoxSlot10.Name = "TXTPhonebookVoiceBoxSlot10"
        Me.TXTPhonebookVoiceBoxSlot10.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot10, resources.GetString("TXTPhonebookVoiceBoxSlot10.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode10
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode10, "CbxPhonebookVoiceBoxMode10")
        Me.CbxPhonebookVoiceBoxMode10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode10.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode10.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode10.Items"), resources.GetString("CbxPhonebookVoiceBoxMode10.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode10.Items2")})
        Me.CbxPhonebookVoiceBoxMode10.Name = "CbxPhonebookVoiceBoxMode10"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode10, resources.GetString("CbxPhonebookVoiceBoxMode10.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber10
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber10, "NumUpDownPhonebookVoiceboxNumber10")
        Me.NumUpDownPhonebookVoiceboxNumber10.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber10.Name = "NumUpDownPhonebookVoiceboxNumber10"
        Me.NumUpDownPhonebookVoiceboxNumber10.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber10, resources.GetString("NumUpDownPhonebookVoiceboxNumber10.ToolTip"))
        '
        'FlowLayoutPanel42
        '
        resources.ApplyResources(Me.FlowLayoutPanel42, "FlowLayoutPanel42")
        Me.FlowLayoutPanel42.Controls.Add(Me.TXTPhonebookVoiceBoxSlot9)
        Me.FlowLayoutPanel42.Controls.Add(Me.CbxPhonebookVoiceBoxMode9)
        Me.FlowLayoutPanel42.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber9)
        Me.FlowLayoutPanel42.Name = "FlowLayoutPanel42"
        Me.TT.SetToolTip(Me.FlowLayoutPanel42, resources.GetString("FlowLayoutPanel42.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot9
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot9, "TXTPhonebookVoiceBoxSlot9")
        Me.TXTPhonebookVoiceBoxSlot9.Name = "TXTPhonebookVoiceBoxSlot9"
        Me.TXTPhonebookVoiceBoxSlot9.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot9, resources.GetString("TXTPhonebookVoiceBoxSlot9.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode9
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode9, "CbxPhonebookVoiceBoxMode9")
        Me.CbxPhonebookVoiceBoxMode9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode9.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode9.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode9.Items"), resources.GetString("CbxPhonebookVoiceBoxMode9.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode9.Items2")})
        Me.CbxPhonebookVoiceBoxMode9.Name = "CbxPhonebookVoiceBoxMode9"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode9, resources.GetString("CbxPhonebookVoiceBoxMode9.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber9
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber9, "NumUpDownPhonebookVoiceboxNumber9")
        Me.NumUpDownPhonebookVoiceboxNumber9.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber9.Name = "NumUpDownPhonebookVoiceboxNumber9"
        Me.NumUpDownPhonebookVoiceboxNumber9.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber9, resources.GetString("NumUpDownPhonebookVoiceboxNumber9.ToolTip"))
        '
        'FlowLayoutPanel41
        '
        resources.ApplyResources(Me.FlowLayoutPanel41, "FlowLayoutPanel41")
        Me.FlowLayoutPanel41.Controls.Add(Me.TXTPhonebookVoiceBoxSlot8)
        Me.FlowLayoutPanel41.Controls.Add(Me.CbxPhonebookVoiceBoxMode8)
        Me.FlowLayoutPanel41.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber8)
        Me.FlowLayoutPanel41.Name = "FlowLayoutPanel41"
        Me.TT.SetToolTip(Me.FlowLayoutPanel41, resources.GetString("FlowLayoutPanel41.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot8
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot8, "TXTPhonebookVoiceBoxSlot8")
        Me.TXTPhonebookVoiceBoxSlot8.Name = "TXTPhonebookVoiceBoxSlot8"
        Me.TXTPhonebookVoiceBoxSlot8.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot8, resources.GetString("TXTPhonebookVoiceBoxSlot8.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode8
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode8, "CbxPhonebookVoiceBoxMode8")
        Me.CbxPhonebookVoiceBoxMode8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode8.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode8.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode8.Items"), resources.GetString("CbxPhonebookVoiceBoxMode8.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode8.Items2")})
        Me.CbxPhonebookVoiceBoxMode8.Name = "CbxPhonebookVoiceBoxMode8"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode8, resources.GetString("CbxPhonebookVoiceBoxMode8.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber8
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber8, "NumUpDownPhonebookVoiceboxNumber8")
        Me.NumUpDownPhonebookVoiceboxNumber8.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber8.Name = "NumUpDownPhonebookVoiceboxNumber8"
        Me.NumUpDownPhonebookVoiceboxNumber8.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber8, resources.GetString("NumUpDownPhonebookVoiceboxNumber8.ToolTip"))
        '
        'FlowLayoutPanel40
        '
        resources.ApplyResources(Me.FlowLayoutPanel40, "FlowLayoutPanel40")
        Me.FlowLayoutPanel40.Controls.Add(Me.TXTPhonebookVoiceBoxSlot7)
        Me.FlowLayoutPanel40.Controls.Add(Me.CbxPhonebookVoiceBoxMode7)
        Me.FlowLayoutPanel40.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber7)
        Me.FlowLayoutPanel40.Name = "FlowLayoutPanel40"
        Me.TT.SetToolTip(Me.FlowLayoutPanel40, resources.GetString("FlowLayoutPanel40.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot7
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot7, "TXTPhonebookVoiceBoxSlot7")
        Me.TXTPhonebookVoiceBoxSlot7.Name = "TXTPhonebookVoiceBoxSlot7"
        Me.TXTPhonebookVoiceBoxSlot7.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot7, resources.GetString("TXTPhonebookVoiceBoxSlot7.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode7
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode7, "CbxPhonebookVoiceBoxMode7")
        Me.CbxPhonebookVoiceBoxMode7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode7.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode7.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode7.Items"), resources.GetString("CbxPhonebookVoiceBoxMode7.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode7.Items2")})
        Me.CbxPhonebookVoiceBoxMode7.Name = "CbxPhonebookVoiceBoxMode7"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode7, resources.GetString("CbxPhonebookVoiceBoxMode7.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber7
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber7, "NumUpDownPhonebookVoiceboxNumber7")
        Me.NumUpDownPhonebookVoiceboxNumber7.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber7.Name = "NumUpDownPhonebookVoiceboxNumber7"
        Me.NumUpDownPhonebookVoiceboxNumber7.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber7, resources.GetString("NumUpDownPhonebookVoiceboxNumber7.ToolTip"))
        '
        'FlowLayoutPanel39
        '
        resources.ApplyResources(Me.FlowLayoutPanel39, "FlowLayoutPanel39")
        Me.FlowLayoutPanel39.Controls.Add(Me.TXTPhonebookVoiceBoxSlot6)
        Me.FlowLayoutPanel39.Controls.Add(Me.CbxPhonebookVoiceBoxMode6)
        Me.FlowLayoutPanel39.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber6)
        Me.FlowLayoutPanel39.Name = "FlowLayoutPanel39"
        Me.TT.SetToolTip(Me.FlowLayoutPanel39, resources.GetString("FlowLayoutPanel39.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot6
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot6, "TXTPhonebookVoiceBoxSlot6")
        Me.TXTPhonebookVoiceBoxSlot6.Name = "TXTPhonebookVoiceBoxSlot6"
        Me.TXTPhonebookVoiceBoxSlot6.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot6, resources.GetString("TXTPhonebookVoiceBoxSlot6.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode6
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode6, "CbxPhonebookVoiceBoxMode6")
        Me.CbxPhonebookVoiceBoxMode6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode6.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode6.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode6.Items"), resources.GetString("CbxPhonebookVoiceBoxMode6.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode6.Items2")})
        Me.CbxPhonebookVoiceBoxMode6.Name = "CbxPhonebookVoiceBoxMode6"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode6, resources.GetString("CbxPhonebookVoiceBoxMode6.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber6
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber6, "NumUpDownPhonebookVoiceboxNumber6")
        Me.NumUpDownPhonebookVoiceboxNumber6.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber6.Name = "NumUpDownPhonebookVoiceboxNumber6"
        Me.NumUpDownPhonebookVoiceboxNumber6.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber6, resources.GetString("NumUpDownPhonebookVoiceboxNumber6.ToolTip"))
        '
        'FlowLayoutPanel38
        '
        resources.ApplyResources(Me.FlowLayoutPanel38, "FlowLayoutPanel38")
        Me.FlowLayoutPanel38.Controls.Add(Me.TXTPhonebookVoiceBoxSlot5)
        Me.FlowLayoutPanel38.Controls.Add(Me.CbxPhonebookVoiceBoxMode5)
        Me.FlowLayoutPanel38.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber5)
        Me.FlowLayoutPanel38.Name = "FlowLayoutPanel38"
        Me.TT.SetToolTip(Me.FlowLayoutPanel38, resources.GetString("FlowLayoutPanel38.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot5
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot5, "TXTPhonebookVoiceBoxSlot5")
        Me.TXTPhonebookVoiceBoxSlot5.Name = "TXTPhonebookVoiceBoxSlot5"
        Me.TXTPhonebookVoiceBoxSlot5.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot5, resources.GetString("TXTPhonebookVoiceBoxSlot5.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode5
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode5, "CbxPhonebookVoiceBoxMode5")
        Me.CbxPhonebookVoiceBoxMode5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode5.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode5.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode5.Items"), resources.GetString("CbxPhonebookVoiceBoxMode5.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode5.Items2")})
        Me.CbxPhonebookVoiceBoxMode5.Name = "CbxPhonebookVoiceBoxMode5"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode5, resources.GetString("CbxPhonebookVoiceBoxMode5.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber5
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber5, "NumUpDownPhonebookVoiceboxNumber5")
        Me.NumUpDownPhonebookVoiceboxNumber5.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber5.Name = "NumUpDownPhonebookVoiceboxNumber5"
        Me.NumUpDownPhonebookVoiceboxNumber5.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber5, resources.GetString("NumUpDownPhonebookVoiceboxNumber5.ToolTip"))
        '
        'FlowLayoutPanel37
        '
        resources.ApplyResources(Me.FlowLayoutPanel37, "FlowLayoutPanel37")
        Me.FlowLayoutPanel37.Controls.Add(Me.TXTPhonebookVoiceBoxSlot4)
        Me.FlowLayoutPanel37.Controls.Add(Me.CbxPhonebookVoiceBoxMode4)
        Me.FlowLayoutPanel37.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber4)
        Me.FlowLayoutPanel37.Name = "FlowLayoutPanel37"
        Me.TT.SetToolTip(Me.FlowLayoutPanel37, resources.GetString("FlowLayoutPanel37.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot4
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot4, "TXTPhonebookVoiceBoxSlot4")
        Me.TXTPhonebookVoiceBoxSlot4.Name = "TXTPhonebookVoiceBoxSlot4"
        Me.TXTPhonebookVoiceBoxSlot4.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot4, resources.GetString("TXTPhonebookVoiceBoxSlot4.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode4
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode4, "CbxPhonebookVoiceBoxMode4")
        Me.CbxPhonebookVoiceBoxMode4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode4.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode4.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode4.Items"), resources.GetString("CbxPhonebookVoiceBoxMode4.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode4.Items2")})
        Me.CbxPhonebookVoiceBoxMode4.Name = "CbxPhonebookVoiceBoxMode4"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode4, resources.GetString("CbxPhonebookVoiceBoxMode4.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber4
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber4, "NumUpDownPhonebookVoiceboxNumber4")
        Me.NumUpDownPhonebookVoiceboxNumber4.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber4.Name = "NumUpDownPhonebookVoiceboxNumber4"
        Me.NumUpDownPhonebookVoiceboxNumber4.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber4, resources.GetString("NumUpDownPhonebookVoiceboxNumber4.ToolTip"))
        '
        'FlowLayoutPanel36
        '
        resources.ApplyResources(Me.FlowLayoutPanel36, "FlowLayoutPanel36")
        Me.FlowLayoutPanel36.Controls.Add(Me.TXTPhonebookVoiceBoxSlot3)
        Me.FlowLayoutPanel36.Controls.Add(Me.CbxPhonebookVoiceBoxMode3)
        Me.FlowLayoutPanel36.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber3)
        Me.FlowLayoutPanel36.Name = "FlowLayoutPanel36"
        Me.TT.SetToolTip(Me.FlowLayoutPanel36, resources.GetString("FlowLayoutPanel36.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot3
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot3, "TXTPhonebookVoiceBoxSlot3")
        Me.TXTPhonebookVoiceBoxSlot3.Name = "TXTPhonebookVoiceBoxSlot3"
        Me.TXTPhonebookVoiceBoxSlot3.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot3, resources.GetString("TXTPhonebookVoiceBoxSlot3.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode3
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode3, "CbxPhonebookVoiceBoxMode3")
        Me.CbxPhonebookVoiceBoxMode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode3.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode3.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode3.Items"), resources.GetString("CbxPhonebookVoiceBoxMode3.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode3.Items2")})
        Me.CbxPhonebookVoiceBoxMode3.Name = "CbxPhonebookVoiceBoxMode3"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode3, resources.GetString("CbxPhonebookVoiceBoxMode3.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber3
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber3, "NumUpDownPhonebookVoiceboxNumber3")
        Me.NumUpDownPhonebookVoiceboxNumber3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber3.Name = "NumUpDownPhonebookVoiceboxNumber3"
        Me.NumUpDownPhonebookVoiceboxNumber3.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber3, resources.GetString("NumUpDownPhonebookVoiceboxNumber3.ToolTip"))
        '
        'FlowLayoutPanel35
        '
        resources.ApplyResources(Me.FlowLayoutPanel35, "FlowLayoutPanel35")
        Me.FlowLayoutPanel35.Controls.Add(Me.TXTPhonebookVoiceBoxSlot2)
        Me.FlowLayoutPanel35.Controls.Add(Me.CbxPhonebookVoiceBoxMode2)
        Me.FlowLayoutPanel35.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber2)
        Me.FlowLayoutPanel35.Name = "FlowLayoutPanel35"
        Me.TT.SetToolTip(Me.FlowLayoutPanel35, resources.GetString("FlowLayoutPanel35.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot2
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot2, "TXTPhonebookVoiceBoxSlot2")
        Me.TXTPhonebookVoiceBoxSlot2.Name = "TXTPhonebookVoiceBoxSlot2"
        Me.TXTPhonebookVoiceBoxSlot2.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot2, resources.GetString("TXTPhonebookVoiceBoxSlot2.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode2
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode2, "CbxPhonebookVoiceBoxMode2")
        Me.CbxPhonebookVoiceBoxMode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode2.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode2.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode2.Items"), resources.GetString("CbxPhonebookVoiceBoxMode2.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode2.Items2")})
        Me.CbxPhonebookVoiceBoxMode2.Name = "CbxPhonebookVoiceBoxMode2"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode2, resources.GetString("CbxPhonebookVoiceBoxMode2.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber2
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber2, "NumUpDownPhonebookVoiceboxNumber2")
        Me.NumUpDownPhonebookVoiceboxNumber2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber2.Name = "NumUpDownPhonebookVoiceboxNumber2"
        Me.NumUpDownPhonebookVoiceboxNumber2.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber2, resources.GetString("NumUpDownPhonebookVoiceboxNumber2.ToolTip"))
        '
        'FlowLayoutPanel34
        '
        resources.ApplyResources(Me.FlowLayoutPanel34, "FlowLayoutPanel34")
        Me.FlowLayoutPanel34.Controls.Add(Me.TXTPhonebookVoiceBoxSlot1)
        Me.FlowLayoutPanel34.Controls.Add(Me.CbxPhonebookVoiceBoxMode1)
        Me.FlowLayoutPanel34.Controls.Add(Me.NumUpDownPhonebookVoiceboxNumber1)
        Me.FlowLayoutPanel34.Name = "FlowLayoutPanel34"
        Me.TT.SetToolTip(Me.FlowLayoutPanel34, resources.GetString("FlowLayoutPanel34.ToolTip"))
        '
        'TXTPhonebookVoiceBoxSlot1
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceBoxSlot1, "TXTPhonebookVoiceBoxSlot1")
        Me.TXTPhonebookVoiceBoxSlot1.Name = "TXTPhonebookVoiceBoxSlot1"
        Me.TXTPhonebookVoiceBoxSlot1.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceBoxSlot1, resources.GetString("TXTPhonebookVoiceBoxSlot1.ToolTip"))
        '
        'CbxPhonebookVoiceBoxMode1
        '
        resources.ApplyResources(Me.CbxPhonebookVoiceBoxMode1, "CbxPhonebookVoiceBoxMode1")
        Me.CbxPhonebookVoiceBoxMode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxPhonebookVoiceBoxMode1.FormattingEnabled = True
        Me.CbxPhonebookVoiceBoxMode1.Items.AddRange(New Object() {resources.GetString("CbxPhonebookVoiceBoxMode1.Items"), resources.GetString("CbxPhonebookVoiceBoxMode1.Items1"), resources.GetString("CbxPhonebookVoiceBoxMode1.Items2")})
        Me.CbxPhonebookVoiceBoxMode1.Name = "CbxPhonebookVoiceBoxMode1"
        Me.TT.SetToolTip(Me.CbxPhonebookVoiceBoxMode1, resources.GetString("CbxPhonebookVoiceBoxMode1.ToolTip"))
        '
        'NumUpDownPhonebookVoiceboxNumber1
        '
        resources.ApplyResources(Me.NumUpDownPhonebookVoiceboxNumber1, "NumUpDownPhonebookVoiceboxNumber1")
        Me.NumUpDownPhonebookVoiceboxNumber1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumUpDownPhonebookVoiceboxNumber1.Name = "NumUpDownPhonebookVoiceboxNumber1"
        Me.NumUpDownPhonebookVoiceboxNumber1.Tag = ""
        Me.TT.SetToolTip(Me.NumUpDownPhonebookVoiceboxNumber1, resources.GetString("NumUpDownPhonebookVoiceboxNumber1.ToolTip"))
        '
        'TabAutomaticAlarms
        '
        resources.ApplyResources(Me.TabAutomaticAlarms, "TabAutomaticAlarms")
        Me.TabAutomaticAlarms.BackColor = System.Drawing.SystemColors.Control
        Me.TabAutomaticAlarms.Controls.Add(Me.GrpAlarmMuting)
        Me.TabAutomaticAlarms.Controls.Add(Me.GroupBox20)
        Me.TabAutomaticAlarms.Controls.Add(Me.GroupBox19)
        Me.TabAutomaticAlarms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabAutomaticAlarms.Name = "TabAutomaticAlarms"
        Me.TT.SetToolTip(Me.TabAutomaticAlarms, resources.GetString("TabAutomaticAlarms.ToolTip"))
        '
        'GrpAlarmMuting
        '
        resources.ApplyResources(Me.GrpAlarmMuting, "GrpAlarmMuting")
        Me.GrpAlarmMuting.Controls.Add(Me.Label48)
        Me.GrpAlarmMuting.Controls.Add(Me.CbxHostageMuteMode)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteLossAlarm)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteCrashAlarm)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteGeofencingAlarm)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteSOSAlarm)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteTiltAlarm)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteNonMotionAlarm)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteTimeAlarm)
        Me.GrpAlarmMuting.Controls.Add(Me.ChkMuteRedButtonAlarm)
        Me.GrpAlarmMuting.Name = "GrpAlarmMuting"
        Me.GrpAlarmMuting.TabStop = False
        Me.TT.SetToolTip(Me.GrpAlarmMuting, resources.GetString("GrpAlarmMuting.ToolTip"))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.TT.SetToolTip(Me.Label48, resources.GetString("Label48.ToolTip"))
        '
        'CbxHostageMuteMode
        '
        resources.ApplyResources(Me.CbxHostageMuteMode, "CbxHostageMuteMode")
        Me.CbxHostageMuteMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxHostageMuteMode.FormattingEnabled = True
        Me.CbxHostageMuteMode.Items.AddRange(New Object() {resources.GetString("CbxHostageMuteMode.Items"), resources.GetString("CbxHostageMuteMode.Items1"), resources.GetString("CbxHostageMuteMode.Items2"), resources.GetString("CbxHostageMuteMode.Items3")})
        Me.CbxHostageMuteMode.Name = "CbxHostageMuteMode"
        Me.TT.SetToolTip(Me.CbxHostageMuteMode, resources.GetString("CbxHostageMuteMode.ToolTip"))
        '
        'ChkMuteLossAlarm
        '
        resources.ApplyResources(Me.ChkMuteLossAlarm, "ChkMuteLossAlarm")
        Me.ChkMuteLossAlarm.Name = "ChkMuteLossAlarm"
        Me.TT.SetToolTip(Me.ChkMuteLossAlarm, resources.GetString("ChkMuteLossAlarm.ToolTip"))
        Me.ChkMuteLossAlarm.UseVisualStyleBackColor = True
        '
        'ChkMuteCrashAlarm
        '
        resources.ApplyResources(Me.ChkMuteCrashAlarm, "ChkMuteCrashAlarm")
        Me.ChkMuteCrashAlarm.Name = "ChkMuteCrashAlarm"
        Me.TT.SetToolTip(Me.ChkMuteCrashAlarm, resources.GetString("ChkMuteCrashAlarm.ToolTip"))
        Me.ChkMuteCrashAlarm.UseVisualStyleBackColor = True
        '
        'ChkMuteGeofencingAlarm
        '
        resources.ApplyResources(Me.ChkMuteGeofencingAlarm, "ChkMuteGeofencingAlarm")
        Me.ChkMuteGeofencingAlarm.Name = "ChkMuteGeofencingAlarm"
        Me.TT.SetToolTip(Me.ChkMuteGeofencingAlarm, resources.GetString("ChkMuteGeofencingAlarm.ToolTip"))
        Me.ChkMuteGeofencingAlarm.UseVisualStyleBackColor = True
        '
        'ChkMuteSOSAlarm
        '
        resources.ApplyResources(Me.ChkMuteSOSAlarm, "ChkMuteSOSAlarm")
        Me.ChkMuteSOSAlarm.Name = "ChkMuteSOSAlarm"
        Me.TT.SetToolTip(Me.ChkMuteSOSAlarm, resources.GetString("ChkMuteSOSAlarm.ToolTip"))
        Me.ChkMuteSOSAlarm.UseVisualStyleBackColor = True
        '
        'ChkMuteTiltAlarm
        '
        resources.ApplyResources(Me.ChkMuteTiltAlarm, "ChkMuteTiltAlarm")
        Me.ChkMuteTiltAlarm.Name = "ChkMuteTiltAlarm"
        Me.TT.SetToolTip(Me.ChkMuteTiltAlarm, resources.GetString("ChkMuteTiltAlarm.ToolTip"))
        Me.ChkMuteTiltAlarm.UseVisualStyleBackColor = True
        '
        'ChkMuteNonMotionAlarm
        '
        resources.ApplyResources(Me.ChkMuteNonMotionAlarm, "ChkMuteNonMotionAlarm")
        Me.ChkMuteNonMotionAlarm.Name = "ChkMuteNonMotionAlarm"
        Me.TT.SetToolTip(Me.ChkMuteNonMotionAlarm, resources.GetString("ChkMuteNonMotionAlarm.ToolTip"))
        Me.ChkMuteNonMotionAlarm.UseVisualStyleBackColor = True
        '
        'ChkMuteTimeAlarm
        '
        resources.ApplyResources(Me.ChkMuteTimeAlarm, "ChkMuteTimeAlarm")
        Me.ChkMuteTimeAlarm.Name = "ChkMuteTimeAlarm"
        Me.TT.SetToolTip(Me.ChkMuteTimeAlarm, resources.GetString("ChkMuteTimeAlarm.ToolTip"))
        Me.ChkMuteTimeAlarm.UseVisualStyleBackColor = True
        '
        'ChkMuteRedButtonAlarm
        '
        resources.ApplyResources(Me.ChkMuteRedButtonAlarm, "ChkMuteRedButtonAlarm")
        Me.ChkMuteRedButtonAlarm.Name = "ChkMuteRedButtonAlarm"
        Me.TT.SetToolTip(Me.ChkMuteRedButtonAlarm, resources.GetString("ChkMuteRedButtonAlarm.ToolTip"))
        Me.ChkMuteRedButtonAlarm.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        resources.ApplyResources(Me.GroupBox20, "GroupBox20")
        Me.GroupBox20.Controls.Add(Me.Label14)
        Me.GroupBox20.Controls.Add(Me.UpDownEscapePreAlarm)
        Me.GroupBox20.Controls.Add(Me.UpDownLossAlarm)
        Me.GroupBox20.Controls.Add(Me.Label118)
        Me.GroupBox20.Controls.Add(Me.Label117)
        Me.GroupBox20.Controls.Add(Me.UpDownEscapeInterval)
        Me.GroupBox20.Controls.Add(Me.UpDownEscapeTimeout)
        Me.GroupBox20.Controls.Add(Me.LblSensortestInterval)
        Me.GroupBox20.Controls.Add(Me.NumUpDownIntervalSensortest)
        Me.GroupBox20.Controls.Add(Me.cbxResetAlarm)
        Me.GroupBox20.Controls.Add(Me.LblAlarmReset)
        Me.GroupBox20.Controls.Add(Me.Label40)
        Me.GroupBox20.Controls.Add(Me.Label41)
        Me.GroupBox20.Controls.Add(Me.LblPosDown)
        Me.GroupBox20.Controls.Add(Me.Label75)
        Me.GroupBox20.Controls.Add(Me.LblNonMotion)
        Me.GroupBox20.Controls.Add(Me.UpDownResetAlarmBlackButtonPushTime)
        Me.GroupBox20.Controls.Add(Me.chkUseDevice90Deg)
        Me.GroupBox20.Controls.Add(Me.LblTimeAlarm)
        Me.GroupBox20.Controls.Add(Me.UpDownPosDownAngle)
        Me.GroupBox20.Controls.Add(Me.Label102)
        Me.GroupBox20.Controls.Add(Me.LblPreAlarm)
        Me.GroupBox20.Controls.Add(Me.UpDownMotionSensitivity)
        Me.GroupBox20.Controls.Add(Me.Label27)
        Me.GroupBox20.Controls.Add(Me.CbxCrashAlarm)
        Me.GroupBox20.Controls.Add(Me.UpDownPreAlarm)
        Me.GroupBox20.Controls.Add(Me.LblSensorTest)
        Me.GroupBox20.Controls.Add(Me.UpDownTimeAlarm)
        Me.GroupBox20.Controls.Add(Me.CbxSensorTest)
        Me.GroupBox20.Controls.Add(Me.UpDownNoMotionAlarm)
        Me.GroupBox20.Controls.Add(Me.UpDownPosDownAlarm)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox20, resources.GetString("GroupBox20.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.TT.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'UpDownEscapePreAlarm
        '
        resources.ApplyResources(Me.UpDownEscapePreAlarm, "UpDownEscapePreAlarm")
        Me.UpDownEscapePreAlarm.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.UpDownEscapePreAlarm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownEscapePreAlarm.Name = "UpDownEscapePreAlarm"
        Me.TT.SetToolTip(Me.UpDownEscapePreAlarm, resources.GetString("UpDownEscapePreAlarm.ToolTip"))
        Me.UpDownEscapePreAlarm.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'UpDownLossAlarm
        '
        resources.ApplyResources(Me.UpDownLossAlarm, "UpDownLossAlarm")
        Me.UpDownLossAlarm.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.UpDownLossAlarm.Name = "UpDownLossAlarm"
        Me.TT.SetToolTip(Me.UpDownLossAlarm, resources.GetString("UpDownLossAlarm.ToolTip"))
        '
        'Label118
        '
        resources.ApplyResources(Me.Label118, "Label118")
        Me.Label118.Name = "Label118"
        Me.TT.SetToolTip(Me.Label118, resources.GetString("Label118.ToolTip"))
        '
        'Label117
        '
        resources.ApplyResources(Me.Label117, "Label117")
        Me.Label117.Name = "Label117"
        Me.TT.SetToolTip(Me.Label117, resources.GetString("Label117.ToolTip"))
        '
        'UpDownEscapeInterval
        '
        resources.ApplyResources(Me.UpDownEscapeInterval, "UpDownEscapeInterval")
        Me.UpDownEscapeInterval.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownEscapeInterval.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.UpDownEscapeInterval.Name = "UpDownEscapeInterval"
        Me.TT.SetToolTip(Me.UpDownEscapeInterval, resources.GetString("UpDownEscapeInterval.ToolTip"))
        Me.UpDownEscapeInterval.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'UpDownEscapeTimeout
        '
        resources.ApplyResources(Me.UpDownEscapeTimeout, "UpDownEscapeTimeout")
        Me.UpDownEscapeTimeout.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.UpDownEscapeTimeout.Name = "UpDownEscapeTimeout"
        Me.TT.SetToolTip(Me.UpDownEscapeTimeout, resources.GetString("UpDownEscapeTimeout.ToolTip"))
        '
        'LblSensortestInterval
        '
        resources.ApplyResources(Me.LblSensortestInterval, "LblSensortestInterval")
        Me.LblSensortestInterval.Name = "LblSensortestInterval"
        Me.TT.SetToolTip(Me.LblSensortestInterval, resources.GetString("LblSensortestInterval.ToolTip"))
        '
        'NumUpDownIntervalSensortest
        '
        resources.ApplyResources(Me.NumUpDownIntervalSensortest, "NumUpDownIntervalSensortest")
        Me.NumUpDownIntervalSensortest.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumUpDownIntervalSensortest.Name = "NumUpDownIntervalSensortest"
        Me.TT.SetToolTip(Me.NumUpDownIntervalSensortest, resources.GetString("NumUpDownIntervalSensortest.ToolTip"))
        '
        'cbxResetAlarm
        '
        resources.ApplyResources(Me.cbxResetAlarm, "cbxResetAlarm")
        Me.cbxResetAlarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxResetAlarm.FormattingEnabled = True
        Me.cbxResetAlarm.Name = "cbxResetAlarm"
        Me.TT.SetToolTip(Me.cbxResetAlarm, resources.GetString("cbxResetAlarm.ToolTip"))
        '
        'LblAlarmReset
        '
        resources.ApplyResources(Me.LblAlarmReset, "LblAlarmReset")
        Me.LblAlarmReset.Name = "LblAlarmReset"
        Me.TT.SetToolTip(Me.LblAlarmReset, resources.GetString("LblAlarmReset.ToolTip"))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.TT.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.TT.SetToolTip(Me.Label41, resources.GetString("Label41.ToolTip"))
        '
        'LblPosDown
        '
        resources.ApplyResources(Me.LblPosDown, "LblPosDown")
        Me.LblPosDown.Name = "LblPosDown"
        Me.TT.SetToolTip(Me.LblPosDown, resources.GetString("LblPosDown.ToolTip"))
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        Me.TT.SetToolTip(Me.Label75, resources.GetString("Label75.ToolTip"))
        '
        'LblNonMotion
        '
        resources.ApplyResources(Me.LblNonMotion, "LblNonMotion")
        Me.LblNonMotion.Name = "LblNonMotion"
        Me.TT.SetToolTip(Me.LblNonMotion, resources.GetString("LblNonMotion.ToolTip"))
        '
        'UpDownResetAlarmBlackButtonPushTime
        '
        resources.ApplyResources(Me.UpDownResetAlarmBlackButtonPushTime, "UpDownResetAlarmBlackButtonPushTime")
        Me.UpDownResetAlarmBlackButtonPushTime.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownResetAlarmBlackButtonPushTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownResetAlarmBlackButtonPushTime.Name = "UpDownResetAlarmBlackButtonPushTime"
        Me.TT.SetToolTip(Me.UpDownResetAlarmBlackButtonPushTime, resources.GetString("UpDownResetAlarmBlackButtonPushTime.ToolTip"))
        Me.UpDownResetAlarmBlackButtonPushTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkUseDevice90Deg
        '
        resources.ApplyResources(Me.chkUseDevice90Deg, "chkUseDevice90Deg")
        Me.chkUseDevice90Deg.Name = "chkUseDevice90Deg"
        Me.TT.SetToolTip(Me.chkUseDevice90Deg, resources.GetString("chkUseDevice90Deg.ToolTip"))
        Me.chkUseDevice90Deg.UseVisualStyleBackColor = True
        '
        'LblTimeAlarm
        '
        resources.ApplyResources(Me.LblTimeAlarm, "LblTimeAlarm")
        Me.LblTimeAlarm.Name = "LblTimeAlarm"
        Me.TT.SetToolTip(Me.LblTimeAlarm, resources.GetString("LblTimeAlarm.ToolTip"))
        '
        'UpDownPosDownAngle
        '
        resources.ApplyResources(Me.UpDownPosDownAngle, "UpDownPosDownAngle")
        Me.UpDownPosDownAngle.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.UpDownPosDownAngle.Name = "UpDownPosDownAngle"
        Me.TT.SetToolTip(Me.UpDownPosDownAngle, resources.GetString("UpDownPosDownAngle.ToolTip"))
        Me.UpDownPosDownAngle.Value = New Decimal(New Integer() {45, 0, 0, 0})
        '
        'Label102
        '
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.Name = "Label102"
        Me.TT.SetToolTip(Me.Label102, resources.GetString("Label102.ToolTip"))
        '
        'LblPreAlarm
        '
        resources.ApplyResources(Me.LblPreAlarm, "LblPreAlarm")
        Me.LblPreAlarm.Name = "LblPreAlarm"
        Me.TT.SetToolTip(Me.LblPreAlarm, resources.GetString("LblPreAlarm.ToolTip"))
        '
        'UpDownMotionSensitivity
        '
        resources.ApplyResources(Me.UpDownMotionSensitivity, "UpDownMotionSensitivity")
        Me.UpDownMotionSensitivity.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownMotionSensitivity.Minimum = New Decimal(New Integer() {75, 0, 0, 0})
        Me.UpDownMotionSensitivity.Name = "UpDownMotionSensitivity"
        Me.TT.SetToolTip(Me.UpDownMotionSensitivity, resources.GetString("UpDownMotionSensitivity.ToolTip"))
        Me.UpDownMotionSensitivity.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.TT.SetToolTip(Me.Label27, resources.GetString("Label27.ToolTip"))
        '
        'CbxCrashAlarm
        '
        resources.ApplyResources(Me.CbxCrashAlarm, "CbxCrashAlarm")
        Me.CbxCrashAlarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxCrashAlarm.FormattingEnabled = True
        Me.CbxCrashAlarm.Name = "CbxCrashAlarm"
        Me.TT.SetToolTip(Me.CbxCrashAlarm, resources.GetString("CbxCrashAlarm.ToolTip"))
        '
        'UpDownPreAlarm
        '
        resources.ApplyResources(Me.UpDownPreAlarm, "UpDownPreAlarm")
        Me.UpDownPreAlarm.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownPreAlarm.Name = "UpDownPreAlarm"
        Me.TT.SetToolTip(Me.UpDownPreAlarm, resources.GetString("UpDownPreAlarm.ToolTip"))
        '
        'LblSensorTest
        '
        resources.ApplyResources(Me.LblSensorTest, "LblSensorTest")
        Me.LblSensorTest.Name = "LblSensorTest"
        Me.TT.SetToolTip(Me.LblSensorTest, resources.GetString("LblSensorTest.ToolTip"))
        '
        'UpDownTimeAlarm
        '
        resources.ApplyResources(Me.UpDownTimeAlarm, "UpDownTimeAlarm")
        Me.UpDownTimeAlarm.Maximum = New Decimal(New Integer() {259200, 0, 0, 0})
        Me.UpDownTimeAlarm.Name = "UpDownTimeAlarm"
        Me.TT.SetToolTip(Me.UpDownTimeAlarm, resources.GetString("UpDownTimeAlarm.ToolTip"))
        '
        'CbxSensorTest
        '
        resources.ApplyResources(Me.CbxSensorTest, "CbxSensorTest")
        Me.CbxSensorTest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSensorTest.FormattingEnabled = True
        Me.CbxSensorTest.Name = "CbxSensorTest"
        Me.TT.SetToolTip(Me.CbxSensorTest, resources.GetString("CbxSensorTest.ToolTip"))
        '
        'UpDownNoMotionAlarm
        '
        resources.ApplyResources(Me.UpDownNoMotionAlarm, "UpDownNoMotionAlarm")
        Me.UpDownNoMotionAlarm.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownNoMotionAlarm.Name = "UpDownNoMotionAlarm"
        Me.TT.SetToolTip(Me.UpDownNoMotionAlarm, resources.GetString("UpDownNoMotionAlarm.ToolTip"))
        '
        'UpDownPosDownAlarm
        '
        resources.ApplyResources(Me.UpDownPosDownAlarm, "UpDownPosDownAlarm")
        Me.UpDownPosDownAlarm.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownPosDownAlarm.Name = "UpDownPosDownAlarm"
        Me.TT.SetToolTip(Me.UpDownPosDownAlarm, resources.GetString("UpDownPosDownAlarm.ToolTip"))
        '
        'GroupBox19
        '
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Controls.Add(Me.ChkStopOnFirstAck)
        Me.GroupBox19.Controls.Add(Me.ChkSwitchOnWithRedButton)
        Me.GroupBox19.Controls.Add(Me.Label109)
        Me.GroupBox19.Controls.Add(Me.NumUpDownRedButtonPushDelay)
        Me.GroupBox19.Controls.Add(Me.Label80)
        Me.GroupBox19.Controls.Add(Me.UpDownTimeLimitNoService)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox19, resources.GetString("GroupBox19.ToolTip"))
        '
        'ChkStopOnFirstAck
        '
        resources.ApplyResources(Me.ChkStopOnFirstAck, "ChkStopOnFirstAck")
        Me.ChkStopOnFirstAck.Name = "ChkStopOnFirstAck"
        Me.TT.SetToolTip(Me.ChkStopOnFirstAck, resources.GetString("ChkStopOnFirstAck.ToolTip"))
        Me.ChkStopOnFirstAck.UseVisualStyleBackColor = True
        '
        'ChkSwitchOnWithRedButton
        '
        resources.ApplyResources(Me.ChkSwitchOnWithRedButton, "ChkSwitchOnWithRedButton")
    End Sub
End Class
