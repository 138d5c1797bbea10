Imports System.IO
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "SPI-20 TEST / EDGE ALIGN"
    ''' <summary>
    ''' Called whenever the SPI-20 is disabled in order to allow for freq/power changes
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EdgeAlignEnable()
        ' The deviation balance panel stays disabled until EdgeAlignDisable has re-sent every
        ' value and turns it back on.
        tlpDevBal.Enabled = False
    End Sub

    ''' <summary>
    ''' Called whenever the SPI-20 is enabled in order to check for freq/power changes
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EdgeAlignDisable()
        UpdateCOMNLOPWR()               'Edge Align, Dev. Bal
        UpdateCOMNHIPWR()               'Edge Align, Dev. Bal
        UpdateAudPAGN()                      'Edge Align, Dev. Bal
        UpdateTXGN()                    'Edge Align, Dev. Bal
        UpdateRXGN()                    'Edge Align, Dev. Bal
        UpdateHiSq()                    'Edge Align, Dev. Bal
        UpdateLoSqSet()                 'Edge Align, Dev. Bal
        UpdateTXFreq()
        ' RX frequency is re-sent only when bit value 1024 of ChangesMade is set; all the other
        ' values are re-sent every time.
        If ((ChangesMade And 1024) = 1024) Then
            UpdateRXFreq()
        End If
        UpdateADEVH()      'Edge Align, Dev. Bal
        UpdateADEVL()      'Edge Align, Dev. Bal
        UpdateAbalH()
        UpdateAbalL()
        ' The panel is re-enabled only after every value above has been sent, so no value can be
        ' edited while the radio is being updated.
        tlpDevBal.Enabled = True
    End Sub

    ''' <summary>
    ''' Called whenever the TX/RX button is pressed
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmdTX_RX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTX_RX.Click
        If tcMainIndex = 3 Then
            If tcAlign.SelectedIndex = 1 Then
                ' TX/RX state is kept only in the button caption. Every handler compares it
                ' against "Receiving" and "Transmitting", so those exact strings must stay the
                ' same everywhere.
                If cmdTX_RX.Text = "Receiving" Then
                    ' BEFORE WE GO INTO TX MODE, ERROR TRAP SO WE CAN NOT SET LEVEL FOR POWER PWR FREQ = "UNDEFINED"
                    If cmbPwrTblFreq.Text = "Not Selected or Add" Or cmbPwrTblPwrLvl.Text = "Not Selected or Add" Then
                        ' With no frequency or power level chosen, the radio stays in receive and
                        ' the caption is left unchanged.
                        MsgBox("No Frequency or Power Level Selected!", MsgBoxStyle.OkOnly, "Setup Error")
                    Else
                        ' ENABLE POWER ADJUST POT ON THE SCREEN
                        hsPwrTblPot.Enabled = True
                        ' SELECT A TEMPORARY EDGE AND CHANNEL FOR CONFIGURING THE POWER TABLES.
                        ' DOES NOT INFLUENCE THE SELECTED CHANNEL OR EDGE ON THE TEST PC.
                        ' IF WE ARE IN A DIFFERENT CHANNEL OR EDGE THAN TO CONFIGURE, GO TO CHANNEL 1 EDGE A
                        If TempRamChan = 0 Then
                            ' Channel 1 edge A is selected only once. Setting TempRamChan to 1
                            ' makes later TX presses skip this command.
                            SendChar("*21" & vbCr, 1000)
                            TempRamChan = 1
                        End If
                        ' SET TX FREQUENCY
                        If SendCmd("*09" & PwrTblFreq(cmbPwrTblFreq.SelectedIndex) & "t" & vbCr, 16, 1, 1) = False Then MsgBox("Frequency command not accepted", MsgBoxStyle.OkOnly, "Programming Error")
                        ' SET TX PARAGON
                        SendChar("*13" & vbCr, 100)
                        ' SCREEN POT SETUP (TEMPORARY)
                        SendChar("*46" & formattedHexInt(CInt(rtbPwrTblPot.Text), 2) & vbCr, 1000)
                        ' This runs even if the frequency command was rejected, because a
                        ' rejection only shows a message.
                        cmdTX_RX.BackColor = SystemColors.ButtonHighlight
                        cmdTX_RX.Text = "Transmitting"
                        ' DISABLE TX FREQ AND PWR BOX WHILE TRANSMITTING
                        cmbPwrTblFreq.Enabled = False
                        ' The frequency and power boxes are locked while transmitting so their
                        ' selected indexes cannot change under an active transmission. They are
                        ' re-enabled when returning to receive.
                        cmbPwrTblPwrLvl.Enabled = False
                    End If
                Else
                    ' DISABLE ADJPOT AND GO BACK TO RECEIVING MODE
                    hsPwrTblPot.Enabled = False
                    ' The adjust pot is disabled before the radio returns to receive.
                    SendChar("*14" & vbCr, 1000)
                    SetBackgroundColor(cmdTX_RX)
                    cmdTX_RX.Text = "Receiving"
                    ' ENABLE TX FREQ AND PWR BOX AFTER TRANSMITTING
                    cmbPwrTblFreq.Enabled = True
                    cmbPwrTblPwrLvl.Enabled = True
                End If
                ' RESET THE CURSOR TO NOTHING
                Me.Cursor = Cursors.Default
            Else
                ' THIS IS FOR THE SPI-20 IF WE ARE NOT IN THE POWER TABLE SCREEN
                If cmdTX_RX.Text = "Receiving" Then
                    SendChar("*13" & vbCr, 1000)
                    cmdTX_RX.BackColor = SystemColors.ButtonHighlight
                    cmdTX_RX.Text = "Transmitting"
                Else
                    SendChar("*14" & vbCr, 1000)
                    ' The pot is also disabled here in case it was left enabled by the power table
                    ' screen.
                    hsPwrTblPot.Enabled = False
                    SetBackgroundColor(cmdTX_RX)
                    cmdTX_RX.Text = "Receiving"
                End If
                ' RESET THE CURSOR TO NOTHING
                Me.Cursor = Cursors.Default
            End If  ' if tcAlign.SelectedIndex = 1
        Else

            If cmdTX_RX.Text = "Receiving" Then
                SendChar("*13" & vbCr, 1000)
                cmdTX_RX.BackColor = SystemColors.ButtonHighlight
                cmdTX_RX.Text = "Transmitting"
            Else
                SendChar("*14" & vbCr, 1000)
                SetBackgroundColor(cmdTX_RX)
                cmdTX_RX.Text = "Receiving"
            End If
        End If
        ' RESET THE CURSOR TO NOTHING
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The argument is late bound. Any object passed must have BackColor, UseVisualStyleBackColor
    ''' and Refresh, or the call fails at run time.
    ''' </summary>
    Public Sub SetBackgroundColor(ByVal sender As Object)
        sender.BackColor = Control.DefaultBackColor
        ' This restores the themed look after BackColor was set to ButtonHighlight.
        sender.UseVisualStyleBackColor = True
        ' Redraws now so the color change shows at once.
        sender.Refresh()
    End Sub

    ''' <summary>
    ''' Called whenever the Monitor button is pressed
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmdMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMonitor.Click
        ' Transmit is always dropped first, so squelch is changed only while in receive.
        If cmdTX_RX.Text = "Transmitting" Then
            SendChar("*14" & vbCr, 1000)
            cmdTX_RX.Text = "Receiving"
            SetBackgroundColor(cmdTX_RX)
            hsPwrTblPot.Enabled = False
            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True
            Me.Cursor = Cursors.Default
            Me.Refresh()
        End If

        ' The caption holds the squelch state. Any caption other than these two does nothing.
        Select Case cmdMonitor.Text
            Case "Open Squelch"
                SendChar("*480" & vbCr, 5)          ' Turn off Audio Squelch
                SetBackgroundColor(cmdMonitor)
                cmdMonitor.Text = "Monitor"
            Case "Monitor"
                SendChar("*481" & vbCr, 5)          ' Turn on Audio Squelch
                cmdMonitor.BackColor = SystemColors.ButtonHighlight
                cmdMonitor.Text = "Open Squelch"
        End Select
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "EXITING"
    ''' <summary>
    ''' Called whenever the quit menu item is clicked
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        ' CLOSES PROGRAM
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called whenever the main form is closed - used for error trapping, to save current config, and to end the program
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'BEFORE WE EXIT PUT RADIO IN RECEIVE MODE INCASE WE EXIT WHILE WE ARE IN RECEIVE MODE
        If cmdTX_RX.Text = "Transmitting" Then
            ' The radio is returned to receive before any dialog is shown, even if closing is
            ' later cancelled.
            SendChar("*14" & vbCr, 1000)
            cmdTX_RX.Text = "Receiving"
            SetBackgroundColor(cmdTX_RX)
            hsPwrTblPot.Enabled = False
            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True
            Me.Cursor = Cursors.Default
            Me.Refresh()
        End If

        ' While Splash is set, initialization is not complete, so the form closes with no prompts
        ' and no saving.
        If Splash Then
            ' NO NEED TO SAVE ANY CONFIG IF WE HAVE NOT COMPLETE INITIALIZING
        Else        ' LEFT BLANK TO ALLOW TO EXIT PROGRAM
            ' IF WE HAVE CHANGES MOST LIKELY FROM A WRITE PROG THEN ASK IF WE REALLY WANT TO
            ' EXIT WITHOUT COMMITTING TO ROM
            If (ChangesMade <> 0) Then
                ' A nonzero ChangesMade means unsaved changes. They are committed only on OK, and
                ' any other answer goes on to the exit dialog.
                If ProgB4Exit.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'CALLS Confirm SUBROUTINE
                    CommitROM()                             'Main (form closing)
                End If
            End If
            ' OK saves the config and ends. Yes ends without saving. Any other answer cancels the
            ' close. End stops the program at once, so nothing after it runs.
            Dim RS As DialogResult = frmNormExit.ShowDialog()
            If RS = Windows.Forms.DialogResult.OK Then
                'CALLS MAIN SAVE CONFIG SUBROUTINE
                SaveCFG()                           'Main Menu (form closing)
                End
            ElseIf RS = Windows.Forms.DialogResult.Yes Then
                End
            Else
                ' IF NOT CLOSING PROG THEN MAKE SURE SERIAL PORT IS STILL OPEN
                If Not SerialPort1.IsOpen() Then
                    ' 1ST CHECK FOR INTERFACE CONNECTION
                    SetSerialPort()
                End If
                ' Keeps the form open. The serial port was reopened above if it had been closed.
                e.Cancel = True
            End If
        End If
    End Sub
