Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkAutoanswer1 As CheckBox
    Friend WithEvents FlowLayoutPanel13 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot13 As TextBox
    Friend WithEvents ChkAutoanswer13 As CheckBox
    Friend WithEvents ChkCenter13 As CheckBox
    Friend WithEvents UpDownPrioVoice13 As NumericUpDown
    Friend WithEvents ChkGreenButton13 As CheckBox
    Friend WithEvents ChkBlackButton13 As CheckBox
    Friend WithEvents ChkSOS13 As CheckBox
    Friend WithEvents ChkLifecheck13 As CheckBox
    Friend WithEvents FlowLayoutPanel12 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot12 As TextBox
    Friend WithEvents ChkAutoanswer12 As CheckBox
    Friend WithEvents ChkCenter12 As CheckBox
    Friend WithEvents UpDownPrioVoice12 As NumericUpDown
    Friend WithEvents ChkGreenButton12 As CheckBox
    Friend WithEvents ChkBlackButton12 As CheckBox
    Friend WithEvents ChkSOS12 As CheckBox
    Friend WithEvents ChkLifecheck12 As CheckBox
    Friend WithEvents FlowLayoutPanel11 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot11 As TextBox
    Friend WithEvents ChkAutoanswer11 As CheckBox
    Friend WithEvents ChkCenter11 As CheckBox
    Friend WithEvents UpDownPrioVoice11 As NumericUpDown
    Friend WithEvents ChkGreenButton11 As CheckBox
    Friend WithEvents ChkBlackButton11 As CheckBox
    Friend WithEvents ChkSOS11 As CheckBox
    Friend WithEvents ChkLifecheck11 As CheckBox
    Friend WithEvents FlowLayoutPanel10 As FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot10 As TextBox
    Friend WithEvents ChkAutoanswer10 As CheckBox
    Friend WithEvents ChkCenter10 As CheckBox
    Friend WithEvents UpDownPrioVoice10 As NumericUpDown
    Friend WithEvents ChkGreenButton10 As CheckBox
    Friend WithEvents ChkBlackButton10 As CheckBox
    Friend WithEvents ChkSOS10 As CheckBox
    Friend WithEvents ChkLifecheck10 As CheckBox
    Friend WithEvents FlowLayoutPanel9 As FlowLayoutPanel
End Class
