Partial Class frmMain
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel4.Controls.Add(Me.lblPWRLCh, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh8, 8, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh7, 7, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh6, 6, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh5, 5, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh4, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh3, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh2, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRLCh1, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal8, 8, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal7, 7, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal2, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal6, 6, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal3, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal5, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal4, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh1, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh2, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh3, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh4, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh5, 5, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh6, 6, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh7, 7, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbPWRHCh8, 8, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label24, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPerChVal, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(6, 211)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(720, 77)
        Me.TableLayoutPanel4.TabIndex = 10
        Me.TableLayoutPanel4.Tag = "D|0|10000|"
        '
        'lblPWRLCh
        '
        Me.lblPWRLCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPWRLCh.AutoSize = True
        Me.lblPWRLCh.Location = New System.Drawing.Point(5, 25)
        Me.lblPWRLCh.Name = "lblPWRLCh"
        Me.lblPWRLCh.Size = New System.Drawing.Size(86, 15)
        Me.lblPWRLCh.TabIndex = 80
        Me.lblPWRLCh.Text = "TX Low Power"
        '
        'rtbPWRLCh8
        '
        Me.rtbPWRLCh8.Location = New System.Drawing.Point(649, 22)
        Me.rtbPWRLCh8.MaxLength = 5
        Me.rtbPWRLCh8.Name = "rtbPWRLCh8"
        Me.rtbPWRLCh8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh8.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh8.TabIndex = 14
        Me.rtbPWRLCh8.Tag = "D|0|15|"
        Me.rtbPWRLCh8.Text = "125"
        '
        'rtbPWRLCh7
        '
        Me.rtbPWRLCh7.Location = New System.Drawing.Point(575, 22)
        Me.rtbPWRLCh7.MaxLength = 5
        Me.rtbPWRLCh7.Name = "rtbPWRLCh7"
        Me.rtbPWRLCh7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh7.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh7.TabIndex = 12
        Me.rtbPWRLCh7.Tag = "D|0|15|"
        Me.rtbPWRLCh7.Text = "125"
        '
        'rtbPWRLCh6
        '
        Me.rtbPWRLCh6.Location = New System.Drawing.Point(501, 22)
        Me.rtbPWRLCh6.MaxLength = 5
        Me.rtbPWRLCh6.Name = "rtbPWRLCh6"
        Me.rtbPWRLCh6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh6.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh6.TabIndex = 10
        Me.rtbPWRLCh6.Tag = "D|0|15|"
        Me.rtbPWRLCh6.Text = "125"
        '
        'rtbPWRLCh5
        '
        Me.rtbPWRLCh5.Location = New System.Drawing.Point(427, 22)
        Me.rtbPWRLCh5.MaxLength = 5
        Me.rtbPWRLCh5.Name = "rtbPWRLCh5"
        Me.rtbPWRLCh5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh5.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh5.TabIndex = 8
        Me.rtbPWRLCh5.Tag = "D|0|15|"
        Me.rtbPWRLCh5.Text = "125"
        '
        'rtbPWRLCh4
        '
        Me.rtbPWRLCh4.Location = New System.Drawing.Point(353, 22)
        Me.rtbPWRLCh4.MaxLength = 5
        Me.rtbPWRLCh4.Name = "rtbPWRLCh4"
        Me.rtbPWRLCh4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh4.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh4.TabIndex = 6
        Me.rtbPWRLCh4.Tag = "D|0|15|"
        Me.rtbPWRLCh4.Text = "125"
        '
        'rtbPWRLCh3
        '
        Me.rtbPWRLCh3.Location = New System.Drawing.Point(279, 22)
        Me.rtbPWRLCh3.MaxLength = 5
        Me.rtbPWRLCh3.Name = "rtbPWRLCh3"
        Me.rtbPWRLCh3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh3.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh3.TabIndex = 4
        Me.rtbPWRLCh3.Tag = "D|0|15|"
        Me.rtbPWRLCh3.Text = "125"
        '
        'rtbPWRLCh2
        '
        Me.rtbPWRLCh2.Location = New System.Drawing.Point(205, 22)
        Me.rtbPWRLCh2.MaxLength = 5
        Me.rtbPWRLCh2.Name = "rtbPWRLCh2"
        Me.rtbPWRLCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh2.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh2.TabIndex = 2
        Me.rtbPWRLCh2.Tag = "D|0|15|"
        Me.rtbPWRLCh2.Text = "125"
        '
        'rtbPWRLCh1
        '
        Me.rtbPWRLCh1.Location = New System.Drawing.Point(131, 22)
        Me.rtbPWRLCh1.MaxLength = 5
        Me.rtbPWRLCh1.Name = "rtbPWRLCh1"
        Me.rtbPWRLCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh1.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRLCh1.TabIndex = 0
        Me.rtbPWRLCh1.Tag = "D|0|15|"
        Me.rtbPWRLCh1.Text = "125"
        '
        'lblPerChVal8
        '
        Me.lblPerChVal8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal8.AutoSize = True
        Me.lblPerChVal8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal8.Location = New System.Drawing.Point(654, 2)
        Me.lblPerChVal8.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal8.Name = "lblPerChVal8"
        Me.lblPerChVal8.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal8.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal8.TabIndex = 7
        Me.lblPerChVal8.Text = "Channel 8"
        '
        'lblPerChVal1
        '
        Me.lblPerChVal1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal1.AutoSize = True
        Me.lblPerChVal1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal1.Location = New System.Drawing.Point(136, 2)
        Me.lblPerChVal1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal1.Name = "lblPerChVal1"
        Me.lblPerChVal1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal1.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal1.TabIndex = 0
        Me.lblPerChVal1.Text = "Channel 1"
        '
        'lblPerChVal7
        '
        Me.lblPerChVal7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal7.AutoSize = True
        Me.lblPerChVal7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal7.Location = New System.Drawing.Point(580, 2)
        Me.lblPerChVal7.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal7.Name = "lblPerChVal7"
        Me.lblPerChVal7.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal7.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal7.TabIndex = 6
        Me.lblPerChVal7.Text = "Channel 7"
        '
        'lblPerChVal2
        '
        Me.lblPerChVal2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal2.AutoSize = True
        Me.lblPerChVal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal2.Location = New System.Drawing.Point(210, 2)
        Me.lblPerChVal2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal2.Name = "lblPerChVal2"
        Me.lblPerChVal2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal2.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal2.TabIndex = 1
        Me.lblPerChVal2.Text = "Channel 2"
        '
        'lblPerChVal6
        '
        Me.lblPerChVal6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal6.AutoSize = True
        Me.lblPerChVal6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal6.Location = New System.Drawing.Point(506, 2)
        Me.lblPerChVal6.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal6.Name = "lblPerChVal6"
        Me.lblPerChVal6.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal6.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal6.TabIndex = 5
        Me.lblPerChVal6.Text = "Channel 6"
        '
        'lblPerChVal3
        '
        Me.lblPerChVal3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal3.AutoSize = True
        Me.lblPerChVal3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal3.Location = New System.Drawing.Point(284, 2)
        Me.lblPerChVal3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal3.Name = "lblPerChVal3"
        Me.lblPerChVal3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal3.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal3.TabIndex = 2
        Me.lblPerChVal3.Text = "Channel 3"
        '
        'lblPerChVal5
        '
        Me.lblPerChVal5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal5.AutoSize = True
        Me.lblPerChVal5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal5.Location = New System.Drawing.Point(432, 2)
        Me.lblPerChVal5.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal5.Name = "lblPerChVal5"
        Me.lblPerChVal5.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal5.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal5.TabIndex = 4
        Me.lblPerChVal5.Text = "Channel 5"
        '
        'lblPerChVal4
        '
        Me.lblPerChVal4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPerChVal4.AutoSize = True
        Me.lblPerChVal4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerChVal4.Location = New System.Drawing.Point(358, 2)
        Me.lblPerChVal4.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPerChVal4.Name = "lblPerChVal4"
        Me.lblPerChVal4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal4.Size = New System.Drawing.Size(55, 15)
        Me.lblPerChVal4.TabIndex = 3
        Me.lblPerChVal4.Text = "Channel 4"
        '
        'rtbPWRHCh1
        '
        Me.rtbPWRHCh1.Location = New System.Drawing.Point(131, 51)
        Me.rtbPWRHCh1.MaxLength = 5
        Me.rtbPWRHCh1.Name = "rtbPWRHCh1"
        Me.rtbPWRHCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh1.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh1.TabIndex = 1
        Me.rtbPWRHCh1.Tag = "D|0|15|"
        Me.rtbPWRHCh1.Text = "125"
        '
        'rtbPWRHCh2
        '
        Me.rtbPWRHCh2.Location = New System.Drawing.Point(205, 51)
        Me.rtbPWRHCh2.MaxLength = 5
        Me.rtbPWRHCh2.Name = "rtbPWRHCh2"
        Me.rtbPWRHCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh2.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh2.TabIndex = 3
        Me.rtbPWRHCh2.Tag = "D|0|15|"
        Me.rtbPWRHCh2.Text = "125"
        '
        'rtbPWRHCh3
        '
        Me.rtbPWRHCh3.Location = New System.Drawing.Point(279, 51)
        Me.rtbPWRHCh3.MaxLength = 5
        Me.rtbPWRHCh3.Name = "rtbPWRHCh3"
        Me.rtbPWRHCh3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh3.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh3.TabIndex = 5
        Me.rtbPWRHCh3.Tag = "D|0|15|"
        Me.rtbPWRHCh3.Text = "125"
        '
        'rtbPWRHCh4
        '
        Me.rtbPWRHCh4.Location = New System.Drawing.Point(353, 51)
        Me.rtbPWRHCh4.MaxLength = 5
        Me.rtbPWRHCh4.Name = "rtbPWRHCh4"
        Me.rtbPWRHCh4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh4.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh4.TabIndex = 7
        Me.rtbPWRHCh4.Tag = "D|0|15|"
        Me.rtbPWRHCh4.Text = "125"
        '
        'rtbPWRHCh5
        '
        Me.rtbPWRHCh5.Location = New System.Drawing.Point(427, 51)
        Me.rtbPWRHCh5.MaxLength = 5
        Me.rtbPWRHCh5.Name = "rtbPWRHCh5"
        Me.rtbPWRHCh5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh5.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh5.TabIndex = 9
        Me.rtbPWRHCh5.Tag = "D|0|15|"
        Me.rtbPWRHCh5.Text = "125"
        '
        'rtbPWRHCh6
        '
        Me.rtbPWRHCh6.Location = New System.Drawing.Point(501, 51)
        Me.rtbPWRHCh6.MaxLength = 5
        Me.rtbPWRHCh6.Name = "rtbPWRHCh6"
        Me.rtbPWRHCh6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh6.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh6.TabIndex = 11
        Me.rtbPWRHCh6.Tag = "D|0|15|"
        Me.rtbPWRHCh6.Text = "125"
        '
        'rtbPWRHCh7
        '
        Me.rtbPWRHCh7.Location = New System.Drawing.Point(575, 51)
        Me.rtbPWRHCh7.MaxLength = 5
        Me.rtbPWRHCh7.Name = "rtbPWRHCh7"
        Me.rtbPWRHCh7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh7.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh7.TabIndex = 13
        Me.rtbPWRHCh7.Tag = "D|0|15|"
        Me.rtbPWRHCh7.Text = "125"
        '
        'rtbPWRHCh8
        '
        Me.rtbPWRHCh8.Location = New System.Drawing.Point(649, 51)
        Me.rtbPWRHCh8.MaxLength = 5
        Me.rtbPWRHCh8.Name = "rtbPWRHCh8"
        Me.rtbPWRHCh8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh8.Size = New System.Drawing.Size(66, 21)
        Me.rtbPWRHCh8.TabIndex = 15
        Me.rtbPWRHCh8.Tag = "D|0|15|"
        Me.rtbPWRHCh8.Text = "125"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 15)
        Me.Label24.TabIndex = 79
        Me.Label24.Text = "TX High Power"
        '
        'lblPerChVal
        '
        Me.lblPerChVal.AutoSize = True
        Me.lblPerChVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPerChVal.Location = New System.Drawing.Point(5, 2)
        Me.lblPerChVal.Name = "lblPerChVal"
        Me.lblPerChVal.Size = New System.Drawing.Size(118, 15)
        Me.lblPerChVal.TabIndex = 0
        Me.lblPerChVal.Text = "Per Channel Values:"
        '
        'gbCOMNLOPWR
        '
        Me.gbCOMNLOPWR.Controls.Add(Me.hsCOMNLOPWR)
        Me.gbCOMNLOPWR.Controls.Add(Me.lblCOMNLOPWR)
        Me.gbCOMNLOPWR.Controls.Add(Me.rtbCOMNLOPWR)
        Me.gbCOMNLOPWR.Location = New System.Drawing.Point(6, 170)
        Me.gbCOMNLOPWR.Name = "gbCOMNLOPWR"
        Me.gbCOMNLOPWR.Size = New System.Drawing.Size(370, 35)
        Me.gbCOMNLOPWR.TabIndex = 8
        Me.gbCOMNLOPWR.TabStop = False
        '
        'hsCOMNLOPWR
        '
        Me.hsCOMNLOPWR.LargeChange = 50
        Me.hsCOMNLOPWR.Location = New System.Drawing.Point(152, 13)
        Me.hsCOMNLOPWR.Maximum = 1549
        Me.hsCOMNLOPWR.Name = "hsCOMNLOPWR"
        Me.hsCOMNLOPWR.Size = New System.Drawing.Size(144, 15)
        Me.hsCOMNLOPWR.SmallChange = 10
        Me.hsCOMNLOPWR.TabIndex = 46
        Me.hsCOMNLOPWR.Value = 50
        '
        'lblCOMNLOPWR
        '
        Me.lblCOMNLOPWR.AutoSize = True
        Me.lblCOMNLOPWR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOMNLOPWR.Location = New System.Drawing.Point(2, 13)
        Me.lblCOMNLOPWR.Name = "lblCOMNLOPWR"
        Me.lblCOMNLOPWR.Size = New System.Drawing.Size(77, 13)
        Me.lblCOMNLOPWR.TabIndex = 45
        Me.lblCOMNLOPWR.Text = "TX Low Power"
        '
        'rtbCOMNLOPWR
        '
        Me.rtbCOMNLOPWR.Location = New System.Drawing.Point(304, 9)
        Me.rtbCOMNLOPWR.MaxLength = 5
        Me.rtbCOMNLOPWR.Name = "rtbCOMNLOPWR"
        Me.rtbCOMNLOPWR.Size = New System.Drawing.Size(58, 21)
        Me.rtbCOMNLOPWR.TabIndex = 47
        Me.rtbCOMNLOPWR.Tag = "D|0|15|"
        Me.rtbCOMNLOPWR.Text = ""
        '
        'gbCOMNHIPWR
        '
        Me.gbCOMNHIPWR.Controls.Add(Me.hsCOMNHIPWR)
        Me.gbCOMNHIPWR.Controls.Add(Me.lblCOMNHIPWR)
        Me.gbCOMNHIPWR.Controls.Add(Me.rtbCOMNHIPWR)
        Me.gbCOMNHIPWR.Location = New System.Drawing.Point(382, 170)
        Me.gbCOMNHIPWR.Name = "gbCOMNHIPWR"
        Me.gbCOMNHIPWR.Size = New System.Drawing.Size(369, 35)
        Me.gbCOMNHIPWR.TabIndex = 9
        Me.gbCOMNHIPWR.TabStop = False
        '
        'hsCOMNHIPWR
        '
        Me.hsCOMNHIPWR.LargeChange = 50
        Me.hsCOMNHIPWR.Location = New System.Drawing.Point(153, 15)
        Me.hsCOMNHIPWR.Maximum = 1549
        Me.hsCOMNHIPWR.Name = "hsCOMNHIPWR"
        Me.hsCOMNHIPWR.Size = New System.Drawing.Size(144, 15)
        Me.hsCOMNHIPWR.SmallChange = 10
        Me.hsCOMNHIPWR.TabIndex = 46
        Me.hsCOMNHIPWR.Value = 50
        '
        'lblCOMNHIPWR
        '
        Me.lblCOMNHIPWR.AutoSize = True
        Me.lblCOMNHIPWR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOMNHIPWR.Location = New System.Drawing.Point(2, 13)
        Me.lblCOMNHIPWR.Name = "lblCOMNHIPWR"
        Me.lblCOMNHIPWR.Size = New System.Drawing.Size(79, 13)
        Me.lblCOMNHIPWR.TabIndex = 45
        Me.lblCOMNHIPWR.Text = "TX High Power"
        '
        'rtbCOMNHIPWR
        '
        Me.rtbCOMNHIPWR.Location = New System.Drawing.Point(304, 10)
        Me.rtbCOMNHIPWR.MaxLength = 5
        Me.rtbCOMNHIPWR.Name = "rtbCOMNHIPWR"
        Me.rtbCOMNHIPWR.Size = New System.Drawing.Size(58, 21)
        Me.rtbCOMNHIPWR.TabIndex = 47
        Me.rtbCOMNHIPWR.Tag = "D|0|15|"
        Me.rtbCOMNHIPWR.Text = ""
        '
        'gbAudPAGN
        '
        Me.gbAudPAGN.Controls.Add(Me.hsAudPAGN)
        Me.gbAudPAGN.Controls.Add(Me.lblAudPAGN)
        Me.gbAudPAGN.Controls.Add(Me.rtbAudPAGN)
        Me.gbAudPAGN.Location = New System.Drawing.Point(382, 134)
        Me.gbAudPAGN.Name = "gbAudPAGN"
        Me.gbAudPAGN.Size = New System.Drawing.Size(370, 35)
        Me.gbAudPAGN.TabIndex = 7
        Me.gbAudPAGN.TabStop = False
        '
        'hsAudPAGN
        '
        Me.hsAudPAGN.Location = New System.Drawing.Point(155, 13)
        Me.hsAudPAGN.Maximum = 136
        Me.hsAudPAGN.Name = "hsAudPAGN"
        Me.hsAudPAGN.Size = New System.Drawing.Size(144, 15)
        Me.hsAudPAGN.TabIndex = 43
        '
        'lblAudPAGN
        '
        Me.lblAudPAGN.AutoSize = True
        Me.lblAudPAGN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudPAGN.Location = New System.Drawing.Point(2, 13)
        Me.lblAudPAGN.Name = "lblAudPAGN"
        Me.lblAudPAGN.Size = New System.Drawing.Size(76, 13)
        Me.lblAudPAGN.TabIndex = 42
        Me.lblAudPAGN.Text = "Audio PA Gain"
        '
        'rtbAudPAGN
        '
        Me.rtbAudPAGN.Location = New System.Drawing.Point(304, 10)
        Me.rtbAudPAGN.MaxLength = 3
        Me.rtbAudPAGN.Name = "rtbAudPAGN"
        Me.rtbAudPAGN.Size = New System.Drawing.Size(58, 21)
        Me.rtbAudPAGN.TabIndex = 44
        Me.rtbAudPAGN.Tag = "D|0|127|"
        Me.rtbAudPAGN.Text = ""
        '
        'gbTXFreq
        '
        Me.gbTXFreq.Controls.Add(Me.lblTXFreq)
        Me.gbTXFreq.Controls.Add(Me.hsTXFreq)
        Me.gbTXFreq.Controls.Add(Me.rtbTXFreq)
        Me.gbTXFreq.Location = New System.Drawing.Point(6, 97)
        Me.gbTXFreq.Name = "gbTXFreq"
        Me.gbTXFreq.Size = New System.Drawing.Size(370, 35)
        Me.gbTXFreq.TabIndex = 4
        Me.gbTXFreq.TabStop = False
        '
        'lblTXFreq
        '
        Me.lblTXFreq.AutoSize = True
        Me.lblTXFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq.Location = New System.Drawing.Point(2, 13)
        Me.lblTXFreq.Name = "lblTXFreq"
        Me.lblTXFreq.Size = New System.Drawing.Size(97, 13)
        Me.lblTXFreq.TabIndex = 0
        Me.lblTXFreq.Text = "TX Frequency Trim"
        '
        'hsTXFreq
        '
        Me.hsTXFreq.Location = New System.Drawing.Point(152, 12)
        Me.hsTXFreq.Maximum = 209
        Me.hsTXFreq.Minimum = -200
        Me.hsTXFreq.Name = "hsTXFreq"
        Me.hsTXFreq.Size = New System.Drawing.Size(144, 15)
        Me.hsTXFreq.TabIndex = 1
        '
        'rtbTXFreq
        '
        Me.rtbTXFreq.Location = New System.Drawing.Point(304, 10)
        Me.rtbTXFreq.MaxLength = 4
        Me.rtbTXFreq.Name = "rtbTXFreq"
        Me.rtbTXFreq.Size = New System.Drawing.Size(58, 21)
        Me.rtbTXFreq.TabIndex = 2
        Me.rtbTXFreq.Tag = "D|-200|200|"
        Me.rtbTXFreq.Text = ""
        '
        'gbTXGN
        '
        Me.gbTXGN.Controls.Add(Me.lblTXGN)
        Me.gbTXGN.Controls.Add(Me.rbAuxInFine)
        Me.gbTXGN.Controls.Add(Me.hsTXGN)
        Me.gbTXGN.Controls.Add(Me.rtbTXGN)
        Me.gbTXGN.Controls.Add(Me.rbAuxInCourse)
        Me.gbTXGN.Location = New System.Drawing.Point(6, 0)
        Me.gbTXGN.Name = "gbTXGN"
        Me.gbTXGN.Size = New System.Drawing.Size(370, 60)
        Me.gbTXGN.TabIndex = 0
        Me.gbTXGN.TabStop = False
        Me.gbTXGN.Text = "Audio Input (TX) Gain"
        '
        'lblTXGN
        '
        Me.lblTXGN.AutoSize = True
        Me.lblTXGN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXGN.Location = New System.Drawing.Point(184, 44)
        Me.lblTXGN.Name = "lblTXGN"
        Me.lblTXGN.Size = New System.Drawing.Size(109, 13)
        Me.lblTXGN.TabIndex = 42
        Me.lblTXGN.Text = "Audio Input (TX) Gain"
        Me.lblTXGN.Visible = False
        '
        'rbAuxInFine
        '
        Me.rbAuxInFine.AutoSize = True
        Me.rbAuxInFine.Location = New System.Drawing.Point(32, 35)
        Me.rbAuxInFine.Name = "rbAuxInFine"
        Me.rbAuxInFine.Size = New System.Drawing.Size(80, 19)
        Me.rbAuxInFine.TabIndex = 75
        Me.rbAuxInFine.TabStop = True
        Me.rbAuxInFine.Text = "Fine Tune"
        Me.rbAuxInFine.UseVisualStyleBackColor = True
        '
        'hsTXGN
        '
        Me.hsTXGN.LargeChange = 1000
        Me.hsTXGN.Location = New System.Drawing.Point(152, 26)
        Me.hsTXGN.Maximum = 32999
        Me.hsTXGN.Name = "hsTXGN"
        Me.hsTXGN.Size = New System.Drawing.Size(144, 15)
        Me.hsTXGN.SmallChange = 100
        Me.hsTXGN.TabIndex = 43
        '
        'rtbTXGN
        '
        Me.rtbTXGN.Location = New System.Drawing.Point(304, 24)
        Me.rtbTXGN.MaxLength = 6
        Me.rtbTXGN.Name = "rtbTXGN"
        Me.rtbTXGN.Size = New System.Drawing.Size(58, 21)
        Me.rtbTXGN.TabIndex = 44
        Me.rtbTXGN.Tag = "D|0|32|"
        Me.rtbTXGN.Text = ""
        '
        'rbAuxInCourse
        '
        Me.rbAuxInCourse.AutoSize = True
        Me.rbAuxInCourse.Location = New System.Drawing.Point(32, 14)
        Me.rbAuxInCourse.Name = "rbAuxInCourse"
        Me.rbAuxInCourse.Size = New System.Drawing.Size(95, 19)
        Me.rbAuxInCourse.TabIndex = 74
        Me.rbAuxInCourse.TabStop = True
        Me.rbAuxInCourse.Text = "Course Tune"
        Me.rbAuxInCourse.UseVisualStyleBackColor = True
        '
        'gbRXFreq
        '
        Me.gbRXFreq.Controls.Add(Me.hsRXFreq)
        Me.gbRXFreq.Controls.Add(Me.lblRXFreq)
        Me.gbRXFreq.Controls.Add(Me.rtbRXFreq)
        Me.gbRXFreq.Location = New System.Drawing.Point(382, 97)
        Me.gbRXFreq.Name = "gbRXFreq"
        Me.gbRXFreq.Size = New System.Drawing.Size(370, 35)
        Me.gbRXFreq.TabIndex = 5
        Me.gbRXFreq.TabStop = False
        '
        'hsRXFreq
        '
        Me.hsRXFreq.Location = New System.Drawing.Point(155, 13)
        Me.hsRXFreq.Maximum = 209
        Me.hsRXFreq.Minimum = -200
        Me.hsRXFreq.Name = "hsRXFreq"
        Me.hsRXFreq.Size = New System.Drawing.Size(144, 15)
        Me.hsRXFreq.TabIndex = 40
        '
        'lblRXFreq
        '
        Me.lblRXFreq.AutoSize = True
        Me.lblRXFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq.Location = New System.Drawing.Point(2, 13)
        Me.lblRXFreq.Name = "lblRXFreq"
        Me.lblRXFreq.Size = New System.Drawing.Size(98, 13)
        Me.lblRXFreq.TabIndex = 39
        Me.lblRXFreq.Text = "RX Frequency Trim"
        '
        'rtbRXFreq
        '
        Me.rtbRXFreq.Location = New System.Drawing.Point(304, 10)
        Me.rtbRXFreq.MaxLength = 4
        Me.rtbRXFreq.Name = "rtbRXFreq"
        Me.rtbRXFreq.Size = New System.Drawing.Size(58, 21)
        Me.rtbRXFreq.TabIndex = 41
        Me.rtbRXFreq.Tag = "D|-200|200|"
        Me.rtbRXFreq.Text = ""
        '
        'gbLoSqSet
        '
        Me.gbLoSqSet.Controls.Add(Me.hsLoSqSet)
        Me.gbLoSqSet.Controls.Add(Me.lbLoSq)
        Me.gbLoSqSet.Controls.Add(Me.rtbLoSqSet)
        Me.gbLoSqSet.Location = New System.Drawing.Point(382, 61)
        Me.gbLoSqSet.Name = "gbLoSqSet"
        Me.gbLoSqSet.Padding = New System.Windows.Forms.Padding(0)
        Me.gbLoSqSet.Size = New System.Drawing.Size(370, 35)
        Me.gbLoSqSet.TabIndex = 3
        Me.gbLoSqSet.TabStop = False
        '
        'hsLoSqSet
        '
        Me.hsLoSqSet.Location = New System.Drawing.Point(155, 13)
        Me.hsLoSqSet.Maximum = -58
        Me.hsLoSqSet.Minimum = -137
        Me.hsLoSqSet.Name = "hsLoSqSet"
        Me.hsLoSqSet.Size = New System.Drawing.Size(144, 15)
        Me.hsLoSqSet.TabIndex = 52
        Me.hsLoSqSet.Value = -137
        '
        'lbLoSq
        '
        Me.lbLoSq.AutoSize = True
        Me.lbLoSq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLoSq.Location = New System.Drawing.Point(2, 13)
        Me.lbLoSq.Name = "lbLoSq"
        Me.lbLoSq.Size = New System.Drawing.Size(118, 13)
        Me.lbLoSq.TabIndex = 51
        Me.lbLoSq.Text = "Carrier Detect Off (dbm)"
        '
        'rtbLoSqSet
        '
        Me.rtbLoSqSet.Location = New System.Drawing.Point(304, 10)
        Me.rtbLoSqSet.MaxLength = 4
        Me.rtbLoSqSet.Name = "rtbLoSqSet"
        Me.rtbLoSqSet.Size = New System.Drawing.Size(58, 21)
        Me.rtbLoSqSet.TabIndex = 53
        Me.rtbLoSqSet.Tag = "D|-137|-67|"
        Me.rtbLoSqSet.Text = ""
        '
        'gbRXGN
        '
        Me.gbRXGN.Controls.Add(Me.rbAuxOutFine)
        Me.gbRXGN.Controls.Add(Me.hsRXGN)
        Me.gbRXGN.Controls.Add(Me.rbAuxOutCourse)
        Me.gbRXGN.Controls.Add(Me.lblRXGN)
        Me.gbRXGN.Controls.Add(Me.rtbRXGN)
        Me.gbRXGN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRXGN.Location = New System.Drawing.Point(382, 0)
        Me.gbRXGN.Name = "gbRXGN"
        Me.gbRXGN.Size = New System.Drawing.Size(370, 60)
        Me.gbRXGN.TabIndex = 1
        Me.gbRXGN.TabStop = False
        Me.gbRXGN.Text = "Aux Out (RX) Gain"
        '
        'rbAuxOutFine
        '
        Me.rbAuxOutFine.AutoSize = True
        Me.rbAuxOutFine.Location = New System.Drawing.Point(32, 35)
        Me.rbAuxOutFine.Name = "rbAuxOutFine"
        Me.rbAuxOutFine.Size = New System.Drawing.Size(73, 17)
        Me.rbAuxOutFine.TabIndex = 78
        Me.rbAuxOutFine.TabStop = True
        Me.rbAuxOutFine.Text = "Fine Tune"
        Me.rbAuxOutFine.UseVisualStyleBackColor = True
        '
        'hsRXGN
        '
        Me.hsRXGN.LargeChange = 100
        Me.hsRXGN.Location = New System.Drawing.Point(155, 26)
        Me.hsRXGN.Maximum = 3299
        Me.hsRXGN.Name = "hsRXGN"
        Me.hsRXGN.Size = New System.Drawing.Size(144, 15)
        Me.hsRXGN.SmallChange = 10
        Me.hsRXGN.TabIndex = 46
        '
        'rbAuxOutCourse
        '
        Me.rbAuxOutCourse.AutoSize = True
        Me.rbAuxOutCourse.Location = New System.Drawing.Point(32, 14)
        Me.rbAuxOutCourse.Name = "rbAuxOutCourse"
        Me.rbAuxOutCourse.Size = New System.Drawing.Size(86, 17)
        Me.rbAuxOutCourse.TabIndex = 77
        Me.rbAuxOutCourse.TabStop = True
        Me.rbAuxOutCourse.Text = "Course Tune"
        Me.rbAuxOutCourse.UseVisualStyleBackColor = True
        '
        'lblRXGN
        '
        Me.lblRXGN.AutoSize = True
        Me.lblRXGN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXGN.Location = New System.Drawing.Point(171, 47)
        Me.lblRXGN.Name = "lblRXGN"
        Me.lblRXGN.Size = New System.Drawing.Size(94, 13)
        Me.lblRXGN.TabIndex = 45
        Me.lblRXGN.Text = "Aux Out (RX) Gain"
        Me.lblRXGN.Visible = False
        '
        'rtbRXGN
        '
        Me.rtbRXGN.Location = New System.Drawing.Point(304, 23)
        Me.rtbRXGN.MaxLength = 5
        Me.rtbRXGN.Name = "rtbRXGN"
        Me.rtbRXGN.Size = New System.Drawing.Size(58, 21)
        Me.rtbRXGN.TabIndex = 47
        Me.rtbRXGN.Tag = "D|0|32|"
        Me.rtbRXGN.Text = ""
        '
        'gbHiSq
        '
        Me.gbHiSq.Controls.Add(Me.hsHiSq)
        Me.gbHiSq.Controls.Add(Me.lblHiSq)
        Me.gbHiSq.Controls.Add(Me.rtbHiSq)
        Me.gbHiSq.Location = New System.Drawing.Point(6, 61)
        Me.gbHiSq.Name = "gbHiSq"
        Me.gbHiSq.Size = New System.Drawing.Size(370, 35)
        Me.gbHiSq.TabIndex = 2
        Me.gbHiSq.TabStop = False
        '
        'hsHiSq
        '
        Me.hsHiSq.Location = New System.Drawing.Point(152, 13)
        Me.hsHiSq.Maximum = -58
        Me.hsHiSq.Minimum = -137
        Me.hsHiSq.Name = "hsHiSq"
        Me.hsHiSq.Size = New System.Drawing.Size(144, 15)
        Me.hsHiSq.TabIndex = 49
        Me.hsHiSq.Value = -137
        '
        'lblHiSq
        '
        Me.lblHiSq.AutoSize = True
        Me.lblHiSq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiSq.Location = New System.Drawing.Point(2, 13)
        Me.lblHiSq.Name = "lblHiSq"
        Me.lblHiSq.Size = New System.Drawing.Size(118, 13)
        Me.lblHiSq.TabIndex = 48
        Me.lblHiSq.Text = "Carrier Detect On (dbm)"
        '
        'rtbHiSq
        '
        Me.rtbHiSq.Location = New System.Drawing.Point(304, 9)
        Me.rtbHiSq.MaxLength = 6
        Me.rtbHiSq.Name = "rtbHiSq"
        Me.rtbHiSq.Size = New System.Drawing.Size(58, 21)
        Me.rtbHiSq.TabIndex = 50
        Me.rtbHiSq.Tag = "D|-137|-67|"
        Me.rtbHiSq.Text = ""
        '
        'cmbSelectChan
        '
        Me.cmbSelectChan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelectChan.FormattingEnabled = True
        Me.cmbSelectChan.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8", "Channel Controlled by Hardware", "Lower Edge", "Upper Edge"})
        Me.cmbSelectChan.Location = New System.Drawing.Point(6, 143)
        Me.cmbSelectChan.Name = "cmbSelectChan"
        Me.cmbSelectChan.Size = New System.Drawing.Size(370, 21)
        Me.cmbSelectChan.TabIndex = 6
        '
        'tpAlignment
        '
        Me.tpAlignment.Controls.Add(Me.tcAlign)
        Me.tpAlignment.Location = New System.Drawing.Point(4, 22)
        Me.tpAlignment.Name = "tpAlignment"
        Me.tpAlignment.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAlignment.Size = New System.Drawing.Size(758, 427)
        Me.tpAlignment.TabIndex = 5
        Me.tpAlignment.Text = "Alignment"
        Me.tpAlignment.UseVisualStyleBackColor = True
        '
        'tcAlign
        '
        Me.tcAlign.Controls.Add(Me.tpDevBal)
        Me.tcAlign.Controls.Add(Me.tpPwrTbl)
        Me.tcAlign.Controls.Add(Me.tpRSSI)
        Me.tcAlign.Controls.Add(Me.tpAlignExtras)
        Me.tcAlign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcAlign.Location = New System.Drawing.Point(7, 6)
        Me.tcAlign.Name = "tcAlign"
        Me.tcAlign.SelectedIndex = 0
        Me.tcAlign.Size = New System.Drawing.Size(751, 417)
        Me.tcAlign.TabIndex = 98
        '
        'tpDevBal
        '
        Me.tpDevBal.Controls.Add(Me.TextBox3)
        Me.tpDevBal.Controls.Add(Me.gbAAUBE)
        Me.tpDevBal.Controls.Add(Me.gbAALBE)
        Me.tpDevBal.Controls.Add(Me.tlpDevBal)
        Me.tpDevBal.Controls.Add(Me.cmbSelectChan2)
        Me.tpDevBal.Location = New System.Drawing.Point(4, 24)
        Me.tpDevBal.Name = "tpDevBal"
        Me.tpDevBal.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDevBal.Size = New System.Drawing.Size(743, 389)
        Me.tpDevBal.TabIndex = 0
        Me.tpDevBal.Text = "Deviation & Balance"
        Me.tpDevBal.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBox3.Location = New System.Drawing.Point(3, 267)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox3.Size = New System.Drawing.Size(424, 108)
        Me.TextBox3.TabIndex = 96
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        '
        'gbAAUBE
        '
        Me.gbAAUBE.Controls.Add(Me.gbADEVH)
        Me.gbAAUBE.Controls.Add(Me.gbABALH)
        Me.gbAAUBE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAAUBE.Location = New System.Drawing.Point(6, 119)
        Me.gbAAUBE.Name = "gbAAUBE"
        Me.gbAAUBE.Size = New System.Drawing.Size(732, 56)
        Me.gbAAUBE.TabIndex = 94
        Me.gbAAUBE.TabStop = False
        Me.gbAAUBE.Text = "Auto Alignment - Upper Band Edge"
        '
        'gbADEVH
        '
        Me.gbADEVH.Controls.Add(Me.hsADEVH)
        Me.gbADEVH.Controls.Add(Me.lblADEVH)
        Me.gbADEVH.Controls.Add(Me.rtbADEVH)
        Me.gbADEVH.Location = New System.Drawing.Point(1, 15)
        Me.gbADEVH.Name = "gbADEVH"
        Me.gbADEVH.Size = New System.Drawing.Size(359, 35)
        Me.gbADEVH.TabIndex = 58
        Me.gbADEVH.TabStop = False
        '
        'hsADEVH
        '
        Me.hsADEVH.Location = New System.Drawing.Point(151, 14)
        Me.hsADEVH.Maximum = 347
        Me.hsADEVH.Name = "hsADEVH"
        Me.hsADEVH.Size = New System.Drawing.Size(160, 15)
        Me.hsADEVH.TabIndex = 46
        '
        'lblADEVH
        '
        Me.lblADEVH.AutoSize = True
        Me.lblADEVH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADEVH.Location = New System.Drawing.Point(3, 13)
        Me.lblADEVH.Name = "lblADEVH"
        Me.lblADEVH.Size = New System.Drawing.Size(52, 13)
        Me.lblADEVH.TabIndex = 45
        Me.lblADEVH.Text = "Deviation"
        '
        'rtbADEVH
        '
        Me.rtbADEVH.Location = New System.Drawing.Point(315, 10)
        Me.rtbADEVH.MaxLength = 3
        Me.rtbADEVH.Name = "rtbADEVH"
        Me.rtbADEVH.Size = New System.Drawing.Size(38, 21)
        Me.rtbADEVH.TabIndex = 47
        Me.rtbADEVH.Tag = "D|0|333|"
        Me.rtbADEVH.Text = ""
        '
        'gbABALH
        '
        Me.gbABALH.Controls.Add(Me.hsABALH)
        Me.gbABALH.Controls.Add(Me.lblABALH)
        Me.gbABALH.Controls.Add(Me.rtbABALH)
        Me.gbABALH.Location = New System.Drawing.Point(376, 15)
        Me.gbABALH.Name = "gbABALH"
        Me.gbABALH.Size = New System.Drawing.Size(355, 35)
        Me.gbABALH.TabIndex = 56
        Me.gbABALH.TabStop = False
        '
        'hsABALH
        '
        Me.hsABALH.LargeChange = 5
        Me.hsABALH.Location = New System.Drawing.Point(148, 14)
        Me.hsABALH.Maximum = 259
        Me.hsABALH.Name = "hsABALH"
        Me.hsABALH.Size = New System.Drawing.Size(160, 15)
        Me.hsABALH.TabIndex = 46
        '
        'lblABALH
        '
        Me.lblABALH.AutoSize = True
        Me.lblABALH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABALH.Location = New System.Drawing.Point(3, 13)
        Me.lblABALH.Name = "lblABALH"
        Me.lblABALH.Size = New System.Drawing.Size(46, 13)
        Me.lblABALH.TabIndex = 45
        Me.lblABALH.Text = "Balance"
        '
        'rtbABALH
        '
        Me.rtbABALH.Location = New System.Drawing.Point(310, 10)
        Me.rtbABALH.MaxLength = 3
        Me.rtbABALH.Name = "rtbABALH"
        Me.rtbABALH.Size = New System.Drawing.Size(38, 21)
        Me.rtbABALH.TabIndex = 47
        Me.rtbABALH.Tag = "D|0|255|"
        Me.rtbABALH.Text = ""
        '
        'gbAALBE
        '
        Me.gbAALBE.Controls.Add(Me.gbADEVL)
        Me.gbAALBE.Controls.Add(Me.gbABALL)
        Me.gbAALBE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAALBE.Location = New System.Drawing.Point(3, 55)
        Me.gbAALBE.Name = "gbAALBE"
        Me.gbAALBE.Size = New System.Drawing.Size(735, 58)
        Me.gbAALBE.TabIndex = 95
        Me.gbAALBE.TabStop = False
        Me.gbAALBE.Text = "Auto Alignment - Lower Band Edge"
        '
        'gbADEVL
        '
        Me.gbADEVL.Controls.Add(Me.hsADEVL)
        Me.gbADEVL.Controls.Add(Me.lblADEVL)
        Me.gbADEVL.Controls.Add(Me.rtbADEVL)
        Me.gbADEVL.Location = New System.Drawing.Point(1, 15)
        Me.gbADEVL.Name = "gbADEVL"
        Me.gbADEVL.Size = New System.Drawing.Size(362, 35)
        Me.gbADEVL.TabIndex = 58
        Me.gbADEVL.TabStop = False
        '
        'hsADEVL
        '
        Me.hsADEVL.Location = New System.Drawing.Point(154, 13)
        Me.hsADEVL.Maximum = 347
        Me.hsADEVL.Name = "hsADEVL"
        Me.hsADEVL.Size = New System.Drawing.Size(160, 15)
        Me.hsADEVL.TabIndex = 46
        '
        'lblADEVL
        '
        Me.lblADEVL.AutoSize = True
        Me.lblADEVL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADEVL.Location = New System.Drawing.Point(3, 13)
        Me.lblADEVL.Name = "lblADEVL"
        Me.lblADEVL.Size = New System.Drawing.Size(52, 13)
        Me.lblADEVL.TabIndex = 45
        Me.lblADEVL.Text = "Deviation"
        '
        'rtbADEVL
        '
        Me.rtbADEVL.Location = New System.Drawing.Point(318, 9)
        Me.rtbADEVL.MaxLength = 3
        Me.rtbADEVL.Name = "rtbADEVL"
        Me.rtbADEVL.Size = New System.Drawing.Size(38, 21)
        Me.rtbADEVL.TabIndex = 47
        Me.rtbADEVL.Tag = "D|0|333|"
        Me.rtbADEVL.Text = ""
        '
        'gbABALL
        '
        Me.gbABALL.Controls.Add(Me.hsABALL)
        Me.gbABALL.Controls.Add(Me.lblABALL)
        Me.gbABALL.Controls.Add(Me.rtbABALL)
        Me.gbABALL.Location = New System.Drawing.Point(376, 15)
        Me.gbABALL.Name = "gbABALL"
        Me.gbABALL.Size = New System.Drawing.Size(359, 35)
        Me.gbABALL.TabIndex = 56
        Me.gbABALL.TabStop = False
        '
        'hsABALL
        '
        Me.hsABALL.LargeChange = 5
        Me.hsABALL.Location = New System.Drawing.Point(151, 13)
        Me.hsABALL.Maximum = 259
        Me.hsABALL.Name = "hsABALL"
        Me.hsABALL.Size = New System.Drawing.Size(160, 15)
        Me.hsABALL.TabIndex = 46
        '
        'lblABALL
        '
        Me.lblABALL.AutoSize = True
        Me.lblABALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABALL.Location = New System.Drawing.Point(3, 13)
        Me.lblABALL.Name = "lblABALL"
        Me.lblABALL.Size = New System.Drawing.Size(46, 13)
        Me.lblABALL.TabIndex = 45
        Me.lblABALL.Text = "Balance"
        '
        'rtbABALL
        '
        Me.rtbABALL.Location = New System.Drawing.Point(313, 10)
        Me.rtbABALL.MaxLength = 3
        Me.rtbABALL.Name = "rtbABALL"
        Me.rtbABALL.Size = New System.Drawing.Size(38, 21)
        Me.rtbABALL.TabIndex = 47
        Me.rtbABALL.Tag = "D|0|255|"
        Me.rtbABALL.Text = ""
        '
        'tlpDevBal
        '
        Me.tlpDevBal.AutoSize = True
        Me.tlpDevBal.BackColor = System.Drawing.Color.Transparent
        Me.tlpDevBal.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpDevBal.ColumnCount = 9
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh8, 8, 2)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh7, 7, 2)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh6, 6, 2)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh5, 5, 2)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh4, 4, 2)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh3, 3, 2)
    End Sub

End Class