#End Region

#Region "COMPORT MANAGEMENT"
    Public Sub CloseComPort()
        ' USED TO CLOSE COMPORT AND FLUSH BUFFER
        If SerialPort1.IsOpen Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            SerialPort1.Close()
            ' Waits 100 ms after closing so an immediate reopen does not find the port still being
            ' released.
            Threading.Thread.Sleep(100)
        End If
    End Sub
#End Region

#Region "CUSTOMER ID CONFIGURATION"
    Private Sub rtbCustID_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtbCustID.KeyPress
        ' Escape restores the value captured when the box was entered, and the key itself is
        ' suppressed.
        If (e.KeyChar = ChrW(Keys.Escape)) Then
            e.KeyChar = ""
            rtbCustID.Text = OldValue
        End If
    End Sub

    Private Sub rtbCustID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbCustID.Enter
        ' STORE OLD VALUE IN CASE ENTIRE OR PARTIAL CHARACTERS ARE DELETED
        OldValue = rtbCustID.Text
    End Sub
#End Region

#Region "SAVES USAGE DATA"
    Private Sub SaveUsgData()
        Dim FileNum As Integer
        ' The file number from FreeFile stays in use until FileClose releases it.
        FileNum = FreeFile()

        ' OPEN AND SAVE AS A REPORT NAMED USAGE DATA
        Dim sfd As New SaveFileDialog
        Me.Refresh()
        ' The default name is the program folder plus "usage", the serial number and ".csv". For
        ' example, serial 123 gives usage123.csv.
        sfd.FileName = My.Application.Info.DirectoryPath & "\usage" & lblSN2.Text & ".csv"
        sfd.Filter = "Comma Separated Value (*.csv)|*.csv"
        sfd.FilterIndex = 2
        ' No overwrite prompt is needed because an existing file is appended to, not replaced.
        sfd.OverwritePrompt = False

        If sfd.ShowDialog() = DialogResult.OK Then
            ' NOW THAT WE HAVE THE FILE NAME LETS SAVE IT TO A CSV FILE
            Dim FileToSaveTo As String
            FileToSaveTo = sfd.FileName
            If (File.Exists(FileToSaveTo)) Then
                ' OPEN TO APPEND AND ADD A LINE BEFORE STARTING
                ' TO ADD AT END OF PREVIOUS USAGE SEE LINE IN SUB "COLLECT CURRENT USAGE DATA"
                FileOpen(FileNum, FileToSaveTo, OpenMode.Append)
                ' A blank line separates this report from the one already in the file.
                PrintLine(FileNum, "")
            Else        ' NO NEED TO ADD A LINE SO WHEN NEW FILE SAVING OPEN
                ' Append mode also creates the file when it does not exist.
                FileOpen(FileNum, FileToSaveTo, OpenMode.Append)
            End If
            ' ADD THE TIME AND DATE
            PrintLine(FileNum, Today & "," & TimeOfDay)
            ' ADD THE MODEL AND S/N
            PrintLine(FileNum, "MODEL: " & lblModel2.Text)
            ' The rows that follow are label and value pairs, giving two CSV columns.
            PrintLine(FileNum, "SERIAL NUMBER: " & lblSN2.Text)
            ' ADD THE USAGE DATA - RADIO ON TIME
            PrintLine(FileNum, lblRadioOnTime2.Text & "," & lblRadioOnTime.Text)
            ' TOTAL TX TIME - THE TOTAL AMMOUNT OF TIME THAT THE RADIO SPENT IN TX MODE
            PrintLine(FileNum, lblTotal_TX_Time2.Text & "," & lblTotal_TX_Time.Text)
            ' NUMBER OF TX KEY UPS - THE NUMBER OF TIMES THE RADIO WENT INTO TX MODW
            PrintLine(FileNum, lblNumofPTTs2.Text & "," & lblNumofPTTs.Text)
            ' MAX TEMPERATURE - THE HIGHEST TEMPERATURE THE RADIO HAS EXPERIENCED
            PrintLine(FileNum, lblMaxTemp2.Text & "," & lblMaxTemp.Text)
            ' MIN TEMPERATURE - THE LOWEST TEMPERATURE THAT HAS BEEN EXPERIENCED
            PrintLine(FileNum, lblMinTemp2.Text & "," & lblMinTemp.Text)
            ' TIME OVER 75C - THE AMOUNT OF TIME AND THE NUMBER OF TIMES THE RADIO WAS OVER 75C
            PrintLine(FileNum, lblTimeOver752.Text & "," & lblTimeOver75.Text)
            ' TIME OVER FB+0C - THE AMOUNT OF TIME AND THE NUMBER OF TIMES THE RADIO WAS OVER FBTemp
            ' WHERE FBTEMP IS THE TEMPERATURE AT WHICH THE LAST ALIGNMENT OR MANUAL FB WAS PERFORMED
            PrintLine(FileNum, lblTimeOverFBTemp2.Text & "," & lblTimeOverFBTemp.Text)
            ' TIME OVER TEMP ACTION TABLE - THE AMOUNT OF TIME AND NUMBER OF TIMES THAT THE RADIO WAS
            ' ABOVE THE MINIMUM PA FOLDBACK TEMP IN THE MAIN CONFIG TABLE
            PrintLine(FileNum, lblTOT_Act2.Text & "," & lblTOT_Act.Text)
            ' RXSYN - THE AMOUNT OF TIME AND NUMBER OF TIMES THAT THE RX SYNTH WAS OUT OF LOCK
            PrintLine(FileNum, lblRXSynthOOL2.Text & "," & lblRXSynthOOL.Text)
            ' TXSYN - THE AMOUNT OF TIME AND NUMBER OF TIMES THAT THE TX SYNTH WAS OUT OF LOCK
            PrintLine(FileNum, lblTXSynthOOL2.Text & "," & lblTXSynthOOL.Text)
            FileClose(FileNum)
        End If
    End Sub
#End Region

#Region "PRINTS When REQUESTED"
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        'To use the print dialog control, you must
        'Drag the print control from the toolbox and add
        'a reference to it on your form.

        PrintDoc()
    End Sub

    Private Sub PrintDoc()
        'Shows the print dialog box and prints the document
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True
        ' The document is assigned before showing the dialog so the dialog edits the document's
        ' printer settings.
        PrintDialog1.Document = docToPrint
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            ' Printing happens only when the dialog returns OK.
            docToPrint.Print()
        End If
    End Sub
#End Region

End Class
