' Two routines of the main form fill its channel display from radio data held elsewhere in the
' class. Load_Frequency_Data decodes eight channel records of ASCII digits into transmit and
' receive frequencies, stores each numeric value in FreqCh, writes the formatted text into rich
' text boxes and labels, builds both channel selection lists and finally calls UpdateRNET.
' LoadHiPowerTable reads FreqCh to decide which channels show a high power value, so it reflects
' the current data only after Load_Frequency_Data has run for that data. Both routines trap
' runtime errors with On Error and report them in a message box, which abandons the rest of the
' update.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Convert
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''''''''''
    '''' Windows Form Functions ''''
    '''''''''''''''''''''''''''''''''


    Sub LoadHiPowerTable()
        ' Any error below jumps straight to ErrHandler, so channels after the failing one keep
        ' whatever text they showed before.
        On Error GoTo ErrHandler
        ' With Option Strict Off, the string held here is converted to a number when it is divided
        ' by 100 below.
        Dim strParseData As String


        ' A nonzero transmit frequency marks channel 1 as programmed. Load_Frequency_Data stores 0
        ' when the channel's first three transmit digits are all '0', and that case shows 0
        ' instead of the stored power.
        If FreqCh(0, DataArrayHandler.TX_Rx.TX) Then
            ' PWRH index 1 goes in front of index 0 in the hex string passed to hex2num, so index
            ' 1 forms the high-order part of the combined value.
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(0, 1), 2) & formattedHex(currAlignmentData.PWRH(0, 0), 2))
            ' Dividing by 100 scales the stored integer for display, so a parsed value of 1250
            ' shows as 12.5.
            lblPWRHCh1.Text = strParseData / 100
            rtbPWRHCh1.Text = strParseData / 100
            rtbPWRHCh1.SelectionAlignment = HorizontalAlignment.Center
        Else
            ' The integer 0 becomes the text "0" through implicit conversion.
            lblPWRHCh1.Text = 0
            rtbPWRHCh1.Text = 0
            rtbPWRHCh1.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(1, 1), 2) & formattedHex(currAlignmentData.PWRH(1, 0), 2))
            lblPWRHCh2.Text = strParseData / 100
            rtbPWRHCh2.Text = strParseData / 100
            rtbPWRHCh2.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRHCh2.Text = 0
            rtbPWRHCh2.Text = 0
            rtbPWRHCh2.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(2, 1), 2) & formattedHex(currAlignmentData.PWRH(2, 0), 2))
            lblPWRHCh3.Text = strParseData / 100
            rtbPWRHCh3.Text = strParseData / 100
            rtbPWRHCh3.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRHCh3.Text = 0
            rtbPWRHCh3.Text = 0
            rtbPWRHCh3.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(3, 1), 2) & formattedHex(currAlignmentData.PWRH(3, 0), 2))
            lblPWRHCh4.Text = strParseData / 100
            rtbPWRHCh4.Text = strParseData / 100
            rtbPWRHCh4.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRHCh4.Text = 0
            rtbPWRHCh4.Text = 0
            rtbPWRHCh4.SelectionAlignment = HorizontalAlignment.Center
        End If

        If FreqCh(4, DataArrayHandler.TX_Rx.TX) Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(4, 1), 2) & formattedHex(currAlignmentData.PWRH(4, 0), 2))
            lblPWRHCh5.Text = strParseData / 100
            rtbPWRHCh5.Text = strParseData / 100
            rtbPWRHCh5.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRHCh5.Text = 0
            rtbPWRHCh5.Text = 0
            rtbPWRHCh5.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(5, 1), 2) & formattedHex(currAlignmentData.PWRH(5, 0), 2))
            lblPWRHCh6.Text = strParseData / 100
            rtbPWRHCh6.Text = strParseData / 100
            rtbPWRHCh6.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRHCh6.Text = 0
            rtbPWRHCh6.Text = 0
            rtbPWRHCh6.SelectionAlignment = HorizontalAlignment.Center
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(6, 1), 2) & formattedHex(currAlignmentData.PWRH(6, 0), 2))
            lblPWRHCh7.Text = strParseData / 100
            rtbPWRHCh7.Text = strParseData / 100
            rtbPWRHCh7.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRHCh7.Text = 0
            rtbPWRHCh7.Text = 0
            rtbPWRHCh7.SelectionAlignment = HorizontalAlignment.Center
        End If
        ' Channel 8 uses row index 7. The table has eight rows, 0 to 7, which matches the channel
        ' loop in Load_Frequency_Data.
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) Then
            strParseData = hex2num(formattedHex(currAlignmentData.PWRH(7, 1), 2) & formattedHex(currAlignmentData.PWRH(7, 0), 2))
            lblPWRHCh8.Text = strParseData / 100
            rtbPWRHCh8.Text = strParseData / 100
            rtbPWRHCh8.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRHCh8.Text = 0
            rtbPWRHCh8.Text = 0
            rtbPWRHCh8.SelectionAlignment = HorizontalAlignment.Center
        End If

        Exit Sub

