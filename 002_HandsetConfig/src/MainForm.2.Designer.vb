Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        resources.ApplyResources(Me.ChkGreenButton9, "ChkGreenButton9")
        Me.ChkGreenButton9.Name = "ChkGreenButton9"
        Me.TT.SetToolTip(Me.ChkGreenButton9, resources.GetString("ChkGreenButton9.ToolTip"))
        Me.ChkGreenButton9.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkBlackButton9, "ChkBlackButton9")
        Me.ChkBlackButton9.Name = "ChkBlackButton9"
        Me.TT.SetToolTip(Me.ChkBlackButton9, resources.GetString("ChkBlackButton9.ToolTip"))
        Me.ChkBlackButton9.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkSOS9, "ChkSOS9")
        Me.ChkSOS9.Name = "ChkSOS9"
        Me.TT.SetToolTip(Me.ChkSOS9, resources.GetString("ChkSOS9.ToolTip"))
        Me.ChkSOS9.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkLifecheck9, "ChkLifecheck9")
        Me.ChkLifecheck9.Name = "ChkLifecheck9"
        Me.TT.SetToolTip(Me.ChkLifecheck9, resources.GetString("ChkLifecheck9.ToolTip"))
        Me.ChkLifecheck9.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel8
        '
        resources.ApplyResources(Me.FlowLayoutPanel8, "FlowLayoutPanel8")
        Me.FlowLayoutPanel8.Controls.Add(Me.TXTPhonebookVoiceSlot8)
        Me.FlowLayoutPanel8.Controls.Add(Me.ChkAutoanswer8)
        Me.FlowLayoutPanel8.Controls.Add(Me.ChkCenter8)
        Me.FlowLayoutPanel8.Controls.Add(Me.UpDownPrioVoice8)
        Me.FlowLayoutPanel8.Controls.Add(Me.ChkGreenButton8)
        Me.FlowLayoutPanel8.Controls.Add(Me.ChkBlackButton8)
        Me.FlowLayoutPanel8.Controls.Add(Me.ChkSOS8)
        Me.FlowLayoutPanel8.Controls.Add(Me.ChkLifecheck8)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.TT.SetToolTip(Me.FlowLayoutPanel8, resources.GetString("FlowLayoutPanel8.ToolTip"))
        '
        'TXTPhonebookVoiceSlot8
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot8, "TXTPhonebookVoiceSlot8")
        Me.TXTPhonebookVoiceSlot8.Name = "TXTPhonebookVoiceSlot8"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot8, resources.GetString("TXTPhonebookVoiceSlot8.ToolTip"))
        '
        'ChkAutoanswer8
        '
        resources.ApplyResources(Me.ChkAutoanswer8, "ChkAutoanswer8")
        Me.ChkAutoanswer8.Name = "ChkAutoanswer8"
        Me.TT.SetToolTip(Me.ChkAutoanswer8, resources.GetString("ChkAutoanswer8.ToolTip"))
        Me.ChkAutoanswer8.UseVisualStyleBackColor = True
        '
        'ChkCenter8
        '
        resources.ApplyResources(Me.ChkCenter8, "ChkCenter8")
        Me.ChkCenter8.Name = "ChkCenter8"
        Me.TT.SetToolTip(Me.ChkCenter8, resources.GetString("ChkCenter8.ToolTip"))
        Me.ChkCenter8.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice8
        '
        resources.ApplyResources(Me.UpDownPrioVoice8, "UpDownPrioVoice8")
        Me.UpDownPrioVoice8.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice8.Name = "UpDownPrioVoice8"
        Me.TT.SetToolTip(Me.UpDownPrioVoice8, resources.GetString("UpDownPrioVoice8.ToolTip"))
        '
        'ChkGreenButton8
        '
        resources.ApplyResources(Me.ChkGreenButton8, "ChkGreenButton8")
        Me.ChkGreenButton8.Name = "ChkGreenButton8"
        Me.TT.SetToolTip(Me.ChkGreenButton8, resources.GetString("ChkGreenButton8.ToolTip"))
        Me.ChkGreenButton8.UseVisualStyleBackColor = True
        '
        'ChkBlackButton8
        '
        resources.ApplyResources(Me.ChkBlackButton8, "ChkBlackButton8")
        Me.ChkBlackButton8.Name = "ChkBlackButton8"
        Me.TT.SetToolTip(Me.ChkBlackButton8, resources.GetString("ChkBlackButton8.ToolTip"))
        Me.ChkBlackButton8.UseVisualStyleBackColor = True
        '
        'ChkSOS8
        '
        resources.ApplyResources(Me.ChkSOS8, "ChkSOS8")
        Me.ChkSOS8.Name = "ChkSOS8"
        Me.TT.SetToolTip(Me.ChkSOS8, resources.GetString("ChkSOS8.ToolTip"))
        Me.ChkSOS8.UseVisualStyleBackColor = True
        '
        'ChkLifecheck8
        '
        resources.ApplyResources(Me.ChkLifecheck8, "ChkLifecheck8")
        Me.ChkLifecheck8.Name = "ChkLifecheck8"
        Me.TT.SetToolTip(Me.ChkLifecheck8, resources.GetString("ChkLifecheck8.ToolTip"))
        Me.ChkLifecheck8.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel7
        '
        resources.ApplyResources(Me.FlowLayoutPanel7, "FlowLayoutPanel7")
        Me.FlowLayoutPanel7.Controls.Add(Me.TXTPhonebookVoiceSlot7)
        Me.FlowLayoutPanel7.Controls.Add(Me.ChkAutoanswer7)
        Me.FlowLayoutPanel7.Controls.Add(Me.ChkCenter7)
        Me.FlowLayoutPanel7.Controls.Add(Me.UpDownPrioVoice7)
        Me.FlowLayoutPanel7.Controls.Add(Me.ChkGreenButton7)
        Me.FlowLayoutPanel7.Controls.Add(Me.ChkBlackButton7)
        Me.FlowLayoutPanel7.Controls.Add(Me.ChkSOS7)
        Me.FlowLayoutPanel7.Controls.Add(Me.ChkLifecheck7)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.TT.SetToolTip(Me.FlowLayoutPanel7, resources.GetString("FlowLayoutPanel7.ToolTip"))
        '
        'TXTPhonebookVoiceSlot7
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot7, "TXTPhonebookVoiceSlot7")
        Me.TXTPhonebookVoiceSlot7.Name = "TXTPhonebookVoiceSlot7"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot7, resources.GetString("TXTPhonebookVoiceSlot7.ToolTip"))
        '
        'ChkAutoanswer7
        '
        resources.ApplyResources(Me.ChkAutoanswer7, "ChkAutoanswer7")
        Me.ChkAutoanswer7.Name = "ChkAutoanswer7"
        Me.TT.SetToolTip(Me.ChkAutoanswer7, resources.GetString("ChkAutoanswer7.ToolTip"))
        Me.ChkAutoanswer7.UseVisualStyleBackColor = True
        '
        'ChkCenter7
        '
        resources.ApplyResources(Me.ChkCenter7, "ChkCenter7")
        Me.ChkCenter7.Name = "ChkCenter7"
        Me.TT.SetToolTip(Me.ChkCenter7, resources.GetString("ChkCenter7.ToolTip"))
        Me.ChkCenter7.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice7
        '
        resources.ApplyResources(Me.UpDownPrioVoice7, "UpDownPrioVoice7")
        Me.UpDownPrioVoice7.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice7.Name = "UpDownPrioVoice7"
        Me.TT.SetToolTip(Me.UpDownPrioVoice7, resources.GetString("UpDownPrioVoice7.ToolTip"))
        '
        'ChkGreenButton7
        '
        resources.ApplyResources(Me.ChkGreenButton7, "ChkGreenButton7")
        Me.ChkGreenButton7.Name = "ChkGreenButton7"
        Me.TT.SetToolTip(Me.ChkGreenButton7, resources.GetString("ChkGreenButton7.ToolTip"))
        Me.ChkGreenButton7.UseVisualStyleBackColor = True
        '
        'ChkBlackButton7
        '
        resources.ApplyResources(Me.ChkBlackButton7, "ChkBlackButton7")
        Me.ChkBlackButton7.Name = "ChkBlackButton7"
        Me.TT.SetToolTip(Me.ChkBlackButton7, resources.GetString("ChkBlackButton7.ToolTip"))
        Me.ChkBlackButton7.UseVisualStyleBackColor = True
        '
        'ChkSOS7
        '
        resources.ApplyResources(Me.ChkSOS7, "ChkSOS7")
        Me.ChkSOS7.Name = "ChkSOS7"
        Me.TT.SetToolTip(Me.ChkSOS7, resources.GetString("ChkSOS7.ToolTip"))
        Me.ChkSOS7.UseVisualStyleBackColor = True
        '
        'ChkLifecheck7
        '
        resources.ApplyResources(Me.ChkLifecheck7, "ChkLifecheck7")
        Me.ChkLifecheck7.Name = "ChkLifecheck7"
        Me.TT.SetToolTip(Me.ChkLifecheck7, resources.GetString("ChkLifecheck7.ToolTip"))
        Me.ChkLifecheck7.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel6
        '
        resources.ApplyResources(Me.FlowLayoutPanel6, "FlowLayoutPanel6")
        Me.FlowLayoutPanel6.Controls.Add(Me.TXTPhonebookVoiceSlot6)
        Me.FlowLayoutPanel6.Controls.Add(Me.ChkAutoanswer6)
        Me.FlowLayoutPanel6.Controls.Add(Me.ChkCenter6)
        Me.FlowLayoutPanel6.Controls.Add(Me.UpDownPrioVoice6)
        Me.FlowLayoutPanel6.Controls.Add(Me.ChkGreenButton6)
        Me.FlowLayoutPanel6.Controls.Add(Me.ChkBlackButton6)
        Me.FlowLayoutPanel6.Controls.Add(Me.ChkSOS6)
        Me.FlowLayoutPanel6.Controls.Add(Me.ChkLifecheck6)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.TT.SetToolTip(Me.FlowLayoutPanel6, resources.GetString("FlowLayoutPanel6.ToolTip"))
        '
        'TXTPhonebookVoiceSlot6
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot6, "TXTPhonebookVoiceSlot6")
        Me.TXTPhonebookVoiceSlot6.Name = "TXTPhonebookVoiceSlot6"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot6, resources.GetString("TXTPhonebookVoiceSlot6.ToolTip"))
        '
        'ChkAutoanswer6
        '
        resources.ApplyResources(Me.ChkAutoanswer6, "ChkAutoanswer6")
        Me.ChkAutoanswer6.Name = "ChkAutoanswer6"
        Me.TT.SetToolTip(Me.ChkAutoanswer6, resources.GetString("ChkAutoanswer6.ToolTip"))
        Me.ChkAutoanswer6.UseVisualStyleBackColor = True
        '
        'ChkCenter6
        '
        resources.ApplyResources(Me.ChkCenter6, "ChkCenter6")
        Me.ChkCenter6.Name = "ChkCenter6"
        Me.TT.SetToolTip(Me.ChkCenter6, resources.GetString("ChkCenter6.ToolTip"))
        Me.ChkCenter6.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice6
        '
        resources.ApplyResources(Me.UpDownPrioVoice6, "UpDownPrioVoice6")
        Me.UpDownPrioVoice6.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice6.Name = "UpDownPrioVoice6"
        Me.TT.SetToolTip(Me.UpDownPrioVoice6, resources.GetString("UpDownPrioVoice6.ToolTip"))
        '
        'ChkGreenButton6
        '
        resources.ApplyResources(Me.ChkGreenButton6, "ChkGreenButton6")
        Me.ChkGreenButton6.Name = "ChkGreenButton6"
        Me.TT.SetToolTip(Me.ChkGreenButton6, resources.GetString("ChkGreenButton6.ToolTip"))
        Me.ChkGreenButton6.UseVisualStyleBackColor = True
        '
        'ChkBlackButton6
        '
        resources.ApplyResources(Me.ChkBlackButton6, "ChkBlackButton6")
        Me.ChkBlackButton6.Name = "ChkBlackButton6"
        Me.TT.SetToolTip(Me.ChkBlackButton6, resources.GetString("ChkBlackButton6.ToolTip"))
        Me.ChkBlackButton6.UseVisualStyleBackColor = True
        '
        'ChkSOS6
        '
        resources.ApplyResources(Me.ChkSOS6, "ChkSOS6")
        Me.ChkSOS6.Name = "ChkSOS6"
        Me.TT.SetToolTip(Me.ChkSOS6, resources.GetString("ChkSOS6.ToolTip"))
        Me.ChkSOS6.UseVisualStyleBackColor = True
        '
        'ChkLifecheck6
        '
        resources.ApplyResources(Me.ChkLifecheck6, "ChkLifecheck6")
        Me.ChkLifecheck6.Name = "ChkLifecheck6"
        Me.TT.SetToolTip(Me.ChkLifecheck6, resources.GetString("ChkLifecheck6.ToolTip"))
        Me.ChkLifecheck6.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel5
        '
        resources.ApplyResources(Me.FlowLayoutPanel5, "FlowLayoutPanel5")
        Me.FlowLayoutPanel5.Controls.Add(Me.TXTPhonebookVoiceSlot5)
        Me.FlowLayoutPanel5.Controls.Add(Me.ChkAutoanswer5)
        Me.FlowLayoutPanel5.Controls.Add(Me.ChkCenter5)
        Me.FlowLayoutPanel5.Controls.Add(Me.UpDownPrioVoice5)
        Me.FlowLayoutPanel5.Controls.Add(Me.ChkGreenButton5)
        Me.FlowLayoutPanel5.Controls.Add(Me.ChkBlackButton5)
        Me.FlowLayoutPanel5.Controls.Add(Me.ChkSOS5)
        Me.FlowLayoutPanel5.Controls.Add(Me.ChkLifecheck5)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.TT.SetToolTip(Me.FlowLayoutPanel5, resources.GetString("FlowLayoutPanel5.ToolTip"))
        '
        'TXTPhonebookVoiceSlot5
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot5, "TXTPhonebookVoiceSlot5")
        Me.TXTPhonebookVoiceSlot5.Name = "TXTPhonebookVoiceSlot5"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot5, resources.GetString("TXTPhonebookVoiceSlot5.ToolTip"))
        '
        'ChkAutoanswer5
        '
        resources.ApplyResources(Me.ChkAutoanswer5, "ChkAutoanswer5")
        Me.ChkAutoanswer5.Name = "ChkAutoanswer5"
        Me.TT.SetToolTip(Me.ChkAutoanswer5, resources.GetString("ChkAutoanswer5.ToolTip"))
        Me.ChkAutoanswer5.UseVisualStyleBackColor = True
        '
        'ChkCenter5
        '
        resources.ApplyResources(Me.ChkCenter5, "ChkCenter5")
        Me.ChkCenter5.Name = "ChkCenter5"
        Me.TT.SetToolTip(Me.ChkCenter5, resources.GetString("ChkCenter5.ToolTip"))
        Me.ChkCenter5.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice5
        '
        resources.ApplyResources(Me.UpDownPrioVoice5, "UpDownPrioVoice5")
        Me.UpDownPrioVoice5.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice5.Name = "UpDownPrioVoice5"
        Me.TT.SetToolTip(Me.UpDownPrioVoice5, resources.GetString("UpDownPrioVoice5.ToolTip"))
        '
        'ChkGreenButton5
        '
        resources.ApplyResources(Me.ChkGreenButton5, "ChkGreenButton5")
        Me.ChkGreenButton5.Name = "ChkGreenButton5"
        Me.TT.SetToolTip(Me.ChkGreenButton5, resources.GetString("ChkGreenButton5.ToolTip"))
        Me.ChkGreenButton5.UseVisualStyleBackColor = True
        '
        'ChkBlackButton5
        '
        resources.ApplyResources(Me.ChkBlackButton5, "ChkBlackButton5")
        Me.ChkBlackButton5.Name = "ChkBlackButton5"
        Me.TT.SetToolTip(Me.ChkBlackButton5, resources.GetString("ChkBlackButton5.ToolTip"))
        Me.ChkBlackButton5.UseVisualStyleBackColor = True
        '
        'ChkSOS5
        '
        resources.ApplyResources(Me.ChkSOS5, "ChkSOS5")
        Me.ChkSOS5.Name = "ChkSOS5"
        Me.TT.SetToolTip(Me.ChkSOS5, resources.GetString("ChkSOS5.ToolTip"))
        Me.ChkSOS5.UseVisualStyleBackColor = True
        '
        'ChkLifecheck5
        '
        resources.ApplyResources(Me.ChkLifecheck5, "ChkLifecheck5")
        Me.ChkLifecheck5.Name = "ChkLifecheck5"
        Me.TT.SetToolTip(Me.ChkLifecheck5, resources.GetString("ChkLifecheck5.ToolTip"))
        Me.ChkLifecheck5.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel4
        '
        resources.ApplyResources(Me.FlowLayoutPanel4, "FlowLayoutPanel4")
        Me.FlowLayoutPanel4.Controls.Add(Me.TXTPhonebookVoiceSlot4)
        Me.FlowLayoutPanel4.Controls.Add(Me.ChkAutoanswer4)
        Me.FlowLayoutPanel4.Controls.Add(Me.ChkCenter4)
        Me.FlowLayoutPanel4.Controls.Add(Me.UpDownPrioVoice4)
        Me.FlowLayoutPanel4.Controls.Add(Me.ChkGreenButton4)
        Me.FlowLayoutPanel4.Controls.Add(Me.ChkBlackButton4)
        Me.FlowLayoutPanel4.Controls.Add(Me.ChkSOS4)
        Me.FlowLayoutPanel4.Controls.Add(Me.ChkLifecheck4)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.TT.SetToolTip(Me.FlowLayoutPanel4, resources.GetString("FlowLayoutPanel4.ToolTip"))
        '
        'TXTPhonebookVoiceSlot4
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot4, "TXTPhonebookVoiceSlot4")
        Me.TXTPhonebookVoiceSlot4.Name = "TXTPhonebookVoiceSlot4"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot4, resources.GetString("TXTPhonebookVoiceSlot4.ToolTip"))
        '
        'ChkAutoanswer4
        '
        resources.ApplyResources(Me.ChkAutoanswer4, "ChkAutoanswer4")
        Me.ChkAutoanswer4.Name = "ChkAutoanswer4"
        Me.TT.SetToolTip(Me.ChkAutoanswer4, resources.GetString("ChkAutoanswer4.ToolTip"))
        Me.ChkAutoanswer4.UseVisualStyleBackColor = True
        '
        'ChkCenter4
        '
        resources.ApplyResources(Me.ChkCenter4, "ChkCenter4")
        Me.ChkCenter4.Name = "ChkCenter4"
        Me.TT.SetToolTip(Me.ChkCenter4, resources.GetString("ChkCenter4.ToolTip"))
        Me.ChkCenter4.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice4
        '
        resources.ApplyResources(Me.UpDownPrioVoice4, "UpDownPrioVoice4")
        Me.UpDownPrioVoice4.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice4.Name = "UpDownPrioVoice4"
        Me.TT.SetToolTip(Me.UpDownPrioVoice4, resources.GetString("UpDownPrioVoice4.ToolTip"))
        '
        'ChkGreenButton4
        '
        resources.ApplyResources(Me.ChkGreenButton4, "ChkGreenButton4")
        Me.ChkGreenButton4.Name = "ChkGreenButton4"
        Me.TT.SetToolTip(Me.ChkGreenButton4, resources.GetString("ChkGreenButton4.ToolTip"))
        Me.ChkGreenButton4.UseVisualStyleBackColor = True
        '
        'ChkBlackButton4
        '
        resources.ApplyResources(Me.ChkBlackButton4, "ChkBlackButton4")
        Me.ChkBlackButton4.Name = "ChkBlackButton4"
        Me.TT.SetToolTip(Me.ChkBlackButton4, resources.GetString("ChkBlackButton4.ToolTip"))
        Me.ChkBlackButton4.UseVisualStyleBackColor = True
        '
        'ChkSOS4
        '
        resources.ApplyResources(Me.ChkSOS4, "ChkSOS4")
        Me.ChkSOS4.Name = "ChkSOS4"
        Me.TT.SetToolTip(Me.ChkSOS4, resources.GetString("ChkSOS4.ToolTip"))
        Me.ChkSOS4.UseVisualStyleBackColor = True
        '
        'ChkLifecheck4
        '
        resources.ApplyResources(Me.ChkLifecheck4, "ChkLifecheck4")
        Me.ChkLifecheck4.Name = "ChkLifecheck4"
        Me.TT.SetToolTip(Me.ChkLifecheck4, resources.GetString("ChkLifecheck4.ToolTip"))
        Me.ChkLifecheck4.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        resources.ApplyResources(Me.FlowLayoutPanel3, "FlowLayoutPanel3")
        Me.FlowLayoutPanel3.Controls.Add(Me.TXTPhonebookVoiceSlot3)
        Me.FlowLayoutPanel3.Controls.Add(Me.ChkAutoanswer3)
        Me.FlowLayoutPanel3.Controls.Add(Me.ChkCenter3)
        Me.FlowLayoutPanel3.Controls.Add(Me.UpDownPrioVoice3)
        Me.FlowLayoutPanel3.Controls.Add(Me.ChkGreenButton3)
        Me.FlowLayoutPanel3.Controls.Add(Me.ChkBlackButton3)
        Me.FlowLayoutPanel3.Controls.Add(Me.ChkSOS3)
        Me.FlowLayoutPanel3.Controls.Add(Me.ChkLifecheck3)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.TT.SetToolTip(Me.FlowLayoutPanel3, resources.GetString("FlowLayoutPanel3.ToolTip"))
        '
        'TXTPhonebookVoiceSlot3
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot3, "TXTPhonebookVoiceSlot3")
        Me.TXTPhonebookVoiceSlot3.Name = "TXTPhonebookVoiceSlot3"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot3, resources.GetString("TXTPhonebookVoiceSlot3.ToolTip"))
        '
        'ChkAutoanswer3
        '
        resources.ApplyResources(Me.ChkAutoanswer3, "ChkAutoanswer3")
        Me.ChkAutoanswer3.Name = "ChkAutoanswer3"
        Me.TT.SetToolTip(Me.ChkAutoanswer3, resources.GetString("ChkAutoanswer3.ToolTip"))
        Me.ChkAutoanswer3.UseVisualStyleBackColor = True
        '
        'ChkCenter3
        '
        resources.ApplyResources(Me.ChkCenter3, "ChkCenter3")
        Me.ChkCenter3.Name = "ChkCenter3"
        Me.TT.SetToolTip(Me.ChkCenter3, resources.GetString("ChkCenter3.ToolTip"))
        Me.ChkCenter3.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice3
        '
        resources.ApplyResources(Me.UpDownPrioVoice3, "UpDownPrioVoice3")
        Me.UpDownPrioVoice3.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice3.Name = "UpDownPrioVoice3"
        Me.TT.SetToolTip(Me.UpDownPrioVoice3, resources.GetString("UpDownPrioVoice3.ToolTip"))
        '
        'ChkGreenButton3
        '
        resources.ApplyResources(Me.ChkGreenButton3, "ChkGreenButton3")
        Me.ChkGreenButton3.Name = "ChkGreenButton3"
        Me.TT.SetToolTip(Me.ChkGreenButton3, resources.GetString("ChkGreenButton3.ToolTip"))
        Me.ChkGreenButton3.UseVisualStyleBackColor = True
        '
        'ChkBlackButton3
        '
        resources.ApplyResources(Me.ChkBlackButton3, "ChkBlackButton3")
        Me.ChkBlackButton3.Name = "ChkBlackButton3"
        Me.TT.SetToolTip(Me.ChkBlackButton3, resources.GetString("ChkBlackButton3.ToolTip"))
        Me.ChkBlackButton3.UseVisualStyleBackColor = True
        '
        'ChkSOS3
        '
        resources.ApplyResources(Me.ChkSOS3, "ChkSOS3")
        Me.ChkSOS3.Name = "ChkSOS3"
        Me.TT.SetToolTip(Me.ChkSOS3, resources.GetString("ChkSOS3.ToolTip"))
        Me.ChkSOS3.UseVisualStyleBackColor = True
        '
        'ChkLifecheck3
        '
        resources.ApplyResources(Me.ChkLifecheck3, "ChkLifecheck3")
        Me.ChkLifecheck3.Name = "ChkLifecheck3"
        Me.TT.SetToolTip(Me.ChkLifecheck3, resources.GetString("ChkLifecheck3.ToolTip"))
        Me.ChkLifecheck3.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2
        '
        resources.ApplyResources(Me.FlowLayoutPanel2, "FlowLayoutPanel2")
        Me.FlowLayoutPanel2.Controls.Add(Me.TXTPhonebookVoiceSlot2)
        Me.FlowLayoutPanel2.Controls.Add(Me.ChkAutoanswer2)
        Me.FlowLayoutPanel2.Controls.Add(Me.ChkCenter2)
        Me.FlowLayoutPanel2.Controls.Add(Me.UpDownPrioVoice2)
        Me.FlowLayoutPanel2.Controls.Add(Me.ChkGreenButton2)
        Me.FlowLayoutPanel2.Controls.Add(Me.ChkBlackButton2)
        Me.FlowLayoutPanel2.Controls.Add(Me.ChkSOS2)
        Me.FlowLayoutPanel2.Controls.Add(Me.ChkLifecheck2)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.TT.SetToolTip(Me.FlowLayoutPanel2, resources.GetString("FlowLayoutPanel2.ToolTip"))
        '
        'TXTPhonebookVoiceSlot2
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot2, "TXTPhonebookVoiceSlot2")
        Me.TXTPhonebookVoiceSlot2.Name = "TXTPhonebookVoiceSlot2"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot2, resources.GetString("TXTPhonebookVoiceSlot2.ToolTip"))
        '
        'ChkAutoanswer2
        '
        resources.ApplyResources(Me.ChkAutoanswer2, "ChkAutoanswer2")
        Me.ChkAutoanswer2.Name = "ChkAutoanswer2"
        Me.TT.SetToolTip(Me.ChkAutoanswer2, resources.GetString("ChkAutoanswer2.ToolTip"))
        Me.ChkAutoanswer2.UseVisualStyleBackColor = True
        '
        'ChkCenter2
        '
        resources.ApplyResources(Me.ChkCenter2, "ChkCenter2")
        Me.ChkCenter2.Name = "ChkCenter2"
        Me.TT.SetToolTip(Me.ChkCenter2, resources.GetString("ChkCenter2.ToolTip"))
        Me.ChkCenter2.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice2
        '
        resources.ApplyResources(Me.UpDownPrioVoice2, "UpDownPrioVoice2")
        Me.UpDownPrioVoice2.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice2.Name = "UpDownPrioVoice2"
        Me.TT.SetToolTip(Me.UpDownPrioVoice2, resources.GetString("UpDownPrioVoice2.ToolTip"))
        '
        'ChkGreenButton2
        '
        resources.ApplyResources(Me.ChkGreenButton2, "ChkGreenButton2")
        Me.ChkGreenButton2.Name = "ChkGreenButton2"
        Me.TT.SetToolTip(Me.ChkGreenButton2, resources.GetString("ChkGreenButton2.ToolTip"))
        Me.ChkGreenButton2.UseVisualStyleBackColor = True
        '
        'ChkBlackButton2
        '
        resources.ApplyResources(Me.ChkBlackButton2, "ChkBlackButton2")
        Me.ChkBlackButton2.Name = "ChkBlackButton2"
        Me.TT.SetToolTip(Me.ChkBlackButton2, resources.GetString("ChkBlackButton2.ToolTip"))
        Me.ChkBlackButton2.UseVisualStyleBackColor = True
        '
        'ChkSOS2
        '
        resources.ApplyResources(Me.ChkSOS2, "ChkSOS2")
        Me.ChkSOS2.Name = "ChkSOS2"
        Me.TT.SetToolTip(Me.ChkSOS2, resources.GetString("ChkSOS2.ToolTip"))
        Me.ChkSOS2.UseVisualStyleBackColor = True
        '
        'ChkLifecheck2
        '
        resources.ApplyResources(Me.ChkLifecheck2, "ChkLifecheck2")
        Me.ChkLifecheck2.Name = "ChkLifecheck2"
        Me.TT.SetToolTip(Me.ChkLifecheck2, resources.GetString("ChkLifecheck2.ToolTip"))
        Me.ChkLifecheck2.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.TXTPhonebookVoiceSlot1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ChkAutoanswer1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ChkCenter1)
        Me.FlowLayoutPanel1.Controls.Add(Me.UpDownPrioVoice1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ChkGreenButton1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ChkBlackButton1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ChkSOS1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ChkLifecheck1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.TT.SetToolTip(Me.FlowLayoutPanel1, resources.GetString("FlowLayoutPanel1.ToolTip"))
        '
        'TXTPhonebookVoiceSlot1
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot1, "TXTPhonebookVoiceSlot1")
        Me.TXTPhonebookVoiceSlot1.Name = "TXTPhonebookVoiceSlot1"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot1, resources.GetString("TXTPhonebookVoiceSlot1.ToolTip"))
        '
        'ChkAutoanswer1
        '
        resources.ApplyResources(Me.ChkAutoanswer1, "ChkAutoanswer1")
        Me.ChkAutoanswer1.Name = "ChkAutoanswer1"
        Me.TT.SetToolTip(Me.ChkAutoanswer1, resources.GetString("ChkAutoanswer1.ToolTip"))
        Me.ChkAutoanswer1.UseVisualStyleBackColor = True
        '
        'ChkCenter1
        '
        resources.ApplyResources(Me.ChkCenter1, "ChkCenter1")
        Me.ChkCenter1.Name = "ChkCenter1"
        Me.TT.SetToolTip(Me.ChkCenter1, resources.GetString("ChkCenter1.ToolTip"))
        Me.ChkCenter1.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice1
        '
        resources.ApplyResources(Me.UpDownPrioVoice1, "UpDownPrioVoice1")
        Me.UpDownPrioVoice1.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice1.Name = "UpDownPrioVoice1"
        Me.UpDownPrioVoice1.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioVoice1, resources.GetString("UpDownPrioVoice1.ToolTip"))
        '
        'ChkGreenButton1
        '
        resources.ApplyResources(Me.ChkGreenButton1, "ChkGreenButton1")
        Me.ChkGreenButton1.Name = "ChkGreenButton1"
        Me.TT.SetToolTip(Me.ChkGreenButton1, resources.GetString("ChkGreenButton1.ToolTip"))
        Me.ChkGreenButton1.UseVisualStyleBackColor = True
        '
        'ChkBlackButton1
        '
        resources.ApplyResources(Me.ChkBlackButton1, "ChkBlackButton1")
        Me.ChkBlackButton1.Name = "ChkBlackButton1"
        Me.TT.SetToolTip(Me.ChkBlackButton1, resources.GetString("ChkBlackButton1.ToolTip"))
        Me.ChkBlackButton1.UseVisualStyleBackColor = True
        '
        'ChkSOS1
        '
        resources.ApplyResources(Me.ChkSOS1, "ChkSOS1")
        Me.ChkSOS1.Name = "ChkSOS1"
        Me.TT.SetToolTip(Me.ChkSOS1, resources.GetString("ChkSOS1.ToolTip"))
        Me.ChkSOS1.UseVisualStyleBackColor = True
        '
        'ChkLifecheck1
        '
        resources.ApplyResources(Me.ChkLifecheck1, "ChkLifecheck1")
        Me.ChkLifecheck1.Name = "ChkLifecheck1"
        Me.TT.SetToolTip(Me.ChkLifecheck1, resources.GetString("ChkLifecheck1.ToolTip"))
        Me.ChkLifecheck1.UseVisualStyleBackColor = True
        '
        'TabPhoneBookSMS
        '
        resources.ApplyResources(Me.TabPhoneBookSMS, "TabPhoneBookSMS")
        Me.TabPhoneBookSMS.BackColor = System.Drawing.SystemColors.Control
        Me.TabPhoneBookSMS.Controls.Add(Me.GroupBox25)
        Me.TabPhoneBookSMS.Name = "TabPhoneBookSMS"
        Me.TT.SetToolTip(Me.TabPhoneBookSMS, resources.GetString("TabPhoneBookSMS.ToolTip"))
        '
        'GroupBox25
        '
        resources.ApplyResources(Me.GroupBox25, "GroupBox25")
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel32)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel31)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel30)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel29)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel28)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel27)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel26)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel25)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel24)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel23)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel22)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel21)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel20)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel19)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel18)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel17)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox25, resources.GetString("GroupBox25.ToolTip"))
        '
        'FlowLayoutPanel32
        '
        resources.ApplyResources(Me.FlowLayoutPanel32, "FlowLayoutPanel32")
        Me.FlowLayoutPanel32.Controls.Add(Me.TXTPhonebookSMSSlot16)
        Me.FlowLayoutPanel32.Controls.Add(Me.UpDownPrioSMS16)
        Me.FlowLayoutPanel32.Controls.Add(Me.CbxSMSType16)
        Me.FlowLayoutPanel32.Controls.Add(Me.CbxSMSLang16)
        Me.FlowLayoutPanel32.Name = "FlowLayoutPanel32"
        Me.TT.SetToolTip(Me.FlowLayoutPanel32, resources.GetString("FlowLayoutPanel32.ToolTip"))
        '
        'TXTPhonebookSMSSlot16
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot16, "TXTPhonebookSMSSlot16")
        Me.TXTPhonebookSMSSlot16.Name = "TXTPhonebookSMSSlot16"
        Me.TXTPhonebookSMSSlot16.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot16, resources.GetString("TXTPhonebookSMSSlot16.ToolTip"))
        '
        'UpDownPrioSMS16
        '
        resources.ApplyResources(Me.UpDownPrioSMS16, "UpDownPrioSMS16")
        Me.UpDownPrioSMS16.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS16.Name = "UpDownPrioSMS16"
        Me.UpDownPrioSMS16.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS16, resources.GetString("UpDownPrioSMS16.ToolTip"))
        '
        'CbxSMSType16
        '
        resources.ApplyResources(Me.CbxSMSType16, "CbxSMSType16")
        Me.CbxSMSType16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType16.FormattingEnabled = True
        Me.CbxSMSType16.Items.AddRange(New Object() {resources.GetString("CbxSMSType16.Items"), resources.GetString("CbxSMSType16.Items1"), resources.GetString("CbxSMSType16.Items2"), resources.GetString("CbxSMSType16.Items3")})
        Me.CbxSMSType16.Name = "CbxSMSType16"
        Me.TT.SetToolTip(Me.CbxSMSType16, resources.GetString("CbxSMSType16.ToolTip"))
        '
        'CbxSMSLang16
        '
        resources.ApplyResources(Me.CbxSMSLang16, "CbxSMSLang16")
        Me.CbxSMSLang16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang16.FormattingEnabled = True
        Me.CbxSMSLang16.Items.AddRange(New Object() {resources.GetString("CbxSMSLang16.Items"), resources.GetString("CbxSMSLang16.Items1"), resources.GetString("CbxSMSLang16.Items2"), resources.GetString("CbxSMSLang16.Items3"), resources.GetString("CbxSMSLang16.Items4"), resources.GetString("CbxSMSLang16.Items5"), resources.GetString("CbxSMSLang16.Items6"), resources.GetString("CbxSMSLang16.Items7")})
        Me.CbxSMSLang16.Name = "CbxSMSLang16"
        Me.TT.SetToolTip(Me.CbxSMSLang16, resources.GetString("CbxSMSLang16.ToolTip"))
        '
        'FlowLayoutPanel31
        '
        resources.ApplyResources(Me.FlowLayoutPanel31, "FlowLayoutPanel31")
        Me.FlowLayoutPanel31.Controls.Add(Me.TXTPhonebookSMSSlot15)
        Me.FlowLayoutPanel31.Controls.Add(Me.UpDownPrioSMS15)
        Me.FlowLayoutPanel31.Controls.Add(Me.CbxSMSType15)
        Me.FlowLayoutPanel31.Controls.Add(Me.CbxSMSLang15)
        Me.FlowLayoutPanel31.Name = "FlowLayoutPanel31"
        Me.TT.SetToolTip(Me.FlowLayoutPanel31, resources.GetString("FlowLayoutPanel31.ToolTip"))
        '
        'TXTPhonebookSMSSlot15
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot15, "TXTPhonebookSMSSlot15")
        Me.TXTPhonebookSMSSlot15.Name = "TXTPhonebookSMSSlot15"
        Me.TXTPhonebookSMSSlot15.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot15, resources.GetString("TXTPhonebookSMSSlot15.ToolTip"))
        '
        'UpDownPrioSMS15
        '
        resources.ApplyResources(Me.UpDownPrioSMS15, "UpDownPrioSMS15")
        Me.UpDownPrioSMS15.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS15.Name = "UpDownPrioSMS15"
        Me.UpDownPrioSMS15.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS15, resources.GetString("UpDownPrioSMS15.ToolTip"))
        '
        'CbxSMSType15
        '
        resources.ApplyResources(Me.CbxSMSType15, "CbxSMSType15")
        Me.CbxSMSType15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType15.FormattingEnabled = True
        Me.CbxSMSType15.Items.AddRange(New Object() {resources.GetString("CbxSMSType15.Items"), resources.GetString("CbxSMSType15.Items1"), resources.GetString("CbxSMSType15.Items2"), resources.GetString("CbxSMSType15.Items3")})
        Me.CbxSMSType15.Name = "CbxSMSType15"
        Me.TT.SetToolTip(Me.CbxSMSType15, resources.GetString("CbxSMSType15.ToolTip"))
        '
        'CbxSMSLang15
        '
        resources.ApplyResources(Me.CbxSMSLang15, "CbxSMSLang15")
        Me.CbxSMSLang15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang15.FormattingEnabled = True
        Me.CbxSMSLang15.Items.AddRange(New Object() {resources.GetString("CbxSMSLang15.Items"), resources.GetString("CbxSMSLang15.Items1"), resources.GetString("CbxSMSLang15.Items2"), resources.GetString("CbxSMSLang15.Items3"), resources.GetString("CbxSMSLang15.Items4"), resources.GetString("CbxSMSLang15.Items5"), resources.GetString("CbxSMSLang15.Items6"), resources.GetString("CbxSMSLang15.Items7")})
        Me.CbxSMSLang15.Name = "CbxSMSLang15"
        Me.TT.SetToolTip(Me.CbxSMSLang15, resources.GetString("CbxSMSLang15.ToolTip"))
        '
        'FlowLayoutPanel30
        '
        resources.ApplyResources(Me.FlowLayoutPanel30, "FlowLayoutPanel30")
        Me.FlowLayoutPanel30.Controls.Add(Me.TXTPhonebookSMSSlot14)
        Me.FlowLayoutPanel30.Controls.Add(Me.UpDownPrioSMS14)
        Me.FlowLayoutPanel30.Controls.Add(Me.CbxSMSType14)
        Me.FlowLayoutPanel30.Controls.Add(Me.CbxSMSLang14)
        Me.FlowLayoutPanel30.Name = "FlowLayoutPanel30"
        Me.TT.SetToolTip(Me.FlowLayoutPanel30, resources.GetString("FlowLayoutPanel30.ToolTip"))
        '
        'TXTPhonebookSMSSlot14
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot14, "TXTPhonebookSMSSlot14")
        Me.TXTPhonebookSMSSlot14.Name = "TXTPhonebookSMSSlot14"
        Me.TXTPhonebookSMSSlot14.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot14, resources.GetString("TXTPhonebookSMSSlot14.ToolTip"))
        '
        'UpDownPrioSMS14
        '
        resources.ApplyResources(Me.UpDownPrioSMS14, "UpDownPrioSMS14")
        Me.UpDownPrioSMS14.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS14.Name = "UpDownPrioSMS14"
        Me.UpDownPrioSMS14.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS14, resources.GetString("UpDownPrioSMS14.ToolTip"))
        '
        'CbxSMSType14
        '
        resources.ApplyResources(Me.CbxSMSType14, "CbxSMSType14")
        Me.CbxSMSType14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType14.FormattingEnabled = True
        Me.CbxSMSType14.Items.AddRange(New Object() {resources.GetString("CbxSMSType14.Items"), resources.GetString("CbxSMSType14.Items1"), resources.GetString("CbxSMSType14.Items2"), resources.GetString("CbxSMSType14.Items3")})
        Me.CbxSMSType14.Name = "CbxSMSType14"
        Me.TT.SetToolTip(Me.CbxSMSType14, resources.GetString("CbxSMSType14.ToolTip"))
        '
        'CbxSMSLang14
        '
        resources.ApplyResources(Me.CbxSMSLang14, "CbxSMSLang14")
        Me.CbxSMSLang14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang14.FormattingEnabled = True
        Me.CbxSMSLang14.Items.AddRange(New Object() {resources.GetString("CbxSMSLang14.Items"), resources.GetString("CbxSMSLang14.Items1"), resources.GetString("CbxSMSLang14.Items2"), resources.GetString("CbxSMSLang14.Items3"), resources.GetString("CbxSMSLang14.Items4"), resources.GetString("CbxSMSLang14.Items5"), resources.GetString("CbxSMSLang14.Items6"), resources.GetString("CbxSMSLang14.Items7")})
        Me.CbxSMSLang14.Name = "CbxSMSLang14"
        Me.TT.SetToolTip(Me.CbxSMSLang14, resources.GetString("CbxSMSLang14.ToolTip"))
        '
        'FlowLayoutPanel29
        '
        resources.ApplyResources(Me.FlowLayoutPanel29, "FlowLayoutPanel29")
        Me.FlowLayoutPanel29.Controls.Add(Me.TXTPhonebookSMSSlot13)
        Me.FlowLayoutPanel29.Controls.Add(Me.UpDownPrioSMS13)
        Me.FlowLayoutPanel29.Controls.Add(Me.CbxSMSType13)
        Me.FlowLayoutPanel29.Controls.Add(Me.CbxSMSLang13)
        Me.FlowLayoutPanel29.Name = "FlowLayoutPanel29"
        Me.TT.SetToolTip(Me.FlowLayoutPanel29, resources.GetString("FlowLayoutPanel29.ToolTip"))
        '
        'TXTPhonebookSMSSlot13
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot13, "TXTPhonebookSMSSlot13")
        Me.TXTPhonebookSMSSlot13.Name = "TXTPhonebookSMSSlot13"
        Me.TXTPhonebookSMSSlot13.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot13, resources.GetString("TXTPhonebookSMSSlot13.ToolTip"))
        '
        'UpDownPrioSMS13
        '
        resources.ApplyResources(Me.UpDownPrioSMS13, "UpDownPrioSMS13")
        Me.UpDownPrioSMS13.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS13.Name = "UpDownPrioSMS13"
        Me.UpDownPrioSMS13.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS13, resources.GetString("UpDownPrioSMS13.ToolTip"))
        '
        'CbxSMSType13
        '
        resources.ApplyResources(Me.CbxSMSType13, "CbxSMSType13")
        Me.CbxSMSType13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType13.FormattingEnabled = True
        Me.CbxSMSType13.Items.AddRange(New Object() {resources.GetString("CbxSMSType13.Items"), resources.GetString("CbxSMSType13.Items1"), resources.GetString("CbxSMSType13.Items2"), resources.GetString("CbxSMSType13.Items3")})
        Me.CbxSMSType13.Name = "CbxSMSType13"
        Me.TT.SetToolTip(Me.CbxSMSType13, resources.GetString("CbxSMSType13.ToolTip"))
        '
        'CbxSMSLang13
        '
        resources.ApplyResources(Me.CbxSMSLang13, "CbxSMSLang13")
        Me.CbxSMSLang13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang13.FormattingEnabled = True
        Me.CbxSMSLang13.Items.AddRange(New Object() {resources.GetString("CbxSMSLang13.Items"), resources.GetString("CbxSMSLang13.Items1"), resources.GetString("CbxSMSLang13.Items2"), resources.GetString("CbxSMSLang13.Items3"), resources.GetString("CbxSMSLang13.Items4"), resources.GetString("CbxSMSLang13.Items5"), resources.GetString("CbxSMSLang13.Items6"), resources.GetString("CbxSMSLang13.Items7")})
        Me.CbxSMSLang13.Name = "CbxSMSLang13"
        Me.TT.SetToolTip(Me.CbxSMSLang13, resources.GetString("CbxSMSLang13.ToolTip"))
        '
        'FlowLayoutPanel28
        '
        resources.ApplyResources(Me.FlowLayoutPanel28, "FlowLayoutPanel28")
        Me.FlowLayoutPanel28.Controls.Add(Me.TXTPhonebookSMSSlot12)
        Me.FlowLayoutPanel28.Controls.Add(Me.UpDownPrioSMS12)
        Me.FlowLayoutPanel28.Controls.Add(Me.CbxSMSType12)
        Me.FlowLayoutPanel28.Controls.Add(Me.CbxSMSLang12)
        Me.FlowLayoutPanel28.Name = "FlowLayoutPanel28"
        Me.TT.SetToolTip(Me.FlowLayoutPanel28, resources.GetString("FlowLayoutPanel28.ToolTip"))
        '
        'TXTPhonebookSMSSlot12
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot12, "TXTPhonebookSMSSlot12")
        Me.TXTPhonebookSMSSlot12.Name = "TXTPhonebookSMSSlot12"
        Me.TXTPhonebookSMSSlot12.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot12, resources.GetString("TXTPhonebookSMSSlot12.ToolTip"))
        '
        'UpDownPrioSMS12
        '
        resources.ApplyResources(Me.UpDownPrioSMS12, "UpDownPrioSMS12")
        Me.UpDownPrioSMS12.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS12.Name = "UpDownPrioSMS12"
        Me.UpDownPrioSMS12.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS12, resources.GetString("UpDownPrioSMS12.ToolTip"))
        '
        'CbxSMSType12
        '
        resources.ApplyResources(Me.CbxSMSType12, "CbxSMSType12")
        Me.CbxSMSType12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType12.FormattingEnabled = True
        Me.CbxSMSType12.Items.AddRange(New Object() {resources.GetString("CbxSMSType12.Items"), resources.GetString("CbxSMSType12.Items1"), resources.GetString("CbxSMSType12.Items2"), resources.GetString("CbxSMSType12.Items3")})
        Me.CbxSMSType12.Name = "CbxSMSType12"
        Me.TT.SetToolTip(Me.CbxSMSType12, resources.GetString("CbxSMSType12.ToolTip"))
        '
        'CbxSMSLang12
        '
        resources.ApplyResources(Me.CbxSMSLang12, "CbxSMSLang12")
        Me.CbxSMSLang12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang12.FormattingEnabled = True
        Me.CbxSMSLang12.Items.AddRange(New Object() {resources.GetString("CbxSMSLang12.Items"), resources.GetString("CbxSMSLang12.Items1"), resources.GetString("CbxSMSLang12.Items2"), resources.GetString("CbxSMSLang12.Items3"), resources.GetString("CbxSMSLang12.Items4"), resources.GetString("CbxSMSLang12.Items5"), resources.GetString("CbxSMSLang12.Items6"), resources.GetString("CbxSMSLang12.Items7")})
        Me.CbxSMSLang12.Name = "CbxSMSLang12"
        Me.TT.SetToolTip(Me.CbxSMSLang12, resources.GetString("CbxSMSLang12.ToolTip"))
        '
        'FlowLayoutPanel27
        '
        resources.ApplyResources(Me.FlowLayoutPanel27, "FlowLayoutPanel27")
        Me.FlowLayoutPanel27.Controls.Add(Me.TXTPhonebookSMSSlot11)
        Me.FlowLayoutPanel27.Controls.Add(Me.UpDownPrioSMS11)
        Me.FlowLayoutPanel27.Controls.Add(Me.CbxSMSType11)
        Me.FlowLayoutPanel27.Controls.Add(Me.CbxSMSLang11)
        Me.FlowLayoutPanel27.Name = "FlowLayoutPanel27"
        Me.TT.SetToolTip(Me.FlowLayoutPanel27, resources.GetString("FlowLayoutPanel27.ToolTip"))
        '
        'TXTPhonebookSMSSlot11
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot11, "TXTPhonebookSMSSlot11")
        Me.TXTPhonebookSMSSlot11.Name = "TXTPhonebookSMSSlot11"
        Me.TXTPhonebookSMSSlot11.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot11, resources.GetString("TXTPhonebookSMSSlot11.ToolTip"))
        '
        'UpDownPrioSMS11
        '
        resources.ApplyResources(Me.UpDownPrioSMS11, "UpDownPrioSMS11")
        Me.UpDownPrioSMS11.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS11.Name = "UpDownPrioSMS11"
        Me.UpDownPrioSMS11.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS11, resources.GetString("UpDownPrioSMS11.ToolTip"))
        '
        'CbxSMSType11
        '
        resources.ApplyResources(Me.CbxSMSType11, "CbxSMSType11")
        Me.CbxSMSType11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType11.FormattingEnabled = True
        Me.CbxSMSType11.Items.AddRange(New Object() {resources.GetString("CbxSMSType11.Items"), resources.GetString("CbxSMSType11.Items1"), resources.GetString("CbxSMSType11.Items2"), resources.GetString("CbxSMSType11.Items3")})
        Me.CbxSMSType11.Name = "CbxSMSType11"
        Me.TT.SetToolTip(Me.CbxSMSType11, resources.GetString("CbxSMSType11.ToolTip"))
        '
        'CbxSMSLang11
        '
        resources.ApplyResources(Me.CbxSMSLang11, "CbxSMSLang11")
        Me.CbxSMSLang11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang11.FormattingEnabled = True
        Me.CbxSMSLang11.Items.AddRange(New Object() {resources.GetString("CbxSMSLang11.Items"), resources.GetString("CbxSMSLang11.Items1"), resources.GetString("CbxSMSLang11.Items2"), resources.GetString("CbxSMSLang11.Items3"), resources.GetString("CbxSMSLang11.Items4"), resources.GetString("CbxSMSLang11.Items5"), resources.GetString("CbxSMSLang11.Items6"), resources.GetString("CbxSMSLang11.Items7")})
        Me.CbxSMSLang11.Name = "CbxSMSLang11"
        Me.TT.SetToolTip(Me.CbxSMSLang11, resources.GetString("CbxSMSLang11.ToolTip"))
        '
        'FlowLayoutPanel26
        '
        resources.ApplyResources(Me.FlowLayoutPanel26, "FlowLayoutPanel26")
        Me.FlowLayoutPanel26.Controls.Add(Me.TXTPhonebookSMSSlot10)
        Me.FlowLayoutPanel26.Controls.Add(Me.UpDownPrioSMS10)
        Me.FlowLayoutPanel26.Controls.Add(Me.CbxSMSType10)
        Me.FlowLayoutPanel26.Controls.Add(Me.CbxSMSLang10)
        Me.FlowLayoutPanel26.Name = "FlowLayoutPanel26"
        Me.TT.SetToolTip(Me.FlowLayoutPanel26, resources.GetString("FlowLayoutPanel26.ToolTip"))
        '
        'TXTPhonebookSMSSlot10
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot10, "TXTPhonebookSMSSlot10")
        Me.TXTPhonebookSMSSlot10.Name = "TXTPhonebookSMSSlot10"
        Me.TXTPhonebookSMSSlot10.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot10, resources.GetString("TXTPhonebookSMSSlot10.ToolTip"))
        '
        'UpDownPrioSMS10
        '
        resources.ApplyResources(Me.UpDownPrioSMS10, "UpDownPrioSMS10")
        Me.UpDownPrioSMS10.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS10.Name = "UpDownPrioSMS10"
        Me.UpDownPrioSMS10.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS10, resources.GetString("UpDownPrioSMS10.ToolTip"))
        '
        'CbxSMSType10
        '
        resources.ApplyResources(Me.CbxSMSType10, "CbxSMSType10")
        Me.CbxSMSType10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType10.FormattingEnabled = True
        Me.CbxSMSType10.Items.AddRange(New Object() {resources.GetString("CbxSMSType10.Items"), resources.GetString("CbxSMSType10.Items1"), resources.GetString("CbxSMSType10.Items2"), resources.GetString("CbxSMSType10.Items3")})
        Me.CbxSMSType10.Name = "CbxSMSType10"
        Me.TT.SetToolTip(Me.CbxSMSType10, resources.GetString("CbxSMSType10.ToolTip"))
        '
        'CbxSMSLang10
        '
        resources.ApplyResources(Me.CbxSMSLang10, "CbxSMSLang10")
        Me.CbxSMSLang10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang10.FormattingEnabled = True
        Me.CbxSMSLang10.Items.AddRange(New Object() {resources.GetString("CbxSMSLang10.Items"), resources.GetString("CbxSMSLang10.Items1"), resources.GetString("CbxSMSLang10.Items2"), resources.GetString("CbxSMSLang10.Items3"), resources.GetString("CbxSMSLang10.Items4"), resources.GetString("CbxSMSLang10.Items5"), resources.GetString("CbxSMSLang10.Items6"), resources.GetString("CbxSMSLang10.Items7")})
        Me.CbxSMSLang10.Name = "CbxSMSLang10"
        Me.TT.SetToolTip(Me.CbxSMSLang10, resources.GetString("CbxSMSLang10.ToolTip"))
        '
        'FlowLayoutPanel25
        '
        resources.ApplyResources(Me.FlowLayoutPanel25, "FlowLayoutPanel25")
        Me.FlowLayoutPanel25.Controls.Add(Me.TXTPhonebookSMSSlot9)
        Me.FlowLayoutPanel25.Controls.Add(Me.UpDownPrioSMS9)
        Me.FlowLayoutPanel25.Controls.Add(Me.CbxSMSType9)
        Me.FlowLayoutPanel25.Controls.Add(Me.CbxSMSLang9)
        Me.FlowLayoutPanel25.Name = "FlowLayoutPanel25"
        Me.TT.SetToolTip(Me.FlowLayoutPanel25, resources.GetString("FlowLayoutPanel25.ToolTip"))
        '
        'TXTPhonebookSMSSlot9
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot9, "TXTPhonebookSMSSlot9")
        Me.TXTPhonebookSMSSlot9.Name = "TXTPhonebookSMSSlot9"
        Me.TXTPhonebookSMSSlot9.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot9, resources.GetString("TXTPhonebookSMSSlot9.ToolTip"))
        '
        'UpDownPrioSMS9
        '
        resources.ApplyResources(Me.UpDownPrioSMS9, "UpDownPrioSMS9")
        Me.UpDownPrioSMS9.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS9.Name = "UpDownPrioSMS9"
        Me.UpDownPrioSMS9.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS9, resources.GetString("UpDownPrioSMS9.ToolTip"))
        '
        'CbxSMSType9
        '
        resources.ApplyResources(Me.CbxSMSType9, "CbxSMSType9")
        Me.CbxSMSType9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType9.FormattingEnabled = True
        Me.CbxSMSType9.Items.AddRange(New Object() {resources.GetString("CbxSMSType9.Items"), resources.GetString("CbxSMSType9.Items1"), resources.GetString("CbxSMSType9.Items2"), resources.GetString("CbxSMSType9.Items3")})
        Me.CbxSMSType9.Name = "CbxSMSType9"
        Me.TT.SetToolTip(Me.CbxSMSType9, resources.GetString("CbxSMSType9.ToolTip"))
        '
        'CbxSMSLang9
        '
        resources.ApplyResources(Me.CbxSMSLang9, "CbxSMSLang9")
        Me.CbxSMSLang9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang9.FormattingEnabled = True
        Me.CbxSMSLang9.Items.AddRange(New Object() {resources.GetString("CbxSMSLang9.Items"), resources.GetString("CbxSMSLang9.Items1"), resources.GetString("CbxSMSLang9.Items2"), resources.GetString("CbxSMSLang9.Items3"), resources.GetString("CbxSMSLang9.Items4"), resources.GetString("CbxSMSLang9.Items5"), resources.GetString("CbxSMSLang9.Items6"), resources.GetString("CbxSMSLang9.Items7")})
        Me.CbxSMSLang9.Name = "CbxSMSLang9"
        Me.TT.SetToolTip(Me.CbxSMSLang9, resources.GetString("CbxSMSLang9.ToolTip"))
        '
        'FlowLayoutPanel24
        '
        resources.ApplyResources(Me.FlowLayoutPanel24, "FlowLayoutPanel24")
        Me.FlowLayoutPanel24.Controls.Add(Me.TXTPhonebookSMSSlot8)
        Me.FlowLayoutPanel24.Controls.Add(Me.UpDownPrioSMS8)
        Me.FlowLayoutPanel24.Controls.Add(Me.CbxSMSType8)
        Me.FlowLayoutPanel24.Controls.Add(Me.CbxSMSLang8)
        Me.FlowLayoutPanel24.Name = "FlowLayoutPanel24"
        Me.TT.SetToolTip(Me.FlowLayoutPanel24, resources.GetString("FlowLayoutPanel24.ToolTip"))
        '
        'TXTPhonebookSMSSlot8
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot8, "TXTPhonebookSMSSlot8")
        Me.TXTPhonebookSMSSlot8.Name = "TXTPhonebookSMSSlot8"
        Me.TXTPhonebookSMSSlot8.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot8, resources.GetString("TXTPhonebookSMSSlot8.ToolTip"))
        '
        'UpDownPrioSMS8
        '
        resources.ApplyResources(Me.UpDownPrioSMS8, "UpDownPrioSMS8")
        Me.UpDownPrioSMS8.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS8.Name = "UpDownPrioSMS8"
        Me.UpDownPrioSMS8.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS8, resources.GetString("UpDownPrioSMS8.ToolTip"))
        '
        'CbxSMSType8
        '
        resources.ApplyResources(Me.CbxSMSType8, "CbxSMSType8")
        Me.CbxSMSType8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType8.FormattingEnabled = True
        Me.CbxSMSType8.Items.AddRange(New Object() {resources.GetString("CbxSMSType8.Items"), resources.GetString("CbxSMSType8.Items1"), resources.GetString("CbxSMSType8.Items2"), resources.GetString("CbxSMSType8.Items3")})
        Me.CbxSMSType8.Name = "CbxSMSType8"
        Me.TT.SetToolTip(Me.CbxSMSType8, resources.GetString("CbxSMSType8.ToolTip"))
        '
        'CbxSMSLang8
        '
        resources.ApplyResources(Me.CbxSMSLang8, "CbxSMSLang8")
        Me.CbxSMSLang8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang8.FormattingEnabled = True
        Me.CbxSMSLang8.Items.AddRange(New Object() {resources.GetString("CbxSMSLang8.Items"), resources.GetString("CbxSMSLang8.Items1"), resources.GetString("CbxSMSLang8.Items2"), resources.GetString("CbxSMSLang8.Items3"), resources.GetString("CbxSMSLang8.Items4"), resources.GetString("CbxSMSLang8.Items5"), resources.GetString("CbxSMSLang8.Items6"), resources.GetString("CbxSMSLang8.Items7")})
        Me.CbxSMSLang8.Name = "CbxSMSLang8"
        Me.TT.SetToolTip(Me.CbxSMSLang8, resources.GetString("CbxSMSLang8.ToolTip"))
        '
        'FlowLayoutPanel23
        '
        resources.ApplyResources(Me.FlowLayoutPanel23, "FlowLayoutPanel23")
        Me.FlowLayoutPanel23.Controls.Add(Me.TXTPhonebookSMSSlot7)
        Me.FlowLayoutPanel23.Controls.Add(Me.UpDownPrioSMS7)
        Me.FlowLayoutPanel23.Controls.Add(Me.CbxSMSType7)
        Me.FlowLayoutPanel23.Controls.Add(Me.CbxSMSLang7)
        Me.FlowLayoutPanel23.Name = "FlowLayoutPanel23"
        Me.TT.SetToolTip(Me.FlowLayoutPanel23, resources.GetString("FlowLayoutPanel23.ToolTip"))
        '
        'TXTPhonebookSMSSlot7
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot7, "TXTPhonebookSMSSlot7")
        Me.TXTPhonebookSMSSlot7.Name = "TXTPhonebookSMSSlot7"
        Me.TXTPhonebookSMSSlot7.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot7, resources.GetString("TXTPhonebookSMSSlot7.ToolTip"))
        '
        'UpDownPrioSMS7
        '
        resources.ApplyResources(Me.UpDownPrioSMS7, "UpDownPrioSMS7")
        Me.UpDownPrioSMS7.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS7.Name = "UpDownPrioSMS7"
        Me.UpDownPrioSMS7.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS7, resources.GetString("UpDownPrioSMS7.ToolTip"))
        '
        'CbxSMSType7
        '
        resources.ApplyResources(Me.CbxSMSType7, "CbxSMSType7")
        Me.CbxSMSType7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType7.FormattingEnabled = True
        Me.CbxSMSType7.Items.AddRange(New Object() {resources.GetString("CbxSMSType7.Items"), resources.GetString("CbxSMSType7.Items1"), resources.GetString("CbxSMSType7.Items2"), resources.GetString("CbxSMSType7.Items3")})
        Me.CbxSMSType7.Name = "CbxSMSType7"
        Me.TT.SetToolTip(Me.CbxSMSType7, resources.GetString("CbxSMSType7.ToolTip"))
        '
        'CbxSMSLang7
        '
        resources.ApplyResources(Me.CbxSMSLang7, "CbxSMSLang7")
        Me.CbxSMSLang7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang7.FormattingEnabled = True
        Me.CbxSMSLang7.Items.AddRange(New Object() {resources.GetString("CbxSMSLang7.Items"), resources.GetString("CbxSMSLang7.Items1"), resources.GetString("CbxSMSLang7.Items2"), resources.GetString("CbxSMSLang7.Items3"), resources.GetString("CbxSMSLang7.Items4"), resources.GetString("CbxSMSLang7.Items5"), resources.GetString("CbxSMSLang7.Items6"), resources.GetString("CbxSMSLang7.Items7")})
        Me.CbxSMSLang7.Name = "CbxSMSLang7"
        Me.TT.SetToolTip(Me.CbxSMSLang7, resources.GetString("CbxSMSLang7.ToolTip"))
        '
        'FlowLayoutPanel22
        '
        resources.ApplyResources(Me.FlowLayoutPanel22, "FlowLayoutPanel22")
        Me.FlowLayoutPanel22.Controls.Add(Me.TXTPhonebookSMSSlot6)
        Me.FlowLayoutPanel22.Controls.Add(Me.UpDownPrioSMS6)
        Me.FlowLayoutPanel22.Controls.Add(Me.CbxSMSType6)
        Me.FlowLayoutPanel22.Controls.Add(Me.CbxSMSLang6)
        Me.FlowLayoutPanel22.Name = "FlowLayoutPanel22"
        Me.TT.SetToolTip(Me.FlowLayoutPanel22, resources.GetString("FlowLayoutPanel22.ToolTip"))
        '
        'TXTPhonebookSMSSlot6
        '
        resources.ApplyResources(Me.TXTPhonebookSMSSlot6, "TXTPhonebookSMSSlot6")
        Me.TXTPhonebookSMSSlot6.Name = "TXTPhonebookSMSSlot6"
        Me.TXTPhonebookSMSSlot6.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot6, resources.GetString("TXTPhonebookSMSSlot6.ToolTip"))
        '
        'UpDownPrioSMS6
        '
        resources.ApplyResources(Me.UpDownPrioSMS6, "UpDownPrioSMS6")
        Me.UpDownPrioSMS6.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS6.Name = "UpDownPrioSMS6"
        Me.UpDownPrioSMS6.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS6, resources.GetString("UpDownPrioSMS6.ToolTip"))
        '
        'CbxSMSType6
        '
        resources.ApplyResources(Me.CbxSMSType6, "CbxSMSType6")
        Me.CbxSMSType6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType6.FormattingEnabled = True
        Me.CbxSMSType6.Items.AddRange(New Object() {resources.GetString("CbxSMSType6.Items"), resources.GetString("CbxSMSType6.Items1"), resources.GetString("CbxSMSType6.Items2"), resources.GetString("CbxSMSType6.Items3")})
        Me.CbxSMSType6.Name = "CbxSMSType6"
        Me.TT.SetToolTip(Me.CbxSMSType6, resources.GetString("CbxSMSType6.ToolTip"))
        '
        'CbxSMSLang6
        '
        resources.ApplyResources(Me.CbxSMSLang6, "CbxSMSLang6")
        Me.CbxSMSLang6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang6.FormattingEnabled = True
    End Sub

End Class
