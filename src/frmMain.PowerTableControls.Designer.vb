Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbABALL As System.Windows.Forms.GroupBox
    Friend WithEvents hsABALL As System.Windows.Forms.HScrollBar
    Friend WithEvents lblABALL As System.Windows.Forms.Label
    Friend WithEvents rtbABALL As System.Windows.Forms.RichTextBox
    Friend WithEvents tlpDevBal As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtbMODBALCh8 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbMODBALCh7 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbMODBALCh6 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbMODBALCh5 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbMODBALCh4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbMODBALCh3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbMODBALCh2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbMODBALCh1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDevCh8 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents rtbDevCh2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDevCh3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDevCh4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDevCh5 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDevCh6 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDevCh7 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents rtbDevCh1 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmbSelectChan2 As System.Windows.Forms.ComboBox
    Friend WithEvents tpPwrTbl As System.Windows.Forms.TabPage
    Friend WithEvents dgvPwrPot As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents rtbPwrTblPot As System.Windows.Forms.RichTextBox
    Friend WithEvents hsPwrTblPot As System.Windows.Forms.HScrollBar
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbPwrTblFreq As System.Windows.Forms.ComboBox
End Class
