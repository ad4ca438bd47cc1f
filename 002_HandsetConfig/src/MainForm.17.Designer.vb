Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TXTPhonebookSMSSlot2 As TextBox
    Friend WithEvents UpDownPrioSMS2 As NumericUpDown
    Friend WithEvents CbxSMSType2 As ComboBox
    Friend WithEvents CbxSMSLang2 As ComboBox
    Friend WithEvents FlowLayoutPanel20 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot4 As TextBox
    Friend WithEvents UpDownPrioSMS4 As NumericUpDown
    Friend WithEvents CbxSMSType4 As ComboBox
    Friend WithEvents CbxSMSLang4 As ComboBox
    Friend WithEvents FlowLayoutPanel23 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot7 As TextBox
    Friend WithEvents UpDownPrioSMS7 As NumericUpDown
    Friend WithEvents CbxSMSType7 As ComboBox
    Friend WithEvents CbxSMSLang7 As ComboBox
    Friend WithEvents FlowLayoutPanel22 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot6 As TextBox
    Friend WithEvents UpDownPrioSMS6 As NumericUpDown
    Friend WithEvents CbxSMSType6 As ComboBox
    Friend WithEvents CbxSMSLang6 As ComboBox
    Friend WithEvents FlowLayoutPanel21 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot5 As TextBox
    Friend WithEvents UpDownPrioSMS5 As NumericUpDown
    Friend WithEvents CbxSMSType5 As ComboBox
    Friend WithEvents CbxSMSLang5 As ComboBox
    Friend WithEvents FlowLayoutPanel26 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot10 As TextBox
    Friend WithEvents UpDownPrioSMS10 As NumericUpDown
    Friend WithEvents CbxSMSType10 As ComboBox
    Friend WithEvents CbxSMSLang10 As ComboBox
    Friend WithEvents FlowLayoutPanel25 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot9 As TextBox
    Friend WithEvents UpDownPrioSMS9 As NumericUpDown
    Friend WithEvents CbxSMSType9 As ComboBox
    Friend WithEvents CbxSMSLang9 As ComboBox
    Friend WithEvents FlowLayoutPanel24 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot8 As TextBox
    Friend WithEvents UpDownPrioSMS8 As NumericUpDown
    Friend WithEvents CbxSMSType8 As ComboBox
    Friend WithEvents CbxSMSLang8 As ComboBox
    Friend WithEvents FlowLayoutPanel29 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot13 As TextBox
End Class
