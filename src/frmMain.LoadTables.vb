' Fills the per-channel alignment tables on the form for eight channels from currAlignmentData,
' and sets the input ranges for the power boxes. Each loader takes channels 0 to 7 in turn. For
' each channel, the transmit entry of FreqCh decides whether the channel's label and rich text box
' get the stored value or a plain 0. LoadBalTable and LoadDevTable also enable or disable each box
' by that test, while LoadLowPowerTable leaves Enabled alone and scales a two-part raw value down
' by 100. SetPowerLimits depends only on HighPower and _965_Model, writing range tags into every
' low and high power box and matching ranges into the two common scroll bars. Each loader uses On
' Error GoTo, so a failure stops at the channel where it happened and ends in a message box.
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Shows MODBAL(i, 0) for each channel whose transmit FreqCh entry is non-zero, in both the
    ''' label and the editable box, and enables that box. A channel with a zero entry shows 0 and is
    ''' disabled. Only column 0 of MODBAL is read.
    ''' </summary>
    Public Sub LoadBalTable()
        ' An error in any channel jumps to ErrorHandler. Channels already handled keep their new
        ' values, and later channels keep whatever they showed before the call.
        On Error GoTo ErrorHandler

        ' A FreqCh(channel, TX) of 0 is treated as an unused channel. For example, FreqCh(0, TX) =
        ' 0 makes Ch1 show 0 and locks its box.
        If FreqCh(0, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh1.Text = currAlignmentData.MODBAL(0, 0)
            rtbMODBALCh1.Text = currAlignmentData.MODBAL(0, 0)
            ' SelectionAlignment is set after Text so the centring applies to the text just loaded.
            rtbMODBALCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh1.Enabled = True
        Else
            ' The Integer 0 becomes the text "0" through implicit conversion. The box is disabled
            ' so that this 0 cannot be edited.
            lblMODBALCh1.Text = 0
            rtbMODBALCh1.Text = 0
            rtbMODBALCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh1.Enabled = False
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh2.Text = currAlignmentData.MODBAL(1, 0)
            rtbMODBALCh2.Text = currAlignmentData.MODBAL(1, 0)
            rtbMODBALCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh2.Enabled = True
        Else
            lblMODBALCh2.Text = 0
            rtbMODBALCh2.Text = 0
            rtbMODBALCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh2.Enabled = False
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh3.Text = currAlignmentData.MODBAL(2, 0)
            rtbMODBALCh3.Text = currAlignmentData.MODBAL(2, 0)
            rtbMODBALCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh3.Enabled = True
        Else
            lblMODBALCh3.Text = 0
            rtbMODBALCh3.Text = 0
            rtbMODBALCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh3.Enabled = False
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh4.Text = currAlignmentData.MODBAL(3, 0)
            rtbMODBALCh4.Text = currAlignmentData.MODBAL(3, 0)
            rtbMODBALCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh4.Enabled = True
        Else
            lblMODBALCh4.Text = 0
            rtbMODBALCh4.Text = 0
            rtbMODBALCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh4.Enabled = False
        End If
        If FreqCh(4, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh5.Text = currAlignmentData.MODBAL(4, 0)
            rtbMODBALCh5.Text = currAlignmentData.MODBAL(4, 0)
            rtbMODBALCh5.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh5.Enabled = True
        Else
            lblMODBALCh5.Text = 0
            rtbMODBALCh5.Text = 0
            rtbMODBALCh5.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh5.Enabled = False
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh6.Text = currAlignmentData.MODBAL(5, 0)
            rtbMODBALCh6.Text = currAlignmentData.MODBAL(5, 0)
            rtbMODBALCh6.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh6.Enabled = True
        Else
            lblMODBALCh6.Text = 0
            rtbMODBALCh6.Text = 0
            rtbMODBALCh6.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh6.Enabled = False
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh7.Text = currAlignmentData.MODBAL(6, 0)
            rtbMODBALCh7.Text = currAlignmentData.MODBAL(6, 0)
            rtbMODBALCh7.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh7.Enabled = True
        Else
            lblMODBALCh7.Text = 0
            rtbMODBALCh7.Text = 0
            rtbMODBALCh7.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh7.Enabled = False
        End If
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) <> 0 Then
            lblMODBALCh8.Text = currAlignmentData.MODBAL(7, 0)
            rtbMODBALCh8.Text = currAlignmentData.MODBAL(7, 0)
            rtbMODBALCh8.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh8.Enabled = True
        Else
            lblMODBALCh8.Text = 0
            rtbMODBALCh8.Text = 0
            rtbMODBALCh8.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh8.Enabled = False
        End If

        ' This runs after all eight channels, so it overrides the Enabled = True set above; moved
        ' earlier, those lines would re-enable the boxes. The labels and boxes still show the
        ' loaded values, only editing is blocked.
        If Monaco Then
            rtbMODBALCh1.Enabled = False
            rtbMODBALCh2.Enabled = False
            rtbMODBALCh3.Enabled = False
            rtbMODBALCh4.Enabled = False
            rtbMODBALCh5.Enabled = False
            rtbMODBALCh6.Enabled = False
            rtbMODBALCh7.Enabled = False
            rtbMODBALCh8.Enabled = False
        End If

        ' Exit Sub keeps the normal path from falling into the handler and showing the error
        ' message.
        Exit Sub
ErrorHandler:
        ' The handler repeats the Monaco lockout because an error skips the block above. Without
        ' it, boxes enabled before the failure would stay editable.
        If Monaco Then
            rtbMODBALCh1.Enabled = False
            rtbMODBALCh2.Enabled = False
            rtbMODBALCh3.Enabled = False
            rtbMODBALCh4.Enabled = False
            rtbMODBALCh5.Enabled = False
            rtbMODBALCh6.Enabled = False
            rtbMODBALCh7.Enabled = False
            rtbMODBALCh8.Enabled = False
        End If

        ' The error is not passed on, so the caller carries on as if loading had finished.
        MsgBox("Error Loading Balance Data.", vbOKOnly, "Balance Data Error")
    End Sub

    ''' <summary>
    ''' Uses the same channel test and enabling rule as LoadBalTable, but reads DEVIATION(i, 0). It
    ''' has no Monaco lockout, so deviation boxes for active channels stay editable whatever Monaco
    ''' is.
    ''' </summary>
    Public Sub LoadDevTable()
        On Error GoTo ErrorHandler
        ' strParseData holds the value as text, so each DEVIATION entry is converted to String
        ' once and the same text goes to both the label and the box.
        Dim strParseData As String

        If FreqCh(0, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(0, 0)
            Me.lblDevCh1.Text = strParseData
            rtbDevCh1.Text = strParseData
            rtbDevCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh1.Enabled = True
        Else
            Me.lblDevCh1.Text = 0
            rtbDevCh1.Text = 0
            rtbDevCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh1.Enabled = False
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(1, 0)
            Me.lblDevCh2.Text = strParseData
            rtbDevCh2.Text = strParseData
            rtbDevCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh2.Enabled = True
        Else
            Me.lblDevCh2.Text = 0
            rtbDevCh2.Text = 0
            rtbDevCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh2.Enabled = False
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(2, 0)
            Me.lblDevCh3.Text = strParseData
            rtbDevCh3.Text = strParseData
            rtbDevCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh3.Enabled = True
        Else
            Me.lblDevCh3.Text = 0
            rtbDevCh3.Text = 0
            rtbDevCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh3.Enabled = False
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(3, 0)
            Me.lblDevCh4.Text = strParseData
            rtbDevCh4.Text = strParseData
            rtbDevCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh4.Enabled = True
        Else
            Me.lblDevCh4.Text = 0
            rtbDevCh4.Text = 0
            rtbDevCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh4.Enabled = False
        End If
        If FreqCh(4, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(4, 0)
            Me.lblDevCh5.Text = strParseData
            rtbDevCh5.Text = strParseData
            rtbDevCh5.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh5.Enabled = True
        Else
            Me.lblDevCh5.Text = 0
            rtbDevCh5.Text = 0
            rtbDevCh5.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh5.Enabled = False
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(5, 0)
            Me.lblDevCh6.Text = strParseData
            rtbDevCh6.Text = strParseData
            rtbDevCh6.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh6.Enabled = True
        Else
            Me.lblDevCh6.Text = 0
            rtbDevCh6.Text = 0
            rtbDevCh6.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh6.Enabled = False
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(6, 0)
            Me.lblDevCh7.Text = strParseData
            rtbDevCh7.Text = strParseData
            rtbDevCh7.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh7.Enabled = True
        Else
            Me.lblDevCh7.Text = 0
            rtbDevCh7.Text = 0
            rtbDevCh7.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh7.Enabled = False
        End If
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = currAlignmentData.DEVIATION(7, 0)
            Me.lblDevCh8.Text = strParseData
            rtbDevCh8.Text = strParseData
            rtbDevCh8.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh8.Enabled = True
        Else
            Me.lblDevCh8.Text = 0
            rtbDevCh8.Text = 0
            rtbDevCh8.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh8.Enabled = False
        End If
        Exit Sub
' Only a message is shown. Channels processed before the error keep the Enabled state and text set
' above.
ErrorHandler:
        MsgBox("Error Loading Deviation Data.", vbOKOnly, "Deviation Data Error")
    End Sub


    ''' <summary>
    ''' Picks one range for every low and high power box and for both common scroll bars, based on
    ''' HighPower and, only when HighPower is set, _965_Model. It changes just Tag, Minimum and
    ''' Maximum, so text already in the boxes is not checked against the new range.
    ''' </summary>
    Public Sub SetPowerLimits()


        If HighPower Then
            If _965_Model Then
                ' The two numbers in the tag track the scroll bar range scaled by 100. Here 5
                ' matches Minimum 500, and 35 matches Maximum 3549 once its last two digits are
                ' dropped.
                rtbPWRLCh1.Tag = "D|5|35|"
                rtbPWRLCh2.Tag = "D|5|35|"
                rtbPWRLCh3.Tag = "D|5|35|"
                rtbPWRLCh4.Tag = "D|5|35|"
                rtbPWRLCh5.Tag = "D|5|35|"
                rtbPWRLCh6.Tag = "D|5|35|"
                rtbPWRLCh7.Tag = "D|5|35|"
                ' In every branch, the common low power box gets the same tag as the per-channel
                ' boxes, so its range matches theirs.
                rtbCOMNLOPWR.Tag = "D|5|35|"
                ' A WinForms ScrollBar adjusts its Value into the new range when Minimum or
                ' Maximum change rather than raising an error. Switching between the ranges in
                ' this method therefore does not throw.
                hsCOMNLOPWR.Minimum = 500
                hsCOMNLOPWR.Maximum = 3549

                rtbPWRLCh8.Tag = "D|5|35|"
                rtbPWRHCh1.Tag = "D|5|35|"
                rtbPWRHCh2.Tag = "D|5|35|"
                rtbPWRHCh3.Tag = "D|5|35|"
                rtbPWRHCh4.Tag = "D|5|35|"
                rtbPWRHCh5.Tag = "D|5|35|"
                rtbPWRHCh6.Tag = "D|5|35|"
                rtbPWRHCh7.Tag = "D|5|35|"
                rtbPWRHCh8.Tag = "D|5|35|"
                ' The common high power box and its scroll bar get the same range as the low power
                ' pair, so low and high share one limit.
                rtbCOMNHIPWR.Tag = "D|5|35|"
                hsCOMNHIPWR.Minimum = 500
                hsCOMNHIPWR.Maximum = 3549
            Else
                ' Without _965_Model the upper limit drops to 30, and the scroll bars to 3049,
                ' again 30 × 100 plus 49.
                rtbPWRLCh1.Tag = "D|5|30|"
                rtbPWRLCh2.Tag = "D|5|30|"
                rtbPWRLCh3.Tag = "D|5|30|"
                rtbPWRLCh4.Tag = "D|5|30|"
                rtbPWRLCh5.Tag = "D|5|30|"
                rtbPWRLCh6.Tag = "D|5|30|"
                rtbPWRLCh7.Tag = "D|5|30|"
                rtbCOMNLOPWR.Tag = "D|5|30|"
                hsCOMNLOPWR.Minimum = 500
                hsCOMNLOPWR.Maximum = 3049

                rtbPWRLCh8.Tag = "D|5|30|"
                rtbPWRHCh1.Tag = "D|5|30|"
                rtbPWRHCh2.Tag = "D|5|30|"
                rtbPWRHCh3.Tag = "D|5|30|"
                rtbPWRHCh4.Tag = "D|5|30|"
                rtbPWRHCh5.Tag = "D|5|30|"
                rtbPWRHCh6.Tag = "D|5|30|"
                rtbPWRHCh7.Tag = "D|5|30|"
                rtbPWRHCh8.Tag = "D|5|30|"
                rtbCOMNHIPWR.Tag = "D|5|30|"
                hsCOMNHIPWR.Minimum = 500
                hsCOMNHIPWR.Maximum = 3049
            End If
        Else
            ' Without HighPower the range starts at 0. Both scroll bars run from 0 to 1549, and
            ' every box shares the 0 to 15 tag.
            rtbPWRLCh1.Tag = "D|0|15|"
            rtbPWRLCh2.Tag = "D|0|15|"
            rtbPWRLCh3.Tag = "D|0|15|"
            rtbPWRLCh4.Tag = "D|0|15|"
            rtbPWRLCh5.Tag = "D|0|15|"
            rtbPWRLCh6.Tag = "D|0|15|"
            rtbPWRLCh7.Tag = "D|0|15|"
            rtbPWRLCh8.Tag = "D|0|15|"
            rtbCOMNLOPWR.Tag = "D|0|15|"
            hsCOMNLOPWR.Minimum = 0
            hsCOMNLOPWR.Maximum = 1549

            rtbPWRHCh1.Tag = "D|0|15|"
            rtbPWRHCh2.Tag = "D|0|15|"
            rtbPWRHCh3.Tag = "D|0|15|"
            rtbPWRHCh4.Tag = "D|0|15|"
            rtbPWRHCh5.Tag = "D|0|15|"
            rtbPWRHCh6.Tag = "D|0|15|"
            rtbPWRHCh7.Tag = "D|0|15|"
            rtbPWRHCh8.Tag = "D|0|15|"
            rtbCOMNHIPWR.Tag = "D|0|15|"
            hsCOMNHIPWR.Minimum = 0
            hsCOMNHIPWR.Maximum = 1549
        End If

    End Sub

    ''' <summary>
    ''' Shows each active channel's low power value, built from its two PWRL entries and divided by
    ''' 100. Unlike the other loaders it never changes Enabled, so each box keeps whatever state it
    ''' had before the call.
    ''' </summary>
    Public Sub LoadLowPowerTable()
        On Error GoTo ErrorHandler
        ' strParseData keeps hex2num's result as text. The later / 100 converts it back to a
        ' number implicitly, so a result that is not numeric raises an error and goes to
        ' ErrorHandler.
        Dim strParseData As String

        If FreqCh(0, DataArrayHandler.TX_Rx.TX) <> 0 Then
            ' The hex text of PWRL(i, 1) is placed before that of PWRL(i, 0), so element 1 forms
            ' the leading digits of the value hex2num reads. For example, if hex2num returns 1500,
            ' the label and box both show 15.
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(0, 1), 2) & formattedHex(currAlignmentData.PWRL(0, 0), 2))
            ' Dividing by 100 gives a Double, so a raw 1234 shows as 12.34 and 1500 as 15, with no
            ' trailing zeros.
            Me.lblPWRLCh1.Text = strParseData / 100
            rtbPWRLCh1.Text = strParseData / 100
            rtbPWRLCh1.SelectionAlignment = HorizontalAlignment.Center
        Else
            ' An inactive channel shows 0 but, since Enabled is not touched here, its box stays
            ' editable if it was enabled before.
            Me.lblPWRLCh1.Text = 0
            rtbPWRLCh1.Text = 0
            rtbPWRLCh1.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(1, 1), 2) & formattedHex(currAlignmentData.PWRL(1, 0), 2))
            Me.lblPWRLCh2.Text = strParseData / 100
            rtbPWRLCh2.Text = strParseData / 100
            rtbPWRLCh2.SelectionAlignment = HorizontalAlignment.Center
        Else
            Me.lblPWRLCh2.Text = 0
            rtbPWRLCh2.Text = 0
            rtbPWRLCh2.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(2, 1), 2) & formattedHex(currAlignmentData.PWRL(2, 0), 2))
            Me.lblPWRLCh3.Text = strParseData / 100
            rtbPWRLCh3.Text = strParseData / 100
            rtbPWRLCh3.SelectionAlignment = HorizontalAlignment.Center
        Else
            Me.lblPWRLCh3.Text = 0
            rtbPWRLCh3.Text = 0
            rtbPWRLCh3.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(3, 1), 2) & formattedHex(currAlignmentData.PWRL(3, 0), 2))
            Me.lblPWRLCh4.Text = strParseData / 100
            rtbPWRLCh4.Text = strParseData / 100
            rtbPWRLCh4.SelectionAlignment = HorizontalAlignment.Center
        Else
            Me.lblPWRLCh4.Text = 0
            rtbPWRLCh4.Text = 0
            rtbPWRLCh4.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(4, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(4, 1), 2) & formattedHex(currAlignmentData.PWRL(4, 0), 2))
            Me.lblPWRLCh5.Text = strParseData / 100
            rtbPWRLCh5.Text = strParseData / 100
            rtbPWRLCh5.SelectionAlignment = HorizontalAlignment.Center
        Else
            Me.lblPWRLCh5.Text = 0
            rtbPWRLCh5.Text = 0
            rtbPWRLCh5.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(5, 1), 2) & formattedHex(currAlignmentData.PWRL(5, 0), 2))
            Me.lblPWRLCh6.Text = strParseData / 100
            rtbPWRLCh6.Text = strParseData / 100
            rtbPWRLCh6.SelectionAlignment = HorizontalAlignment.Center
        Else
            Me.lblPWRLCh6.Text = 0
            rtbPWRLCh6.Text = 0
            rtbPWRLCh6.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(6, 1), 2) & formattedHex(currAlignmentData.PWRL(6, 0), 2))
            Me.lblPWRLCh7.Text = strParseData / 100
            rtbPWRLCh7.Text = strParseData / 100
            rtbPWRLCh7.SelectionAlignment = HorizontalAlignment.Center
        Else
            Me.lblPWRLCh7.Text = 0
            rtbPWRLCh7.Text = 0
            rtbPWRLCh7.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) <> 0 Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRL(7, 1), 2) & formattedHex(currAlignmentData.PWRL(7, 0), 2))
            Me.lblPWRLCh8.Text = strParseData / 100
            rtbPWRLCh8.Text = strParseData / 100
            rtbPWRLCh8.SelectionAlignment = HorizontalAlignment.Center
        Else
            Me.lblPWRLCh8.Text = 0
            rtbPWRLCh8.Text = 0
            rtbPWRLCh8.SelectionAlignment = HorizontalAlignment.Center
        End If
        Exit Sub
ErrorHandler:
        ' As in the other loaders, the error is reported and not passed on. Channels before the
        ' failing one keep their new values.
        MsgBox("Error Loading Low Power Data.", vbOKOnly, "Low Power Data Error")
    End Sub
End Class
