Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkAutoanswer5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter5 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck5 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot4 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter4 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck4 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TXTPhonebookVoiceSlot3 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoanswer3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter3 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck3 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ChkAutoanswer2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCenter2 As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownPrioVoice2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkGreenButton2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlackButton2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSOS2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents UpDownPrioVoice1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkSOS1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLifecheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel15 As System.Windows.Forms.FlowLayoutPanel
End Class
