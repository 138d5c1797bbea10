Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        ': tpFrequency
        '
        Me.tpFrequency.Name = "tpFrequency"
        Me.tpFrequency.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFrequency.Size = New System.Drawing.Size(758, 427)
        Me.tpFrequency.TabIndex = 0
        Me.tpFrequency.Text = "Frequency"
        Me.tpFrequency.UseVisualStyleBackColor = True
        '
        ': lblFrCh8a
        '
        Me.lblFrCh8a.AutoSize = True
        Me.lblFrCh8a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh8a.Location = New System.Drawing.Point(121, 371)
        Me.lblFrCh8a.Name = "lblFrCh8a"
        Me.lblFrCh8a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh8a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh8a.TabIndex = 105
        Me.lblFrCh8a.Text = "8"
        '
        ': lblFrCh7a
        '
        Me.lblFrCh7a.AutoSize = True
        Me.lblFrCh7a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh7a.Location = New System.Drawing.Point(121, 329)
        Me.lblFrCh7a.Name = "lblFrCh7a"
        Me.lblFrCh7a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh7a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh7a.TabIndex = 104
        Me.lblFrCh7a.Text = "7"
        '
        ': lblFrCh6a
        '
        Me.lblFrCh6a.AutoSize = True
        Me.lblFrCh6a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh6a.Location = New System.Drawing.Point(121, 287)
        Me.lblFrCh6a.Name = "lblFrCh6a"
        Me.lblFrCh6a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh6a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh6a.TabIndex = 103
        Me.lblFrCh6a.Text = "6"
        '
        ': lblFrCh5a
        '
        Me.lblFrCh5a.AutoSize = True
        Me.lblFrCh5a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh5a.Location = New System.Drawing.Point(121, 245)
        Me.lblFrCh5a.Name = "lblFrCh5a"
        Me.lblFrCh5a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh5a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh5a.TabIndex = 102
        Me.lblFrCh5a.Text = "5"
        '
        ': lblFrCh4a
        '
        Me.lblFrCh4a.AutoSize = True
        Me.lblFrCh4a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh4a.Location = New System.Drawing.Point(121, 203)
        Me.lblFrCh4a.Name = "lblFrCh4a"
        Me.lblFrCh4a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh4a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh4a.TabIndex = 101
        Me.lblFrCh4a.Text = "4"
        '
        ': lblFrCh3a
        '
        Me.lblFrCh3a.AutoSize = True
        Me.lblFrCh3a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh3a.Location = New System.Drawing.Point(121, 161)
        Me.lblFrCh3a.Name = "lblFrCh3a"
        Me.lblFrCh3a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh3a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh3a.TabIndex = 100
        Me.lblFrCh3a.Text = "3"
        '
        ': lblFrCh2a
        '
        Me.lblFrCh2a.AutoSize = True
        Me.lblFrCh2a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh2a.Location = New System.Drawing.Point(121, 119)
        Me.lblFrCh2a.Name = "lblFrCh2a"
        Me.lblFrCh2a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh2a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh2a.TabIndex = 99
        Me.lblFrCh2a.Text = "2"
        '
        ': lblFrCh1a
        '
        Me.lblFrCh1a.AutoSize = True
        Me.lblFrCh1a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh1a.Location = New System.Drawing.Point(121, 78)
        Me.lblFrCh1a.Name = "lblFrCh1a"
        Me.lblFrCh1a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh1a.Size = New System.Drawing.Size(18, 22)
        Me.lblFrCh1a.TabIndex = 98
        Me.lblFrCh1a.Text = "1"
        '
        ': Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(89, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(72, 22)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = " Channel"
        '
        ': rtbRXFreq_8
        '
        Me.rtbRXFreq_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_8.Location = New System.Drawing.Point(423, 368)
        Me.rtbRXFreq_8.MaxLength = 10
        Me.rtbRXFreq_8.Name = "rtbRXFreq_8"
        Me.rtbRXFreq_8.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_8.TabIndex = 15
        Me.rtbRXFreq_8.Text = ""
        '
        ': rtbRXFreq_7
        '
        Me.rtbRXFreq_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_7.Location = New System.Drawing.Point(423, 326)
        Me.rtbRXFreq_7.MaxLength = 10
        Me.rtbRXFreq_7.Name = "rtbRXFreq_7"
        Me.rtbRXFreq_7.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_7.TabIndex = 13
        Me.rtbRXFreq_7.Text = ""
        '
        ': rtbRXFreq_6
        '
        Me.rtbRXFreq_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_6.Location = New System.Drawing.Point(423, 284)
        Me.rtbRXFreq_6.MaxLength = 10
        Me.rtbRXFreq_6.Name = "rtbRXFreq_6"
        Me.rtbRXFreq_6.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_6.TabIndex = 11
        Me.rtbRXFreq_6.Text = ""
        '
        ': rtbRXFreq_5
        '
        Me.rtbRXFreq_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_5.Location = New System.Drawing.Point(423, 242)
        Me.rtbRXFreq_5.MaxLength = 10
        Me.rtbRXFreq_5.Name = "rtbRXFreq_5"
        Me.rtbRXFreq_5.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_5.TabIndex = 9
        Me.rtbRXFreq_5.Text = ""
        '
        ': rtbRXFreq_4
        '
        Me.rtbRXFreq_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_4.Location = New System.Drawing.Point(423, 200)
        Me.rtbRXFreq_4.MaxLength = 10
        Me.rtbRXFreq_4.Name = "rtbRXFreq_4"
        Me.rtbRXFreq_4.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_4.TabIndex = 7
        Me.rtbRXFreq_4.Text = ""
        '
        ': rtbRXFreq_2
        '
        Me.rtbRXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_2.Location = New System.Drawing.Point(423, 116)
        Me.rtbRXFreq_2.MaxLength = 10
        Me.rtbRXFreq_2.Name = "rtbRXFreq_2"
        Me.rtbRXFreq_2.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_2.TabIndex = 3
        Me.rtbRXFreq_2.Text = ""
        '
        ': rtbRXFreq_1
        '
        Me.rtbRXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_1.Location = New System.Drawing.Point(423, 74)
        Me.rtbRXFreq_1.MaxLength = 10
        Me.rtbRXFreq_1.Name = "rtbRXFreq_1"
        Me.rtbRXFreq_1.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_1.TabIndex = 1
        Me.rtbRXFreq_1.Text = ""
        '
        ': rtbTXFreq_8
        '
        Me.rtbTXFreq_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_8.Location = New System.Drawing.Point(194, 368)
        Me.rtbTXFreq_8.MaxLength = 10
        Me.rtbTXFreq_8.Name = "rtbTXFreq_8"
        Me.rtbTXFreq_8.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_8.TabIndex = 14
        Me.rtbTXFreq_8.Text = ""
        '
        ': rtbTXFreq_7
        '
        Me.rtbTXFreq_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_7.Location = New System.Drawing.Point(194, 326)
        Me.rtbTXFreq_7.MaxLength = 10
        Me.rtbTXFreq_7.Name = "rtbTXFreq_7"
        Me.rtbTXFreq_7.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_7.TabIndex = 12
        Me.rtbTXFreq_7.Text = ""
        '
        ': rtbTXFreq_6
        '
        Me.rtbTXFreq_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_6.Location = New System.Drawing.Point(194, 284)
        Me.rtbTXFreq_6.MaxLength = 10
        Me.rtbTXFreq_6.Name = "rtbTXFreq_6"
        Me.rtbTXFreq_6.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_6.TabIndex = 10
        Me.rtbTXFreq_6.Text = ""
        '
        ': rtbTXFreq_5
        '
        Me.rtbTXFreq_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_5.Location = New System.Drawing.Point(194, 242)
        Me.rtbTXFreq_5.MaxLength = 10
        Me.rtbTXFreq_5.Name = "rtbTXFreq_5"
        Me.rtbTXFreq_5.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_5.TabIndex = 8
        Me.rtbTXFreq_5.Text = ""
        '
        ': rtbTXFreq_4
        '
        Me.rtbTXFreq_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_4.Location = New System.Drawing.Point(194, 200)
        Me.rtbTXFreq_4.MaxLength = 10
        Me.rtbTXFreq_4.Name = "rtbTXFreq_4"
        Me.rtbTXFreq_4.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_4.TabIndex = 6
        Me.rtbTXFreq_4.Text = ""
        '
        ': rtbTXFreq_3
        '
        Me.rtbTXFreq_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_3.Location = New System.Drawing.Point(194, 158)
        Me.rtbTXFreq_3.MaxLength = 10
        Me.rtbTXFreq_3.Name = "rtbTXFreq_3"
        Me.rtbTXFreq_3.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_3.TabIndex = 4
        Me.rtbTXFreq_3.Text = ""
        '
        ': rtbTXFreq_2
        '
        Me.rtbTXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_2.Location = New System.Drawing.Point(194, 116)
        Me.rtbTXFreq_2.MaxLength = 10
        Me.rtbTXFreq_2.Name = "rtbTXFreq_2"
        Me.rtbTXFreq_2.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_2.TabIndex = 2
        Me.rtbTXFreq_2.Text = ""
        '
        ': rtbTXFreq_1
        '
        Me.rtbTXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_1.Location = New System.Drawing.Point(194, 74)
        Me.rtbTXFreq_1.MaxLength = 10
        Me.rtbTXFreq_1.Name = "rtbTXFreq_1"
        Me.rtbTXFreq_1.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_1.TabIndex = 0
        Me.rtbTXFreq_1.Text = ""
        '
        ': rtbRXFreq_3
        '
        Me.rtbRXFreq_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_3.Location = New System.Drawing.Point(423, 158)
        Me.rtbRXFreq_3.MaxLength = 10
        Me.rtbRXFreq_3.Name = "rtbRXFreq_3"
        Me.rtbRXFreq_3.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_3.TabIndex = 5
        Me.rtbRXFreq_3.Text = ""
        '
        ': tpSettings
        '
        Me.tpSettings.Controls.Add(Me.gbHPF)
        Me.tpSettings.Controls.Add(Me.GroupBox17)
        Me.tpSettings.Controls.Add(Me.GroupBox10)
        Me.tpSettings.Controls.Add(Me.GroupBox1)
        Me.tpSettings.Controls.Add(Me.GroupBox7)
        Me.tpSettings.Controls.Add(Me.gbMicGain)
        Me.tpSettings.Controls.Add(Me.gbRedLed)
        Me.tpSettings.Controls.Add(Me.gbGreenLed)
        Me.tpSettings.Controls.Add(Me.GroupBox16)
        Me.tpSettings.Controls.Add(Me.GroupBox9)
        Me.tpSettings.Controls.Add(Me.GroupBox11)
        Me.tpSettings.Controls.Add(Me.GroupBox12)
        Me.tpSettings.Controls.Add(Me.GroupBox13)
        Me.tpSettings.Controls.Add(Me.GroupBox14)
        Me.tpSettings.Controls.Add(Me.GroupBox15)
        Me.tpSettings.Controls.Add(Me.GroupBox8)
        Me.tpSettings.Controls.Add(Me.gbTXPreEmphasis)
        Me.tpSettings.Controls.Add(Me.GroupBox5)
        Me.tpSettings.Controls.Add(Me.GroupBox4)
        Me.tpSettings.Controls.Add(Me.gbAudioInput)
        Me.tpSettings.Location = New System.Drawing.Point(4, 22)
        Me.tpSettings.Name = "tpSettings"
        Me.tpSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSettings.Size = New System.Drawing.Size(758, 427)
        Me.tpSettings.TabIndex = 1
        Me.tpSettings.Text = "Settings 1"
        Me.tpSettings.UseVisualStyleBackColor = True
        '
        ': gbHPF
        '
        Me.gbHPF.Controls.Add(Me.rbHPF50)
        Me.gbHPF.Controls.Add(Me.rbHPF250)
        Me.gbHPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbHPF.Location = New System.Drawing.Point(276, 177)
        Me.gbHPF.Name = "gbHPF"
        Me.gbHPF.Size = New System.Drawing.Size(214, 56)
        Me.gbHPF.TabIndex = 9
        Me.gbHPF.TabStop = False
        Me.gbHPF.Text = "High Pass Filter"
        '
        ': rbHPF50
        '
        Me.rbHPF50.AutoSize = True
        Me.rbHPF50.Location = New System.Drawing.Point(110, 19)
        Me.rbHPF50.Name = "rbHPF50"
        Me.rbHPF50.Size = New System.Drawing.Size(53, 17)
        Me.rbHPF50.TabIndex = 3
        Me.rbHPF50.TabStop = True
        Me.rbHPF50.Text = "50 Hz"
        Me.rbHPF50.UseVisualStyleBackColor = True
        '
        ': rbHPF250
        '
        Me.rbHPF250.AutoSize = True
        Me.rbHPF250.Location = New System.Drawing.Point(12, 19)
        Me.rbHPF250.Name = "rbHPF250"
        Me.rbHPF250.Size = New System.Drawing.Size(59, 17)
        Me.rbHPF250.TabIndex = 2
        Me.rbHPF250.TabStop = True
        Me.rbHPF250.Text = "250 Hz"
        Me.rbHPF250.UseVisualStyleBackColor = True
        '
        ': GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.rbTX_Aud_In_UnMute)
        Me.GroupBox17.Controls.Add(Me.rbTX_Aud_In_Mute)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(516, 409)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(202, 56)
        Me.GroupBox17.TabIndex = 17
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "TX Audio Mute"
        Me.GroupBox17.Visible = False
        '
        ': rbTX_Aud_In_UnMute
        '
        Me.rbTX_Aud_In_UnMute.AutoSize = True
        Me.rbTX_Aud_In_UnMute.Location = New System.Drawing.Point(105, 20)
        Me.rbTX_Aud_In_UnMute.Name = "rbTX_Aud_In_UnMute"
        Me.rbTX_Aud_In_UnMute.Size = New System.Drawing.Size(68, 17)
        Me.rbTX_Aud_In_UnMute.TabIndex = 3
        Me.rbTX_Aud_In_UnMute.TabStop = True
        Me.rbTX_Aud_In_UnMute.Text = "Unmuted"
        Me.rbTX_Aud_In_UnMute.UseVisualStyleBackColor = True
        '
        ': rbTX_Aud_In_Mute
        '
        Me.rbTX_Aud_In_Mute.AutoSize = True
        Me.rbTX_Aud_In_Mute.Location = New System.Drawing.Point(12, 20)
        Me.rbTX_Aud_In_Mute.Name = "rbTX_Aud_In_Mute"
        Me.rbTX_Aud_In_Mute.Size = New System.Drawing.Size(49, 17)
        Me.rbTX_Aud_In_Mute.TabIndex = 2
        Me.rbTX_Aud_In_Mute.TabStop = True
        Me.rbTX_Aud_In_Mute.Text = "Mute"
        Me.rbTX_Aud_In_Mute.UseVisualStyleBackColor = True
        '
        ': GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rbCTS_Pol_Lo)
        Me.GroupBox10.Controls.Add(Me.rbCTS_Pol_Hi)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(276, 289)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox10.TabIndex = 11
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "CTS Output Logic Level"
        '
        ': rbCTS_Pol_Lo
        '
        Me.rbCTS_Pol_Lo.AutoSize = True
        Me.rbCTS_Pol_Lo.Location = New System.Drawing.Point(110, 19)
        Me.rbCTS_Pol_Lo.Name = "rbCTS_Pol_Lo"
        Me.rbCTS_Pol_Lo.Size = New System.Drawing.Size(78, 17)
        Me.rbCTS_Pol_Lo.TabIndex = 3
        Me.rbCTS_Pol_Lo.TabStop = True
        Me.rbCTS_Pol_Lo.Text = "Active Low"
        Me.rbCTS_Pol_Lo.UseVisualStyleBackColor = True
        '
        ': rbCTS_Pol_Hi
        '
        Me.rbCTS_Pol_Hi.AutoSize = True
        Me.rbCTS_Pol_Hi.Location = New System.Drawing.Point(12, 19)
        Me.rbCTS_Pol_Hi.Name = "rbCTS_Pol_Hi"
        Me.rbCTS_Pol_Hi.Size = New System.Drawing.Size(80, 17)
        Me.rbCTS_Pol_Hi.TabIndex = 2
        Me.rbCTS_Pol_Hi.TabStop = True
        Me.rbCTS_Pol_Hi.Text = "Active High"
        Me.rbCTS_Pol_Hi.UseVisualStyleBackColor = True
        '
        ': GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbRX_Aud_Out_UnMute)
        Me.GroupBox1.Controls.Add(Me.rbRX_Aud_Out_Mute)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(516, 420)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(202, 51)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RX Audio Mute"
        Me.GroupBox1.Visible = False
        '
        ': rbRX_Aud_Out_UnMute
        '
        Me.rbRX_Aud_Out_UnMute.AutoSize = True
        Me.rbRX_Aud_Out_UnMute.Location = New System.Drawing.Point(105, 20)
        Me.rbRX_Aud_Out_UnMute.Name = "rbRX_Aud_Out_UnMute"
        Me.rbRX_Aud_Out_UnMute.Size = New System.Drawing.Size(68, 17)
        Me.rbRX_Aud_Out_UnMute.TabIndex = 3
        Me.rbRX_Aud_Out_UnMute.TabStop = True
        Me.rbRX_Aud_Out_UnMute.Text = "Unmuted"
        Me.rbRX_Aud_Out_UnMute.UseVisualStyleBackColor = True
        '
        ': rbRX_Aud_Out_Mute
        '
        Me.rbRX_Aud_Out_Mute.AutoSize = True
        Me.rbRX_Aud_Out_Mute.Location = New System.Drawing.Point(12, 20)
        Me.rbRX_Aud_Out_Mute.Name = "rbRX_Aud_Out_Mute"
        Me.rbRX_Aud_Out_Mute.Size = New System.Drawing.Size(49, 17)
        Me.rbRX_Aud_Out_Mute.TabIndex = 2
        Me.rbRX_Aud_Out_Mute.TabStop = True
        Me.rbRX_Aud_Out_Mute.Text = "Mute"
        Me.rbRX_Aud_Out_Mute.UseVisualStyleBackColor = True
        '
        ': GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbMonInputPolLo)
        Me.GroupBox7.Controls.Add(Me.rbMonInputPolHi)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(525, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox7.TabIndex = 13
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Monitor Polarity"
        '
        ': rbMonInputPolLo
        '
        Me.rbMonInputPolLo.AutoSize = True
        Me.rbMonInputPolLo.Location = New System.Drawing.Point(110, 19)
        Me.rbMonInputPolLo.Name = "rbMonInputPolLo"
        Me.rbMonInputPolLo.Size = New System.Drawing.Size(78, 17)
        Me.rbMonInputPolLo.TabIndex = 3
        Me.rbMonInputPolLo.TabStop = True
        Me.rbMonInputPolLo.Text = "Active Low"
        Me.rbMonInputPolLo.UseVisualStyleBackColor = True
        '
        ': rbMonInputPolHi
        '
        Me.rbMonInputPolHi.AutoSize = True
        Me.rbMonInputPolHi.Location = New System.Drawing.Point(12, 19)
        Me.rbMonInputPolHi.Name = "rbMonInputPolHi"
        Me.rbMonInputPolHi.Size = New System.Drawing.Size(80, 17)
        Me.rbMonInputPolHi.TabIndex = 2
        Me.rbMonInputPolHi.TabStop = True
        Me.rbMonInputPolHi.Text = "Active High"
        Me.rbMonInputPolHi.UseVisualStyleBackColor = True
        '
        ': gbMicGain
        '
        Me.gbMicGain.Controls.Add(Me.rbMicGainLo)
        Me.gbMicGain.Controls.Add(Me.rbMicGainHi)
        Me.gbMicGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMicGain.Location = New System.Drawing.Point(276, 6)
        Me.gbMicGain.Name = "gbMicGain"
        Me.gbMicGain.Size = New System.Drawing.Size(214, 56)
        Me.gbMicGain.TabIndex = 6
        Me.gbMicGain.TabStop = False
        Me.gbMicGain.Text = "Microphone Gain"
        '
        ': rbMicGainLo
        '
        Me.rbMicGainLo.AutoSize = True
        Me.rbMicGainLo.Location = New System.Drawing.Point(110, 19)
        Me.rbMicGainLo.Name = "rbMicGainLo"
        Me.rbMicGainLo.Size = New System.Drawing.Size(45, 17)
        Me.rbMicGainLo.TabIndex = 3
        Me.rbMicGainLo.TabStop = True
        Me.rbMicGainLo.Text = "Low"
        Me.rbMicGainLo.UseVisualStyleBackColor = True
        '
        ': rbMicGainHi
        '
        Me.rbMicGainHi.AutoSize = True
        Me.rbMicGainHi.Location = New System.Drawing.Point(12, 19)
        Me.rbMicGainHi.Name = "rbMicGainHi"
        Me.rbMicGainHi.Size = New System.Drawing.Size(47, 17)
        Me.rbMicGainHi.TabIndex = 2
        Me.rbMicGainHi.TabStop = True
        Me.rbMicGainHi.Text = "High"
        Me.rbMicGainHi.UseVisualStyleBackColor = True
        '
        ': gbRedLed
        '
        Me.gbRedLed.Controls.Add(Me.rbTX)
        Me.gbRedLed.Controls.Add(Me.rbRdOff)
        Me.gbRedLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRedLed.Location = New System.Drawing.Point(525, 251)
        Me.gbRedLed.Name = "gbRedLed"
        Me.gbRedLed.Size = New System.Drawing.Size(214, 75)
        Me.gbRedLed.TabIndex = 16
        Me.gbRedLed.TabStop = False
        Me.gbRedLed.Text = "Red LED"
        '
        ': rbTX
        '
        Me.rbTX.AutoSize = True
        Me.rbTX.Location = New System.Drawing.Point(11, 45)
        Me.rbTX.Name = "rbTX"
        Me.rbTX.Size = New System.Drawing.Size(39, 17)
        Me.rbTX.TabIndex = 3
        Me.rbTX.TabStop = True
        Me.rbTX.Text = "TX"
        Me.rbTX.UseVisualStyleBackColor = True
        '
        ': rbRdOff
        '
        Me.rbRdOff.AutoSize = True
        Me.rbRdOff.Location = New System.Drawing.Point(12, 20)
        Me.rbRdOff.Name = "rbRdOff"
        Me.rbRdOff.Size = New System.Drawing.Size(39, 17)
        Me.rbRdOff.TabIndex = 2
        Me.rbRdOff.TabStop = True
        Me.rbRdOff.Text = "Off"
        Me.rbRdOff.UseVisualStyleBackColor = True
        '
        ': gbGreenLed
        '
        Me.gbGreenLed.Controls.Add(Me.rbRXSynthLock)
        Me.gbGreenLed.Controls.Add(Me.rbCarDet)
        Me.gbGreenLed.Controls.Add(Me.rbPowerOn)
        Me.gbGreenLed.Controls.Add(Me.rbGrOFF)
        Me.gbGreenLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbGreenLed.Location = New System.Drawing.Point(525, 120)
        Me.gbGreenLed.Name = "gbGreenLed"
        Me.gbGreenLed.Size = New System.Drawing.Size(214, 129)
        Me.gbGreenLed.TabIndex = 15
        Me.gbGreenLed.TabStop = False
        Me.gbGreenLed.Text = "Green LED"
        '
        ': rbRXSynthLock
        '
        Me.rbRXSynthLock.AutoSize = True
        Me.rbRXSynthLock.Location = New System.Drawing.Point(12, 95)
        Me.rbRXSynthLock.Name = "rbRXSynthLock"
        Me.rbRXSynthLock.Size = New System.Drawing.Size(124, 17)
        Me.rbRXSynthLock.TabIndex = 5
        Me.rbRXSynthLock.TabStop = True
        Me.rbRXSynthLock.Text = "RX Synthesizer Lock"
        Me.rbRXSynthLock.UseVisualStyleBackColor = True
        '
        ': rbCarDet
        '
        Me.rbCarDet.AutoSize = True
        Me.rbCarDet.Location = New System.Drawing.Point(12, 70)
        Me.rbCarDet.Name = "rbCarDet"
        Me.rbCarDet.Size = New System.Drawing.Size(90, 17)
        Me.rbCarDet.TabIndex = 4
        Me.rbCarDet.TabStop = True
        Me.rbCarDet.Text = "Carrier Detect"
        Me.rbCarDet.UseVisualStyleBackColor = True
        '
        ': rbPowerOn
        '
        Me.rbPowerOn.AutoSize = True
        Me.rbPowerOn.Location = New System.Drawing.Point(12, 45)
        Me.rbPowerOn.Name = "rbPowerOn"
        Me.rbPowerOn.Size = New System.Drawing.Size(72, 17)
        Me.rbPowerOn.TabIndex = 3
        Me.rbPowerOn.TabStop = True
        Me.rbPowerOn.Text = "Power On"
        Me.rbPowerOn.UseVisualStyleBackColor = True
        '
        ': rbGrOFF
        '
        Me.rbGrOFF.AutoSize = True
        Me.rbGrOFF.Location = New System.Drawing.Point(12, 20)
        Me.rbGrOFF.Name = "rbGrOFF"
        Me.rbGrOFF.Size = New System.Drawing.Size(39, 17)
        Me.rbGrOFF.TabIndex = 2
        Me.rbGrOFF.TabStop = True
        Me.rbGrOFF.Text = "Off"
        Me.rbGrOFF.UseVisualStyleBackColor = True
        '
        ': GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.rtbTXTimeOut)
        Me.GroupBox16.Controls.Add(Me.lblTXTimeOut)
        Me.GroupBox16.Controls.Add(Me.rbTXTimerOff)
        Me.GroupBox16.Controls.Add(Me.rbTXTimerOn)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(276, 351)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(463, 52)
        Me.GroupBox16.TabIndex = 12
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "TX Timeout Timer"
        '
        ': rtbTXTimeOut
        '
        Me.rtbTXTimeOut.Location = New System.Drawing.Point(219, 18)
        Me.rtbTXTimeOut.MaxLength = 3
        Me.rtbTXTimeOut.Name = "rtbTXTimeOut"
        Me.rtbTXTimeOut.Size = New System.Drawing.Size(56, 19)
        Me.rtbTXTimeOut.TabIndex = 5
        Me.rtbTXTimeOut.Tag = "D|1|255|"
        Me.rtbTXTimeOut.Text = ""
        '
        ': lblTXTimeOut
        '
        Me.lblTXTimeOut.AutoSize = True
        Me.lblTXTimeOut.Location = New System.Drawing.Point(279, 20)
        Me.lblTXTimeOut.Name = "lblTXTimeOut"
        Me.lblTXTimeOut.Size = New System.Drawing.Size(136, 13)
        Me.lblTXTimeOut.TabIndex = 4
        Me.lblTXTimeOut.Text = "Timeout Time  1 - 255 (sec)"
        '
        ': rbTXTimerOff
        '
        Me.rbTXTimerOff.AutoSize = True
        Me.rbTXTimerOff.Location = New System.Drawing.Point(105, 20)
        Me.rbTXTimerOff.Name = "rbTXTimerOff"
        Me.rbTXTimerOff.Size = New System.Drawing.Size(39, 17)
        Me.rbTXTimerOff.TabIndex = 3
        Me.rbTXTimerOff.TabStop = True
        Me.rbTXTimerOff.Text = "Off"
        Me.rbTXTimerOff.UseVisualStyleBackColor = True
        '
        ': rbTXTimerOn
        '
        Me.rbTXTimerOn.AutoSize = True
        Me.rbTXTimerOn.Location = New System.Drawing.Point(12, 20)
        Me.rbTXTimerOn.Name = "rbTXTimerOn"
        Me.rbTXTimerOn.Size = New System.Drawing.Size(39, 17)
        Me.rbTXTimerOn.TabIndex = 2
        Me.rbTXTimerOn.TabStop = True
        Me.rbTXTimerOn.Text = "On"
        Me.rbTXTimerOn.UseVisualStyleBackColor = True
        '
        ': GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rbBCLO_Off)
        Me.GroupBox9.Controls.Add(Me.rbBCLO_On)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(20, 177)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Busy Channel TX Lockout"
        '
        ': rbBCLO_Off
        '
        Me.rbBCLO_Off.AutoSize = True
        Me.rbBCLO_Off.Location = New System.Drawing.Point(110, 19)
        Me.rbBCLO_Off.Name = "rbBCLO_Off"
        Me.rbBCLO_Off.Size = New System.Drawing.Size(39, 17)
        Me.rbBCLO_Off.TabIndex = 3
        Me.rbBCLO_Off.TabStop = True
        Me.rbBCLO_Off.Text = "Off"
        Me.rbBCLO_Off.UseVisualStyleBackColor = True
        '
        ': rbBCLO_On
        '
        Me.rbBCLO_On.AutoSize = True
        Me.rbBCLO_On.Location = New System.Drawing.Point(12, 19)
        Me.rbBCLO_On.Name = "rbBCLO_On"
        Me.rbBCLO_On.Size = New System.Drawing.Size(39, 17)
        Me.rbBCLO_On.TabIndex = 2
        Me.rbBCLO_On.TabStop = True
        Me.rbBCLO_On.Text = "On"
        Me.rbBCLO_On.UseVisualStyleBackColor = True
        '
        ': GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.rbPTT_Pol_Lo)
        Me.GroupBox11.Controls.Add(Me.rbPTT_Pol_Hi)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(525, 63)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox11.TabIndex = 14
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "PTT (RTS) Input Logic Level"
        '
        ': rbPTT_Pol_Lo
        '
        Me.rbPTT_Pol_Lo.AutoSize = True
        Me.rbPTT_Pol_Lo.Location = New System.Drawing.Point(110, 19)
        Me.rbPTT_Pol_Lo.Name = "rbPTT_Pol_Lo"
        Me.rbPTT_Pol_Lo.Size = New System.Drawing.Size(78, 17)
        Me.rbPTT_Pol_Lo.TabIndex = 3
        Me.rbPTT_Pol_Lo.TabStop = True
        Me.rbPTT_Pol_Lo.Text = "Active Low"
        Me.rbPTT_Pol_Lo.UseVisualStyleBackColor = True
        '
        ': rbPTT_Pol_Hi
        '
        Me.rbPTT_Pol_Hi.AutoSize = True
        Me.rbPTT_Pol_Hi.Location = New System.Drawing.Point(12, 19)
        Me.rbPTT_Pol_Hi.Name = "rbPTT_Pol_Hi"
        Me.rbPTT_Pol_Hi.Size = New System.Drawing.Size(80, 17)
        Me.rbPTT_Pol_Hi.TabIndex = 2
        Me.rbPTT_Pol_Hi.TabStop = True
        Me.rbPTT_Pol_Hi.Text = "Active High"
        Me.rbPTT_Pol_Hi.UseVisualStyleBackColor = True
        '
        ': GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.rbAudioPAOff)
        Me.GroupBox12.Controls.Add(Me.rbAudioPAOn)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(276, 63)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox12.TabIndex = 7
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Audio PA"
        '
        ': rbAudioPAOff
        '
        Me.rbAudioPAOff.AutoSize = True
        Me.rbAudioPAOff.Location = New System.Drawing.Point(110, 19)
        Me.rbAudioPAOff.Name = "rbAudioPAOff"
        Me.rbAudioPAOff.Size = New System.Drawing.Size(39, 17)
        Me.rbAudioPAOff.TabIndex = 3
        Me.rbAudioPAOff.TabStop = True
        Me.rbAudioPAOff.Text = "Off"
        Me.rbAudioPAOff.UseVisualStyleBackColor = True
        '
        ': rbAudioPAOn
        '
        Me.rbAudioPAOn.AutoSize = True
        Me.rbAudioPAOn.Location = New System.Drawing.Point(12, 19)
        Me.rbAudioPAOn.Name = "rbAudioPAOn"
        Me.rbAudioPAOn.Size = New System.Drawing.Size(39, 17)
        Me.rbAudioPAOn.TabIndex = 2
        Me.rbAudioPAOn.TabStop = True
        Me.rbAudioPAOn.Text = "On"
        Me.rbAudioPAOn.UseVisualStyleBackColor = True
        '
        ': GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.rbRNET)
        Me.GroupBox13.Controls.Add(Me.rbHiLoPwr)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(276, 233)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox13.TabIndex = 10
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "CSN Input"
        '
        ': rbRNET
        '
        Me.rbRNET.Location = New System.Drawing.Point(110, 12)
        Me.rbRNET.Name = "rbRNET"
        Me.rbRNET.Size = New System.Drawing.Size(91, 38)
        Me.rbRNET.TabIndex = 0
        Me.rbRNET.TabStop = True
        Me.rbRNET.Text = "RNET Channel 1/2"
        Me.rbRNET.UseVisualStyleBackColor = True
        '
        ': rbHiLoPwr
        '
        Me.rbHiLoPwr.Location = New System.Drawing.Point(12, 12)
        Me.rbHiLoPwr.Name = "rbHiLoPwr"
        Me.rbHiLoPwr.Size = New System.Drawing.Size(85, 38)
        Me.rbHiLoPwr.TabIndex = 2
        Me.rbHiLoPwr.TabStop = True
        Me.rbHiLoPwr.Text = "High/Low Power"
        Me.rbHiLoPwr.UseVisualStyleBackColor = True
        '
        ': GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.rbDiscCoupDC)
        Me.GroupBox14.Controls.Add(Me.rbDiscCoupAC)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(276, 120)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox14.TabIndex = 8
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "RX Discriminator Coupling"
        '
        ': rbDiscCoupDC
        '
        Me.rbDiscCoupDC.AutoSize = True
        Me.rbDiscCoupDC.Location = New System.Drawing.Point(110, 19)
        Me.rbDiscCoupDC.Name = "rbDiscCoupDC"
        Me.rbDiscCoupDC.Size = New System.Drawing.Size(40, 17)
        Me.rbDiscCoupDC.TabIndex = 3
        Me.rbDiscCoupDC.TabStop = True
        Me.rbDiscCoupDC.Text = "DC"
        Me.rbDiscCoupDC.UseVisualStyleBackColor = True
        '
        ': rbDiscCoupAC
        '
        Me.rbDiscCoupAC.AutoSize = True
        Me.rbDiscCoupAC.Location = New System.Drawing.Point(12, 19)
        Me.rbDiscCoupAC.Name = "rbDiscCoupAC"
        Me.rbDiscCoupAC.Size = New System.Drawing.Size(39, 17)
        Me.rbDiscCoupAC.TabIndex = 2
        Me.rbDiscCoupAC.TabStop = True
        Me.rbDiscCoupAC.Text = "AC"
        Me.rbDiscCoupAC.UseVisualStyleBackColor = True
        '
        ': GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.rbNoise)
        Me.GroupBox15.Controls.Add(Me.rbRSSI)
        Me.GroupBox15.Enabled = False
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(516, 419)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(202, 52)
        Me.GroupBox15.TabIndex = 6
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Squelch Type"
        Me.GroupBox15.Visible = False
        '
        ': rbNoise
        '
        Me.rbNoise.AutoSize = True
        Me.rbNoise.Location = New System.Drawing.Point(105, 20)
        Me.rbNoise.Name = "rbNoise"
        Me.rbNoise.Size = New System.Drawing.Size(52, 17)
        Me.rbNoise.TabIndex = 3
        Me.rbNoise.TabStop = True
        Me.rbNoise.Text = "Noise"
        Me.rbNoise.UseVisualStyleBackColor = True
        '
        ': rbRSSI
        '
        Me.rbRSSI.AutoSize = True
        Me.rbRSSI.Location = New System.Drawing.Point(12, 20)
        Me.rbRSSI.Name = "rbRSSI"
        Me.rbRSSI.Size = New System.Drawing.Size(50, 17)
        Me.rbRSSI.TabIndex = 2
        Me.rbRSSI.TabStop = True
        Me.rbRSSI.Text = "RSSI"
        Me.rbRSSI.UseVisualStyleBackColor = True
        '
        ': GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rbSQwPwrSvr_En)
        Me.GroupBox8.Controls.Add(Me.rbSQ_En_Off)
        Me.GroupBox8.Controls.Add(Me.rbSQ_En_On)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(20, 233)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(214, 102)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Squelch Enable"
        '
        ': rbSQwPwrSvr_En
        '
        Me.rbSQwPwrSvr_En.AutoSize = True
        Me.rbSQwPwrSvr_En.Location = New System.Drawing.Point(12, 70)
        Me.rbSQwPwrSvr_En.Name = "rbSQwPwrSvr_En"
        Me.rbSQwPwrSvr_En.Size = New System.Drawing.Size(122, 17)
        Me.rbSQwPwrSvr_En.TabIndex = 4
        Me.rbSQwPwrSvr_En.TabStop = True
        Me.rbSQwPwrSvr_En.Text = "On with Power Save"
        Me.rbSQwPwrSvr_En.UseVisualStyleBackColor = True
        '
        ': rbSQ_En_Off
        '
        Me.rbSQ_En_Off.AutoSize = True
        Me.rbSQ_En_Off.Location = New System.Drawing.Point(12, 45)
        Me.rbSQ_En_Off.Name = "rbSQ_En_Off"
        Me.rbSQ_En_Off.Size = New System.Drawing.Size(81, 17)
        Me.rbSQ_En_Off.TabIndex = 3
        Me.rbSQ_En_Off.TabStop = True
        Me.rbSQ_En_Off.Text = "Never Mute"
        Me.rbSQ_En_Off.UseVisualStyleBackColor = True
        '
        ': rbSQ_En_On
        '
        Me.rbSQ_En_On.AutoSize = True
        Me.rbSQ_En_On.Location = New System.Drawing.Point(12, 20)
        Me.rbSQ_En_On.Name = "rbSQ_En_On"
        Me.rbSQ_En_On.Size = New System.Drawing.Size(39, 17)
        Me.rbSQ_En_On.TabIndex = 2
        Me.rbSQ_En_On.TabStop = True
        Me.rbSQ_En_On.Text = "On"
        Me.rbSQ_En_On.UseVisualStyleBackColor = True
        '
        ': gbTXPreEmphasis
        '
        Me.gbTXPreEmphasis.Controls.Add(Me.rbTXFlat)
        Me.gbTXPreEmphasis.Controls.Add(Me.rbTXPre)
        Me.gbTXPreEmphasis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTXPreEmphasis.Location = New System.Drawing.Point(20, 63)
        Me.gbTXPreEmphasis.Name = "gbTXPreEmphasis"
        Me.gbTXPreEmphasis.Size = New System.Drawing.Size(214, 56)
        Me.gbTXPreEmphasis.TabIndex = 1
        Me.gbTXPreEmphasis.TabStop = False
        Me.gbTXPreEmphasis.Text = "TX Pre-emphasis"
        '
        ': rbTXFlat
        '
        Me.rbTXFlat.AutoSize = True
        Me.rbTXFlat.Location = New System.Drawing.Point(110, 19)
        Me.rbTXFlat.Name = "rbTXFlat"
        Me.rbTXFlat.Size = New System.Drawing.Size(42, 17)
        Me.rbTXFlat.TabIndex = 3
        Me.rbTXFlat.TabStop = True
        Me.rbTXFlat.Text = "Flat"
        Me.rbTXFlat.UseVisualStyleBackColor = True
        '
        ': rbTXPre
        '
        Me.rbTXPre.AutoSize = True
        Me.rbTXPre.Location = New System.Drawing.Point(12, 19)
        Me.rbTXPre.Name = "rbTXPre"
        Me.rbTXPre.Size = New System.Drawing.Size(41, 17)
        Me.rbTXPre.TabIndex = 2
        Me.rbTXPre.TabStop = True
        Me.rbTXPre.Text = "Pre"
        Me.rbTXPre.UseVisualStyleBackColor = True
        '
        ': GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbRXFlat)
        Me.GroupBox5.Controls.Add(Me.rbRXDE)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 120)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "RX De-emphasis"
        '
        ': rbRXFlat
        '
        Me.rbRXFlat.AutoSize = True
        Me.rbRXFlat.Location = New System.Drawing.Point(110, 19)
        Me.rbRXFlat.Name = "rbRXFlat"
        Me.rbRXFlat.Size = New System.Drawing.Size(42, 17)
        Me.rbRXFlat.TabIndex = 3
        Me.rbRXFlat.TabStop = True
        Me.rbRXFlat.Text = "Flat"
        Me.rbRXFlat.UseVisualStyleBackColor = True
        '
        ': rbRXDE
        '
        Me.rbRXDE.AutoSize = True
        Me.rbRXDE.Location = New System.Drawing.Point(12, 19)
        Me.rbRXDE.Name = "rbRXDE"
        Me.rbRXDE.Size = New System.Drawing.Size(39, 17)
        Me.rbRXDE.TabIndex = 2
        Me.rbRXDE.TabStop = True
        Me.rbRXDE.Text = "De"
        Me.rbRXDE.UseVisualStyleBackColor = True
        '
        ': GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbCarDetLo)
        Me.GroupBox4.Controls.Add(Me.rbCarDetHi)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(20, 341)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(214, 56)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "DCD Output Logic Level"
        '
        ': rbCarDetLo
        '
        Me.rbCarDetLo.AutoSize = True
        Me.rbCarDetLo.Location = New System.Drawing.Point(110, 19)
        Me.rbCarDetLo.Name = "rbCarDetLo"
        Me.rbCarDetLo.Size = New System.Drawing.Size(78, 17)
        Me.rbCarDetLo.TabIndex = 3
        Me.rbCarDetLo.TabStop = True
        Me.rbCarDetLo.Text = "Active Low"
        Me.rbCarDetLo.UseVisualStyleBackColor = True
        '
        ': rbCarDetHi
        '
        Me.rbCarDetHi.AutoSize = True
        Me.rbCarDetHi.Location = New System.Drawing.Point(12, 19)
        Me.rbCarDetHi.Name = "rbCarDetHi"
        Me.rbCarDetHi.Size = New System.Drawing.Size(80, 17)
        Me.rbCarDetHi.TabIndex = 2
        Me.rbCarDetHi.TabStop = True
        Me.rbCarDetHi.Text = "Active High"
        Me.rbCarDetHi.UseVisualStyleBackColor = True
        '
        ': gbAudioInput
        '
        Me.gbAudioInput.Controls.Add(Me.rbUnmute)
        Me.gbAudioInput.Controls.Add(Me.rbMute)
        Me.gbAudioInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAudioInput.Location = New System.Drawing.Point(20, 6)
        Me.gbAudioInput.Name = "gbAudioInput"
        Me.gbAudioInput.Size = New System.Drawing.Size(214, 56)
        Me.gbAudioInput.TabIndex = 0
        Me.gbAudioInput.TabStop = False
        Me.gbAudioInput.Text = "Audio Input"
        '
        ': rbUnmute
        '
        Me.rbUnmute.AutoSize = True
        Me.rbUnmute.Location = New System.Drawing.Point(110, 19)
        Me.rbUnmute.Name = "rbUnmute"
        Me.rbUnmute.Size = New System.Drawing.Size(81, 17)
        Me.rbUnmute.TabIndex = 1
        Me.rbUnmute.TabStop = True
        Me.rbUnmute.Text = "Microphone"
        Me.rbUnmute.UseVisualStyleBackColor = True
        '
        ': rbMute
        '
        Me.rbMute.AutoSize = True
        Me.rbMute.Location = New System.Drawing.Point(12, 19)
        Me.rbMute.Name = "rbMute"
        Me.rbMute.Size = New System.Drawing.Size(55, 17)
        Me.rbMute.TabIndex = 0
        Me.rbMute.TabStop = True
        Me.rbMute.Text = "Aux In"
        Me.rbMute.UseVisualStyleBackColor = True
        '
        ': tpRXAlignment
        '
        Me.tpRXAlignment.Controls.Add(Me.TableLayoutPanel4)
        Me.tpRXAlignment.Controls.Add(Me.gbCOMNLOPWR)
        Me.tpRXAlignment.Controls.Add(Me.gbCOMNHIPWR)
        Me.tpRXAlignment.Controls.Add(Me.gbAudPAGN)
        Me.tpRXAlignment.Controls.Add(Me.gbTXFreq)
        Me.tpRXAlignment.Controls.Add(Me.gbTXGN)
        Me.tpRXAlignment.Controls.Add(Me.gbRXFreq)
        Me.tpRXAlignment.Controls.Add(Me.gbLoSqSet)
        Me.tpRXAlignment.Controls.Add(Me.gbRXGN)
        Me.tpRXAlignment.Controls.Add(Me.gbHiSq)
        Me.tpRXAlignment.Controls.Add(Me.cmbSelectChan)
        Me.tpRXAlignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpRXAlignment.Location = New System.Drawing.Point(4, 22)
        Me.tpRXAlignment.Name = "tpRXAlignment"
        Me.tpRXAlignment.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRXAlignment.Size = New System.Drawing.Size(758, 427)
        Me.tpRXAlignment.TabIndex = 2
        Me.tpRXAlignment.Text = "Settings 2"
        Me.tpRXAlignment.UseVisualStyleBackColor = True
        '
        ': TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel4.ColumnCount = 9
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
    End Sub

End Class
