Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TXTPhonebookVoiceSlot9 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer9 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter9 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton9 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton9 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS9 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck9 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot8 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter8 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck8 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot7 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer7 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter7 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton7 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton7 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS7 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck7 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot6 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter6 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck6 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot5 As System.Windows.Forms.TextBox

End Class
