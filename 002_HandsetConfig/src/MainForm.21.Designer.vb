Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FlowLayoutPanel42 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot9 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode9 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber9 As NumericUpDown
    Friend WithEvents FlowLayoutPanel41 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot8 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode8 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber8 As NumericUpDown
    Friend WithEvents FlowLayoutPanel40 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot7 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode7 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber7 As NumericUpDown
    Friend WithEvents FlowLayoutPanel39 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot6 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode6 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber6 As NumericUpDown
    Friend WithEvents FlowLayoutPanel47 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot14 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode14 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber14 As NumericUpDown
    Friend WithEvents FlowLayoutPanel46 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot13 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode13 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber13 As NumericUpDown
    Friend WithEvents FlowLayoutPanel45 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot12 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode12 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber12 As NumericUpDown
    Friend WithEvents FlowLayoutPanel44 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot11 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode11 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber11 As NumericUpDown
    Friend WithEvents FlowLayoutPanel43 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot10 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode10 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber10 As NumericUpDown
    Friend WithEvents FlowLayoutPanel49 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot16 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode16 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber16 As NumericUpDown
    Friend WithEvents FlowLayoutPanel48 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceBoxSlot15 As TextBox
    Friend WithEvents CbxPhonebookVoiceBoxMode15 As ComboBox
    Friend WithEvents NumUpDownPhonebookVoiceboxNumber15 As NumericUpDown
End Class