ErrHandler:
        ' The message does not say which channel failed. Controls updated before the error keep
        ' their new values.
        MsgBox("Error Loading High Power Data.", vbOKOnly, "High Power Data Error")
        Exit Sub

    End Sub


    ''' <summary>
    ''' Each ChanStruct row holds 18 ASCII codes: indices 0 to 8 are the transmit digits and 9 to 17
    ''' are the receive digits. FreqCh gets each frequency as an integer, and the lists get 12
    ''' entries: eight channels, hardware control, then lower and upper alignment edges.
    ''' </summary>
    Sub Load_Frequency_Data()

        On Error GoTo ErrHandler

        Dim strTemp As String
        Dim llVal As Long
        Dim steps500 As Long
        Dim steps625 As Long
        Dim rem625 As Long
        Dim rem500 As Long
        Dim alignFreq As Double
        Dim s As String
        Dim loopindex As Integer
        Dim strTXFreq As String
        Dim strRXFreq As String
        Dim vformat As String


        ' Both branches assign the same six-decimal format, so the output is identical for either
        ' model type.
        If VHFmodel Then
            vformat = "###.000000"
        Else
            vformat = "###.000000"
        End If

        ' The lists are cleared first so that a repeated call rebuilds them instead of appending a
        ' second set of entries.
        cmbSelectChan.Items.Clear()
        cmbSelectChan2.Items.Clear()


        For loopindex = 0 To 7
            ' Only the first three digits are tested. "000" counts as an unprogrammed channel,
            ' which shows dashes and stores 0 in FreqCh.
            If (RadioData.ChanStruct(loopindex, 0) = Asc("0")) And (RadioData.ChanStruct(loopindex, 1) = Asc("0")) And (RadioData.ChanStruct(loopindex, 2) = Asc("0")) Then
                strTXFreq = ("---.------")
                FreqCh(loopindex, DataArrayHandler.TX_Rx.TX) = 0
            Else
                ' The nine characters are three whole-MHz digits followed by six fractional
                ' digits.
                s = Chr(RadioData.ChanStruct(loopindex, 0)) & Chr(RadioData.ChanStruct(loopindex, 1)) & _
                    Chr(RadioData.ChanStruct(loopindex, 2)) & Chr(RadioData.ChanStruct(loopindex, 3)) & _
                    Chr(RadioData.ChanStruct(loopindex, 4)) & Chr(RadioData.ChanStruct(loopindex, 5)) & _
                    Chr(RadioData.ChanStruct(loopindex, 6)) & Chr(RadioData.ChanStruct(loopindex, 7)) & _
                            Chr(RadioData.ChanStruct(loopindex, 8))
                ' CLng keeps the frequency as an integer with six implied decimals, so "146520000"
                ' is stored as 146520000. A non-digit character raises an error and jumps to
                ' ErrHandler.
                FreqCh(loopindex, DataArrayHandler.TX_Rx.TX) = CLng(s)
                ' A decimal point is inserted after the third digit: "146520000" becomes
                ' "146.520000", Val gives 146.52, and the format shows 146.520000.
                strTXFreq = VB.Format(Val(VB.Mid(s, 1, 3) & "." & VB.Mid(s, 4)), vformat)
            End If

            ' The receive half uses the same "000" test on indices 9 to 11 and updates the RX
            ' column of FreqCh.
            If (RadioData.ChanStruct(loopindex, 9) = Asc("0")) And (RadioData.ChanStruct(loopindex, 10) = Asc("0")) And (RadioData.ChanStruct(loopindex, 11) = Asc("0")) Then
                strRXFreq = ("---.------")
                FreqCh(loopindex, DataArrayHandler.TX_Rx.RX) = 0
            Else
                s = Chr(RadioData.ChanStruct(loopindex, 9)) & Chr(RadioData.ChanStruct(loopindex, 10)) & _
                    Chr(RadioData.ChanStruct(loopindex, 11)) & Chr(RadioData.ChanStruct(loopindex, 12)) & _
                    Chr(RadioData.ChanStruct(loopindex, 13)) & Chr(RadioData.ChanStruct(loopindex, 14)) & _
                    Chr(RadioData.ChanStruct(loopindex, 15)) & Chr(RadioData.ChanStruct(loopindex, 16)) & _
                            Chr(RadioData.ChanStruct(loopindex, 17))
                FreqCh(loopindex, DataArrayHandler.TX_Rx.RX) = CLng(s)
                strRXFreq = VB.Format(Val(VB.Mid(s, 1, 3) & "." & VB.Mid(s, 4)), vformat)
            End If

            ' Each loop index selects the controls for channel index+1.
            Select Case loopindex
                Case 0
                    rtbTXFreq_1.Text = strTXFreq
                    rtbRXFreq_1.Text = strRXFreq
                    rtbTXFreq_1.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_1.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_1.Text = strTXFreq
                    lblRXFreq_1.Text = strRXFreq
                Case 1
                    rtbTXFreq_2.Text = strTXFreq
                    rtbRXFreq_2.Text = strRXFreq
                    rtbTXFreq_2.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_2.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_2.Text = strTXFreq
                    lblRXFreq_2.Text = strRXFreq
                Case 2
                    rtbTXFreq_3.Text = strTXFreq
                    rtbRXFreq_3.Text = strRXFreq
                    rtbTXFreq_3.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_3.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_3.Text = strTXFreq
                    lblRXFreq_3.Text = strRXFreq
                Case 3
                    rtbTXFreq_4.Text = strTXFreq
                    rtbRXFreq_4.Text = strRXFreq
                    rtbTXFreq_4.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_4.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_4.Text = strTXFreq
                    lblRXFreq_4.Text = strRXFreq
                Case 4
                    rtbTXFreq_5.Text = strTXFreq
                    rtbRXFreq_5.Text = strRXFreq
                    rtbTXFreq_5.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_5.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_5.Text = strTXFreq
                    lblRXFreq_5.Text = strRXFreq
                Case 5
                    rtbTXFreq_6.Text = strTXFreq
                    rtbRXFreq_6.Text = strRXFreq
                    rtbTXFreq_6.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_6.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_6.Text = strTXFreq
                    lblRXFreq_6.Text = strRXFreq
                Case 6
                    rtbTXFreq_7.Text = strTXFreq
                    rtbRXFreq_7.Text = strRXFreq
                    rtbTXFreq_7.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_7.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_7.Text = strTXFreq
                    lblRXFreq_7.Text = strRXFreq
                Case 7
                    rtbTXFreq_8.Text = strTXFreq
                    rtbRXFreq_8.Text = strRXFreq
                    rtbTXFreq_8.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_8.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_8.Text = strTXFreq
                    lblRXFreq_8.Text = strRXFreq
            End Select

            ' Add select chan data to list
            cmbSelectChan.Items.Add(("Channel " & (loopindex + 1) & "    TX:   " & strTXFreq & " MHz,    RX:  " & strRXFreq & " MHz"))
            ' Entries are added in loop order, so list positions 0 to 7 are channels 1 to 8.
            cmbSelectChan2.Items.Add(("Channel " & (loopindex + 1) & "    TX:   " & strTXFreq & " MHz,    RX:  " & strRXFreq & " MHz"))

        Next loopindex

        ' This entry lands at position 8, after the eight channels.
        cmbSelectChan.Items.Add(("Channel Controlled by Hardware"))
        cmbSelectChan2.Items.Add(("Channel Controlled by Hardware"))


        ' LOWER ALIGNMENT FREQ
        strTemp = RadioData.ReadOnlys.RADFRQL
        ' The MHz value times 100000 gives units of 10 Hz, plus an offset of 75. Division by 625
        ' tests a 6.25 kHz raster and by 500 a 5 kHz raster. For "150.00625", llVal is 15000700,
        ' rem625 is 75 and rem500 is 200, so the 6.25 kHz branch is taken. For "136", both
        ' remainders are 75, and a tie goes to the 5 kHz branch.
        llVal = Val(strTemp) * 1000 * 100 + 75
        steps625 = llVal \ 625
        steps500 = llVal \ 500
        rem625 = llVal - steps625 * 625
        rem500 = llVal - steps500 * 500
        If (rem625 < rem500) Then
            ' Dividing kHz by 6.25 and rounding gives the nearest step count; 150.00625 gives
            ' 24001 steps. Multiplying back by 6.25/1000 returns MHz. Math.Round sends exact
            ' halves to the even step.
            alignFreq = System.Math.Round(Val(strTemp) * 1000 / 6.25, 0)
            ' round to nearest step
            alignFreq = alignFreq * 6.25 / 1000
        Else
            alignFreq = System.Math.Round(Val(strTemp) * 1000 / 5, 0)
            ' round to nearest step
            alignFreq = alignFreq * 5 / 1000
        End If

        ' Five decimals are enough to show a 6.25 kHz step, for example 150.00625.
        cmbSelectChan.Items.Add(("Lower Edge Alignment Frequency " & (Format(alignFreq, "###.00000")) & " MHz"))
        cmbSelectChan2.Items.Add(("Lower Edge Alignment Frequency " & (Format(alignFreq, "###.00000")) & " MHz"))


        ' UPPER ALIGNMENT FREQ
        strTemp = RadioData.ReadOnlys.RADFRQH
        ' The upper edge repeats the lower-edge arithmetic on RADFRQH. Both blocks must change
        ' together to keep the two edges on the same rules.
        llVal = Val(strTemp) * 1000 * 100 + 75
        steps625 = llVal \ 625
        steps500 = llVal \ 500
        rem625 = llVal - steps625 * 625
        rem500 = llVal - steps500 * 500
        If (rem625 < rem500) Then
            alignFreq = System.Math.Round(Val(strTemp) * 1000 / 6.25, 0)
            ' round to nearest step
            alignFreq = alignFreq * 6.25 / 1000
        Else
            alignFreq = System.Math.Round(Val(strTemp) * 1000 / 5, 0)
            ' round to nearest step
            alignFreq = alignFreq * 5 / 1000
        End If

        cmbSelectChan.Items.Add(("Upper Edge Alignment Frequency " & (Format(alignFreq, "###.00000")) & " MHz"))
        cmbSelectChan2.Items.Add(("Upper Edge Alignment Frequency " & (Format(alignFreq, "###.00000")) & " MHz"))

        ' The limits are divided by 1000000 and shown with default number formatting, so 136000000
        ' displays as 136.
        lblFreqRange.Text = RadioData.ReadOnlys.FREQLOWLIM / 1000000 & " - " & RadioData.ReadOnlys.FREQHILIM / 1000000 & " MHz"

        ' The range is appended to the shared FreqToolTipText field, which is not reset here, so
        ' any earlier text stays in front of it.
        FreqToolTipText = FreqToolTipText & lblFreqRange.Text

        ToolTip1.SetToolTip(rtbTXFreq_1, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_1, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_2, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_2, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_3, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_3, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_4, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_4, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_5, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_5, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_6, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_6, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_7, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_7, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_8, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_8, FreqToolTipText)

        ' Setting Text to the exact string of the hardware entry makes that item the visible
        ' choice in both lists.
        cmbSelectChan.Text = "Channel Controlled by Hardware"
        cmbSelectChan2.Text = "Channel Controlled by Hardware"

        ' UpdateRNET runs only after FreqCh and both lists are filled. An earlier error skips it
        ' entirely.
        UpdateRNET()

        Exit Sub

ErrHandler:
        ' After this message, the remaining list entries, tooltips and the UpdateRNET call are all
        ' skipped.
        MsgBox("Error Loading Frequency Data.", vbOKOnly, "Frequency Data Error")
        Exit Sub
    End Sub

End Class
