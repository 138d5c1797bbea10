Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.GroupBox27.Controls.Add(Me.txtAFreqHigh)
        Me.GroupBox27.Controls.Add(Me.txtAFreqLow)
        Me.GroupBox27.Controls.Add(Me.Label6)
        Me.GroupBox27.Controls.Add(Me.Label19)
        Me.GroupBox27.Location = New System.Drawing.Point(8, 100)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(245, 77)
        Me.GroupBox27.TabIndex = 5
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Auto-Align Frequencies"
        '
        'txtAFreqHigh
        '
        Me.txtAFreqHigh.Location = New System.Drawing.Point(168, 45)
        Me.txtAFreqHigh.MaxLength = 3
        Me.txtAFreqHigh.Name = "txtAFreqHigh"
        Me.txtAFreqHigh.Size = New System.Drawing.Size(62, 20)
        Me.txtAFreqHigh.TabIndex = 7
        Me.txtAFreqHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAFreqLow
        '
        Me.txtAFreqLow.Location = New System.Drawing.Point(168, 18)
        Me.txtAFreqLow.MaxLength = 3
        Me.txtAFreqLow.Name = "txtAFreqLow"
        Me.txtAFreqLow.Size = New System.Drawing.Size(62, 20)
        Me.txtAFreqLow.TabIndex = 6
        Me.txtAFreqLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Upper Band edge (470)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(118, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Lower Band edge (450)"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.txtFREQHILIM)
        Me.GroupBox29.Controls.Add(Me.Label8)
        Me.GroupBox29.Controls.Add(Me.Label7)
        Me.GroupBox29.Controls.Add(Me.txtFREQLOWLIM)
        Me.GroupBox29.Location = New System.Drawing.Point(8, 17)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(245, 77)
        Me.GroupBox29.TabIndex = 3
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Frequency Programming Limits"
        '
        'txtFREQHILIM
        '
        Me.txtFREQHILIM.Location = New System.Drawing.Point(168, 45)
        Me.txtFREQHILIM.MaxLength = 9
        Me.txtFREQHILIM.Name = "txtFREQHILIM"
        Me.txtFREQHILIM.Size = New System.Drawing.Size(62, 20)
        Me.txtFREQHILIM.TabIndex = 6
        Me.txtFREQHILIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(154, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Upper Band edge (470000000)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Lower Band edge (450000000)"
        '
        'txtFREQLOWLIM
        '
        Me.txtFREQLOWLIM.Location = New System.Drawing.Point(168, 18)
        Me.txtFREQLOWLIM.MaxLength = 9
        Me.txtFREQLOWLIM.Name = "txtFREQLOWLIM"
        Me.txtFREQLOWLIM.Size = New System.Drawing.Size(62, 20)
        Me.txtFREQLOWLIM.TabIndex = 5
        Me.txtFREQLOWLIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.cmdProgSerNumb)
        Me.GroupBox28.Controls.Add(Me.txtSerNumb)
        Me.GroupBox28.Location = New System.Drawing.Point(585, 3)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(156, 110)
        Me.GroupBox28.TabIndex = 3
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Serial Number"
        '
        'cmdProgSerNumb
        '
        Me.cmdProgSerNumb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProgSerNumb.Location = New System.Drawing.Point(8, 49)
        Me.cmdProgSerNumb.Name = "cmdProgSerNumb"
        Me.cmdProgSerNumb.Size = New System.Drawing.Size(141, 51)
        Me.cmdProgSerNumb.TabIndex = 7
        Me.cmdProgSerNumb.Text = "Program Serial Number"
        Me.cmdProgSerNumb.UseVisualStyleBackColor = True
        '
        'txtSerNumb
        '
        Me.txtSerNumb.Location = New System.Drawing.Point(6, 19)
        Me.txtSerNumb.MaxLength = 8
        Me.txtSerNumb.Name = "txtSerNumb"
        Me.txtSerNumb.Size = New System.Drawing.Size(141, 20)
        Me.txtSerNumb.TabIndex = 54
        Me.txtSerNumb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.GroupBox26)
        Me.GroupBox20.Controls.Add(Me.GroupBox23)
        Me.GroupBox20.Controls.Add(Me.GroupBox24)
        Me.GroupBox20.Controls.Add(Me.GroupBox21)
        Me.GroupBox20.Controls.Add(Me.GroupBox25)
        Me.GroupBox20.Controls.Add(Me.GroupBox19)
        Me.GroupBox20.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(566, 216)
        Me.GroupBox20.TabIndex = 1
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Model Information"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.rbReg_Other)
        Me.GroupBox26.Controls.Add(Me.rbReg_H)
        Me.GroupBox26.Controls.Add(Me.rbReg_L)
        Me.GroupBox26.Controls.Add(Me.rbReg_I)
        Me.GroupBox26.Controls.Add(Me.rbReg_D)
        Me.GroupBox26.Controls.Add(Me.txtRegulator)
        Me.GroupBox26.Location = New System.Drawing.Point(476, 19)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(84, 167)
        Me.GroupBox26.TabIndex = 2
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Regulator"
        '
        'rbReg_Other
        '
        Me.rbReg_Other.AutoSize = True
        Me.rbReg_Other.Location = New System.Drawing.Point(14, 109)
        Me.rbReg_Other.Name = "rbReg_Other"
        Me.rbReg_Other.Size = New System.Drawing.Size(51, 17)
        Me.rbReg_Other.TabIndex = 16
        Me.rbReg_Other.TabStop = True
        Me.rbReg_Other.Text = "Other"
        Me.rbReg_Other.UseVisualStyleBackColor = True
        '
        'rbReg_H
        '
        Me.rbReg_H.AutoSize = True
        Me.rbReg_H.Location = New System.Drawing.Point(14, 86)
        Me.rbReg_H.Name = "rbReg_H"
        Me.rbReg_H.Size = New System.Drawing.Size(33, 17)
        Me.rbReg_H.TabIndex = 14
        Me.rbReg_H.TabStop = True
        Me.rbReg_H.Text = "H"
        Me.rbReg_H.UseVisualStyleBackColor = True
        '
        'rbReg_L
        '
        Me.rbReg_L.AutoSize = True
        Me.rbReg_L.Location = New System.Drawing.Point(14, 61)
        Me.rbReg_L.Name = "rbReg_L"
        Me.rbReg_L.Size = New System.Drawing.Size(31, 17)
        Me.rbReg_L.TabIndex = 13
        Me.rbReg_L.TabStop = True
        Me.rbReg_L.Text = "L"
        Me.rbReg_L.UseVisualStyleBackColor = True
        '
        'rbReg_I
        '
        Me.rbReg_I.AutoSize = True
        Me.rbReg_I.Location = New System.Drawing.Point(14, 38)
        Me.rbReg_I.Name = "rbReg_I"
        Me.rbReg_I.Size = New System.Drawing.Size(28, 17)
        Me.rbReg_I.TabIndex = 12
        Me.rbReg_I.TabStop = True
        Me.rbReg_I.Text = "I"
        Me.rbReg_I.UseVisualStyleBackColor = True
        '
        'rbReg_D
        '
        Me.rbReg_D.AutoSize = True
        Me.rbReg_D.Location = New System.Drawing.Point(14, 16)
        Me.rbReg_D.Name = "rbReg_D"
        Me.rbReg_D.Size = New System.Drawing.Size(33, 17)
        Me.rbReg_D.TabIndex = 11
        Me.rbReg_D.TabStop = True
        Me.rbReg_D.Text = "D"
        Me.rbReg_D.UseVisualStyleBackColor = True
        '
        'txtRegulator
        '
        Me.txtRegulator.Location = New System.Drawing.Point(14, 135)
        Me.txtRegulator.MaxLength = 2
        Me.txtRegulator.Name = "txtRegulator"
        Me.txtRegulator.Size = New System.Drawing.Size(62, 20)
        Me.txtRegulator.TabIndex = 54
        Me.txtRegulator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.rbPwr_Other)
        Me.GroupBox23.Controls.Add(Me.rbPwr_9)
        Me.GroupBox23.Controls.Add(Me.rbPwr_6)
        Me.GroupBox23.Controls.Add(Me.rbPwr_3)
        Me.GroupBox23.Controls.Add(Me.txtPower)
        Me.GroupBox23.Location = New System.Drawing.Point(386, 19)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox23.TabIndex = 3
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Power"
        '
        'rbPwr_Other
        '
        Me.rbPwr_Other.AutoSize = True
        Me.rbPwr_Other.Location = New System.Drawing.Point(16, 85)
        Me.rbPwr_Other.Name = "rbPwr_Other"
        Me.rbPwr_Other.Size = New System.Drawing.Size(51, 17)
        Me.rbPwr_Other.TabIndex = 13
        Me.rbPwr_Other.TabStop = True
        Me.rbPwr_Other.Text = "Other"
        Me.rbPwr_Other.UseVisualStyleBackColor = True
        '
        'rbPwr_9
        '
        Me.rbPwr_9.AutoSize = True
        Me.rbPwr_9.Location = New System.Drawing.Point(16, 62)
        Me.rbPwr_9.Name = "rbPwr_9"
        Me.rbPwr_9.Size = New System.Drawing.Size(31, 17)
        Me.rbPwr_9.TabIndex = 12
        Me.rbPwr_9.TabStop = True
        Me.rbPwr_9.Text = "9"
        Me.rbPwr_9.UseVisualStyleBackColor = True
        '
        'rbPwr_6
        '
        Me.rbPwr_6.AutoSize = True
        Me.rbPwr_6.Location = New System.Drawing.Point(16, 39)
        Me.rbPwr_6.Name = "rbPwr_6"
        Me.rbPwr_6.Size = New System.Drawing.Size(31, 17)
        Me.rbPwr_6.TabIndex = 11
        Me.rbPwr_6.TabStop = True
        Me.rbPwr_6.Text = "6"
        Me.rbPwr_6.UseVisualStyleBackColor = True
        '
        'rbPwr_3
        '
        Me.rbPwr_3.AutoSize = True
        Me.rbPwr_3.Location = New System.Drawing.Point(16, 16)
        Me.rbPwr_3.Name = "rbPwr_3"
        Me.rbPwr_3.Size = New System.Drawing.Size(31, 17)
        Me.rbPwr_3.TabIndex = 10
        Me.rbPwr_3.TabStop = True
        Me.rbPwr_3.Text = "3"
        Me.rbPwr_3.UseVisualStyleBackColor = True
        '
        'txtPower
        '
        Me.txtPower.Location = New System.Drawing.Point(16, 112)
        Me.txtPower.MaxLength = 2
        Me.txtPower.Name = "txtPower"
        Me.txtPower.Size = New System.Drawing.Size(62, 20)
        Me.txtPower.TabIndex = 55
        Me.txtPower.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.rbCon_Other)
        Me.GroupBox24.Controls.Add(Me.rbCon_S)
        Me.GroupBox24.Controls.Add(Me.rbCon_M)
        Me.GroupBox24.Controls.Add(Me.rbCon_B)
        Me.GroupBox24.Controls.Add(Me.txtConnector)
        Me.GroupBox24.Location = New System.Drawing.Point(203, 19)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox24.TabIndex = 1
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Connector"
        '
        'rbCon_Other
        '
        Me.rbCon_Other.AutoSize = True
        Me.rbCon_Other.Location = New System.Drawing.Point(15, 85)
        Me.rbCon_Other.Name = "rbCon_Other"
        Me.rbCon_Other.Size = New System.Drawing.Size(51, 17)
        Me.rbCon_Other.TabIndex = 15
        Me.rbCon_Other.TabStop = True
        Me.rbCon_Other.Text = "Other"
        Me.rbCon_Other.UseVisualStyleBackColor = True
        '
        'rbCon_S
        '
        Me.rbCon_S.AutoSize = True
        Me.rbCon_S.Location = New System.Drawing.Point(15, 62)
        Me.rbCon_S.Name = "rbCon_S"
        Me.rbCon_S.Size = New System.Drawing.Size(32, 17)
        Me.rbCon_S.TabIndex = 13
        Me.rbCon_S.TabStop = True
        Me.rbCon_S.Text = "S"
        Me.rbCon_S.UseVisualStyleBackColor = True
        '
        'rbCon_M
        '
        Me.rbCon_M.AutoSize = True
        Me.rbCon_M.Location = New System.Drawing.Point(15, 39)
        Me.rbCon_M.Name = "rbCon_M"
        Me.rbCon_M.Size = New System.Drawing.Size(34, 17)
        Me.rbCon_M.TabIndex = 12
        Me.rbCon_M.TabStop = True
        Me.rbCon_M.Text = "M"
        Me.rbCon_M.UseVisualStyleBackColor = True
        '
        'rbCon_B
        '
        Me.rbCon_B.AutoSize = True
        Me.rbCon_B.Location = New System.Drawing.Point(15, 16)
        Me.rbCon_B.Name = "rbCon_B"
        Me.rbCon_B.Size = New System.Drawing.Size(32, 17)
        Me.rbCon_B.TabIndex = 10
        Me.rbCon_B.TabStop = True
        Me.rbCon_B.Text = "B"
        Me.rbCon_B.UseVisualStyleBackColor = True
        '
        'txtConnector
        '
        Me.txtConnector.Location = New System.Drawing.Point(16, 112)
        Me.txtConnector.MaxLength = 2
        Me.txtConnector.Name = "txtConnector"
        Me.txtConnector.Size = New System.Drawing.Size(62, 20)
        Me.txtConnector.TabIndex = 51
        Me.txtConnector.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.rbSBOther)
        Me.GroupBox21.Controls.Add(Me.rbSB_0)
        Me.GroupBox21.Controls.Add(Me.rbSB_M)
        Me.GroupBox21.Controls.Add(Me.rbSB_G)
        Me.GroupBox21.Controls.Add(Me.rbSB_B)
        Me.GroupBox21.Controls.Add(Me.rbSB_A)
        Me.GroupBox21.Controls.Add(Me.txtSubBand)
        Me.GroupBox21.Location = New System.Drawing.Point(109, 19)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(84, 183)
        Me.GroupBox21.TabIndex = 2
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Sub-Band"
        '
        'rbSBOther
        '
        Me.rbSBOther.AutoSize = True
        Me.rbSBOther.Location = New System.Drawing.Point(15, 128)
        Me.rbSBOther.Name = "rbSBOther"
        Me.rbSBOther.Size = New System.Drawing.Size(51, 17)
        Me.rbSBOther.TabIndex = 9
        Me.rbSBOther.TabStop = True
        Me.rbSBOther.Text = "Other"
        Me.rbSBOther.UseVisualStyleBackColor = True
        '
        'rbSB_0
        '
        Me.rbSB_0.AutoSize = True
        Me.rbSB_0.Location = New System.Drawing.Point(15, 109)
        Me.rbSB_0.Name = "rbSB_0"
        Me.rbSB_0.Size = New System.Drawing.Size(31, 17)
        Me.rbSB_0.TabIndex = 8
        Me.rbSB_0.TabStop = True
        Me.rbSB_0.Text = "0"
        Me.rbSB_0.UseVisualStyleBackColor = True
        '
        'rbSB_M
        '
        Me.rbSB_M.AutoSize = True
        Me.rbSB_M.Location = New System.Drawing.Point(15, 86)
        Me.rbSB_M.Name = "rbSB_M"
        Me.rbSB_M.Size = New System.Drawing.Size(34, 17)
        Me.rbSB_M.TabIndex = 7
        Me.rbSB_M.TabStop = True
        Me.rbSB_M.Text = "M"
        Me.rbSB_M.UseVisualStyleBackColor = True
        '
        'rbSB_G
        '
        Me.rbSB_G.AutoSize = True
        Me.rbSB_G.Location = New System.Drawing.Point(15, 63)
        Me.rbSB_G.Name = "rbSB_G"
        Me.rbSB_G.Size = New System.Drawing.Size(33, 17)
        Me.rbSB_G.TabIndex = 6
        Me.rbSB_G.TabStop = True
        Me.rbSB_G.Text = "G"
        Me.rbSB_G.UseVisualStyleBackColor = True
        '
        'rbSB_B
        '
        Me.rbSB_B.AutoSize = True
        Me.rbSB_B.Location = New System.Drawing.Point(15, 40)
        Me.rbSB_B.Name = "rbSB_B"
        Me.rbSB_B.Size = New System.Drawing.Size(32, 17)
        Me.rbSB_B.TabIndex = 5
        Me.rbSB_B.TabStop = True
        Me.rbSB_B.Text = "B"
        Me.rbSB_B.UseVisualStyleBackColor = True
        '
        'rbSB_A
        '
        Me.rbSB_A.AutoSize = True
        Me.rbSB_A.Location = New System.Drawing.Point(15, 17)
        Me.rbSB_A.Name = "rbSB_A"
        Me.rbSB_A.Size = New System.Drawing.Size(32, 17)
        Me.rbSB_A.TabIndex = 4
        Me.rbSB_A.TabStop = True
        Me.rbSB_A.Text = "A"
        Me.rbSB_A.UseVisualStyleBackColor = True
        '
        'txtSubBand
        '
        Me.txtSubBand.Location = New System.Drawing.Point(15, 151)
        Me.txtSubBand.MaxLength = 2
        Me.txtSubBand.Name = "txtSubBand"
        Me.txtSubBand.Size = New System.Drawing.Size(62, 20)
        Me.txtSubBand.TabIndex = 53
        Me.txtSubBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.rbBW_Other)
        Me.GroupBox25.Controls.Add(Me.rbBW_W)
        Me.GroupBox25.Controls.Add(Me.rbBW_N)
        Me.GroupBox25.Controls.Add(Me.rbBW_S)
        Me.GroupBox25.Controls.Add(Me.txtBandwidth)
        Me.GroupBox25.Location = New System.Drawing.Point(296, 19)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox25.TabIndex = 1
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Bandwidth"
        '
        'rbBW_Other
        '
        Me.rbBW_Other.AutoSize = True
        Me.rbBW_Other.Location = New System.Drawing.Point(16, 85)
        Me.rbBW_Other.Name = "rbBW_Other"
        Me.rbBW_Other.Size = New System.Drawing.Size(51, 17)
        Me.rbBW_Other.TabIndex = 17
        Me.rbBW_Other.TabStop = True
        Me.rbBW_Other.Text = "Other"
        Me.rbBW_Other.UseVisualStyleBackColor = True
        '
        'rbBW_W
        '
        Me.rbBW_W.AutoSize = True
        Me.rbBW_W.Location = New System.Drawing.Point(16, 62)
        Me.rbBW_W.Name = "rbBW_W"
        Me.rbBW_W.Size = New System.Drawing.Size(36, 17)
        Me.rbBW_W.TabIndex = 16
        Me.rbBW_W.TabStop = True
        Me.rbBW_W.Text = "W"
        Me.rbBW_W.UseVisualStyleBackColor = True
        '
        'rbBW_N
        '
        Me.rbBW_N.AutoSize = True
        Me.rbBW_N.Location = New System.Drawing.Point(16, 39)
        Me.rbBW_N.Name = "rbBW_N"
        Me.rbBW_N.Size = New System.Drawing.Size(33, 17)
        Me.rbBW_N.TabIndex = 15
        Me.rbBW_N.TabStop = True
        Me.rbBW_N.Text = "N"
        Me.rbBW_N.UseVisualStyleBackColor = True
        '
        'rbBW_S
        '
        Me.rbBW_S.AutoSize = True
        Me.rbBW_S.Location = New System.Drawing.Point(16, 16)
        Me.rbBW_S.Name = "rbBW_S"
        Me.rbBW_S.Size = New System.Drawing.Size(32, 17)
        Me.rbBW_S.TabIndex = 14
        Me.rbBW_S.TabStop = True
        Me.rbBW_S.Text = "S"
        Me.rbBW_S.UseVisualStyleBackColor = True
        '
        'txtBandwidth
        '
        Me.txtBandwidth.Location = New System.Drawing.Point(16, 112)
        Me.txtBandwidth.MaxLength = 2
        Me.txtBandwidth.Name = "txtBandwidth"
        Me.txtBandwidth.Size = New System.Drawing.Size(62, 20)
        Me.txtBandwidth.TabIndex = 52
        Me.txtBandwidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.rbUHF9)
        Me.GroupBox19.Controls.Add(Me.rbUHF4)
        Me.GroupBox19.Controls.Add(Me.rbUHF3)
        Me.GroupBox19.Controls.Add(Me.rbVHF2)
        Me.GroupBox19.Controls.Add(Me.rbVHF1)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(93, 132)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "BAND"
        '
        'rbUHF9
        '
        Me.rbUHF9.AutoSize = True
        Me.rbUHF9.Location = New System.Drawing.Point(15, 109)
        Me.rbUHF9.Name = "rbUHF9"
        Me.rbUHF9.Size = New System.Drawing.Size(68, 17)
        Me.rbUHF9.TabIndex = 4
        Me.rbUHF9.TabStop = True
        Me.rbUHF9.Text = "UHF 965"
        Me.rbUHF9.UseVisualStyleBackColor = True
        '
        'rbUHF4
        '
        Me.rbUHF4.AutoSize = True
        Me.rbUHF4.Location = New System.Drawing.Point(15, 85)
        Me.rbUHF4.Name = "rbUHF4"
        Me.rbUHF4.Size = New System.Drawing.Size(68, 17)
        Me.rbUHF4.TabIndex = 3
        Me.rbUHF4.TabStop = True
        Me.rbUHF4.Text = "UHF 460"
        Me.rbUHF4.UseVisualStyleBackColor = True
        '
        'rbUHF3
        '
        Me.rbUHF3.AutoSize = True
        Me.rbUHF3.Location = New System.Drawing.Point(15, 62)
        Me.rbUHF3.Name = "rbUHF3"
        Me.rbUHF3.Size = New System.Drawing.Size(68, 17)
        Me.rbUHF3.TabIndex = 2
        Me.rbUHF3.TabStop = True
        Me.rbUHF3.Text = "UHF 360"
        Me.rbUHF3.UseVisualStyleBackColor = True
        '
        'rbVHF2
        '
        Me.rbVHF2.AutoSize = True
        Me.rbVHF2.Location = New System.Drawing.Point(15, 39)
        Me.rbVHF2.Name = "rbVHF2"
        Me.rbVHF2.Size = New System.Drawing.Size(67, 17)
        Me.rbVHF2.TabIndex = 1
        Me.rbVHF2.TabStop = True
        Me.rbVHF2.Text = "VHF 260"
        Me.rbVHF2.UseVisualStyleBackColor = True
        '
        'rbVHF1
        '
        Me.rbVHF1.AutoSize = True
        Me.rbVHF1.Location = New System.Drawing.Point(15, 16)
        Me.rbVHF1.Name = "rbVHF1"
        Me.rbVHF1.Size = New System.Drawing.Size(67, 17)
        Me.rbVHF1.TabIndex = 0
        Me.rbVHF1.TabStop = True
        Me.rbVHF1.Text = "VHF 160"
        Me.rbVHF1.UseVisualStyleBackColor = True
        '
        'cmdMonitor
        '
        Me.cmdMonitor.AutoSize = True
        Me.cmdMonitor.Location = New System.Drawing.Point(84, 0)
        Me.cmdMonitor.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdMonitor.Name = "cmdMonitor"
        Me.cmdMonitor.Size = New System.Drawing.Size(84, 23)
        Me.cmdMonitor.TabIndex = 2
        Me.cmdMonitor.Text = "Monitor"
        Me.cmdMonitor.UseVisualStyleBackColor = True
        '
        'cmdTX_RX
        '
        Me.cmdTX_RX.AutoSize = True
        Me.cmdTX_RX.Location = New System.Drawing.Point(0, 0)
        Me.cmdTX_RX.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTX_RX.Name = "cmdTX_RX"
        Me.cmdTX_RX.Size = New System.Drawing.Size(84, 23)
        Me.cmdTX_RX.TabIndex = 3
        Me.cmdTX_RX.Text = "Receiving"
        Me.cmdTX_RX.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.cmdTX_RX, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdMonitor, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdCommitROM, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdClone, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdReadRadio, 4, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(364, 1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(401, 23)
        Me.TableLayoutPanel2.TabIndex = 60
        '
        'cmdCommitROM
        '
        Me.cmdCommitROM.AutoSize = True
        Me.cmdCommitROM.Location = New System.Drawing.Point(243, 0)
        Me.cmdCommitROM.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdCommitROM.Name = "cmdCommitROM"
        Me.cmdCommitROM.Size = New System.Drawing.Size(84, 23)
        Me.cmdCommitROM.TabIndex = 0
        Me.cmdCommitROM.Text = "Update Radio"
        Me.cmdCommitROM.UseVisualStyleBackColor = True
        '
        'cmdClone
        '
        Me.cmdClone.AutoSize = True
        Me.cmdClone.Location = New System.Drawing.Point(168, 0)
        Me.cmdClone.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClone.Name = "cmdClone"
        Me.cmdClone.Size = New System.Drawing.Size(75, 23)
        Me.cmdClone.TabIndex = 4
        Me.cmdClone.Text = "Clone Radio"
        Me.cmdClone.UseVisualStyleBackColor = True
        '
        'cmdReadRadio
        '
        Me.cmdReadRadio.AutoSize = True
        Me.cmdReadRadio.Location = New System.Drawing.Point(327, 0)
        Me.cmdReadRadio.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdReadRadio.Name = "cmdReadRadio"
        Me.cmdReadRadio.Size = New System.Drawing.Size(74, 23)
        Me.cmdReadRadio.TabIndex = 1
        Me.cmdReadRadio.Text = "Read Radio"
        Me.cmdReadRadio.UseVisualStyleBackColor = True
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Location = New System.Drawing.Point(195, 24)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(25, 13)
        Me.lblSN.TabIndex = 61
        Me.lblSN.Text = "SN:"
        '
        'panSplash
        '
        Me.panSplash.Controls.Add(Me.pnlProgAll2)
        Me.panSplash.Controls.Add(Me.lblWelcome)
        Me.panSplash.Controls.Add(Me.TableLayoutPanel5)
        Me.panSplash.Controls.Add(Me.lblcpyrt)
        Me.panSplash.Location = New System.Drawing.Point(0, 0)
        Me.panSplash.Name = "panSplash"
        Me.panSplash.Size = New System.Drawing.Size(770, 492)
        Me.panSplash.TabIndex = 64
        '
        'pnlProgAll2
        '
        Me.pnlProgAll2.Controls.Add(Me.Label21)
        Me.pnlProgAll2.Controls.Add(Me.rbProgAll2)
        Me.pnlProgAll2.Location = New System.Drawing.Point(613, 377)
        Me.pnlProgAll2.Name = "pnlProgAll2"
        Me.pnlProgAll2.Size = New System.Drawing.Size(140, 105)
        Me.pnlProgAll2.TabIndex = 109
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 107
        Me.Label21.Text = "Label21"
        '
        'rbProgAll2
        '
        Me.rbProgAll2.AutoSize = True
        Me.rbProgAll2.Location = New System.Drawing.Point(6, 27)
        Me.rbProgAll2.Name = "rbProgAll2"
        Me.rbProgAll2.Size = New System.Drawing.Size(78, 17)
        Me.rbProgAll2.TabIndex = 106
        Me.rbProgAll2.TabStop = True
        Me.rbProgAll2.Text = "Program All"
        Me.rbProgAll2.UseVisualStyleBackColor = True
        '
        'lblWelcome
        '
        Me.lblWelcome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(199, 144)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(447, 168)
        Me.lblWelcome.TabIndex = 65
        Me.lblWelcome.Text = "Welcome to the RALREDOR DTXP-PCPS.         Please have the unit turned on to prep" & _
            "are for establishing a serial link when we go to the next screen.  "
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.cmdProgCfg, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.cmdProgRadio, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(521, 14)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(235, 24)
        Me.TableLayoutPanel5.TabIndex = 64
        '
        'cmdProgCfg
        '
        Me.cmdProgCfg.AutoSize = True
        Me.cmdProgCfg.Location = New System.Drawing.Point(89, 0)
        Me.cmdProgCfg.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdProgCfg.Name = "cmdProgCfg"
        Me.cmdProgCfg.Size = New System.Drawing.Size(144, 24)
        Me.cmdProgCfg.TabIndex = 37
        Me.cmdProgCfg.Text = "Programmer Configuration"
        Me.cmdProgCfg.UseVisualStyleBackColor = True
        '
        'cmdProgRadio
        '
        Me.cmdProgRadio.AutoSize = True
        Me.cmdProgRadio.Location = New System.Drawing.Point(0, 0)
        Me.cmdProgRadio.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdProgRadio.Name = "cmdProgRadio"
        Me.cmdProgRadio.Size = New System.Drawing.Size(89, 24)
        Me.cmdProgRadio.TabIndex = 36
        Me.cmdProgRadio.Text = "Program Config"
        Me.cmdProgRadio.UseVisualStyleBackColor = True
        '
        'lblcpyrt
        '
        Me.lblcpyrt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblcpyrt.AutoSize = True
        Me.lblcpyrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcpyrt.Location = New System.Drawing.Point(18, 444)
        Me.lblcpyrt.Name = "lblcpyrt"
        Me.lblcpyrt.Size = New System.Drawing.Size(194, 13)
        Me.lblcpyrt.TabIndex = 63
        Me.lblcpyrt.Text = "(c) 2011 RALREDOR, Inc.  Anytown, Somestate"
        '
        'cmsFreq
        '
        Me.cmsFreq.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFreqCopy, Me.tmsFreqPaste, Me.tmsFreqDelete})
        Me.cmsFreq.Name = "cmsFreq"
        Me.cmsFreq.Size = New System.Drawing.Size(108, 70)
        '
        'tsmFreqCopy
        '
        Me.tsmFreqCopy.Name = "tsmFreqCopy"
        Me.tsmFreqCopy.Size = New System.Drawing.Size(107, 22)
        Me.tsmFreqCopy.Text = "Copy"
        '
        'tmsFreqPaste
        '
        Me.tmsFreqPaste.Name = "tmsFreqPaste"
        Me.tmsFreqPaste.Size = New System.Drawing.Size(107, 22)
        Me.tmsFreqPaste.Text = "Paste"
        '
        'tmsFreqDelete
        '
        Me.tmsFreqDelete.Name = "tmsFreqDelete"
        Me.tmsFreqDelete.Size = New System.Drawing.Size(107, 22)
        Me.tmsFreqDelete.Text = "Delete"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(765, 496)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.gbterminal)
        Me.Controls.Add(Me.lblSN)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.rtbCustID)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.gbStatus)
        Me.Controls.Add(Me.panSplash)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.gbterminal.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tpFrequency.ResumeLayout(False)
        Me.tpFrequency.PerformLayout()
        Me.tpSettings.ResumeLayout(False)
        Me.gbHPF.ResumeLayout(False)
        Me.gbHPF.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.gbMicGain.ResumeLayout(False)
        Me.gbMicGain.PerformLayout()
        Me.gbRedLed.ResumeLayout(False)
        Me.gbRedLed.PerformLayout()
        Me.gbGreenLed.ResumeLayout(False)
        Me.gbGreenLed.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.gbTXPreEmphasis.ResumeLayout(False)
        Me.gbTXPreEmphasis.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbAudioInput.ResumeLayout(False)
        Me.gbAudioInput.PerformLayout()
        Me.tpRXAlignment.ResumeLayout(False)
        Me.tpRXAlignment.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.gbCOMNLOPWR.ResumeLayout(False)
        Me.gbCOMNLOPWR.PerformLayout()
        Me.gbCOMNHIPWR.ResumeLayout(False)
        Me.gbCOMNHIPWR.PerformLayout()
        Me.gbAudPAGN.ResumeLayout(False)
        Me.gbAudPAGN.PerformLayout()
        Me.gbTXFreq.ResumeLayout(False)
        Me.gbTXFreq.PerformLayout()
        Me.gbTXGN.ResumeLayout(False)
        Me.gbTXGN.PerformLayout()
        Me.gbRXFreq.ResumeLayout(False)
        Me.gbRXFreq.PerformLayout()
        Me.gbLoSqSet.ResumeLayout(False)
        Me.gbLoSqSet.PerformLayout()
        Me.gbRXGN.ResumeLayout(False)
        Me.gbRXGN.PerformLayout()
        Me.gbHiSq.ResumeLayout(False)
        Me.gbHiSq.PerformLayout()
        Me.tpAlignment.ResumeLayout(False)
        Me.tcAlign.ResumeLayout(False)
        Me.tpDevBal.ResumeLayout(False)
        Me.tpDevBal.PerformLayout()
        Me.gbAAUBE.ResumeLayout(False)
        Me.gbADEVH.ResumeLayout(False)
        Me.gbADEVH.PerformLayout()
        Me.gbABALH.ResumeLayout(False)
        Me.gbABALH.PerformLayout()
        Me.gbAALBE.ResumeLayout(False)
        Me.gbADEVL.ResumeLayout(False)
        Me.gbADEVL.PerformLayout()
        Me.gbABALL.ResumeLayout(False)
        Me.gbABALL.PerformLayout()
        Me.tlpDevBal.ResumeLayout(False)
        Me.tlpDevBal.PerformLayout()
        Me.tpPwrTbl.ResumeLayout(False)
        Me.tpPwrTbl.PerformLayout()
        CType(Me.dgvPwrPot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.tpRSSI.ResumeLayout(False)
        Me.tpRSSI.PerformLayout()
        Me.tpAlignExtras.ResumeLayout(False)
        Me.gbDC_OffSet.ResumeLayout(False)
        Me.gbDC_OffSet.PerformLayout()
        Me.tpSummary.ResumeLayout(False)
        Me.tpSummary.PerformLayout()
        Me.gbSumPerChVal.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tpRaidoUsg.ResumeLayout(False)
        Me.tpRaidoUsg.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.tpRestoreEE.ResumeLayout(False)
        Me.tpDebug.ResumeLayout(False)
        Me.pnlProgAll.ResumeLayout(False)
        Me.pnlProgAll.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.panSplash.ResumeLayout(False)
        Me.panSplash.PerformLayout()
        Me.pnlProgAll2.ResumeLayout(False)
        Me.pnlProgAll2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.cmsFreq.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
