Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TXTPhonebookVoiceSlot15 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer15 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter15 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton15 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton15 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS15 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck15 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel14 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot14 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer14 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter14 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton14 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton14 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS14 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck14 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel16 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ChkAutoanswer16 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter16 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton16 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton16 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS16 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck16 As System.Windows.Forms.CheckBox
    Friend WithEvents TXTPhonebookVoiceSlot1 As System.Windows.Forms.TextBox
    Friend WithEvents TXTPhonebookVoiceSlot16 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel17 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot1 As TextBox
    Friend WithEvents GroupBox25 As GroupBox
    Friend WithEvents UpDownPrioSMS1 As NumericUpDown
    Friend WithEvents CbxSMSType1 As ComboBox
    Friend WithEvents CbxSMSLang1 As ComboBox
    Friend WithEvents FlowLayoutPanel19 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookSMSSlot3 As TextBox
    Friend WithEvents UpDownPrioSMS3 As NumericUpDown
    Friend WithEvents CbxSMSType3 As ComboBox
    Friend WithEvents CbxSMSLang3 As ComboBox
    Friend WithEvents FlowLayoutPanel18 As FlowLayoutPanel
End Class
