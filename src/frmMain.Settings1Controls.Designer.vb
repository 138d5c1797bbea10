Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents rtbTXFreq_5 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbTXFreq_4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbTXFreq_3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbTXFreq_2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbTXFreq_1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbRXFreq_3 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTXTimerOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbTXTimerOn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBCLO_Off As System.Windows.Forms.RadioButton
    Friend WithEvents rbBCLO_On As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCTS_Pol_Lo As System.Windows.Forms.RadioButton
    Friend WithEvents rbCTS_Pol_Hi As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents rbPTT_Pol_Lo As System.Windows.Forms.RadioButton
    Friend WithEvents rbPTT_Pol_Hi As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents rbAudioPAOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbAudioPAOn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents rbRNET As System.Windows.Forms.RadioButton
    Friend WithEvents rbHiLoPwr As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents rbDiscCoupDC As System.Windows.Forms.RadioButton
    Friend WithEvents rbDiscCoupAC As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents rbNoise As System.Windows.Forms.RadioButton
    Friend WithEvents rbRSSI As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSQ_En_Off As System.Windows.Forms.RadioButton
    Friend WithEvents rbSQ_En_On As System.Windows.Forms.RadioButton
    Friend WithEvents gbTXPreEmphasis As System.Windows.Forms.GroupBox
    Friend WithEvents rbTXFlat As System.Windows.Forms.RadioButton
    Friend WithEvents rbTXPre As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbRXFlat As System.Windows.Forms.RadioButton
    Friend WithEvents rbRXDE As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCarDetLo As System.Windows.Forms.RadioButton
    Friend WithEvents rbCarDetHi As System.Windows.Forms.RadioButton
    Friend WithEvents gbAudioInput As System.Windows.Forms.GroupBox
    Friend WithEvents rbUnmute As System.Windows.Forms.RadioButton
    Friend WithEvents rbMute As System.Windows.Forms.RadioButton
    Friend WithEvents rtbTXTimeOut As RichTextBox
    Friend WithEvents lblTXTimeOut As Label
    Friend WithEvents tpRXAlignment As TabPage

    Friend WithEvents cmdMonitor As System.Windows.Forms.Button
    Friend WithEvents cmdTX_RX As System.Windows.Forms.Button
    Friend WithEvents cmbSelectChan As System.Windows.Forms.ComboBox

End Class
