Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents UpDownPrioSMS13 As NumericUpDown
    Friend WithEvents CbxSMSType13 As ComboBox
    Friend WithEvents CbxSMSLang13 As ComboBox
    Friend WithEvents FlowLayoutPanel28 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot12 As TextBox
    Friend WithEvents UpDownPrioSMS12 As NumericUpDown
    Friend WithEvents CbxSMSType12 As ComboBox
    Friend WithEvents CbxSMSLang12 As ComboBox
    Friend WithEvents FlowLayoutPanel27 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot11 As TextBox
    Friend WithEvents UpDownPrioSMS11 As NumericUpDown
    Friend WithEvents CbxSMSType11 As ComboBox
    Friend WithEvents CbxSMSLang11 As ComboBox
    Friend WithEvents FlowLayoutPanel32 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot16 As TextBox
    Friend WithEvents UpDownPrioSMS16 As NumericUpDown
    Friend WithEvents CbxSMSType16 As ComboBox
    Friend WithEvents CbxSMSLang16 As ComboBox
    Friend WithEvents FlowLayoutPanel31 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot15 As TextBox
    Friend WithEvents UpDownPrioSMS15 As NumericUpDown
    Friend WithEvents CbxSMSType15 As ComboBox
    Friend WithEvents CbxSMSLang15 As ComboBox
    Friend WithEvents FlowLayoutPanel30 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot14 As TextBox
    Friend WithEvents UpDownPrioSMS14 As NumericUpDown
    Friend WithEvents CbxSMSType14 As ComboBox
    Friend WithEvents CbxSMSLang14 As ComboBox
    Friend WithEvents txtPlainTextBeacon16ID As TextBox
    Friend WithEvents txtPlainTextBeacon15ID As TextBox
    Friend WithEvents txtPlainTextBeacon14ID As TextBox
    Friend WithEvents txtPlainTextBeacon13ID As TextBox
    Friend WithEvents txtPlainTextBeacon12ID As TextBox
    Friend WithEvents txtPlainTextBeacon11ID As TextBox
    Friend WithEvents txtPlainTextBeacon16Plaintext As TextBox
    Friend WithEvents txtPlainTextBeacon15Plaintext As TextBox
    Friend WithEvents txtPlainTextBeacon14Plaintext As TextBox
    Friend WithEvents txtPlainTextBeacon13Plaintext As TextBox
    Friend WithEvents txtPlainTextBeacon12Plaintext As TextBox
End Class
