' Prints a one-page summary of the device settings shown on the form, and handles typing in the TX
' and RX frequency boxes for channels 1 to 3. The print handler reads only label texts, so the
' printout shows whatever the labels hold when printing starts. Each frequency box runs Enter,
' then KeyPress for each key, then Leave. Enter stores the channel in ChanIndex and the box text
' in OldValue. KeyPress passes the key to EnterFreq and copies the box into its lblTXFreq_n or
' lblRXFreq_n label, and Leave checks the text against OldValue before copying it again.
Option Explicit On



Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Print"

    ''' <summary>
    ''' Every row starts at the same left edge of 10, and y moves down 15 per row and 30 before each
    ''' new section, which leaves one blank row as a gap. Only one page is produced because
    ''' e.HasMorePages is never set, so the whole summary has to fit on that page.
    ''' </summary>
    Private Sub document_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docToPrint.PrintPage
        ' Courier New is monospaced, which is what lets the Space padding below line values up in
        ' columns. The three fonts differ only in style: bold for section titles, underline for
        ' column headings and regular for rows.
        Dim fHead As Font = New Font("Courier New", 10, FontStyle.Underline)
        Dim fBold As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim f As Font = New Font("Courier New", 10, FontStyle.Regular)
        ' Height of the first row on the page.
        Dim y As Integer = 30


        ' Section titles come from the group box captions, upper-cased, so renaming a group box
        ' changes the printed heading.
        e.Graphics.DrawString(UCase(GroupBox3.Text), fBold, Brushes.Black, 10, y)                                                       'Information
        y = y + 15
        ' Each caption is padded to 28 characters before its value so that all values start in the
        ' same column. For "Model:", which is 6 characters, Space(22) is added. Space throws an
        ' ArgumentException for a negative count, so a caption longer than 28 characters stops the
        ' print.
        e.Graphics.DrawString("Model:" & Space(28 - Len("Model:")) & lblModel2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString("Serial Number:" & Space(28 - Len("Serial Number:")) & lblSN2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblFreqRange2.Text & Space(28 - Len(lblFreqRange2.Text)) & lblFreqRange.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblConnector2.Text & Space(28 - Len(lblConnector2.Text)) & lblConnector.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblIFBandwidth2.Text & Space(28 - Len(lblIFBandwidth2.Text)) & lblIFBandwidth.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblMaxPow2.Text & Space(28 - Len(lblMaxPow2.Text)) & lblMaxPow.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblSupplyVolts2.Text & Space(28 - Len(lblSupplyVolts2.Text)) & lblSupplyVolts.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblFirmware2.Text & Space(28 - Len(lblFirmware2.Text)) & lblFirmware.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblBuild2.Text & Space(28 - Len(lblBuild2.Text)) & lblBuild.Text, f, Brushes.Black, 10, y)

        y = y + 30
        e.Graphics.DrawString(UCase(GroupBox18.Text), fBold, Brushes.Black, 10, y)                                                          'Frequencies
        y = y + 15
        ' Column headings for the frequency table are placed by x coordinate at 10, 165 and 285
        ' rather than by padding.
        e.Graphics.DrawString(Label72.Text, fHead, Brushes.Black, 10, y)
        e.Graphics.DrawString(Label70.Text, fHead, Brushes.Black, 165, y)
        e.Graphics.DrawString(Label71.Text, fHead, Brushes.Black, 285, y)

        y = y + 15
        ' Table rows use 14-character padding. The channel caption and the TX value are each
        ' padded to 14, so the RX value starts at character 28 of the line. Any text over 14
        ' characters makes Space throw.
        e.Graphics.DrawString(lblFrCh1.Text & Space(14 - Len(lblFrCh1.Text)) & lblTXFreq_1.Text & Space(14 - Len(lblTXFreq_1.Text)) & lblRXFreq_1.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblFrCh2.Text & Space(14 - Len(lblFrCh2.Text)) & lblTXFreq_2.Text & Space(14 - Len(lblTXFreq_2.Text)) & lblRXFreq_2.Text, f, Brushes.Black, 10, y)

        ' With RNET_Enabled True only channels 1 and 2 are printed, and rows 3 to 8 appear only
        ' when it is False.
        If RNET_Enabled = False Then
            y = y + 15
            e.Graphics.DrawString(lblFrCh3.Text & Space(14 - Len(lblFrCh3.Text)) & lblTXFreq_3.Text & Space(14 - Len(lblTXFreq_3.Text)) & lblRXFreq_3.Text, f, Brushes.Black, 10, y)
            y = y + 15
            e.Graphics.DrawString(lblFrCh4.Text & Space(14 - Len(lblFrCh4.Text)) & lblTXFreq_4.Text & Space(14 - Len(lblTXFreq_4.Text)) & lblRXFreq_4.Text, f, Brushes.Black, 10, y)

            y = y + 15
            e.Graphics.DrawString(lblFrCh5.Text & Space(14 - Len(lblFrCh5.Text)) & lblTXFreq_5.Text & Space(14 - Len(lblTXFreq_5.Text)) & lblRXFreq_5.Text, f, Brushes.Black, 10, y)
            y = y + 15
            e.Graphics.DrawString(lblFrCh6.Text & Space(14 - Len(lblFrCh6.Text)) & lblTXFreq_6.Text & Space(14 - Len(lblTXFreq_6.Text)) & lblRXFreq_6.Text, f, Brushes.Black, 10, y)

            y = y + 15
            e.Graphics.DrawString(lblFrCh7.Text & Space(14 - Len(lblFrCh7.Text)) & lblTXFreq_7.Text & Space(14 - Len(lblTXFreq_7.Text)) & lblRXFreq_7.Text, f, Brushes.Black, 10, y)
            y = y + 15
            e.Graphics.DrawString(lblFrCh8.Text & Space(14 - Len(lblFrCh8.Text)) & lblTXFreq_8.Text & Space(14 - Len(lblTXFreq_8.Text)) & lblRXFreq_8.Text, f, Brushes.Black, 10, y)
        End If

        y = y + 30
        e.Graphics.DrawString(UCase(GroupBox2.Text), fBold, Brushes.Black, 10, y)                                                           'System Options
        y = y + 15
        e.Graphics.DrawString(lblMicMute2.Text & Space(28 - Len(lblMicMute2.Text)) & lblMicMute.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblTXPreEmph2.Text & Space(28 - Len(lblTXPreEmph2.Text)) & lblTXPreEmph.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblRXDeEmph2.Text & Space(28 - Len(lblRXDeEmph2.Text)) & lblRXDeEmph.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(BCLO_2.Text & Space(28 - Len(BCLO_2.Text)) & BCLO_.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblSqEn2.Text & Space(28 - Len(lblSqEn2.Text)) & lblSqEn.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblCarDetPolOut2.Text & Space(28 - Len(lblCarDetPolOut2.Text)) & lblCarDetPolOut.Text, f, Brushes.Black, 10, y)
        If lblTXTimer.Text = "Off" Then
            y = y + 15
            e.Graphics.DrawString(lblTXTimer2.Text & Space(28 - Len(lblTXTimer2.Text)) & lblTXTimer.Text, f, Brushes.Black, 10, y)
        Else
            y = y + 15
            e.Graphics.DrawString(lblTXTimer2.Text & Space(28 - Len(lblTXTimer2.Text)) & lblTXTimer.Text, f, Brushes.Black, 10, y)
        End If
        y = y + 15
        e.Graphics.DrawString(lblMonInputPol2.Text & Space(28 - Len(lblMonInputPol2.Text)) & lblMonInputPol.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblMicGain2.Text & Space(28 - Len(lblMicGain2.Text)) & lblMicGain.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblAPASidetone2.Text & Space(28 - Len(lblAPASidetone2.Text)) & lblAPASidetone.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblRX_Desc_Coup2.Text & Space(28 - Len(lblRX_Desc_Coup2.Text)) & lblRX_Desc_Coup.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblHPF2.Text & Space(28 - Len(lblHPF2.Text)) & lblHPF.Text, f, Brushes.Black, 10, y)

        y = y + 30
        ' The R-NET block has no heading row. It follows a 30-unit gap and starts straight with
        ' its first setting.
        e.Graphics.DrawString(lblRNET2.Text & Space(28 - Len(lblRNET2.Text)) & lblRNET.Text, f, Brushes.Black, 10, y)                                                       'R-NET
        y = y + 15
        e.Graphics.DrawString(lblPTT_Pol2.Text & Space(28 - Len(lblPTT_Pol2.Text)) & lblPTT_Pol.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblCTSPol2.Text & Space(28 - Len(lblCTSPol2.Text)) & lblCTSPol.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblGreenLed2.Text & Space(28 - Len(lblGreenLed2.Text)) & lblGreenLed.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblRedLed2.Text & Space(28 - Len(lblRedLed2.Text)) & lblRedLed.Text, f, Brushes.Black, 10, y)

        y = y + 30
        ' In this block the caption comes from the control ending in 3 and the value from the one
        ' ending in 2. In the sections above, as with lblFreqRange2 and lblFreqRange, the control
        ' ending in 2 holds the caption.
        e.Graphics.DrawString(lblTXGN3.Text & Space(28 - Len(lblTXGN3.Text)) & lblTXGN2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblRXGN3.Text & Space(28 - Len(lblRXGN3.Text)) & lblRXGN2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblHiSq3.Text & Space(28 - Len(lblHiSq3.Text)) & lblHiSq2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblLoSqSet3.Text & Space(28 - Len(lblLoSqSet3.Text)) & lblLoSqSet2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblTXFreq3.Text & Space(28 - Len(lblTXFreq3.Text)) & lblTXFreq2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblRXFreq3.Text & Space(28 - Len(lblRXFreq3.Text)) & lblRXFreq2.Text, f, Brushes.Black, 10, y)
        y = y + 15
        e.Graphics.DrawString(lblAudPAGN3.Text & Space(28 - Len(lblAudPAGN3.Text)) & lblAudPAGN2.Text, f, Brushes.Black, 10, y)


        y = y + 30
        ' The per-channel table prints four channels across, with row captions at x 10 and each
        ' value 25 to the right of its heading (120/145, 240/265, 360/385, 475/500).
        e.Graphics.DrawString(gbSumPerChVal.Text, fBold, Brushes.Black, 10, y)                                                          'Per Channel Settings
        y = y + 15
        e.Graphics.DrawString(lblPerChVal1.Text, fHead, Brushes.Black, 120, y)
        e.Graphics.DrawString(lblPerChVal2.Text, fHead, Brushes.Black, 240, y)
        ' Columns 3 and 4 are left out when RNET_Enabled is True, matching the two-channel
        ' frequency list above.
        If RNET_Enabled = False Then e.Graphics.DrawString(lblPerChVal3.Text, fHead, Brushes.Black, 360, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblPerChVal4.Text, fHead, Brushes.Black, 475, y)
        y = y + 15
        e.Graphics.DrawString(lblDevCh.Text, f, Brushes.Black, 10, y)
        e.Graphics.DrawString(lblDevCh1.Text, f, Brushes.Black, 145, y)
        e.Graphics.DrawString(lblDevCh2.Text, f, Brushes.Black, 265, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblDevCh3.Text, f, Brushes.Black, 385, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblDevCh4.Text, f, Brushes.Black, 500, y)
        y = y + 15
        e.Graphics.DrawString(lblMODBALCh.Text, f, Brushes.Black, 10, y)
        e.Graphics.DrawString(lblMODBALCh1.Text, f, Brushes.Black, 145, y)
        e.Graphics.DrawString(lblMODBALCh2.Text, f, Brushes.Black, 265, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblMODBALCh3.Text, f, Brushes.Black, 385, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblMODBALCh4.Text, f, Brushes.Black, 500, y)
        y = y + 15
        e.Graphics.DrawString(lblPWRLCh0.Text, f, Brushes.Black, 10, y)
        e.Graphics.DrawString(lblPWRLCh1.Text, f, Brushes.Black, 145, y)
        e.Graphics.DrawString(lblPWRLCh2.Text, f, Brushes.Black, 265, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblPWRLCh3.Text, f, Brushes.Black, 385, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblPWRLCh4.Text, f, Brushes.Black, 500, y)
        y = y + 15
        e.Graphics.DrawString(lblPWRHCh.Text, f, Brushes.Black, 10, y)
        e.Graphics.DrawString(lblPWRHCh1.Text, f, Brushes.Black, 145, y)
        e.Graphics.DrawString(lblPWRHCh2.Text, f, Brushes.Black, 265, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblPWRHCh3.Text, f, Brushes.Black, 385, y)
        If RNET_Enabled = False Then e.Graphics.DrawString(lblPWRHCh4.Text, f, Brushes.Black, 500, y)

        ' The group for channels 5 to 8 reuses the row captions of the first group (lblDevCh,
        ' lblMODBALCh, lblPWRLCh0 and lblPWRHCh). It is skipped entirely when RNET_Enabled is
        ' True.
        If RNET_Enabled = False Then
            y = y + 30
            e.Graphics.DrawString(lblPerChVal5.Text, fHead, Brushes.Black, 120, y)
            e.Graphics.DrawString(lblPerChVal6.Text, fHead, Brushes.Black, 240, y)
            e.Graphics.DrawString(lblPerChVal7.Text, fHead, Brushes.Black, 360, y)
            e.Graphics.DrawString(lblPerChVal8.Text, fHead, Brushes.Black, 475, y)
            y = y + 15
            e.Graphics.DrawString(lblDevCh.Text, f, Brushes.Black, 10, y)
            e.Graphics.DrawString(lblDevCh5.Text, f, Brushes.Black, 145, y)
            e.Graphics.DrawString(lblDevCh6.Text, f, Brushes.Black, 265, y)
            e.Graphics.DrawString(lblDevCh7.Text, f, Brushes.Black, 385, y)
            e.Graphics.DrawString(lblDevCh8.Text, f, Brushes.Black, 500, y)
            y = y + 15
            e.Graphics.DrawString(lblMODBALCh.Text, f, Brushes.Black, 10, y)
            e.Graphics.DrawString(lblMODBALCh5.Text, f, Brushes.Black, 145, y)
            e.Graphics.DrawString(lblMODBALCh6.Text, f, Brushes.Black, 265, y)
            e.Graphics.DrawString(lblMODBALCh7.Text, f, Brushes.Black, 385, y)
            e.Graphics.DrawString(lblMODBALCh8.Text, f, Brushes.Black, 500, y)
            y = y + 15
            e.Graphics.DrawString(lblPWRLCh0.Text, f, Brushes.Black, 10, y)
            e.Graphics.DrawString(lblPWRLCh5.Text, f, Brushes.Black, 145, y)
            e.Graphics.DrawString(lblPWRLCh6.Text, f, Brushes.Black, 265, y)
            e.Graphics.DrawString(lblPWRLCh7.Text, f, Brushes.Black, 385, y)
            e.Graphics.DrawString(lblPWRLCh8.Text, f, Brushes.Black, 500, y)
            y = y + 15
            e.Graphics.DrawString(lblPWRHCh.Text, f, Brushes.Black, 10, y)
            e.Graphics.DrawString(lblPWRHCh5.Text, f, Brushes.Black, 145, y)
            e.Graphics.DrawString(lblPWRHCh6.Text, f, Brushes.Black, 265, y)
            e.Graphics.DrawString(lblPWRHCh7.Text, f, Brushes.Black, 385, y)
            e.Graphics.DrawString(lblPWRHCh8.Text, f, Brushes.Black, 500, y)
        End If
        ' New fonts are created on every PrintPage call, so they are released here. Brushes.Black
        ' is a shared system brush and is not disposed.
        fHead.Dispose() : fBold.Dispose() : f.Dispose()

    End Sub

#End Region

#Region "RF Frequency Setting"

    '-------------------------------------------------------------------------------------------

    Private Sub txtRFFreq_Leave(ByRef sender As Object, ByRef e As System.EventArgs)
        ' Shared Leave logic called from the frequency boxes' Leave handlers. If the box text
        ' differs from OldValue, captured when the box was entered, the text is put back to
        ' OldValue. The box therefore holds whatever OldValue contains at the moment focus leaves.
        If Not OldValue = sender.Text Then sender.Text = OldValue
        ' Alignment is set again after the text may have been replaced, which keeps the box
        ' centred.
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub


    Private Sub rtbTXFreq_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_1.Enter
        ' Channel number of the box now in focus. It stays set until another frequency box is
        ' entered.
        ChanIndex = 1
        ' Snapshot of the text on entry, which txtRFFreq_Leave compares against when focus leaves.
        OldValue = sender.Text

    End Sub

    Private Sub rtbTXFreq_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_1.KeyPress
        ' EnterFreq receives the key event, TX for the transmit side, and the box itself. KeyPress
        ' fires before the control inserts the typed character, if it does. The label copy below
        ' therefore shows the text after EnterFreq but without that character, and the Leave
        ' handler copies again to bring the label up to date.
        EnterFreq(e, TX, sender)
        rtbTXFreq_1.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_1.Text = rtbTXFreq_1.Text

    End Sub

    Private Sub rtbTXFreq_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_1.Leave
        txtRFFreq_Leave(sender, e)
        ' The copy is taken after txtRFFreq_Leave, so the label read by the printout shows the
        ' box's final text.
        lblTXFreq_1.Text = rtbTXFreq_1.Text

    End Sub

    '--

    Private Sub rtbRXFreq_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_1.Enter
        ' Receive box of channel 1. It follows the same pattern as the TX box and stores its text
        ' in the same shared OldValue.
        ChanIndex = 1
        OldValue = sender.Text

    End Sub

    Private Sub rtbRXFreq_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_1.KeyPress
        ' RX tells EnterFreq this key belongs to the receive frequency.
        EnterFreq(e, RX, sender)
        rtbRXFreq_1.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_1.Text = rtbRXFreq_1.Text

    End Sub

    Private Sub rtbRXFreq_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_1.Leave
        txtRFFreq_Leave(sender, e)
        ' Keeps lblRXFreq_1, used in the printed frequency table, in step with the box after any
        ' revert.
        lblRXFreq_1.Text = rtbRXFreq_1.Text

    End Sub

    '--

    Private Sub rtbTXFreq_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_2.Enter
        ' Channel 2 TX box, with the same Enter, KeyPress and Leave pattern as channel 1 and
        ' ChanIndex set to 2.
        ChanIndex = 2
        OldValue = sender.Text

    End Sub

    Private Sub rtbTXFreq_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_2.KeyPress
        EnterFreq(e, TX, sender)
        rtbTXFreq_2.SelectionAlignment = HorizontalAlignment.Center
        ' lblTXFreq_2 is what the printout draws in the TX column for channel 2.
        lblTXFreq_2.Text = rtbTXFreq_2.Text

    End Sub

    Private Sub rtbTXFreq_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_2.Leave
        txtRFFreq_Leave(sender, e)
        ' Taken after the possible revert to OldValue, so the label and the box match when focus
        ' moves on.
        lblTXFreq_2.Text = rtbTXFreq_2.Text

    End Sub

    '--
    Private Sub rtbRXFreq_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_2.Enter
        ' Channel 2 RX box. Entering it overwrites ChanIndex and OldValue left by any other box.
        ChanIndex = 2
        OldValue = sender.Text

    End Sub

    Private Sub rtbRXFreq_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_2.KeyPress
        EnterFreq(e, RX, sender)
        rtbRXFreq_2.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_2.Text = rtbRXFreq_2.Text

    End Sub

    Private Sub rtbRXFreq_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_2.Leave
        txtRFFreq_Leave(sender, e)
        lblRXFreq_2.Text = rtbRXFreq_2.Text

    End Sub


    '--

    Private Sub rtbTXFreq_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_3.Enter
        ' Channel 3 TX box, with ChanIndex set to 3.
        ChanIndex = 3
        OldValue = sender.Text

    End Sub

    Private Sub rtbTXFreq_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_3.KeyPress
        EnterFreq(e, TX, sender)
        rtbTXFreq_3.SelectionAlignment = HorizontalAlignment.Center
        ' lblTXFreq_3 is printed only when RNET_Enabled is False, though typing here always
        ' updates it.
        lblTXFreq_3.Text = rtbTXFreq_3.Text

    End Sub

    Private Sub rtbTXFreq_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_3.Leave
        txtRFFreq_Leave(sender, e)
        lblTXFreq_3.Text = rtbTXFreq_3.Text

    End Sub

    '--

    Private Sub rtbRXFreq_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_3.Enter
        ' Channel 3 RX box, with ChanIndex set to 3 as for its TX box.
        ChanIndex = 3
        OldValue = sender.Text

    End Sub

    Private Sub rtbRXFreq_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_3.KeyPress
        EnterFreq(e, RX, sender)
        rtbRXFreq_3.SelectionAlignment = HorizontalAlignment.Center
        ' lblRXFreq_3 appears in the printout only when RNET_Enabled is False.
        lblRXFreq_3.Text = rtbRXFreq_3.Text

    End Sub

#End Region

End Class
