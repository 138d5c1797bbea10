Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh2, 2, 2)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh1, 1, 2)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh8, 8, 1)
        Me.tlpDevBal.Controls.Add(Me.Label9, 8, 0)
        Me.tlpDevBal.Controls.Add(Me.Label10, 1, 0)
        Me.tlpDevBal.Controls.Add(Me.Label12, 7, 0)
        Me.tlpDevBal.Controls.Add(Me.Label13, 2, 0)
        Me.tlpDevBal.Controls.Add(Me.Label14, 6, 0)
        Me.tlpDevBal.Controls.Add(Me.Label15, 3, 0)
        Me.tlpDevBal.Controls.Add(Me.Label16, 5, 0)
        Me.tlpDevBal.Controls.Add(Me.Label17, 4, 0)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh2, 2, 1)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh3, 3, 1)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh4, 4, 1)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh5, 5, 1)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh6, 6, 1)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh7, 7, 1)
        Me.tlpDevBal.Controls.Add(Me.Label23, 0, 2)
        Me.tlpDevBal.Controls.Add(Me.Label18, 0, 0)
        Me.tlpDevBal.Controls.Add(Me.Label22, 0, 1)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh1, 1, 1)
        Me.tlpDevBal.Location = New System.Drawing.Point(5, 186)
        Me.tlpDevBal.Name = "tlpDevBal"
        Me.tlpDevBal.RowCount = 3
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDevBal.Size = New System.Drawing.Size(426, 75)
        Me.tlpDevBal.TabIndex = 93
        Me.tlpDevBal.Tag = "D|0|10000|"
        '
        'rtbMODBALCh8
        '
        Me.rtbMODBALCh8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh8.Location = New System.Drawing.Point(384, 50)
        Me.rtbMODBALCh8.MaxLength = 3
        Me.rtbMODBALCh8.Name = "rtbMODBALCh8"
        Me.rtbMODBALCh8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh8.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh8.TabIndex = 63
        Me.rtbMODBALCh8.Tag = "D|0|255|"
        Me.rtbMODBALCh8.Text = "125"
        '
        'rtbMODBALCh7
        '
        Me.rtbMODBALCh7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh7.Location = New System.Drawing.Point(339, 50)
        Me.rtbMODBALCh7.MaxLength = 3
        Me.rtbMODBALCh7.Name = "rtbMODBALCh7"
        Me.rtbMODBALCh7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh7.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh7.TabIndex = 62
        Me.rtbMODBALCh7.Tag = "D|0|255|"
        Me.rtbMODBALCh7.Text = "125"
        '
        'rtbMODBALCh6
        '
        Me.rtbMODBALCh6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh6.Location = New System.Drawing.Point(294, 50)
        Me.rtbMODBALCh6.MaxLength = 3
        Me.rtbMODBALCh6.Name = "rtbMODBALCh6"
        Me.rtbMODBALCh6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh6.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh6.TabIndex = 61
        Me.rtbMODBALCh6.Tag = "D|0|255|"
        Me.rtbMODBALCh6.Text = "125"
        '
        'rtbMODBALCh5
        '
        Me.rtbMODBALCh5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh5.Location = New System.Drawing.Point(249, 50)
        Me.rtbMODBALCh5.MaxLength = 3
        Me.rtbMODBALCh5.Name = "rtbMODBALCh5"
        Me.rtbMODBALCh5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh5.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh5.TabIndex = 60
        Me.rtbMODBALCh5.Tag = "D|0|255|"
        Me.rtbMODBALCh5.Text = "125"
        '
        'rtbMODBALCh4
        '
        Me.rtbMODBALCh4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh4.Location = New System.Drawing.Point(204, 50)
        Me.rtbMODBALCh4.MaxLength = 3
        Me.rtbMODBALCh4.Name = "rtbMODBALCh4"
        Me.rtbMODBALCh4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh4.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh4.TabIndex = 59
        Me.rtbMODBALCh4.Tag = "D|0|255|"
        Me.rtbMODBALCh4.Text = "125"
        '
        'rtbMODBALCh3
        '
        Me.rtbMODBALCh3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh3.Location = New System.Drawing.Point(159, 50)
        Me.rtbMODBALCh3.MaxLength = 3
        Me.rtbMODBALCh3.Name = "rtbMODBALCh3"
        Me.rtbMODBALCh3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh3.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh3.TabIndex = 58
        Me.rtbMODBALCh3.Tag = "D|0|255|"
        Me.rtbMODBALCh3.Text = "125"
        '
        'rtbMODBALCh2
        '
        Me.rtbMODBALCh2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh2.Location = New System.Drawing.Point(114, 50)
        Me.rtbMODBALCh2.MaxLength = 3
        Me.rtbMODBALCh2.Name = "rtbMODBALCh2"
        Me.rtbMODBALCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh2.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh2.TabIndex = 57
        Me.rtbMODBALCh2.Tag = "D|0|255|"
        Me.rtbMODBALCh2.Text = "125"
        '
        'rtbMODBALCh1
        '
        Me.rtbMODBALCh1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbMODBALCh1.Location = New System.Drawing.Point(69, 50)
        Me.rtbMODBALCh1.MaxLength = 3
        Me.rtbMODBALCh1.Name = "rtbMODBALCh1"
        Me.rtbMODBALCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh1.Size = New System.Drawing.Size(38, 21)
        Me.rtbMODBALCh1.TabIndex = 56
        Me.rtbMODBALCh1.Tag = "D|0|255|"
        Me.rtbMODBALCh1.Text = "125"
        '
        'rtbDevCh8
        '
        Me.rtbDevCh8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh8.Location = New System.Drawing.Point(384, 22)
        Me.rtbDevCh8.MaxLength = 3
        Me.rtbDevCh8.Name = "rtbDevCh8"
        Me.rtbDevCh8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh8.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh8.TabIndex = 54
        Me.rtbDevCh8.Tag = "D|0|333|"
        Me.rtbDevCh8.Text = "125"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(396, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(14, 17)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "8"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(81, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(14, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "1"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(351, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(14, 17)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "7"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(126, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label13.Size = New System.Drawing.Size(14, 17)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "2"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(306, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label14.Size = New System.Drawing.Size(14, 17)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "6"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(171, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label15.Size = New System.Drawing.Size(14, 17)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "3"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(261, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label16.Size = New System.Drawing.Size(14, 17)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "5"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(216, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label17.Size = New System.Drawing.Size(14, 17)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "4"
        '
        'rtbDevCh2
        '
        Me.rtbDevCh2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh2.Location = New System.Drawing.Point(114, 22)
        Me.rtbDevCh2.MaxLength = 3
        Me.rtbDevCh2.Name = "rtbDevCh2"
        Me.rtbDevCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh2.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh2.TabIndex = 46
        Me.rtbDevCh2.Tag = "D|0|333|"
        Me.rtbDevCh2.Text = "125"
        '
        'rtbDevCh3
        '
        Me.rtbDevCh3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh3.Location = New System.Drawing.Point(159, 22)
        Me.rtbDevCh3.MaxLength = 3
        Me.rtbDevCh3.Name = "rtbDevCh3"
        Me.rtbDevCh3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh3.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh3.TabIndex = 47
        Me.rtbDevCh3.Tag = "D|0|333|"
        Me.rtbDevCh3.Text = "125"
        '
        'rtbDevCh4
        '
        Me.rtbDevCh4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh4.Location = New System.Drawing.Point(204, 22)
        Me.rtbDevCh4.MaxLength = 3
        Me.rtbDevCh4.Name = "rtbDevCh4"
        Me.rtbDevCh4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh4.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh4.TabIndex = 48
        Me.rtbDevCh4.Tag = "D|0|333|"
        Me.rtbDevCh4.Text = "125"
        '
        'rtbDevCh5
        '
        Me.rtbDevCh5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh5.Location = New System.Drawing.Point(249, 22)
        Me.rtbDevCh5.MaxLength = 3
        Me.rtbDevCh5.Name = "rtbDevCh5"
        Me.rtbDevCh5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh5.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh5.TabIndex = 49
        Me.rtbDevCh5.Tag = "D|0|333|"
        Me.rtbDevCh5.Text = "125"
        '
        'rtbDevCh6
        '
        Me.rtbDevCh6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh6.Location = New System.Drawing.Point(294, 22)
        Me.rtbDevCh6.MaxLength = 3
        Me.rtbDevCh6.Name = "rtbDevCh6"
        Me.rtbDevCh6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh6.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh6.TabIndex = 50
        Me.rtbDevCh6.Tag = "D|0|333|"
        Me.rtbDevCh6.Text = "125"
        '
        'rtbDevCh7
        '
        Me.rtbDevCh7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh7.Location = New System.Drawing.Point(339, 22)
        Me.rtbDevCh7.MaxLength = 3
        Me.rtbDevCh7.Name = "rtbDevCh7"
        Me.rtbDevCh7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh7.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh7.TabIndex = 51
        Me.rtbDevCh7.Tag = "D|0|333|"
        Me.rtbDevCh7.Text = "125"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 15)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Balance"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label18.Location = New System.Drawing.Point(4, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Channel"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 15)
        Me.Label22.TabIndex = 77
        Me.Label22.Text = "Deviation"
        '
        'rtbDevCh1
        '
        Me.rtbDevCh1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDevCh1.Location = New System.Drawing.Point(69, 22)
        Me.rtbDevCh1.MaxLength = 3
        Me.rtbDevCh1.Name = "rtbDevCh1"
        Me.rtbDevCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh1.Size = New System.Drawing.Size(38, 21)
        Me.rtbDevCh1.TabIndex = 45
        Me.rtbDevCh1.Tag = "D|0|333|"
        Me.rtbDevCh1.Text = "125"
        '
        'cmbSelectChan2
        '
        Me.cmbSelectChan2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelectChan2.FormattingEnabled = True
        Me.cmbSelectChan2.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8", "Channel Controlled by Hardware", "Lower Edge", "Upper Edge"})
        Me.cmbSelectChan2.Location = New System.Drawing.Point(5, 7)
        Me.cmbSelectChan2.Name = "cmbSelectChan2"
        Me.cmbSelectChan2.Size = New System.Drawing.Size(325, 21)
        Me.cmbSelectChan2.TabIndex = 92
        '
        'tpPwrTbl
        '
        Me.tpPwrTbl.Controls.Add(Me.dgvPwrPot)
        Me.tpPwrTbl.Controls.Add(Me.TextBox1)
        Me.tpPwrTbl.Controls.Add(Me.GroupBox22)
        Me.tpPwrTbl.Controls.Add(Me.Label29)
        Me.tpPwrTbl.Controls.Add(Me.Label27)
        Me.tpPwrTbl.Controls.Add(Me.cmbPwrTblFreq)
        Me.tpPwrTbl.Controls.Add(Me.cmbPwrTblPwrLvl)
        Me.tpPwrTbl.Location = New System.Drawing.Point(4, 24)
        Me.tpPwrTbl.Name = "tpPwrTbl"
        Me.tpPwrTbl.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPwrTbl.Size = New System.Drawing.Size(743, 389)
        Me.tpPwrTbl.TabIndex = 1
        Me.tpPwrTbl.Text = "Power Table"
        Me.tpPwrTbl.UseVisualStyleBackColor = True
        '
        'dgvPwrPot
        '
        Me.dgvPwrPot.AllowUserToAddRows = False
        Me.dgvPwrPot.AllowUserToDeleteRows = False
        Me.dgvPwrPot.AllowUserToResizeColumns = False
        Me.dgvPwrPot.AllowUserToResizeRows = False
        Me.dgvPwrPot.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvPwrPot.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPwrPot.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPwrPot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPwrPot.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPwrPot.Location = New System.Drawing.Point(11, 250)
        Me.dgvPwrPot.MultiSelect = False
        Me.dgvPwrPot.Name = "dgvPwrPot"
        Me.dgvPwrPot.ReadOnly = True
        Me.dgvPwrPot.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvPwrPot.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvPwrPot.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPwrPot.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPwrPot.Size = New System.Drawing.Size(566, 135)
        Me.dgvPwrPot.TabIndex = 92
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBox1.Location = New System.Drawing.Point(11, 94)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(342, 145)
        Me.TextBox1.TabIndex = 91
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.rtbPwrTblPot)
        Me.GroupBox22.Controls.Add(Me.hsPwrTblPot)
        Me.GroupBox22.Location = New System.Drawing.Point(11, 48)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(342, 38)
        Me.GroupBox22.TabIndex = 90
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Pot Value"
        '
        'rtbPwrTblPot
        '
        Me.rtbPwrTblPot.Location = New System.Drawing.Point(288, 12)
        Me.rtbPwrTblPot.MaxLength = 3
        Me.rtbPwrTblPot.Multiline = False
        Me.rtbPwrTblPot.Name = "rtbPwrTblPot"
        Me.rtbPwrTblPot.ReadOnly = True
        Me.rtbPwrTblPot.Size = New System.Drawing.Size(38, 21)
        Me.rtbPwrTblPot.TabIndex = 85
        Me.rtbPwrTblPot.Tag = "D|0|255|"
        Me.rtbPwrTblPot.Text = ""
        '
        'hsPwrTblPot
        '
        Me.hsPwrTblPot.Enabled = False
        Me.hsPwrTblPot.Location = New System.Drawing.Point(8, 15)
        Me.hsPwrTblPot.Maximum = 264
        Me.hsPwrTblPot.Name = "hsPwrTblPot"
        Me.hsPwrTblPot.Size = New System.Drawing.Size(277, 18)
        Me.hsPwrTblPot.TabIndex = 84
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(231, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(74, 15)
        Me.Label29.TabIndex = 88
        Me.Label29.Text = "Power Level"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(42, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 15)
        Me.Label27.TabIndex = 87
        Me.Label27.Text = "Frequency"
        '
        'cmbPwrTblFreq
        '
        Me.cmbPwrTblFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPwrTblFreq.FormattingEnabled = True
        Me.cmbPwrTblFreq.Location = New System.Drawing.Point(11, 21)
        Me.cmbPwrTblFreq.MaxLength = 9
        Me.cmbPwrTblFreq.Name = "cmbPwrTblFreq"
        Me.cmbPwrTblFreq.Size = New System.Drawing.Size(152, 23)
        Me.cmbPwrTblFreq.TabIndex = 82
        '
        'cmbPwrTblPwrLvl
        '
        Me.cmbPwrTblPwrLvl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPwrTblPwrLvl.FormattingEnabled = True
        Me.cmbPwrTblPwrLvl.Location = New System.Drawing.Point(200, 21)
        Me.cmbPwrTblPwrLvl.MaxLength = 4
        Me.cmbPwrTblPwrLvl.Name = "cmbPwrTblPwrLvl"
        Me.cmbPwrTblPwrLvl.Size = New System.Drawing.Size(152, 23)
        Me.cmbPwrTblPwrLvl.TabIndex = 83
        '
        'tpRSSI
        '
        Me.tpRSSI.Controls.Add(Me.rtbRX_AlignFreq)
        Me.tpRSSI.Controls.Add(Me.lblRX_AlignFreq)
        Me.tpRSSI.Controls.Add(Me.RichTextBox1)
        Me.tpRSSI.Controls.Add(Me.lblCD_CAL_HI)
        Me.tpRSSI.Controls.Add(Me.lblCD_CAL_LOW)
        Me.tpRSSI.Controls.Add(Me.rtbCD_CAL_LOW)
        Me.tpRSSI.Controls.Add(Me.rtbCD_CAL_HI)
        Me.tpRSSI.Location = New System.Drawing.Point(4, 24)
        Me.tpRSSI.Name = "tpRSSI"
        Me.tpRSSI.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRSSI.Size = New System.Drawing.Size(743, 389)
        Me.tpRSSI.TabIndex = 2
        Me.tpRSSI.Text = "Carrier Detect Calibration"
        Me.tpRSSI.UseVisualStyleBackColor = True
        '
        'rtbRX_AlignFreq
        '
        Me.rtbRX_AlignFreq.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.rtbRX_AlignFreq.Location = New System.Drawing.Point(126, 5)
        Me.rtbRX_AlignFreq.Multiline = False
        Me.rtbRX_AlignFreq.Name = "rtbRX_AlignFreq"
        Me.rtbRX_AlignFreq.ReadOnly = True
        Me.rtbRX_AlignFreq.Size = New System.Drawing.Size(240, 22)
        Me.rtbRX_AlignFreq.TabIndex = 95
        Me.rtbRX_AlignFreq.Tag = ""
        Me.rtbRX_AlignFreq.Text = ""
        '
        'lblRX_AlignFreq
        '
        Me.lblRX_AlignFreq.AutoSize = True
        Me.lblRX_AlignFreq.Location = New System.Drawing.Point(6, 8)
        Me.lblRX_AlignFreq.Name = "lblRX_AlignFreq"
        Me.lblRX_AlignFreq.Size = New System.Drawing.Size(114, 15)
        Me.lblRX_AlignFreq.TabIndex = 94
        Me.lblRX_AlignFreq.Text = "Receive Frequency:"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 59)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(417, 110)
        Me.RichTextBox1.TabIndex = 93
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'lblCD_CAL_HI
        '
        Me.lblCD_CAL_HI.AutoSize = True
        Me.lblCD_CAL_HI.Location = New System.Drawing.Point(6, 34)
        Me.lblCD_CAL_HI.Name = "lblCD_CAL_HI"
        Me.lblCD_CAL_HI.Size = New System.Drawing.Size(137, 15)
        Me.lblCD_CAL_HI.TabIndex = 3
        Me.lblCD_CAL_HI.Text = "Carrier Detect On (dbm)"
        '
        'lblCD_CAL_LOW
        '
        Me.lblCD_CAL_LOW.AutoSize = True
        Me.lblCD_CAL_LOW.Location = New System.Drawing.Point(230, 34)
        Me.lblCD_CAL_LOW.Name = "lblCD_CAL_LOW"
        Me.lblCD_CAL_LOW.Size = New System.Drawing.Size(136, 15)
        Me.lblCD_CAL_LOW.TabIndex = 2
        Me.lblCD_CAL_LOW.Text = "Carrier Detect Off (dbm)"
        '
        'rtbCD_CAL_LOW
        '
        Me.rtbCD_CAL_LOW.Location = New System.Drawing.Point(381, 31)
        Me.rtbCD_CAL_LOW.Name = "rtbCD_CAL_LOW"
        Me.rtbCD_CAL_LOW.Size = New System.Drawing.Size(45, 22)
        Me.rtbCD_CAL_LOW.TabIndex = 0
        Me.rtbCD_CAL_LOW.Tag = "D|-137|-67|"
        Me.rtbCD_CAL_LOW.Text = ""
        '
        'rtbCD_CAL_HI
        '
        Me.rtbCD_CAL_HI.Location = New System.Drawing.Point(159, 31)
        Me.rtbCD_CAL_HI.Name = "rtbCD_CAL_HI"
        Me.rtbCD_CAL_HI.Size = New System.Drawing.Size(45, 22)
        Me.rtbCD_CAL_HI.TabIndex = 1
        Me.rtbCD_CAL_HI.Tag = "D|-137|-67|"
        Me.rtbCD_CAL_HI.Text = ""
        '
        'tpAlignExtras
        '
        Me.tpAlignExtras.Controls.Add(Me.gbDC_OffSet)
        Me.tpAlignExtras.Location = New System.Drawing.Point(4, 24)
        Me.tpAlignExtras.Name = "tpAlignExtras"
        Me.tpAlignExtras.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAlignExtras.Size = New System.Drawing.Size(743, 389)
        Me.tpAlignExtras.TabIndex = 3
        Me.tpAlignExtras.Text = "Align Extras"
        Me.tpAlignExtras.UseVisualStyleBackColor = True
        '
        'gbDC_OffSet
        '
        Me.gbDC_OffSet.Controls.Add(Me.hsTX_Offset)
        Me.gbDC_OffSet.Controls.Add(Me.hsRX_Offset)
        Me.gbDC_OffSet.Controls.Add(Me.lblTX_Offset)
        Me.gbDC_OffSet.Controls.Add(Me.lblRX_Offset)
        Me.gbDC_OffSet.Controls.Add(Me.rtbTX_Offset)
        Me.gbDC_OffSet.Controls.Add(Me.rtbRX_Offset)
        Me.gbDC_OffSet.Location = New System.Drawing.Point(6, 6)
        Me.gbDC_OffSet.Name = "gbDC_OffSet"
        Me.gbDC_OffSet.Size = New System.Drawing.Size(288, 59)
        Me.gbDC_OffSet.TabIndex = 97
        Me.gbDC_OffSet.TabStop = False
        Me.gbDC_OffSet.Text = "RX/TX Offset"
        '
        'hsTX_Offset
        '
        Me.hsTX_Offset.LargeChange = 100
        Me.hsTX_Offset.Location = New System.Drawing.Point(40, 37)
        Me.hsTX_Offset.Maximum = 9999
        Me.hsTX_Offset.Minimum = -9999
        Me.hsTX_Offset.Name = "hsTX_Offset"
        Me.hsTX_Offset.Size = New System.Drawing.Size(160, 15)
        Me.hsTX_Offset.SmallChange = 10
        Me.hsTX_Offset.TabIndex = 52
        '
        'hsRX_Offset
        '
        Me.hsRX_Offset.LargeChange = 100
        Me.hsRX_Offset.Location = New System.Drawing.Point(40, 17)
        Me.hsRX_Offset.Maximum = 9999
        Me.hsRX_Offset.Minimum = -9999
        Me.hsRX_Offset.Name = "hsRX_Offset"
        Me.hsRX_Offset.Size = New System.Drawing.Size(160, 15)
        Me.hsRX_Offset.SmallChange = 10
        Me.hsRX_Offset.TabIndex = 49
        '
        'lblTX_Offset
        '
        Me.lblTX_Offset.AutoSize = True
        Me.lblTX_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTX_Offset.Location = New System.Drawing.Point(18, 37)
        Me.lblTX_Offset.Name = "lblTX_Offset"
        Me.lblTX_Offset.Size = New System.Drawing.Size(21, 13)
        Me.lblTX_Offset.TabIndex = 51
        Me.lblTX_Offset.Text = "TX"
        '
        'lblRX_Offset
        '
        Me.lblRX_Offset.AutoSize = True
        Me.lblRX_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Offset.Location = New System.Drawing.Point(18, 17)
        Me.lblRX_Offset.Name = "lblRX_Offset"
        Me.lblRX_Offset.Size = New System.Drawing.Size(22, 13)
        Me.lblRX_Offset.TabIndex = 48
        Me.lblRX_Offset.Text = "RX"
        '
        'rtbTX_Offset
        '
        Me.rtbTX_Offset.Location = New System.Drawing.Point(203, 34)
        Me.rtbTX_Offset.MaxLength = 5
        Me.rtbTX_Offset.Name = "rtbTX_Offset"
        Me.rtbTX_Offset.Size = New System.Drawing.Size(73, 21)
        Me.rtbTX_Offset.TabIndex = 53
        Me.rtbTX_Offset.Tag = "D|-9999|9999|"
        Me.rtbTX_Offset.Text = ""
        '
        'rtbRX_Offset
        '
        Me.rtbRX_Offset.Location = New System.Drawing.Point(203, 14)
        Me.rtbRX_Offset.MaxLength = 5
        Me.rtbRX_Offset.Name = "rtbRX_Offset"
        Me.rtbRX_Offset.Size = New System.Drawing.Size(73, 21)
        Me.rtbRX_Offset.TabIndex = 50
        Me.rtbRX_Offset.Tag = "D|-9999|9999|"
        Me.rtbRX_Offset.Text = ""
        '
        'tpSummary
        '
        Me.tpSummary.Controls.Add(Me.gbSumPerChVal)
        Me.tpSummary.Controls.Add(Me.GroupBox18)
        Me.tpSummary.Controls.Add(Me.GroupBox6)
        Me.tpSummary.Controls.Add(Me.lblRX_Aud_Out_Mute2)
        Me.tpSummary.Controls.Add(Me.Label2)
        Me.tpSummary.Controls.Add(Me.lblRX_Aud_Out_Mute)
        Me.tpSummary.Controls.Add(Me.Label3)
        Me.tpSummary.Controls.Add(Me.lblTX_Aud_In_Mute2)
        Me.tpSummary.Controls.Add(Me.GroupBox3)
        Me.tpSummary.Controls.Add(Me.lblTX_Aud_In_Mute)
        Me.tpSummary.Controls.Add(Me.GroupBox2)
        Me.tpSummary.Controls.Add(Me.lblSqType)
        Me.tpSummary.Controls.Add(Me.lblSqType2)
        Me.tpSummary.Controls.Add(Me.Label5)
        Me.tpSummary.Controls.Add(Me.Label46)
        Me.tpSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpSummary.Location = New System.Drawing.Point(4, 22)
        Me.tpSummary.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tpSummary.Name = "tpSummary"
        Me.tpSummary.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.tpSummary.Size = New System.Drawing.Size(758, 427)
        Me.tpSummary.TabIndex = 3
        Me.tpSummary.Text = "Summary"
        Me.tpSummary.UseVisualStyleBackColor = True
        '
        'gbSumPerChVal
        '
        Me.gbSumPerChVal.Controls.Add(Me.TableLayoutPanel3)
        Me.gbSumPerChVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSumPerChVal.Location = New System.Drawing.Point(5, 312)
        Me.gbSumPerChVal.Name = "gbSumPerChVal"
        Me.gbSumPerChVal.Size = New System.Drawing.Size(741, 113)
        Me.gbSumPerChVal.TabIndex = 172
        Me.gbSumPerChVal.TabStop = False
        Me.gbSumPerChVal.Text = "Per Channel Values"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 9
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.5!))
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh8, 8, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh0, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal8, 8, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal1, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh1, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh1, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh2, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal7, 7, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal6, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal3, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal5, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal4, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh2, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh1, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh2, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh3, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh3, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh4, 4, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh4, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh5, 5, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh5, 5, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh6, 6, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh3, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh2, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh3, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh4, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh5, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh7, 7, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh7, 7, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh6, 6, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh8, 8, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh8, 8, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh6, 6, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh7, 7, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh4, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh5, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh6, 6, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh7, 7, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh8, 8, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh1, 1, 1)
        Me.TableLayoutPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 15)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(743, 98)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'lblDevCh8
        '
        Me.lblDevCh8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh8.Location = New System.Drawing.Point(671, 17)
        Me.lblDevCh8.Name = "lblDevCh8"
        Me.lblDevCh8.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh8.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh8.TabIndex = 64
        Me.lblDevCh8.Text = "15"
        '
        'lblPWRLCh0
        '
        Me.lblPWRLCh0.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPWRLCh0.AutoSize = True
        Me.lblPWRLCh0.Location = New System.Drawing.Point(4, 60)
        Me.lblPWRLCh0.Name = "lblPWRLCh0"
        Me.lblPWRLCh0.Size = New System.Drawing.Size(77, 13)
        Me.lblPWRLCh0.TabIndex = 80
        Me.lblPWRLCh0.Text = "TX Low Power"
        '
        'lblSumPerChVal8
        '
        Me.lblSumPerChVal8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal8.AutoSize = True
        Me.lblSumPerChVal8.Location = New System.Drawing.Point(672, 1)
        Me.lblSumPerChVal8.Name = "lblSumPerChVal8"
        Me.lblSumPerChVal8.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal8.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal8.TabIndex = 7
        Me.lblSumPerChVal8.Text = "Channel 8"
        '
        'lblSumPerChVal1
        '
        Me.lblSumPerChVal1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal1.AutoSize = True
        Me.lblSumPerChVal1.Location = New System.Drawing.Point(129, 1)
        Me.lblSumPerChVal1.Name = "lblSumPerChVal1"
        Me.lblSumPerChVal1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal1.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal1.TabIndex = 0
        Me.lblSumPerChVal1.Text = "Channel 1"
        '
        'lblPWRHCh1
        '
        Me.lblPWRHCh1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRHCh1.Location = New System.Drawing.Point(128, 77)
        Me.lblPWRHCh1.Name = "lblPWRHCh1"
        Me.lblPWRHCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh1.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRHCh1.TabIndex = 97
        Me.lblPWRHCh1.Text = "125"
        '
        'lblPWRLCh1
        '
        Me.lblPWRLCh1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh1.Location = New System.Drawing.Point(128, 57)
        Me.lblPWRLCh1.Name = "lblPWRLCh1"
        Me.lblPWRLCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh1.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh1.TabIndex = 98
        Me.lblPWRLCh1.Text = "125"
        '
        'lblPWRHCh2
        '
        Me.lblPWRHCh2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblPWRHCh2.Location = New System.Drawing.Point(205, 77)
        Me.lblPWRHCh2.Name = "lblPWRHCh2"
        Me.lblPWRHCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh2.Size = New System.Drawing.Size(58, 20)
        Me.lblPWRHCh2.TabIndex = 100
        Me.lblPWRHCh2.Text = "125"
        '
        'lblSumPerChVal7
        '
        Me.lblSumPerChVal7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal7.AutoSize = True
        Me.lblSumPerChVal7.Location = New System.Drawing.Point(591, 1)
        Me.lblSumPerChVal7.Name = "lblSumPerChVal7"
        Me.lblSumPerChVal7.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal7.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal7.TabIndex = 6
        Me.lblSumPerChVal7.Text = "Channel 7"
        '
        'lblSumPerChVal2
        '
        Me.lblSumPerChVal2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal2.AutoSize = True
        Me.lblSumPerChVal2.Location = New System.Drawing.Point(206, 1)
        Me.lblSumPerChVal2.Name = "lblSumPerChVal2"
        Me.lblSumPerChVal2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal2.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal2.TabIndex = 1
        Me.lblSumPerChVal2.Text = "Channel 2"
        '
        'lblSumPerChVal6
        '
        Me.lblSumPerChVal6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal6.AutoSize = True
        Me.lblSumPerChVal6.Location = New System.Drawing.Point(514, 1)
        Me.lblSumPerChVal6.Name = "lblSumPerChVal6"
        Me.lblSumPerChVal6.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal6.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal6.TabIndex = 5
        Me.lblSumPerChVal6.Text = "Channel 6"
        '
        'lblSumPerChVal3
        '
        Me.lblSumPerChVal3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal3.AutoSize = True
        Me.lblSumPerChVal3.Location = New System.Drawing.Point(283, 1)
        Me.lblSumPerChVal3.Name = "lblSumPerChVal3"
        Me.lblSumPerChVal3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal3.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal3.TabIndex = 2
        Me.lblSumPerChVal3.Text = "Channel 3"
        '
        'lblSumPerChVal5
        '
        Me.lblSumPerChVal5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal5.AutoSize = True
        Me.lblSumPerChVal5.Location = New System.Drawing.Point(437, 1)
        Me.lblSumPerChVal5.Name = "lblSumPerChVal5"
        Me.lblSumPerChVal5.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal5.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal5.TabIndex = 4
        Me.lblSumPerChVal5.Text = "Channel 5"
        '
        'lblSumPerChVal4
        '
        Me.lblSumPerChVal4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSumPerChVal4.AutoSize = True
        Me.lblSumPerChVal4.Location = New System.Drawing.Point(360, 1)
        Me.lblSumPerChVal4.Name = "lblSumPerChVal4"
        Me.lblSumPerChVal4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal4.Size = New System.Drawing.Size(55, 15)
        Me.lblSumPerChVal4.TabIndex = 3
        Me.lblSumPerChVal4.Text = "Channel 4"
        '
        'lblMODBALCh2
        '
        Me.lblMODBALCh2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh2.Location = New System.Drawing.Point(205, 37)
        Me.lblMODBALCh2.Name = "lblMODBALCh2"
        Me.lblMODBALCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh2.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh2.TabIndex = 83
        Me.lblMODBALCh2.Text = "125"
        '
        'lblMODBALCh1
        '
        Me.lblMODBALCh1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh1.Location = New System.Drawing.Point(128, 37)
        Me.lblMODBALCh1.Name = "lblMODBALCh1"
        Me.lblMODBALCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh1.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh1.TabIndex = 82
        Me.lblMODBALCh1.Text = "125"
        '
        'lblPWRLCh2
        '
        Me.lblPWRLCh2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh2.Location = New System.Drawing.Point(205, 57)
        Me.lblPWRLCh2.Name = "lblPWRLCh2"
        Me.lblPWRLCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh2.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh2.TabIndex = 85
        Me.lblPWRLCh2.Text = "125"
        '
        'lblPWRHCh3
        '
        Me.lblPWRHCh3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRHCh3.Location = New System.Drawing.Point(282, 77)
        Me.lblPWRHCh3.Name = "lblPWRHCh3"
        Me.lblPWRHCh3.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh3.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRHCh3.TabIndex = 86
        Me.lblPWRHCh3.Text = "125"
        '
        'lblPWRLCh3
        '
        Me.lblPWRLCh3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh3.Location = New System.Drawing.Point(282, 57)
        Me.lblPWRLCh3.Name = "lblPWRLCh3"
        Me.lblPWRLCh3.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh3.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh3.TabIndex = 87
        Me.lblPWRLCh3.Text = "125"
        '
        'lblPWRHCh4
        '
        Me.lblPWRHCh4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRHCh4.Location = New System.Drawing.Point(359, 77)
        Me.lblPWRHCh4.Name = "lblPWRHCh4"
        Me.lblPWRHCh4.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh4.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRHCh4.TabIndex = 88
        Me.lblPWRHCh4.Text = "125"
        '
        'lblPWRLCh4
        '
        Me.lblPWRLCh4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh4.Location = New System.Drawing.Point(359, 57)
        Me.lblPWRLCh4.Name = "lblPWRLCh4"
        Me.lblPWRLCh4.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh4.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh4.TabIndex = 89
        Me.lblPWRLCh4.Text = "125"
        '
        'lblPWRHCh5
        '
        Me.lblPWRHCh5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRHCh5.Location = New System.Drawing.Point(436, 77)
        Me.lblPWRHCh5.Name = "lblPWRHCh5"
    End Sub
End Class
