Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.GroupBox2.Controls.Add(Me.lblMicGain2)
        Me.GroupBox2.Controls.Add(Me.lblMicGain)
        Me.GroupBox2.Controls.Add(Me.lblGreenLed2)
        Me.GroupBox2.Controls.Add(Me.lblGreenLed)
        Me.GroupBox2.Controls.Add(Me.lblCTSPol2)
        Me.GroupBox2.Controls.Add(Me.lblCTSPol)
        Me.GroupBox2.Controls.Add(Me.lblTXTimer2)
        Me.GroupBox2.Controls.Add(Me.lblTXTimer)
        Me.GroupBox2.Controls.Add(Me.lblRX_Desc_Coup)
        Me.GroupBox2.Controls.Add(Me.lblPTT_Pol)
        Me.GroupBox2.Controls.Add(Me.lblCarDetPolOut2)
        Me.GroupBox2.Controls.Add(Me.lblCarDetPolOut)
        Me.GroupBox2.Controls.Add(Me.lblPTT_Pol2)
        Me.GroupBox2.Controls.Add(Me.lblSqEn2)
        Me.GroupBox2.Controls.Add(Me.lblSqEn)
        Me.GroupBox2.Controls.Add(Me.lblRXDeEmph2)
        Me.GroupBox2.Controls.Add(Me.lblRXDeEmph)
        Me.GroupBox2.Controls.Add(Me.BCLO_2)
        Me.GroupBox2.Controls.Add(Me.BCLO_)
        Me.GroupBox2.Controls.Add(Me.lblTXPreEmph2)
        Me.GroupBox2.Controls.Add(Me.lblTXPreEmph)
        Me.GroupBox2.Controls.Add(Me.lblMicMute2)
        Me.GroupBox2.Controls.Add(Me.lblMicMute)
        Me.GroupBox2.Controls.Add(Me.lblRNET2)
        Me.GroupBox2.Controls.Add(Me.lblRNET)
        Me.GroupBox2.Controls.Add(Me.lblRedLed2)
        Me.GroupBox2.Controls.Add(Me.lblRedLed)
        Me.GroupBox2.Controls.Add(Me.lblRX_Desc_Coup2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(240, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(261, 305)
        Me.GroupBox2.TabIndex = 174
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings:"
        '
        'lblHPF2
        '
        Me.lblHPF2.AutoSize = True
        Me.lblHPF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHPF2.Location = New System.Drawing.Point(6, 202)
        Me.lblHPF2.Name = "lblHPF2"
        Me.lblHPF2.Size = New System.Drawing.Size(80, 13)
        Me.lblHPF2.TabIndex = 171
        Me.lblHPF2.Text = "High Pass Filter"
        '
        'lblHPF
        '
        Me.lblHPF.AutoSize = True
        Me.lblHPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHPF.Location = New System.Drawing.Point(145, 202)
        Me.lblHPF.Name = "lblHPF"
        Me.lblHPF.Size = New System.Drawing.Size(38, 13)
        Me.lblHPF.TabIndex = 170
        Me.lblHPF.Text = "lblHPF"
        '
        'lblAPASidetone2
        '
        Me.lblAPASidetone2.AutoSize = True
        Me.lblAPASidetone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPASidetone2.Location = New System.Drawing.Point(6, 168)
        Me.lblAPASidetone2.Name = "lblAPASidetone2"
        Me.lblAPASidetone2.Size = New System.Drawing.Size(51, 13)
        Me.lblAPASidetone2.TabIndex = 162
        Me.lblAPASidetone2.Text = "Audio PA"
        '
        'lblAPASidetone
        '
        Me.lblAPASidetone.AutoSize = True
        Me.lblAPASidetone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPASidetone.Location = New System.Drawing.Point(145, 168)
        Me.lblAPASidetone.Name = "lblAPASidetone"
        Me.lblAPASidetone.Size = New System.Drawing.Size(80, 13)
        Me.lblAPASidetone.TabIndex = 161
        Me.lblAPASidetone.Text = "lblAPASidetone"
        '
        'lblMonInputPol2
        '
        Me.lblMonInputPol2.AutoSize = True
        Me.lblMonInputPol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonInputPol2.Location = New System.Drawing.Point(6, 135)
        Me.lblMonInputPol2.Name = "lblMonInputPol2"
        Me.lblMonInputPol2.Size = New System.Drawing.Size(79, 13)
        Me.lblMonInputPol2.TabIndex = 152
        Me.lblMonInputPol2.Text = "Monitor Polarity"
        '
        'lblMonInputPol
        '
        Me.lblMonInputPol.AutoSize = True
        Me.lblMonInputPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonInputPol.Location = New System.Drawing.Point(144, 135)
        Me.lblMonInputPol.Name = "lblMonInputPol"
        Me.lblMonInputPol.Size = New System.Drawing.Size(77, 13)
        Me.lblMonInputPol.TabIndex = 151
        Me.lblMonInputPol.Text = "lblMonInputPol"
        '
        'lblMicGain2
        '
        Me.lblMicGain2.AutoSize = True
        Me.lblMicGain2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicGain2.Location = New System.Drawing.Point(6, 151)
        Me.lblMicGain2.Name = "lblMicGain2"
        Me.lblMicGain2.Size = New System.Drawing.Size(88, 13)
        Me.lblMicGain2.TabIndex = 150
        Me.lblMicGain2.Text = "Microphone Gain"
        '
        'lblMicGain
        '
        Me.lblMicGain.AutoSize = True
        Me.lblMicGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicGain.Location = New System.Drawing.Point(145, 151)
        Me.lblMicGain.Name = "lblMicGain"
        Me.lblMicGain.Size = New System.Drawing.Size(56, 13)
        Me.lblMicGain.TabIndex = 149
        Me.lblMicGain.Text = "lblMicGain"
        '
        'lblGreenLed2
        '
        Me.lblGreenLed2.AutoSize = True
        Me.lblGreenLed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGreenLed2.Location = New System.Drawing.Point(6, 287)
        Me.lblGreenLed2.Name = "lblGreenLed2"
        Me.lblGreenLed2.Size = New System.Drawing.Size(60, 13)
        Me.lblGreenLed2.TabIndex = 118
        Me.lblGreenLed2.Text = "Green LED"
        '
        'lblGreenLed
        '
        Me.lblGreenLed.AutoSize = True
        Me.lblGreenLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGreenLed.Location = New System.Drawing.Point(145, 287)
        Me.lblGreenLed.Name = "lblGreenLed"
        Me.lblGreenLed.Size = New System.Drawing.Size(64, 13)
        Me.lblGreenLed.TabIndex = 117
        Me.lblGreenLed.Text = "lblGreenLed"
        '
        'lblCTSPol2
        '
        Me.lblCTSPol2.AutoSize = True
        Me.lblCTSPol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTSPol2.Location = New System.Drawing.Point(6, 253)
        Me.lblCTSPol2.Name = "lblCTSPol2"
        Me.lblCTSPol2.Size = New System.Drawing.Size(92, 13)
        Me.lblCTSPol2.TabIndex = 102
        Me.lblCTSPol2.Text = "CTS Output Logic"
        '
        'lblCTSPol
        '
        Me.lblCTSPol.AutoSize = True
        Me.lblCTSPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTSPol.Location = New System.Drawing.Point(145, 253)
        Me.lblCTSPol.Name = "lblCTSPol"
        Me.lblCTSPol.Size = New System.Drawing.Size(53, 13)
        Me.lblCTSPol.TabIndex = 101
        Me.lblCTSPol.Text = "lblCTSPol"
        '
        'lblTXTimer2
        '
        Me.lblTXTimer2.AutoSize = True
        Me.lblTXTimer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXTimer2.Location = New System.Drawing.Point(6, 118)
        Me.lblTXTimer2.Name = "lblTXTimer2"
        Me.lblTXTimer2.Size = New System.Drawing.Size(91, 13)
        Me.lblTXTimer2.TabIndex = 100
        Me.lblTXTimer2.Text = "TX Timeout Timer"
        '
        'lblTXTimer
        '
        Me.lblTXTimer.AutoSize = True
        Me.lblTXTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXTimer.Location = New System.Drawing.Point(145, 118)
        Me.lblTXTimer.Name = "lblTXTimer"
        Me.lblTXTimer.Size = New System.Drawing.Size(57, 13)
        Me.lblTXTimer.TabIndex = 99
        Me.lblTXTimer.Text = "lblTXTimer"
        '
        'lblRX_Desc_Coup
        '
        Me.lblRX_Desc_Coup.AutoSize = True
        Me.lblRX_Desc_Coup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Desc_Coup.Location = New System.Drawing.Point(145, 185)
        Me.lblRX_Desc_Coup.Name = "lblRX_Desc_Coup"
        Me.lblRX_Desc_Coup.Size = New System.Drawing.Size(63, 13)
        Me.lblRX_Desc_Coup.TabIndex = 97
        Me.lblRX_Desc_Coup.Text = "lblRX_Desc"
        '
        'lblPTT_Pol
        '
        Me.lblPTT_Pol.AutoSize = True
        Me.lblPTT_Pol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPTT_Pol.Location = New System.Drawing.Point(145, 236)
        Me.lblPTT_Pol.Name = "lblPTT_Pol"
        Me.lblPTT_Pol.Size = New System.Drawing.Size(59, 13)
        Me.lblPTT_Pol.TabIndex = 96
        Me.lblPTT_Pol.Text = "lblPTT_Pol"
        '
        'lblCarDetPolOut2
        '
        Me.lblCarDetPolOut2.AutoSize = True
        Me.lblCarDetPolOut2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarDetPolOut2.Location = New System.Drawing.Point(6, 101)
        Me.lblCarDetPolOut2.Name = "lblCarDetPolOut2"
        Me.lblCarDetPolOut2.Size = New System.Drawing.Size(94, 13)
        Me.lblCarDetPolOut2.TabIndex = 95
        Me.lblCarDetPolOut2.Text = "DCD Output Logic"
        '
        'lblCarDetPolOut
        '
        Me.lblCarDetPolOut.AutoSize = True
        Me.lblCarDetPolOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarDetPolOut.Location = New System.Drawing.Point(144, 101)
        Me.lblCarDetPolOut.Name = "lblCarDetPolOut"
        Me.lblCarDetPolOut.Size = New System.Drawing.Size(82, 13)
        Me.lblCarDetPolOut.TabIndex = 94
        Me.lblCarDetPolOut.Text = "lblCarDetPolOut"
        '
        'lblPTT_Pol2
        '
        Me.lblPTT_Pol2.AutoSize = True
        Me.lblPTT_Pol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPTT_Pol2.Location = New System.Drawing.Point(6, 236)
        Me.lblPTT_Pol2.Name = "lblPTT_Pol2"
        Me.lblPTT_Pol2.Size = New System.Drawing.Size(115, 13)
        Me.lblPTT_Pol2.TabIndex = 93
        Me.lblPTT_Pol2.Text = "PTT (RTS) Input Logic"
        '
        'lblSqEn2
        '
        Me.lblSqEn2.AutoSize = True
        Me.lblSqEn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqEn2.Location = New System.Drawing.Point(6, 84)
        Me.lblSqEn2.Name = "lblSqEn2"
        Me.lblSqEn2.Size = New System.Drawing.Size(82, 13)
        Me.lblSqEn2.TabIndex = 92
        Me.lblSqEn2.Text = "Squelch Enable"
        '
        'lblSqEn
        '
        Me.lblSqEn.AutoSize = True
        Me.lblSqEn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqEn.Location = New System.Drawing.Point(145, 84)
        Me.lblSqEn.Name = "lblSqEn"
        Me.lblSqEn.Size = New System.Drawing.Size(43, 13)
        Me.lblSqEn.TabIndex = 91
        Me.lblSqEn.Text = "lblSqEn"
        '
        'lblRXDeEmph2
        '
        Me.lblRXDeEmph2.AutoSize = True
        Me.lblRXDeEmph2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXDeEmph2.Location = New System.Drawing.Point(6, 50)
        Me.lblRXDeEmph2.Name = "lblRXDeEmph2"
        Me.lblRXDeEmph2.Size = New System.Drawing.Size(86, 13)
        Me.lblRXDeEmph2.TabIndex = 90
        Me.lblRXDeEmph2.Text = "RX De-emphasis"
        '
        'lblRXDeEmph
        '
        Me.lblRXDeEmph.AutoSize = True
        Me.lblRXDeEmph.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXDeEmph.Location = New System.Drawing.Point(144, 50)
        Me.lblRXDeEmph.Name = "lblRXDeEmph"
        Me.lblRXDeEmph.Size = New System.Drawing.Size(73, 13)
        Me.lblRXDeEmph.TabIndex = 89
        Me.lblRXDeEmph.Text = "lblRXDeEmph"
        '
        'BCLO_2
        '
        Me.BCLO_2.AutoSize = True
        Me.BCLO_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCLO_2.Location = New System.Drawing.Point(6, 67)
        Me.BCLO_2.Name = "BCLO_2"
        Me.BCLO_2.Size = New System.Drawing.Size(114, 13)
        Me.BCLO_2.TabIndex = 86
        Me.BCLO_2.Text = "Busy Channel Lockout"
        '
        'BCLO_
        '
        Me.BCLO_.AutoSize = True
        Me.BCLO_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCLO_.Location = New System.Drawing.Point(145, 67)
        Me.BCLO_.Name = "BCLO_"
        Me.BCLO_.Size = New System.Drawing.Size(41, 13)
        Me.BCLO_.TabIndex = 85
        Me.BCLO_.Text = "BCLO_"
        '
        'lblTXPreEmph2
        '
        Me.lblTXPreEmph2.AutoSize = True
        Me.lblTXPreEmph2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXPreEmph2.Location = New System.Drawing.Point(6, 33)
        Me.lblTXPreEmph2.Name = "lblTXPreEmph2"
        Me.lblTXPreEmph2.Size = New System.Drawing.Size(87, 13)
        Me.lblTXPreEmph2.TabIndex = 83
        Me.lblTXPreEmph2.Text = "TX Pre-emphasis"
        '
        'lblTXPreEmph
        '
        Me.lblTXPreEmph.AutoSize = True
        Me.lblTXPreEmph.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXPreEmph.Location = New System.Drawing.Point(144, 33)
        Me.lblTXPreEmph.Name = "lblTXPreEmph"
        Me.lblTXPreEmph.Size = New System.Drawing.Size(74, 13)
        Me.lblTXPreEmph.TabIndex = 82
        Me.lblTXPreEmph.Text = "lblTXPreEmph"
        '
        'lblMicMute2
        '
        Me.lblMicMute2.AutoSize = True
        Me.lblMicMute2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicMute2.Location = New System.Drawing.Point(6, 16)
        Me.lblMicMute2.Name = "lblMicMute2"
        Me.lblMicMute2.Size = New System.Drawing.Size(61, 13)
        Me.lblMicMute2.TabIndex = 80
        Me.lblMicMute2.Text = "Audio Input"
        '
        'lblMicMute
        '
        Me.lblMicMute.AutoSize = True
        Me.lblMicMute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicMute.Location = New System.Drawing.Point(144, 16)
        Me.lblMicMute.Name = "lblMicMute"
        Me.lblMicMute.Size = New System.Drawing.Size(58, 13)
        Me.lblMicMute.TabIndex = 79
        Me.lblMicMute.Text = "lblMicMute"
        '
        'lblRNET2
        '
        Me.lblRNET2.AutoSize = True
        Me.lblRNET2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRNET2.Location = New System.Drawing.Point(6, 219)
        Me.lblRNET2.Name = "lblRNET2"
        Me.lblRNET2.Size = New System.Drawing.Size(56, 13)
        Me.lblRNET2.TabIndex = 78
        Me.lblRNET2.Text = "CSN Input"
        '
        'lblRNET
        '
        Me.lblRNET.AutoSize = True
        Me.lblRNET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRNET.Location = New System.Drawing.Point(145, 219)
        Me.lblRNET.Name = "lblRNET"
        Me.lblRNET.Size = New System.Drawing.Size(47, 13)
        Me.lblRNET.TabIndex = 77
        Me.lblRNET.Text = "lblRNET"
        '
        'lblRedLed2
        '
        Me.lblRedLed2.AutoSize = True
        Me.lblRedLed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRedLed2.Location = New System.Drawing.Point(6, 270)
        Me.lblRedLed2.Name = "lblRedLed2"
        Me.lblRedLed2.Size = New System.Drawing.Size(51, 13)
        Me.lblRedLed2.TabIndex = 148
        Me.lblRedLed2.Text = "Red LED"
        '
        'lblRedLed
        '
        Me.lblRedLed.AutoSize = True
        Me.lblRedLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRedLed.Location = New System.Drawing.Point(145, 270)
        Me.lblRedLed.Name = "lblRedLed"
        Me.lblRedLed.Size = New System.Drawing.Size(55, 13)
        Me.lblRedLed.TabIndex = 147
        Me.lblRedLed.Text = "lblRedLed"
        '
        'lblRX_Desc_Coup2
        '
        Me.lblRX_Desc_Coup2.AutoSize = True
        Me.lblRX_Desc_Coup2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Desc_Coup2.Location = New System.Drawing.Point(6, 185)
        Me.lblRX_Desc_Coup2.Name = "lblRX_Desc_Coup2"
        Me.lblRX_Desc_Coup2.Size = New System.Drawing.Size(129, 13)
        Me.lblRX_Desc_Coup2.TabIndex = 98
        Me.lblRX_Desc_Coup2.Text = "RX Discriminator Coupling"
        '
        'lblSqType
        '
        Me.lblSqType.AutoSize = True
        Me.lblSqType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqType.Location = New System.Drawing.Point(66, 172)
        Me.lblSqType.Name = "lblSqType"
        Me.lblSqType.Size = New System.Drawing.Size(54, 13)
        Me.lblSqType.TabIndex = 160
        Me.lblSqType.Text = "lblSqType"
        Me.lblSqType.Visible = False
        '
        'lblSqType2
        '
        Me.lblSqType2.AutoSize = True
        Me.lblSqType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqType2.Location = New System.Drawing.Point(17, 172)
        Me.lblSqType2.Name = "lblSqType2"
        Me.lblSqType2.Size = New System.Drawing.Size(73, 13)
        Me.lblSqType2.TabIndex = 159
        Me.lblSqType2.Text = "Squelch Type"
        Me.lblSqType2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 246)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 169
        Me.Label5.Text = "Alignment:"
        Me.Label5.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(89, 246)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(86, 16)
        Me.Label46.TabIndex = 119
        Me.Label46.Text = "Frequencies:"
        Me.Label46.Visible = False
        '
        'tpRaidoUsg
        '
        Me.tpRaidoUsg.Controls.Add(Me.TableLayoutPanel6)
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOff2)
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOn)
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOn2)
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOff)
        Me.tpRaidoUsg.Controls.Add(Me.lblUOMdegC2)
        Me.tpRaidoUsg.Controls.Add(Me.lblUOMdegC)
        Me.tpRaidoUsg.Location = New System.Drawing.Point(4, 22)
        Me.tpRaidoUsg.Name = "tpRaidoUsg"
        Me.tpRaidoUsg.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRaidoUsg.Size = New System.Drawing.Size(758, 427)
        Me.tpRaidoUsg.TabIndex = 6
        Me.tpRaidoUsg.Text = "Radio Usage"
        Me.tpRaidoUsg.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.Controls.Add(Me.lblRadioOnTime, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTXSynthOOL2, 0, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.lblRadioOnTime2, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblRXSynthOOL2, 0, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTotal_TX_Time, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTOT_Act2, 0, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTXSynthOOL, 1, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTimeOverFBTemp2, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.lblNumofPTTs, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTimeOver752, 0, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.lblMaxTemp, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.lblMinTemp2, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.lblRXSynthOOL, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.lblMaxTemp2, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.lblMinTemp, 1, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.lblNumofPTTs2, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTimeOver75, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTotal_TX_Time2, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTOT_Act, 1, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.lblTimeOverFBTemp, 1, 6)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(4, 6)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 10
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(316, 284)
        Me.TableLayoutPanel6.TabIndex = 22
        '
        'lblRadioOnTime
        '
        Me.lblRadioOnTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRadioOnTime.AutoSize = True
        Me.lblRadioOnTime.Location = New System.Drawing.Point(233, 8)
        Me.lblRadioOnTime.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRadioOnTime.Name = "lblRadioOnTime"
        Me.lblRadioOnTime.Size = New System.Drawing.Size(82, 13)
        Me.lblRadioOnTime.TabIndex = 1
        Me.lblRadioOnTime.Text = "lblRadioOnTime"
        '
        'lblTXSynthOOL2
        '
        Me.lblTXSynthOOL2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXSynthOOL2.AutoSize = True
        Me.lblTXSynthOOL2.Location = New System.Drawing.Point(4, 261)
        Me.lblTXSynthOOL2.Name = "lblTXSynthOOL2"
        Me.lblTXSynthOOL2.Size = New System.Drawing.Size(176, 13)
        Me.lblTXSynthOOL2.TabIndex = 18
        Me.lblTXSynthOOL2.Text = "Times TX  Synthesizer Out Of Lock."
        '
        'lblRadioOnTime2
        '
        Me.lblRadioOnTime2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRadioOnTime2.AutoSize = True
        Me.lblRadioOnTime2.Location = New System.Drawing.Point(4, 8)
        Me.lblRadioOnTime2.Name = "lblRadioOnTime2"
        Me.lblRadioOnTime2.Size = New System.Drawing.Size(81, 13)
        Me.lblRadioOnTime2.TabIndex = 0
        Me.lblRadioOnTime2.Text = "Radio On Time:"
        '
        'lblRXSynthOOL2
        '
        Me.lblRXSynthOOL2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXSynthOOL2.AutoSize = True
        Me.lblRXSynthOOL2.Location = New System.Drawing.Point(4, 232)
        Me.lblRXSynthOOL2.Name = "lblRXSynthOOL2"
        Me.lblRXSynthOOL2.Size = New System.Drawing.Size(177, 13)
        Me.lblRXSynthOOL2.TabIndex = 16
        Me.lblRXSynthOOL2.Text = "Times RX  Synthesizer Out Of Lock."
        '
        'lblTotal_TX_Time
        '
        Me.lblTotal_TX_Time.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTotal_TX_Time.AutoSize = True
        Me.lblTotal_TX_Time.Location = New System.Drawing.Point(225, 36)
        Me.lblTotal_TX_Time.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTotal_TX_Time.Name = "lblTotal_TX_Time"
        Me.lblTotal_TX_Time.Size = New System.Drawing.Size(90, 13)
        Me.lblTotal_TX_Time.TabIndex = 3
        Me.lblTotal_TX_Time.Text = "lblTotal_TX_Time"
        '
        'lblTOT_Act2
        '
        Me.lblTOT_Act2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTOT_Act2.AutoSize = True
        Me.lblTOT_Act2.Location = New System.Drawing.Point(4, 204)
        Me.lblTOT_Act2.Name = "lblTOT_Act2"
        Me.lblTOT_Act2.Size = New System.Drawing.Size(84, 13)
        Me.lblTOT_Act2.TabIndex = 14
        Me.lblTOT_Act2.Text = "TOT Activations"
        '
        'lblTXSynthOOL
        '
        Me.lblTXSynthOOL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTXSynthOOL.AutoSize = True
        Me.lblTXSynthOOL.Location = New System.Drawing.Point(235, 261)
        Me.lblTXSynthOOL.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTXSynthOOL.Name = "lblTXSynthOOL"
        Me.lblTXSynthOOL.Size = New System.Drawing.Size(80, 13)
        Me.lblTXSynthOOL.TabIndex = 19
        Me.lblTXSynthOOL.Text = "lvlTXSynthOOL"
        '
        'lblTimeOverFBTemp2
        '
        Me.lblTimeOverFBTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimeOverFBTemp2.AutoSize = True
        Me.lblTimeOverFBTemp2.Location = New System.Drawing.Point(4, 176)
        Me.lblTimeOverFBTemp2.Name = "lblTimeOverFBTemp2"
        Me.lblTimeOverFBTemp2.Size = New System.Drawing.Size(183, 13)
        Me.lblTimeOverFBTemp2.TabIndex = 12
        Me.lblTimeOverFBTemp2.Text = "Time Over PA Foldback Temperature"
        '
        'lblNumofPTTs
        '
        Me.lblNumofPTTs.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblNumofPTTs.AutoSize = True
        Me.lblNumofPTTs.Location = New System.Drawing.Point(241, 64)
        Me.lblNumofPTTs.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblNumofPTTs.Name = "lblNumofPTTs"
        Me.lblNumofPTTs.Size = New System.Drawing.Size(74, 13)
        Me.lblNumofPTTs.TabIndex = 5
        Me.lblNumofPTTs.Text = "lblNumofPTTs"
        '
        'lblTimeOver752
        '
        Me.lblTimeOver752.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimeOver752.AutoSize = True
        Me.lblTimeOver752.Location = New System.Drawing.Point(4, 148)
        Me.lblTimeOver752.Name = "lblTimeOver752"
        Me.lblTimeOver752.Size = New System.Drawing.Size(85, 13)
        Me.lblTimeOver752.TabIndex = 10
        Me.lblTimeOver752.Text = "Time Over 75° C"
        '
        'lblMaxTemp
        '
        Me.lblMaxTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMaxTemp.AutoSize = True
        Me.lblMaxTemp.Location = New System.Drawing.Point(251, 92)
        Me.lblMaxTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblMaxTemp.Name = "lblMaxTemp"
        Me.lblMaxTemp.Size = New System.Drawing.Size(64, 13)
        Me.lblMaxTemp.TabIndex = 7
        Me.lblMaxTemp.Text = "lblMaxTemp"
        '
        'lblMinTemp2
        '
        Me.lblMinTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMinTemp2.AutoSize = True
        Me.lblMinTemp2.Location = New System.Drawing.Point(4, 120)
        Me.lblMinTemp2.Name = "lblMinTemp2"
        Me.lblMinTemp2.Size = New System.Drawing.Size(111, 13)
        Me.lblMinTemp2.TabIndex = 8
        Me.lblMinTemp2.Text = "Minimum Temperature"
        '
        'lblRXSynthOOL
        '
        Me.lblRXSynthOOL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRXSynthOOL.AutoSize = True
        Me.lblRXSynthOOL.Location = New System.Drawing.Point(234, 232)
        Me.lblRXSynthOOL.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRXSynthOOL.Name = "lblRXSynthOOL"
        Me.lblRXSynthOOL.Size = New System.Drawing.Size(81, 13)
        Me.lblRXSynthOOL.TabIndex = 17
        Me.lblRXSynthOOL.Text = "lvlRXSynthOOL"
        '
        'lblMaxTemp2
        '
        Me.lblMaxTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMaxTemp2.AutoSize = True
        Me.lblMaxTemp2.Location = New System.Drawing.Point(4, 92)
        Me.lblMaxTemp2.Name = "lblMaxTemp2"
        Me.lblMaxTemp2.Size = New System.Drawing.Size(114, 13)
        Me.lblMaxTemp2.TabIndex = 6
        Me.lblMaxTemp2.Text = "Maximum Temperature"
        '
        'lblMinTemp
        '
        Me.lblMinTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMinTemp.AutoSize = True
        Me.lblMinTemp.Location = New System.Drawing.Point(254, 120)
        Me.lblMinTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblMinTemp.Name = "lblMinTemp"
        Me.lblMinTemp.Size = New System.Drawing.Size(61, 13)
        Me.lblMinTemp.TabIndex = 9
        Me.lblMinTemp.Text = "lblMinTemp"
        '
        'lblNumofPTTs2
        '
        Me.lblNumofPTTs2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNumofPTTs2.AutoSize = True
        Me.lblNumofPTTs2.Location = New System.Drawing.Point(4, 64)
        Me.lblNumofPTTs2.Name = "lblNumofPTTs2"
        Me.lblNumofPTTs2.Size = New System.Drawing.Size(87, 13)
        Me.lblNumofPTTs2.TabIndex = 4
        Me.lblNumofPTTs2.Text = "Number Of PTTs"
        '
        'lblTimeOver75
        '
        Me.lblTimeOver75.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimeOver75.AutoSize = True
        Me.lblTimeOver75.Location = New System.Drawing.Point(240, 148)
        Me.lblTimeOver75.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimeOver75.Name = "lblTimeOver75"
        Me.lblTimeOver75.Size = New System.Drawing.Size(75, 13)
        Me.lblTimeOver75.TabIndex = 11
        Me.lblTimeOver75.Text = "lblTimeOver75"
        '
        'lblTotal_TX_Time2
        '
        Me.lblTotal_TX_Time2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTotal_TX_Time2.AutoSize = True
        Me.lblTotal_TX_Time2.Location = New System.Drawing.Point(4, 36)
        Me.lblTotal_TX_Time2.Name = "lblTotal_TX_Time2"
        Me.lblTotal_TX_Time2.Size = New System.Drawing.Size(74, 13)
        Me.lblTotal_TX_Time2.TabIndex = 2
        Me.lblTotal_TX_Time2.Text = "Total TX Time"
        '
        'lblTOT_Act
        '
        Me.lblTOT_Act.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTOT_Act.AutoSize = True
        Me.lblTOT_Act.Location = New System.Drawing.Point(254, 204)
        Me.lblTOT_Act.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTOT_Act.Name = "lblTOT_Act"
        Me.lblTOT_Act.Size = New System.Drawing.Size(61, 13)
        Me.lblTOT_Act.TabIndex = 15
        Me.lblTOT_Act.Text = "lblTOT_Act"
        '
        'lblTimeOverFBTemp
        '
        Me.lblTimeOverFBTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimeOverFBTemp.AutoSize = True
        Me.lblTimeOverFBTemp.Location = New System.Drawing.Point(212, 176)
        Me.lblTimeOverFBTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimeOverFBTemp.Name = "lblTimeOverFBTemp"
        Me.lblTimeOverFBTemp.Size = New System.Drawing.Size(103, 13)
        Me.lblTimeOverFBTemp.TabIndex = 13
        Me.lblTimeOverFBTemp.Text = "lblTimeOverFBTemp"
        '
        'lblTimesTurnOff2
        '
        Me.lblTimesTurnOff2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimesTurnOff2.AutoSize = True
        Me.lblTimesTurnOff2.Location = New System.Drawing.Point(5, 361)
        Me.lblTimesTurnOff2.Name = "lblTimesTurnOff2"
        Me.lblTimesTurnOff2.Size = New System.Drawing.Size(113, 13)
        Me.lblTimesTurnOff2.TabIndex = 22
        Me.lblTimesTurnOff2.Text = "Times Radio Turns Off"
        Me.lblTimesTurnOff2.Visible = False
        '
        'lblTimesTurnOn
        '
        Me.lblTimesTurnOn.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimesTurnOn.AutoSize = True
        Me.lblTimesTurnOn.Location = New System.Drawing.Point(198, 337)
        Me.lblTimesTurnOn.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimesTurnOn.Name = "lblTimesTurnOn"
        Me.lblTimesTurnOn.Size = New System.Drawing.Size(81, 13)
        Me.lblTimesTurnOn.TabIndex = 21
        Me.lblTimesTurnOn.Text = "lblTimesTurnOn"
        Me.lblTimesTurnOn.Visible = False
        '
        'lblTimesTurnOn2
        '
        Me.lblTimesTurnOn2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimesTurnOn2.AutoSize = True
        Me.lblTimesTurnOn2.Location = New System.Drawing.Point(8, 333)
        Me.lblTimesTurnOn2.Name = "lblTimesTurnOn2"
        Me.lblTimesTurnOn2.Size = New System.Drawing.Size(113, 13)
        Me.lblTimesTurnOn2.TabIndex = 20
        Me.lblTimesTurnOn2.Text = "Times Radio Turns On"
        Me.lblTimesTurnOn2.Visible = False
        '
        'lblTimesTurnOff
        '
        Me.lblTimesTurnOff.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimesTurnOff.AutoSize = True
        Me.lblTimesTurnOff.Location = New System.Drawing.Point(195, 370)
        Me.lblTimesTurnOff.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimesTurnOff.Name = "lblTimesTurnOff"
        Me.lblTimesTurnOff.Size = New System.Drawing.Size(81, 13)
        Me.lblTimesTurnOff.TabIndex = 23
        Me.lblTimesTurnOff.Text = "lblTimesTurnOff"
        Me.lblTimesTurnOff.Visible = False
        '
        'lblUOMdegC2
        '
        Me.lblUOMdegC2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUOMdegC2.AutoSize = True
        Me.lblUOMdegC2.Location = New System.Drawing.Point(445, 126)
        Me.lblUOMdegC2.Name = "lblUOMdegC2"
        Me.lblUOMdegC2.Size = New System.Drawing.Size(21, 13)
        Me.lblUOMdegC2.TabIndex = 29
        Me.lblUOMdegC2.Text = "° C"
        Me.lblUOMdegC2.Visible = False
        '
        'lblUOMdegC
        '
        Me.lblUOMdegC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUOMdegC.AutoSize = True
        Me.lblUOMdegC.Location = New System.Drawing.Point(429, 91)
        Me.lblUOMdegC.Name = "lblUOMdegC"
        Me.lblUOMdegC.Size = New System.Drawing.Size(21, 13)
        Me.lblUOMdegC.TabIndex = 28
        Me.lblUOMdegC.Text = "° C"
        Me.lblUOMdegC.Visible = False
        '
        'tpRestoreEE
        '
        Me.tpRestoreEE.Controls.Add(Me.rbOldRestore)
        Me.tpRestoreEE.Controls.Add(Me.rbPRestore)
        Me.tpRestoreEE.Controls.Add(Me.rbFRestore)
        Me.tpRestoreEE.Location = New System.Drawing.Point(4, 22)
        Me.tpRestoreEE.Name = "tpRestoreEE"
        Me.tpRestoreEE.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRestoreEE.Size = New System.Drawing.Size(758, 427)
        Me.tpRestoreEE.TabIndex = 4
        Me.tpRestoreEE.Text = "Restore Data"
        Me.tpRestoreEE.ToolTipText = "loads a radio config file into radio"
        Me.tpRestoreEE.UseVisualStyleBackColor = True
        '
        'rbOldRestore
        '
        Me.rbOldRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOldRestore.Location = New System.Drawing.Point(239, 231)
        Me.rbOldRestore.Name = "rbOldRestore"
        Me.rbOldRestore.Size = New System.Drawing.Size(357, 94)
        Me.rbOldRestore.TabIndex = 2
        Me.rbOldRestore.Text = "Check this option to restore the data from a DTX-154/454 in the radio. This EXCLUD" & _
    "ES power settings and squelch settings."
        Me.rbOldRestore.UseVisualStyleBackColor = True
        '
        'rbPRestore
        '
        Me.rbPRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPRestore.Location = New System.Drawing.Point(239, 131)
        Me.rbPRestore.Name = "rbPRestore"
        Me.rbPRestore.Size = New System.Drawing.Size(357, 94)
        Me.rbPRestore.TabIndex = 1
        Me.rbPRestore.Text = "Check this option to restore the data in the radio. This EXCLUDES power settings a" & _
    "nd squelch settings."
        Me.rbPRestore.UseVisualStyleBackColor = True
        '
        'rbFRestore
        '
        Me.rbFRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFRestore.Location = New System.Drawing.Point(239, 29)
        Me.rbFRestore.Name = "rbFRestore"
        Me.rbFRestore.Size = New System.Drawing.Size(357, 94)
        Me.rbFRestore.TabIndex = 0
        Me.rbFRestore.Text = "Check this option to restore the data in the radio. This INCLUDES power settings a" & _
    "nd squelch settings."
        Me.rbFRestore.UseVisualStyleBackColor = True
        '
        'tpDebug
        '
        Me.tpDebug.Controls.Add(Me.cmdDebugLoop)
        Me.tpDebug.Controls.Add(Me.pnlProgAll)
        Me.tpDebug.Controls.Add(Me.GroupBox33)
        Me.tpDebug.Controls.Add(Me.GroupBox32)
        Me.tpDebug.Controls.Add(Me.GroupBox28)
        Me.tpDebug.Controls.Add(Me.GroupBox20)
        Me.tpDebug.Location = New System.Drawing.Point(4, 22)
        Me.tpDebug.Name = "tpDebug"
        Me.tpDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDebug.Size = New System.Drawing.Size(758, 427)
        Me.tpDebug.TabIndex = 8
        Me.tpDebug.Text = "Debug"
        Me.tpDebug.UseVisualStyleBackColor = True
        '
        'cmdDebugLoop
        '
        Me.cmdDebugLoop.Location = New System.Drawing.Point(622, 197)
        Me.cmdDebugLoop.Name = "cmdDebugLoop"
        Me.cmdDebugLoop.Size = New System.Drawing.Size(75, 23)
        Me.cmdDebugLoop.TabIndex = 109
        Me.cmdDebugLoop.Text = "Debug Loop"
        Me.cmdDebugLoop.UseVisualStyleBackColor = True
        '
        'pnlProgAll
        '
        Me.pnlProgAll.Controls.Add(Me.Label20)
        Me.pnlProgAll.Controls.Add(Me.rbProgAll)
        Me.pnlProgAll.Location = New System.Drawing.Point(611, 316)
        Me.pnlProgAll.Name = "pnlProgAll"
        Me.pnlProgAll.Size = New System.Drawing.Size(140, 105)
        Me.pnlProgAll.TabIndex = 108
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 107
        Me.Label20.Text = "Label20"
        '
        'rbProgAll
        '
        Me.rbProgAll.AutoSize = True
        Me.rbProgAll.Location = New System.Drawing.Point(6, 27)
        Me.rbProgAll.Name = "rbProgAll"
        Me.rbProgAll.Size = New System.Drawing.Size(78, 17)
        Me.rbProgAll.TabIndex = 106
        Me.rbProgAll.TabStop = True
        Me.rbProgAll.Text = "Program All"
        Me.rbProgAll.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.GroupBox31)
        Me.GroupBox33.Controls.Add(Me.GroupBox30)
        Me.GroupBox33.Location = New System.Drawing.Point(288, 225)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(208, 185)
        Me.GroupBox33.TabIndex = 8
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Clipper Settings"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.rb_PreClip_No)
        Me.GroupBox31.Controls.Add(Me.rb_PreClip_Yes)
        Me.GroupBox31.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(93, 62)
        Me.GroupBox31.TabIndex = 5
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Pre-Clipper"
        '
        'rb_PreClip_No
        '
        Me.rb_PreClip_No.AutoSize = True
        Me.rb_PreClip_No.Location = New System.Drawing.Point(16, 39)
        Me.rb_PreClip_No.Name = "rb_PreClip_No"
        Me.rb_PreClip_No.Size = New System.Drawing.Size(39, 17)
        Me.rb_PreClip_No.TabIndex = 15
        Me.rb_PreClip_No.TabStop = True
        Me.rb_PreClip_No.Text = "No"
        Me.rb_PreClip_No.UseVisualStyleBackColor = True
        '
        'rb_PreClip_Yes
        '
        Me.rb_PreClip_Yes.AutoSize = True
        Me.rb_PreClip_Yes.Location = New System.Drawing.Point(16, 16)
        Me.rb_PreClip_Yes.Name = "rb_PreClip_Yes"
        Me.rb_PreClip_Yes.Size = New System.Drawing.Size(43, 17)
        Me.rb_PreClip_Yes.TabIndex = 14
        Me.rb_PreClip_Yes.TabStop = True
        Me.rb_PreClip_Yes.Text = "Yes"
        Me.rb_PreClip_Yes.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.txtClipFilt)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_B)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_Other)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_W)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_N)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_S)
        Me.GroupBox30.Location = New System.Drawing.Point(105, 17)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(93, 165)
        Me.GroupBox30.TabIndex = 4
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Clipper Filter"
        '
        'txtClipFilt
        '
        Me.txtClipFilt.Location = New System.Drawing.Point(15, 130)
        Me.txtClipFilt.MaxLength = 2
        Me.txtClipFilt.Name = "txtClipFilt"
        Me.txtClipFilt.Size = New System.Drawing.Size(62, 20)
        Me.txtClipFilt.TabIndex = 50
        Me.txtClipFilt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbClipFilt_B
        '
        Me.rbClipFilt_B.AutoSize = True
        Me.rbClipFilt_B.Location = New System.Drawing.Point(15, 84)
        Me.rbClipFilt_B.Name = "rbClipFilt_B"
        Me.rbClipFilt_B.Size = New System.Drawing.Size(32, 17)
        Me.rbClipFilt_B.TabIndex = 18
        Me.rbClipFilt_B.TabStop = True
        Me.rbClipFilt_B.Text = "B"
        Me.rbClipFilt_B.UseVisualStyleBackColor = True
        '
        'rbClipFilt_Other
        '
        Me.rbClipFilt_Other.AutoSize = True
        Me.rbClipFilt_Other.Location = New System.Drawing.Point(15, 107)
        Me.rbClipFilt_Other.Name = "rbClipFilt_Other"
        Me.rbClipFilt_Other.Size = New System.Drawing.Size(51, 17)
        Me.rbClipFilt_Other.TabIndex = 17
        Me.rbClipFilt_Other.TabStop = True
        Me.rbClipFilt_Other.Text = "Other"
        Me.rbClipFilt_Other.UseVisualStyleBackColor = True
        '
        'rbClipFilt_W
        '
        Me.rbClipFilt_W.AutoSize = True
        Me.rbClipFilt_W.Location = New System.Drawing.Point(16, 62)
        Me.rbClipFilt_W.Name = "rbClipFilt_W"
        Me.rbClipFilt_W.Size = New System.Drawing.Size(36, 17)
        Me.rbClipFilt_W.TabIndex = 16
        Me.rbClipFilt_W.TabStop = True
        Me.rbClipFilt_W.Text = "W"
        Me.rbClipFilt_W.UseVisualStyleBackColor = True
        '
        'rbClipFilt_N
        '
        Me.rbClipFilt_N.AutoSize = True
        Me.rbClipFilt_N.Location = New System.Drawing.Point(16, 39)
        Me.rbClipFilt_N.Name = "rbClipFilt_N"
        Me.rbClipFilt_N.Size = New System.Drawing.Size(33, 17)
        Me.rbClipFilt_N.TabIndex = 15
        Me.rbClipFilt_N.TabStop = True
        Me.rbClipFilt_N.Text = "N"
        Me.rbClipFilt_N.UseVisualStyleBackColor = True
        '
        'rbClipFilt_S
        '
        Me.rbClipFilt_S.AutoSize = True
        Me.rbClipFilt_S.Location = New System.Drawing.Point(16, 16)
        Me.rbClipFilt_S.Name = "rbClipFilt_S"
        Me.rbClipFilt_S.Size = New System.Drawing.Size(32, 17)
        Me.rbClipFilt_S.TabIndex = 14
        Me.rbClipFilt_S.TabStop = True
        Me.rbClipFilt_S.Text = "S"
        Me.rbClipFilt_S.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.GroupBox27)
        Me.GroupBox32.Controls.Add(Me.GroupBox29)
        Me.GroupBox32.Location = New System.Drawing.Point(13, 225)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(263, 185)
        Me.GroupBox32.TabIndex = 7
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Band Edge Frequencies"
    End Sub

End Class
