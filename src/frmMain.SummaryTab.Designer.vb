Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'lblPWRHCh5
        '
        Me.lblPWRHCh5.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh5.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRHCh5.TabIndex = 90
        Me.lblPWRHCh5.Text = "125"
        '
        'lblPWRLCh5
        '
        Me.lblPWRLCh5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh5.Location = New System.Drawing.Point(436, 57)
        Me.lblPWRLCh5.Name = "lblPWRLCh5"
        Me.lblPWRLCh5.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh5.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh5.TabIndex = 91
        Me.lblPWRLCh5.Text = "125"
        '
        'lblPWRHCh6
        '
        Me.lblPWRHCh6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRHCh6.Location = New System.Drawing.Point(513, 77)
        Me.lblPWRHCh6.Name = "lblPWRHCh6"
        Me.lblPWRHCh6.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh6.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRHCh6.TabIndex = 92
        Me.lblPWRHCh6.Text = "125"
        '
        'lblMODBALCh3
        '
        Me.lblMODBALCh3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh3.Location = New System.Drawing.Point(282, 37)
        Me.lblMODBALCh3.Name = "lblMODBALCh3"
        Me.lblMODBALCh3.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh3.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh3.TabIndex = 84
        Me.lblMODBALCh3.Text = "125"
        '
        'lblDevCh2
        '
        Me.lblDevCh2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh2.Location = New System.Drawing.Point(205, 17)
        Me.lblDevCh2.Name = "lblDevCh2"
        Me.lblDevCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh2.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh2.TabIndex = 71
        Me.lblDevCh2.Text = "15"
        '
        'lblDevCh3
        '
        Me.lblDevCh3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh3.Location = New System.Drawing.Point(282, 17)
        Me.lblDevCh3.Name = "lblDevCh3"
        Me.lblDevCh3.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh3.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh3.TabIndex = 72
        Me.lblDevCh3.Text = "15"
        '
        'lblDevCh4
        '
        Me.lblDevCh4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh4.Location = New System.Drawing.Point(359, 17)
        Me.lblDevCh4.Name = "lblDevCh4"
        Me.lblDevCh4.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh4.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh4.TabIndex = 73
        Me.lblDevCh4.Text = "15"
        '
        'lblDevCh5
        '
        Me.lblDevCh5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh5.Location = New System.Drawing.Point(436, 17)
        Me.lblDevCh5.Name = "lblDevCh5"
        Me.lblDevCh5.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh5.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh5.TabIndex = 74
        Me.lblDevCh5.Text = "15"
        '
        'lblPWRHCh7
        '
        Me.lblPWRHCh7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRHCh7.Location = New System.Drawing.Point(590, 77)
        Me.lblPWRHCh7.Name = "lblPWRHCh7"
        Me.lblPWRHCh7.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh7.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRHCh7.TabIndex = 78
        Me.lblPWRHCh7.Text = "125"
        '
        'lblPWRLCh7
        '
        Me.lblPWRLCh7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh7.Location = New System.Drawing.Point(590, 57)
        Me.lblPWRLCh7.Name = "lblPWRLCh7"
        Me.lblPWRLCh7.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh7.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh7.TabIndex = 79
        Me.lblPWRLCh7.Text = "125"
        '
        'lblPWRLCh6
        '
        Me.lblPWRLCh6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh6.Location = New System.Drawing.Point(513, 57)
        Me.lblPWRLCh6.Name = "lblPWRLCh6"
        Me.lblPWRLCh6.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh6.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh6.TabIndex = 77
        Me.lblPWRLCh6.Text = "125"
        '
        'lblPWRHCh8
        '
        Me.lblPWRHCh8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRHCh8.Location = New System.Drawing.Point(671, 77)
        Me.lblPWRHCh8.Name = "lblPWRHCh8"
        Me.lblPWRHCh8.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh8.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRHCh8.TabIndex = 80
        Me.lblPWRHCh8.Text = "125"
        '
        'lblPWRLCh8
        '
        Me.lblPWRLCh8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPWRLCh8.Location = New System.Drawing.Point(671, 57)
        Me.lblPWRLCh8.Name = "lblPWRLCh8"
        Me.lblPWRLCh8.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh8.Size = New System.Drawing.Size(58, 19)
        Me.lblPWRLCh8.TabIndex = 81
        Me.lblPWRLCh8.Text = "125"
        '
        'lblDevCh6
        '
        Me.lblDevCh6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh6.Location = New System.Drawing.Point(513, 17)
        Me.lblDevCh6.Name = "lblDevCh6"
        Me.lblDevCh6.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh6.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh6.TabIndex = 75
        Me.lblDevCh6.Text = "15"
        '
        'lblDevCh7
        '
        Me.lblDevCh7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh7.Location = New System.Drawing.Point(590, 17)
        Me.lblDevCh7.Name = "lblDevCh7"
        Me.lblDevCh7.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh7.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh7.TabIndex = 76
        Me.lblDevCh7.Text = "15"
        '
        'lblMODBALCh4
        '
        Me.lblMODBALCh4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh4.Location = New System.Drawing.Point(359, 37)
        Me.lblMODBALCh4.Name = "lblMODBALCh4"
        Me.lblMODBALCh4.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh4.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh4.TabIndex = 65
        Me.lblMODBALCh4.Text = "125"
        '
        'lblMODBALCh5
        '
        Me.lblMODBALCh5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh5.Location = New System.Drawing.Point(436, 37)
        Me.lblMODBALCh5.Name = "lblMODBALCh5"
        Me.lblMODBALCh5.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh5.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh5.TabIndex = 66
        Me.lblMODBALCh5.Text = "125"
        '
        'lblMODBALCh6
        '
        Me.lblMODBALCh6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh6.Location = New System.Drawing.Point(513, 37)
        Me.lblMODBALCh6.Name = "lblMODBALCh6"
        Me.lblMODBALCh6.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh6.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh6.TabIndex = 67
        Me.lblMODBALCh6.Text = "125"
        '
        'lblMODBALCh7
        '
        Me.lblMODBALCh7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh7.Location = New System.Drawing.Point(590, 37)
        Me.lblMODBALCh7.Name = "lblMODBALCh7"
        Me.lblMODBALCh7.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh7.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh7.TabIndex = 68
        Me.lblMODBALCh7.Text = "125"
        '
        'lblMODBALCh8
        '
        Me.lblMODBALCh8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMODBALCh8.Location = New System.Drawing.Point(671, 37)
        Me.lblMODBALCh8.Name = "lblMODBALCh8"
        Me.lblMODBALCh8.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh8.Size = New System.Drawing.Size(58, 19)
        Me.lblMODBALCh8.TabIndex = 69
        Me.lblMODBALCh8.Text = "125"
        '
        'lblMODBALCh
        '
        Me.lblMODBALCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMODBALCh.AutoSize = True
        Me.lblMODBALCh.Location = New System.Drawing.Point(4, 40)
        Me.lblMODBALCh.Name = "lblMODBALCh"
        Me.lblMODBALCh.Size = New System.Drawing.Size(46, 13)
        Me.lblMODBALCh.TabIndex = 78
        Me.lblMODBALCh.Text = "Balance"
        '
        'lblPWRHCh
        '
        Me.lblPWRHCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPWRHCh.AutoSize = True
        Me.lblPWRHCh.Location = New System.Drawing.Point(4, 80)
        Me.lblPWRHCh.Name = "lblPWRHCh"
        Me.lblPWRHCh.Size = New System.Drawing.Size(79, 13)
        Me.lblPWRHCh.TabIndex = 79
        Me.lblPWRHCh.Text = "TX High Power"
        '
        'lblDevCh
        '
        Me.lblDevCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDevCh.AutoSize = True
        Me.lblDevCh.Location = New System.Drawing.Point(4, 20)
        Me.lblDevCh.Name = "lblDevCh"
        Me.lblDevCh.Size = New System.Drawing.Size(52, 13)
        Me.lblDevCh.TabIndex = 77
        Me.lblDevCh.Text = "Deviation"
        '
        'lblDevCh1
        '
        Me.lblDevCh1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDevCh1.Location = New System.Drawing.Point(128, 17)
        Me.lblDevCh1.Name = "lblDevCh1"
        Me.lblDevCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh1.Size = New System.Drawing.Size(58, 19)
        Me.lblDevCh1.TabIndex = 70
        Me.lblDevCh1.Text = "15"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_8)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_8)
        Me.GroupBox18.Controls.Add(Me.lblFrCh8)
        Me.GroupBox18.Controls.Add(Me.Label70)
        Me.GroupBox18.Controls.Add(Me.Label71)
        Me.GroupBox18.Controls.Add(Me.Label72)
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_1)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_1)
        Me.GroupBox18.Controls.Add(Me.lblFrCh1)
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_2)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_2)
        Me.GroupBox18.Controls.Add(Me.lblFrCh2)
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_3)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_3)
        Me.GroupBox18.Controls.Add(Me.lblFrCh3)
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_4)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_4)
        Me.GroupBox18.Controls.Add(Me.lblFrCh4)
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_5)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_5)
        Me.GroupBox18.Controls.Add(Me.lblFrCh5)
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_6)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_6)
        Me.GroupBox18.Controls.Add(Me.lblFrCh6)
        Me.GroupBox18.Controls.Add(Me.lblTXFreq_7)
        Me.GroupBox18.Controls.Add(Me.lblRXFreq_7)
        Me.GroupBox18.Controls.Add(Me.lblFrCh7)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(507, 4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(248, 162)
        Me.GroupBox18.TabIndex = 177
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Frequencies:"
        '
        'lblTXFreq_8
        '
        Me.lblTXFreq_8.AutoSize = True
        Me.lblTXFreq_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_8.Location = New System.Drawing.Point(53, 140)
        Me.lblTXFreq_8.Name = "lblTXFreq_8"
        Me.lblTXFreq_8.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_8.TabIndex = 146
        Me.lblTXFreq_8.Text = "lblTXFreq_8"
        '
        'lblRXFreq_8
        '
        Me.lblRXFreq_8.AutoSize = True
        Me.lblRXFreq_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_8.Location = New System.Drawing.Point(159, 140)
        Me.lblRXFreq_8.Name = "lblRXFreq_8"
        Me.lblRXFreq_8.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_8.TabIndex = 145
        Me.lblRXFreq_8.Text = "lblRXFreq_8"
        '
        'lblFrCh8
        '
        Me.lblFrCh8.AutoSize = True
        Me.lblFrCh8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh8.Location = New System.Drawing.Point(21, 140)
        Me.lblFrCh8.Name = "lblFrCh8"
        Me.lblFrCh8.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh8.TabIndex = 144
        Me.lblFrCh8.Text = "8"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(73, 20)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(21, 13)
        Me.Label70.TabIndex = 143
        Me.Label70.Text = "TX"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(173, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(22, 13)
        Me.Label71.TabIndex = 142
        Me.Label71.Text = "RX"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(4, 20)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(46, 13)
        Me.Label72.TabIndex = 141
        Me.Label72.Text = "Channel"
        '
        'lblTXFreq_1
        '
        Me.lblTXFreq_1.AutoSize = True
        Me.lblTXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_1.Location = New System.Drawing.Point(53, 35)
        Me.lblTXFreq_1.Name = "lblTXFreq_1"
        Me.lblTXFreq_1.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_1.TabIndex = 140
        Me.lblTXFreq_1.Text = "lblTXFreq_1"
        '
        'lblRXFreq_1
        '
        Me.lblRXFreq_1.AutoSize = True
        Me.lblRXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_1.Location = New System.Drawing.Point(159, 35)
        Me.lblRXFreq_1.Name = "lblRXFreq_1"
        Me.lblRXFreq_1.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_1.TabIndex = 139
        Me.lblRXFreq_1.Text = "lblRXFreq_1"
        '
        'lblFrCh1
        '
        Me.lblFrCh1.AutoSize = True
        Me.lblFrCh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh1.Location = New System.Drawing.Point(21, 35)
        Me.lblFrCh1.Name = "lblFrCh1"
        Me.lblFrCh1.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh1.TabIndex = 138
        Me.lblFrCh1.Text = "1"
        '
        'lblTXFreq_2
        '
        Me.lblTXFreq_2.AutoSize = True
        Me.lblTXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_2.Location = New System.Drawing.Point(53, 50)
        Me.lblTXFreq_2.Name = "lblTXFreq_2"
        Me.lblTXFreq_2.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_2.TabIndex = 137
        Me.lblTXFreq_2.Text = "lblTXFreq_2"
        '
        'lblRXFreq_2
        '
        Me.lblRXFreq_2.AutoSize = True
        Me.lblRXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_2.Location = New System.Drawing.Point(159, 50)
        Me.lblRXFreq_2.Name = "lblRXFreq_2"
        Me.lblRXFreq_2.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_2.TabIndex = 136
        Me.lblRXFreq_2.Text = "lblRXFreq_2"
        '
        'lblFrCh2
        '
        Me.lblFrCh2.AutoSize = True
        Me.lblFrCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh2.Location = New System.Drawing.Point(21, 50)
        Me.lblFrCh2.Name = "lblFrCh2"
        Me.lblFrCh2.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh2.TabIndex = 135
        Me.lblFrCh2.Text = "2"
        '
        'lblTXFreq_3
        '
        Me.lblTXFreq_3.AutoSize = True
        Me.lblTXFreq_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_3.Location = New System.Drawing.Point(53, 65)
        Me.lblTXFreq_3.Name = "lblTXFreq_3"
        Me.lblTXFreq_3.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_3.TabIndex = 134
        Me.lblTXFreq_3.Text = "lblTXFreq_3"
        '
        'lblRXFreq_3
        '
        Me.lblRXFreq_3.AutoSize = True
        Me.lblRXFreq_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_3.Location = New System.Drawing.Point(159, 65)
        Me.lblRXFreq_3.Name = "lblRXFreq_3"
        Me.lblRXFreq_3.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_3.TabIndex = 133
        Me.lblRXFreq_3.Text = "lblRXFreq_3"
        '
        'lblFrCh3
        '
        Me.lblFrCh3.AutoSize = True
        Me.lblFrCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh3.Location = New System.Drawing.Point(21, 65)
        Me.lblFrCh3.Name = "lblFrCh3"
        Me.lblFrCh3.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh3.TabIndex = 132
        Me.lblFrCh3.Text = "3"
        '
        'lblTXFreq_4
        '
        Me.lblTXFreq_4.AutoSize = True
        Me.lblTXFreq_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_4.Location = New System.Drawing.Point(52, 80)
        Me.lblTXFreq_4.Name = "lblTXFreq_4"
        Me.lblTXFreq_4.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_4.TabIndex = 131
        Me.lblTXFreq_4.Text = "lblTXFreq_4"
        '
        'lblRXFreq_4
        '
        Me.lblRXFreq_4.AutoSize = True
        Me.lblRXFreq_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_4.Location = New System.Drawing.Point(158, 80)
        Me.lblRXFreq_4.Name = "lblRXFreq_4"
        Me.lblRXFreq_4.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_4.TabIndex = 130
        Me.lblRXFreq_4.Text = "lblRXFreq_4"
        '
        'lblFrCh4
        '
        Me.lblFrCh4.AutoSize = True
        Me.lblFrCh4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh4.Location = New System.Drawing.Point(20, 80)
        Me.lblFrCh4.Name = "lblFrCh4"
        Me.lblFrCh4.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh4.TabIndex = 129
        Me.lblFrCh4.Text = "4"
        '
        'lblTXFreq_5
        '
        Me.lblTXFreq_5.AutoSize = True
        Me.lblTXFreq_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_5.Location = New System.Drawing.Point(53, 95)
        Me.lblTXFreq_5.Name = "lblTXFreq_5"
        Me.lblTXFreq_5.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_5.TabIndex = 128
        Me.lblTXFreq_5.Text = "lblTXFreq_5"
        '
        'lblRXFreq_5
        '
        Me.lblRXFreq_5.AutoSize = True
        Me.lblRXFreq_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_5.Location = New System.Drawing.Point(159, 95)
        Me.lblRXFreq_5.Name = "lblRXFreq_5"
        Me.lblRXFreq_5.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_5.TabIndex = 127
        Me.lblRXFreq_5.Text = "lblRXFreq_5"
        '
        'lblFrCh5
        '
        Me.lblFrCh5.AutoSize = True
        Me.lblFrCh5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh5.Location = New System.Drawing.Point(21, 95)
        Me.lblFrCh5.Name = "lblFrCh5"
        Me.lblFrCh5.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh5.TabIndex = 126
        Me.lblFrCh5.Text = "5"
        '
        'lblTXFreq_6
        '
        Me.lblTXFreq_6.AutoSize = True
        Me.lblTXFreq_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_6.Location = New System.Drawing.Point(52, 110)
        Me.lblTXFreq_6.Name = "lblTXFreq_6"
        Me.lblTXFreq_6.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_6.TabIndex = 125
        Me.lblTXFreq_6.Text = "lblTXFreq_6"
        '
        'lblRXFreq_6
        '
        Me.lblRXFreq_6.AutoSize = True
        Me.lblRXFreq_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_6.Location = New System.Drawing.Point(158, 110)
        Me.lblRXFreq_6.Name = "lblRXFreq_6"
        Me.lblRXFreq_6.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_6.TabIndex = 124
        Me.lblRXFreq_6.Text = "lblRXFreq_6"
        '
        'lblFrCh6
        '
        Me.lblFrCh6.AutoSize = True
        Me.lblFrCh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh6.Location = New System.Drawing.Point(20, 110)
        Me.lblFrCh6.Name = "lblFrCh6"
        Me.lblFrCh6.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh6.TabIndex = 123
        Me.lblFrCh6.Text = "6"
        '
        'lblTXFreq_7
        '
        Me.lblTXFreq_7.AutoSize = True
        Me.lblTXFreq_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_7.Location = New System.Drawing.Point(53, 125)
        Me.lblTXFreq_7.Name = "lblTXFreq_7"
        Me.lblTXFreq_7.Size = New System.Drawing.Size(64, 13)
        Me.lblTXFreq_7.TabIndex = 122
        Me.lblTXFreq_7.Text = "lblTXFreq_7"
        '
        'lblRXFreq_7
        '
        Me.lblRXFreq_7.AutoSize = True
        Me.lblRXFreq_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_7.Location = New System.Drawing.Point(159, 125)
        Me.lblRXFreq_7.Name = "lblRXFreq_7"
        Me.lblRXFreq_7.Size = New System.Drawing.Size(65, 13)
        Me.lblRXFreq_7.TabIndex = 121
        Me.lblRXFreq_7.Text = "lblRXFreq_7"
        '
        'lblFrCh7
        '
        Me.lblFrCh7.AutoSize = True
        Me.lblFrCh7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh7.Location = New System.Drawing.Point(21, 125)
        Me.lblFrCh7.Name = "lblFrCh7"
        Me.lblFrCh7.Size = New System.Drawing.Size(13, 13)
        Me.lblFrCh7.TabIndex = 120
        Me.lblFrCh7.Text = "7"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblAudPAGN3)
        Me.GroupBox6.Controls.Add(Me.lblAudPAGN2)
        Me.GroupBox6.Controls.Add(Me.lblRXFreq3)
        Me.GroupBox6.Controls.Add(Me.lblRXFreq2)
        Me.GroupBox6.Controls.Add(Me.lblTXFreq3)
        Me.GroupBox6.Controls.Add(Me.lblTXFreq2)
        Me.GroupBox6.Controls.Add(Me.lblLoSqSet3)
        Me.GroupBox6.Controls.Add(Me.lblLoSqSet2)
        Me.GroupBox6.Controls.Add(Me.lblHiSq3)
        Me.GroupBox6.Controls.Add(Me.lblHiSq2)
        Me.GroupBox6.Controls.Add(Me.lblRXGN3)
        Me.GroupBox6.Controls.Add(Me.lblRXGN2)
        Me.GroupBox6.Controls.Add(Me.lblTXGN3)
        Me.GroupBox6.Controls.Add(Me.lblTXGN2)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(507, 172)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(248, 137)
        Me.GroupBox6.TabIndex = 176
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Alignment:"
        '
        'lblAudPAGN3
        '
        Me.lblAudPAGN3.AutoSize = True
        Me.lblAudPAGN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudPAGN3.Location = New System.Drawing.Point(8, 117)
        Me.lblAudPAGN3.Name = "lblAudPAGN3"
        Me.lblAudPAGN3.Size = New System.Drawing.Size(76, 13)
        Me.lblAudPAGN3.TabIndex = 116
        Me.lblAudPAGN3.Text = "Audio PA Gain"
        '
        'lblAudPAGN2
        '
        Me.lblAudPAGN2.AutoSize = True
        Me.lblAudPAGN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudPAGN2.Location = New System.Drawing.Point(149, 117)
        Me.lblAudPAGN2.Name = "lblAudPAGN2"
        Me.lblAudPAGN2.Size = New System.Drawing.Size(72, 13)
        Me.lblAudPAGN2.TabIndex = 115
        Me.lblAudPAGN2.Text = "lblAudPAGN2"
        '
        'lblRXFreq3
        '
        Me.lblRXFreq3.AutoSize = True
        Me.lblRXFreq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq3.Location = New System.Drawing.Point(8, 101)
        Me.lblRXFreq3.Name = "lblRXFreq3"
        Me.lblRXFreq3.Size = New System.Drawing.Size(98, 13)
        Me.lblRXFreq3.TabIndex = 114
        Me.lblRXFreq3.Text = "RX Frequency Trim"
        '
        'lblRXFreq2
        '
        Me.lblRXFreq2.AutoSize = True
        Me.lblRXFreq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq2.Location = New System.Drawing.Point(149, 101)
        Me.lblRXFreq2.Name = "lblRXFreq2"
        Me.lblRXFreq2.Size = New System.Drawing.Size(59, 13)
        Me.lblRXFreq2.TabIndex = 113
        Me.lblRXFreq2.Text = "lblRXFreq2"
        '
        'lblTXFreq3
        '
        Me.lblTXFreq3.AutoSize = True
        Me.lblTXFreq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq3.Location = New System.Drawing.Point(8, 85)
        Me.lblTXFreq3.Name = "lblTXFreq3"
        Me.lblTXFreq3.Size = New System.Drawing.Size(97, 13)
        Me.lblTXFreq3.TabIndex = 112
        Me.lblTXFreq3.Text = "TX Frequency Trim"
        '
        'lblTXFreq2
        '
        Me.lblTXFreq2.AutoSize = True
        Me.lblTXFreq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq2.Location = New System.Drawing.Point(149, 85)
        Me.lblTXFreq2.Name = "lblTXFreq2"
        Me.lblTXFreq2.Size = New System.Drawing.Size(58, 13)
        Me.lblTXFreq2.TabIndex = 111
        Me.lblTXFreq2.Text = "lblTXFreq2"
        '
        'lblLoSqSet3
        '
        Me.lblLoSqSet3.AutoSize = True
        Me.lblLoSqSet3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoSqSet3.Location = New System.Drawing.Point(8, 69)
        Me.lblLoSqSet3.Name = "lblLoSqSet3"
        Me.lblLoSqSet3.Size = New System.Drawing.Size(118, 13)
        Me.lblLoSqSet3.TabIndex = 110
        Me.lblLoSqSet3.Text = "Carrier Detect Off (dbm)"
        '
        'lblLoSqSet2
        '
        Me.lblLoSqSet2.AutoSize = True
        Me.lblLoSqSet2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoSqSet2.Location = New System.Drawing.Point(149, 69)
        Me.lblLoSqSet2.Name = "lblLoSqSet2"
        Me.lblLoSqSet2.Size = New System.Drawing.Size(64, 13)
        Me.lblLoSqSet2.TabIndex = 109
        Me.lblLoSqSet2.Text = "lblLoSqSet2"
        '
        'lblHiSq3
        '
        Me.lblHiSq3.AutoSize = True
        Me.lblHiSq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiSq3.Location = New System.Drawing.Point(8, 53)
        Me.lblHiSq3.Name = "lblHiSq3"
        Me.lblHiSq3.Size = New System.Drawing.Size(118, 13)
        Me.lblHiSq3.TabIndex = 108
        Me.lblHiSq3.Text = "Carrier Detect On (dbm)"
        '
        'lblHiSq2
        '
        Me.lblHiSq2.AutoSize = True
        Me.lblHiSq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiSq2.Location = New System.Drawing.Point(149, 53)
        Me.lblHiSq2.Name = "lblHiSq2"
        Me.lblHiSq2.Size = New System.Drawing.Size(46, 13)
        Me.lblHiSq2.TabIndex = 107
        Me.lblHiSq2.Text = "lblHiSq2"
        '
        'lblRXGN3
        '
        Me.lblRXGN3.AutoSize = True
        Me.lblRXGN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXGN3.Location = New System.Drawing.Point(8, 37)
        Me.lblRXGN3.Name = "lblRXGN3"
        Me.lblRXGN3.Size = New System.Drawing.Size(94, 13)
        Me.lblRXGN3.TabIndex = 106
        Me.lblRXGN3.Text = "Aux Out (RX) Gain"
        '
        'lblRXGN2
        '
        Me.lblRXGN2.AutoSize = True
        Me.lblRXGN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXGN2.Location = New System.Drawing.Point(149, 37)
        Me.lblRXGN2.Name = "lblRXGN2"
        Me.lblRXGN2.Size = New System.Drawing.Size(54, 13)
        Me.lblRXGN2.TabIndex = 105
        Me.lblRXGN2.Text = "lblRXGN2"
        '
        'lblTXGN3
        '
        Me.lblTXGN3.AutoSize = True
        Me.lblTXGN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXGN3.Location = New System.Drawing.Point(8, 21)
        Me.lblTXGN3.Name = "lblTXGN3"
        Me.lblTXGN3.Size = New System.Drawing.Size(85, 13)
        Me.lblTXGN3.TabIndex = 104
        Me.lblTXGN3.Text = "Aux In (TX) Gain"
        '
        'lblTXGN2
        '
        Me.lblTXGN2.AutoSize = True
        Me.lblTXGN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXGN2.Location = New System.Drawing.Point(149, 21)
        Me.lblTXGN2.Name = "lblTXGN2"
        Me.lblTXGN2.Size = New System.Drawing.Size(53, 13)
        Me.lblTXGN2.TabIndex = 103
        Me.lblTXGN2.Text = "lblTXGN2"
        '
        'lblRX_Aud_Out_Mute2
        '
        Me.lblRX_Aud_Out_Mute2.AutoSize = True
        Me.lblRX_Aud_Out_Mute2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Aud_Out_Mute2.Location = New System.Drawing.Point(16, 199)
        Me.lblRX_Aud_Out_Mute2.Name = "lblRX_Aud_Out_Mute2"
        Me.lblRX_Aud_Out_Mute2.Size = New System.Drawing.Size(79, 13)
        Me.lblRX_Aud_Out_Mute2.TabIndex = 166
        Me.lblRX_Aud_Out_Mute2.Text = "RX Audio Mute"
        Me.lblRX_Aud_Out_Mute2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 167
        Me.Label2.Text = "Radio ID:"
        Me.Label2.Visible = False
        '
        'lblRX_Aud_Out_Mute
        '
        Me.lblRX_Aud_Out_Mute.AutoSize = True
        Me.lblRX_Aud_Out_Mute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Aud_Out_Mute.Location = New System.Drawing.Point(65, 199)
        Me.lblRX_Aud_Out_Mute.Name = "lblRX_Aud_Out_Mute"
        Me.lblRX_Aud_Out_Mute.Size = New System.Drawing.Size(110, 13)
        Me.lblRX_Aud_Out_Mute.TabIndex = 165
        Me.lblRX_Aud_Out_Mute.Text = "lblRX_Aud_Out_Mute"
        Me.lblRX_Aud_Out_Mute.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(77, 217)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 16)
        Me.Label3.TabIndex = 168
        Me.Label3.Text = "Settings:"
        Me.Label3.Visible = False
        '
        'lblTX_Aud_In_Mute2
        '
        Me.lblTX_Aud_In_Mute2.AutoSize = True
        Me.lblTX_Aud_In_Mute2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTX_Aud_In_Mute2.Location = New System.Drawing.Point(16, 185)
        Me.lblTX_Aud_In_Mute2.Name = "lblTX_Aud_In_Mute2"
        Me.lblTX_Aud_In_Mute2.Size = New System.Drawing.Size(78, 13)
        Me.lblTX_Aud_In_Mute2.TabIndex = 164
        Me.lblTX_Aud_In_Mute2.Text = "TX Audio Mute"
        Me.lblTX_Aud_In_Mute2.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblBuild)
        Me.GroupBox3.Controls.Add(Me.lblBuild2)
        Me.GroupBox3.Controls.Add(Me.lblModel3)
        Me.GroupBox3.Controls.Add(Me.lblModel2)
        Me.GroupBox3.Controls.Add(Me.lblIFBandwidth2)
        Me.GroupBox3.Controls.Add(Me.lblIFBandwidth)
        Me.GroupBox3.Controls.Add(Me.lblSN2)
        Me.GroupBox3.Controls.Add(Me.lblMaxPow2)
        Me.GroupBox3.Controls.Add(Me.lblSN3)
        Me.GroupBox3.Controls.Add(Me.lblMaxPow)
        Me.GroupBox3.Controls.Add(Me.lblFreqRange2)
        Me.GroupBox3.Controls.Add(Me.lblSupplyVolts2)
        Me.GroupBox3.Controls.Add(Me.lblConnector)
        Me.GroupBox3.Controls.Add(Me.lblFirmware)
        Me.GroupBox3.Controls.Add(Me.lblConnector2)
        Me.GroupBox3.Controls.Add(Me.lblSupplyVolts)
        Me.GroupBox3.Controls.Add(Me.lblFreqRange)
        Me.GroupBox3.Controls.Add(Me.lblFirmware2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(230, 153)
        Me.GroupBox3.TabIndex = 175
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Radio ID:"
        '
        'lblBuild
        '
        Me.lblBuild.AutoSize = True
        Me.lblBuild.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuild.Location = New System.Drawing.Point(118, 138)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(40, 13)
        Me.lblBuild.TabIndex = 159
        Me.lblBuild.Text = "lblBuild"
        '
        'lblBuild2
        '
        Me.lblBuild2.AutoSize = True
        Me.lblBuild2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuild2.Location = New System.Drawing.Point(6, 137)
        Me.lblBuild2.Name = "lblBuild2"
        Me.lblBuild2.Size = New System.Drawing.Size(75, 13)
        Me.lblBuild2.TabIndex = 160
        Me.lblBuild2.Text = "Firmware Build"
        '
        'lblModel3
        '
        Me.lblModel3.AutoSize = True
        Me.lblModel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel3.Location = New System.Drawing.Point(6, 16)
        Me.lblModel3.Name = "lblModel3"
        Me.lblModel3.Size = New System.Drawing.Size(39, 13)
        Me.lblModel3.TabIndex = 50
        Me.lblModel3.Text = "Model:"
        '
        'lblModel2
        '
        Me.lblModel2.AutoSize = True
        Me.lblModel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel2.Location = New System.Drawing.Point(118, 16)
        Me.lblModel2.Name = "lblModel2"
        Me.lblModel2.Size = New System.Drawing.Size(39, 13)
        Me.lblModel2.TabIndex = 49
        Me.lblModel2.Text = "Model:"
        '
        'lblIFBandwidth2
        '
        Me.lblIFBandwidth2.AutoSize = True
        Me.lblIFBandwidth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIFBandwidth2.Location = New System.Drawing.Point(6, 76)
        Me.lblIFBandwidth2.Name = "lblIFBandwidth2"
        Me.lblIFBandwidth2.Size = New System.Drawing.Size(69, 13)
        Me.lblIFBandwidth2.TabIndex = 76
        Me.lblIFBandwidth2.Text = "IF Bandwidth"
        '
        'lblIFBandwidth
        '
        Me.lblIFBandwidth.AutoSize = True
        Me.lblIFBandwidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIFBandwidth.Location = New System.Drawing.Point(117, 76)
        Me.lblIFBandwidth.Name = "lblIFBandwidth"
        Me.lblIFBandwidth.Size = New System.Drawing.Size(76, 13)
        Me.lblIFBandwidth.TabIndex = 75
        Me.lblIFBandwidth.Text = "lblIFBandwidth"
        '
        'lblSN2
        '
        Me.lblSN2.AutoSize = True
        Me.lblSN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN2.Location = New System.Drawing.Point(118, 31)
        Me.lblSN2.Name = "lblSN2"
        Me.lblSN2.Size = New System.Drawing.Size(25, 13)
        Me.lblSN2.TabIndex = 62
        Me.lblSN2.Text = "SN:"
        '
        'lblMaxPow2
        '
        Me.lblMaxPow2.AutoSize = True
        Me.lblMaxPow2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPow2.Location = New System.Drawing.Point(6, 91)
        Me.lblMaxPow2.Name = "lblMaxPow2"
        Me.lblMaxPow2.Size = New System.Drawing.Size(84, 13)
        Me.lblMaxPow2.TabIndex = 74
        Me.lblMaxPow2.Text = "Maximum Power"
        '
        'lblSN3
        '
        Me.lblSN3.AutoSize = True
        Me.lblSN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN3.Location = New System.Drawing.Point(6, 31)
        Me.lblSN3.Name = "lblSN3"
        Me.lblSN3.Size = New System.Drawing.Size(76, 13)
        Me.lblSN3.TabIndex = 63
        Me.lblSN3.Text = "Serial Number:"
        '
        'lblMaxPow
        '
        Me.lblMaxPow.AutoSize = True
        Me.lblMaxPow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPow.Location = New System.Drawing.Point(118, 91)
        Me.lblMaxPow.Name = "lblMaxPow"
        Me.lblMaxPow.Size = New System.Drawing.Size(58, 13)
        Me.lblMaxPow.TabIndex = 73
        Me.lblMaxPow.Text = "lblMaxPow"
        '
        'lblFreqRange2
        '
        Me.lblFreqRange2.AutoSize = True
        Me.lblFreqRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqRange2.Location = New System.Drawing.Point(6, 46)
        Me.lblFreqRange2.Name = "lblFreqRange2"
        Me.lblFreqRange2.Size = New System.Drawing.Size(92, 13)
        Me.lblFreqRange2.TabIndex = 64
        Me.lblFreqRange2.Text = "Frequency Range"
        '
        'lblSupplyVolts2
        '
        Me.lblSupplyVolts2.AutoSize = True
        Me.lblSupplyVolts2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyVolts2.Location = New System.Drawing.Point(6, 106)
        Me.lblSupplyVolts2.Name = "lblSupplyVolts2"
        Me.lblSupplyVolts2.Size = New System.Drawing.Size(78, 13)
        Me.lblSupplyVolts2.TabIndex = 72
        Me.lblSupplyVolts2.Text = "Supply Voltage"
        '
        'lblConnector
        '
        Me.lblConnector.AutoSize = True
        Me.lblConnector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnector.Location = New System.Drawing.Point(118, 61)
        Me.lblConnector.Name = "lblConnector"
        Me.lblConnector.Size = New System.Drawing.Size(66, 13)
        Me.lblConnector.TabIndex = 66
        Me.lblConnector.Text = "lblConnector"
        '
        'lblFirmware
        '
        Me.lblFirmware.AutoSize = True
        Me.lblFirmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(118, 122)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(59, 13)
        Me.lblFirmware.TabIndex = 157
        Me.lblFirmware.Text = "lblFirmware"
        '
        'lblConnector2
        '
        Me.lblConnector2.AutoSize = True
        Me.lblConnector2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnector2.Location = New System.Drawing.Point(6, 61)
        Me.lblConnector2.Name = "lblConnector2"
        Me.lblConnector2.Size = New System.Drawing.Size(56, 13)
        Me.lblConnector2.TabIndex = 67
        Me.lblConnector2.Text = "Connector"
        '
        'lblSupplyVolts
        '
        Me.lblSupplyVolts.AutoSize = True
        Me.lblSupplyVolts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyVolts.Location = New System.Drawing.Point(117, 107)
        Me.lblSupplyVolts.Name = "lblSupplyVolts"
        Me.lblSupplyVolts.Size = New System.Drawing.Size(72, 13)
        Me.lblSupplyVolts.TabIndex = 71
        Me.lblSupplyVolts.Text = "lblSupplyVolts"
        '
        'lblFreqRange
        '
        Me.lblFreqRange.AutoSize = True
        Me.lblFreqRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqRange.Location = New System.Drawing.Point(118, 46)
        Me.lblFreqRange.Name = "lblFreqRange"
        Me.lblFreqRange.Size = New System.Drawing.Size(70, 13)
        Me.lblFreqRange.TabIndex = 68
        Me.lblFreqRange.Text = "lblFreqRange"
        '
        'lblFirmware2
        '
        Me.lblFirmware2.AutoSize = True
        Me.lblFirmware2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware2.Location = New System.Drawing.Point(6, 121)
        Me.lblFirmware2.Name = "lblFirmware2"
        Me.lblFirmware2.Size = New System.Drawing.Size(87, 13)
        Me.lblFirmware2.TabIndex = 158
        Me.lblFirmware2.Text = "Firmware Version"
        '
        'lblTX_Aud_In_Mute
        '
        Me.lblTX_Aud_In_Mute.AutoSize = True
        Me.lblTX_Aud_In_Mute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTX_Aud_In_Mute.Location = New System.Drawing.Point(65, 185)
        Me.lblTX_Aud_In_Mute.Name = "lblTX_Aud_In_Mute"
        Me.lblTX_Aud_In_Mute.Size = New System.Drawing.Size(101, 13)
        Me.lblTX_Aud_In_Mute.TabIndex = 163
        Me.lblTX_Aud_In_Mute.Text = "lblTX_Aud_In_Mute"
        Me.lblTX_Aud_In_Mute.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblHPF2)
        Me.GroupBox2.Controls.Add(Me.lblHPF)
        Me.GroupBox2.Controls.Add(Me.lblAPASidetone2)
        Me.GroupBox2.Controls.Add(Me.lblAPASidetone)
        Me.GroupBox2.Controls.Add(Me.lblMonInputPol2)
        Me.GroupBox2.Controls.Add(Me.lblMonInputPol)

    End Sub

End Class
