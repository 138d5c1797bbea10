' Sets up the main form at start-up and handles its two hidden key commands. frmMain_Load removes
' tab pages according to feature flags, sets the title and welcome text for the build variant,
' sizes the data arrays, configures the file dialogs and tooltips, and shows the splash panel. It
' then finds serial ports and restores or rewrites the saved port settings in rcps.ini under
' MyPath. When a port argument is given, it clicks cmdProgRadio itself to start programming.
' frmMain_KeyDown uses the shared Splash flag to choose between loading data from a file (splash
' showing) and reprogramming firmware (afterwards), sharing Reading, ReadFileOnly, Preload, inBuf,
' outBuf and RadioData with the rest of the form.
Imports System.Threading
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each range tooltip is built from the control's Tag, so every Tag must carry the text that
    ''' Range.ParseFieldMinMaxText reads.
    ''' </summary>
    Private Sub Load_Tool_Tips()
        ' The customer-ID field gets fixed text because its limits are not numeric; only the range
        ' fields that follow take their text from Tag.
        ToolTip1.SetToolTip(rtbCustID, "Allows customer name, ID number or unit ID number to be stored in radio memory")
        ' Each range field from here through the per-channel high-power fields needs a line here,
        ' and a Tag in the format the parser reads, or it shows no range tip.
        ToolTip1.SetToolTip(rtbTXGN, Range.ParseFieldMinMaxText(rtbTXGN.Tag))
        ToolTip1.SetToolTip(rtbRXGN, Range.ParseFieldMinMaxText(rtbRXGN.Tag))
        ToolTip1.SetToolTip(rtbHiSq, Range.ParseFieldMinMaxText(rtbHiSq.Tag))
        ToolTip1.SetToolTip(rtbLoSqSet, Range.ParseFieldMinMaxText(rtbLoSqSet.Tag))
        ToolTip1.SetToolTip(rtbTXFreq, Range.ParseFieldMinMaxText(rtbTXFreq.Tag))
        ToolTip1.SetToolTip(rtbRXFreq, Range.ParseFieldMinMaxText(rtbRXFreq.Tag))
        ToolTip1.SetToolTip(rtbAudPAGN, Range.ParseFieldMinMaxText(rtbAudPAGN.Tag))
        ToolTip1.SetToolTip(rtbADEVH, Range.ParseFieldMinMaxText(rtbADEVH.Tag))
        ToolTip1.SetToolTip(rtbADEVL, Range.ParseFieldMinMaxText(rtbADEVL.Tag))
        ToolTip1.SetToolTip(rtbABALH, Range.ParseFieldMinMaxText(rtbABALH.Tag))
        ToolTip1.SetToolTip(rtbABALL, Range.ParseFieldMinMaxText(rtbABALL.Tag))
        ToolTip1.SetToolTip(rtbCOMNLOPWR, Range.ParseFieldMinMaxText(rtbCOMNLOPWR.Tag))
        ToolTip1.SetToolTip(rtbCOMNHIPWR, Range.ParseFieldMinMaxText(rtbCOMNHIPWR.Tag))
        ToolTip1.SetToolTip(rtbDevCh1, Range.ParseFieldMinMaxText(rtbDevCh1.Tag))
        ToolTip1.SetToolTip(rtbDevCh2, Range.ParseFieldMinMaxText(rtbDevCh2.Tag))
        ToolTip1.SetToolTip(rtbDevCh3, Range.ParseFieldMinMaxText(rtbDevCh3.Tag))
        ToolTip1.SetToolTip(rtbDevCh4, Range.ParseFieldMinMaxText(rtbDevCh4.Tag))
        ToolTip1.SetToolTip(rtbDevCh5, Range.ParseFieldMinMaxText(rtbDevCh5.Tag))
        ToolTip1.SetToolTip(rtbDevCh6, Range.ParseFieldMinMaxText(rtbDevCh6.Tag))
        ToolTip1.SetToolTip(rtbDevCh7, Range.ParseFieldMinMaxText(rtbDevCh7.Tag))
        ToolTip1.SetToolTip(rtbDevCh8, Range.ParseFieldMinMaxText(rtbDevCh8.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh1, Range.ParseFieldMinMaxText(rtbMODBALCh1.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh2, Range.ParseFieldMinMaxText(rtbMODBALCh2.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh3, Range.ParseFieldMinMaxText(rtbMODBALCh3.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh4, Range.ParseFieldMinMaxText(rtbMODBALCh4.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh5, Range.ParseFieldMinMaxText(rtbMODBALCh5.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh6, Range.ParseFieldMinMaxText(rtbMODBALCh6.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh7, Range.ParseFieldMinMaxText(rtbMODBALCh7.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh8, Range.ParseFieldMinMaxText(rtbMODBALCh8.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh1, Range.ParseFieldMinMaxText(rtbPWRLCh1.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh2, Range.ParseFieldMinMaxText(rtbPWRLCh2.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh3, Range.ParseFieldMinMaxText(rtbPWRLCh3.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh4, Range.ParseFieldMinMaxText(rtbPWRLCh4.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh5, Range.ParseFieldMinMaxText(rtbPWRLCh5.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh6, Range.ParseFieldMinMaxText(rtbPWRLCh6.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh7, Range.ParseFieldMinMaxText(rtbPWRLCh7.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh8, Range.ParseFieldMinMaxText(rtbPWRLCh8.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh1, Range.ParseFieldMinMaxText(rtbPWRHCh1.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh2, Range.ParseFieldMinMaxText(rtbPWRHCh2.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh3, Range.ParseFieldMinMaxText(rtbPWRHCh3.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh4, Range.ParseFieldMinMaxText(rtbPWRHCh4.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh5, Range.ParseFieldMinMaxText(rtbPWRHCh5.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh6, Range.ParseFieldMinMaxText(rtbPWRHCh6.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh7, Range.ParseFieldMinMaxText(rtbPWRHCh7.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh8, Range.ParseFieldMinMaxText(rtbPWRHCh8.Tag))
        ' Both buttons of each option pair get identical text, so the tip appears whichever button
        ' the pointer is over; when the wording changes, both lines must be edited.
        ToolTip1.SetToolTip(rbHiLoPwr, "The A/B input will select between High and Low power, or between channels 1 and 2.")
        ToolTip1.SetToolTip(rbRNET, "The A/B input will select between High and Low power, or between channels 1 and 2.")
        ToolTip1.SetToolTip(rbTXPre, "TX Pre-Emphasis will select between having the TX audio input frequency response Pre-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbTXFlat, "TX Pre-Emphasis will select between having the TX audio input frequency response Pre-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbBCLO_On, "When ON, the radio will not transmit until the active channel is clear.")
        ToolTip1.SetToolTip(rbBCLO_Off, "When ON, the radio will not transmit until the active channel is clear.")
        ToolTip1.SetToolTip(rbRXDE, "RX De-Emphasis will select between having the RX audio output frequency response DE-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbRXFlat, "RX De-Emphasis will select between having the RX audio output frequency response DE-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbTXTimerOn, "When ON, the TX Timeout Timer will limit the length of the transmissions to the time programmed in the Time Out Time.")
        ToolTip1.SetToolTip(rbTXTimerOff, "When ON, the TX Timeout Timer will limit the length of the transmissions to the time programmed in the Time Out Time.")
        ' The 1 to 255 second limit is written into the text rather than taken from Tag, so it has
        ' to be edited by hand if the allowed range changes.
        ToolTip1.SetToolTip(rtbTXTimeOut, "The amount of time the radio will continuously transmit. (1 - 255 seconds)")
        ToolTip1.SetToolTip(rbDiscCoupAC, "Will select whether the receiver is AC or DC coupled.")
        ToolTip1.SetToolTip(rbDiscCoupDC, "Will select whether the receiver is AC or DC coupled.")
        ToolTip1.SetToolTip(rbPTT_Pol_Hi, "The Test Pin Input Logic Level selects between a high or low input level to cause the radio to transmit.")
        ToolTip1.SetToolTip(rbPTT_Pol_Lo, "The Test Pin Input Logic Level selects between a high or low input level to cause the radio to transmit.")
        ToolTip1.SetToolTip(cmdTX_RX, "Switches the radio between receive and transmit modes.")
        ToolTip1.SetToolTip(cmdMonitor, "Switches the radio between being Monitor and Open Squelch modes.")
        ToolTip1.SetToolTip(cmdClone, "Programs the radio with what is on the screens. This INCLUDES power settings and squelch settings.")
        ToolTip1.SetToolTip(cmdCommitROM, "Update Radio, programs the radio data into it's permanent memory.")
        ToolTip1.SetToolTip(cmdReadRadio, "Read Radio, discards any changes made from the last time the radio was read or updated" & vbCrLf &
                                          "and reads the permanent memory into the computer.")
    End Sub
   
    Private Sub ViewHelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewHelpToolStripMenuItem.Click
        OpenHelpFile()
    End Sub
    Private Sub OpenHelpFile()
        Dim startInfo As New System.Diagnostics.ProcessStartInfo
        startInfo.Verb = "Open"
        startInfo.WindowStyle = ProcessWindowStyle.Normal
        startInfo.UseShellExecute = True
        ' The PDF is named by a relative path, so it is resolved against the process's current
        ' directory, which need not be the program folder.
        System.Diagnostics.Process.Start("RCCR_programmer.pdf")
    End Sub

    Private Sub frmMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While the splash is showing, Alt+Shift+L loads data from a file. After that,
        ' Alt+Shift+F12 reprograms the firmware instead. KeyCode leaves the modifier bits out,
        ' which Mono's KeyValue keeps.
        If Not Splash Then
            ' Comparison binds tighter than And, so this reads as Alt and (KeyCode = F12) and
            ' Shift; with Boolean operands And is a plain logical and.
            If (e.Alt And e.KeyCode = Keys.F12 And e.Shift) Then
                ' Cancel or closing the box returns something other than Ok, which leaves the
                ' radio and the form untouched.
                Dim response As Integer = MsgBox("Warning! All custom programming and tune data will be lost!" & vbCrLf & "Press OK to continue, Cancel to quit.", MsgBoxStyle.OkCancel, "Re-program user data?")
                If response = MsgBoxResult.Ok Then
                    ' Refresh repaints the form at once, so the closed message box is gone from
                    ' the screen before the upgrade call starts.
                    Refresh()
                    Preload = True
                    UpgradeDsPIC33F()
                End If

            End If
        Else
            If (e.Alt And e.KeyCode = Keys.L And e.Shift) Then
                ' Both flags are set before ReadEEFile is called, so it sees them during the read.
                ' Reading is cleared once the form is filled, so changes on the tabs reach the radio.
                ReadFileOnly = True
                Reading = True
                If ReadEEFile() Then 'If we successfully complete the communication with the radio...
                    ' The bounds are inclusive at both ends; entries of inBuf outside
                    ' START_OF_DATA to END_OF_DATA keep whatever they held before.
                    For y As Integer = START_OF_DATA To END_OF_DATA
                        inBuf(y) = outBuf(y)
                    Next
                    ' InBuftoRadioData turns the copied buffer into RadioData, then
                    ' LoadMainFormData fills the tabs from RadioData, so this order must hold.
                    InBuftoRadioData(RadioData, inBuf)
                    LoadMainFormData()
                    MenuStrip1.Visible = True
                    ' In this path the Radio menu stays disabled even though the other menus
                    ' become visible.
                    RadioToolStripMenuItem.Enabled = False
                    TableLayoutPanel2.Visible = False
                    panSplash.Visible = False
                    tcMain.Visible = True
                    TableLayoutPanel2.BringToFront()
                    ' Leaving the splash, the window takes the main window's size from the designer.
                    ClientSize = New Size(765, 496)
                    ' With Splash now False, later Alt+Shift+L presses are ignored and
                    ' Alt+Shift+F12 becomes the active command.
                    Splash = False
                    Reading = False
                Else
                    ' The End statement that follows stops the whole application at once.
                    MsgBox("Error Reading Data. Program ending.")
                    End
                End If 'Error returned
            End If 'Keycommand
        End If
    End Sub

    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        Dim iniFileNum As Integer
        Dim Args() As String


        ' Element 0 is the program path, so Args(1) is the first user argument; with no arguments
        ' UBound is 0, the loop never runs and strarg keeps its earlier value.
        Args = Environment.GetCommandLineArgs()
        For kk As Integer = 1 To UBound(Args)
            If Args(1) <> "" Then
                strarg = Args(1)
            End If
        Next

        If debugEn = False Then
            ' Removing a page shifts every later page down one index, so page 7 is taken out
            ' before page 5; with eight pages, removing 5 first would leave only seven and
            ' TabPages(7) would throw.
            tcMain.Controls.Remove(tcMain.TabPages(7)) 
            pnlProgAll2.Visible = False

        End If

        If AlignExtrasEn = False Then
            ' Index 3 is removed before the Monaco branch removes 2 and then 1, for the same
            ' reason: each removal only shifts pages above it.
            tcAlign.Controls.Remove(tcAlign.TabPages(3))
        End If
        If UsageEn = False Then
            tcMain.Controls.Remove(tcMain.TabPages(5))
        End If


        'disable tabstops:
        cmdTX_RX.TabStop = False
        cmdMonitor.TabStop = False
        cmdClone.TabStop = False
        cmdCommitROM.TabStop = False
        cmdReadRadio.TabStop = False

        ' Only this variant drops alignment pages 1 and 2, disables every modulation-balance field
        ' and both audio-balance groups, and shows rbSQwPwrSvr_En.
        If Monaco = True Then
            tcAlign.Controls.Remove(tcAlign.TabPages(2))
            tcAlign.Controls.Remove(tcAlign.TabPages(1))
            rtbMODBALCh1.Enabled = False
            rtbMODBALCh2.Enabled = False
            rtbMODBALCh3.Enabled = False
            rtbMODBALCh4.Enabled = False
            rtbMODBALCh5.Enabled = False
            rtbMODBALCh6.Enabled = False

            rtbMODBALCh7.Enabled = False
            rtbMODBALCh8.Enabled = False
            gbABALL.Enabled = False
            gbABALH.Enabled = False

            If My.Application.Info.Version.MinorRevision > 0 Then
                Me.Text = Application.ProductName & " ver: " & Application.ProductVersion & " Beta"
            Else
                Me.Text = Application.ProductName & " ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
            End If

            lblWelcome.Text = "Welcome to the " & Application.CompanyName & " " & Application.ProductName &
                        vbCrLf & "programmer. Please have the unit turned" &
                        vbCrLf & "on to prepare for establishing a serial" &
                        vbCrLf & "link when we goto the next screen."
            rbSQwPwrSvr_En.Visible = True
        Else

            If My.Application.Info.Version.MinorRevision > 0 Then
                Me.Text = Application.ProductName & " ver: " & Application.ProductVersion & " Beta"
            Else
                Me.Text = Application.ProductName & " ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
            End If

            lblWelcome.Text = "Welcome to the " & Application.CompanyName & " " & Application.ProductName &
            vbCrLf & "TX Lock Detect Delay configuration programmer." &
            vbCrLf & "Please have the unit turned on and connected" &
            vbCrLf & "to the PC to prepare for establishing a serial" &
            vbCrLf & "link for programming."
            rbSQwPwrSvr_En.Visible = False
        End If


        CompLocation = "Anytown, Midstate"
        gbterminal.Visible = False


        ' The form opens at the smaller splash size; the Alt+Shift+L path in frmMain_KeyDown
        ' enlarges it when the main tabs appear.
        Size = New Size(781, 350)


        ' Show is called from inside Load so the form is on screen before port discovery and ini
        ' handling run.
        Show()


        TempRamChan = 0
        ChangesMade = 0

        ' For the matching company name ", Inc. " is inserted before the location; otherwise the
        ' location is appended directly and the old restore option is hidden.
        If Application.CompanyName = "Ralredor" Then
            lblcpyrt.Text = My.Application.Info.Copyright & " " & Application.CompanyName & ", Inc. " & CompLocation
        Else
            lblcpyrt.Text = My.Application.Info.Copyright & " " & Application.CompanyName & CompLocation
            rbOldRestore.Visible = False 'Hide old file type
        End If

        'Setup array sizes for data
        ReDim RadioData.ChanStruct(9, 18)
        ' ReDim takes upper bounds, so ChanStruct(9, 18) holds 10 by 19 elements and Buf(2048)
        ' holds 2049 bytes.
        ReDim DestRadio.Buf(2048)
        ReDim DestRadio.Future(12)

        ReDim RadioData.Hysteresis(4)

        currAlignmentData.Initialize()
        open_RDF_FileDialog.InitialDirectory = Application.StartupPath
        open_RDF_FileDialog.Filter = "Radio Data Files (*.cfg)|*.cfg"
        open_RDF_FileDialog.FilterIndex = 1
        Save_RDF_FileDialog.InitialDirectory = Application.StartupPath
        Save_RDF_FileDialog.Filter = "Radio Data Files (*.cfg)|*.cfg"
        Save_RDF_FileDialog.FilterIndex = 1

        open_HEXFileDialog.InitialDirectory = Application.StartupPath
        ' The hex dialog shares the config dialogs' label text but filters on *.hex.
        open_HEXFileDialog.Filter = "Radio Data Files (*.hex)|*.hex"
        open_HEXFileDialog.FilterIndex = 1


        Load_Tool_Tips()
        MenuStrip1.Visible = False
        panSplash.Visible = True
        panSplash.BringToFront()

        ' The branches below depend on comavail, cbComPorts and AvComPorts, which are read only
        ' after this call.
        FindPorts() 'Prep for communication with radio...

        cmdProgRadio.Focus()

        Try  'see if setup data folder exists, and if not, then create one
            ' Creating MyPath first means FileOpen below always has a folder in which to open or
            ' create rcps.ini.
            If Not Directory.Exists(MyPath) Then Directory.CreateDirectory(MyPath)
        Finally
        End Try

        If comavail Then


            ' Dir returns the file name when it exists and an empty string otherwise, so a
            ' non-zero length counts as true; the whole settings record is read in one binary
            ' FileGet.
            If Len(Dir(MyPath & "\rcps.ini", vbNormal)) Then 'if file exists read master setup data
                iniFileNum = FreeFile()
                FileOpen(iniFileNum, MyPath & "\rcps.ini", OpenMode.Binary, OpenAccess.Default)
                FileGet(iniFileNum, IniData)

                CurrComPort = IniData.CurrComPort
                ' RTrim strips the trailing spaces that the stored string fields carry back from
                ' the binary record.
                CurrFingerCode = RTrim(IniData.CurrFingerCode)
                ModelName = RTrim(IniData.ModelName)

                'Error trapping in case the system changes here or ini file is from a different PC
                If CurrComPort = 0 Or CurrComPort > 16 Then
                    FileClose(iniFileNum)
                    CurrComPort = Mid$(cbComPorts.Items(0), 5)  'parse comport number
                    CurrFingerCode = "ATE"
                    ModelName = "DTXP-X60"
                    iniFileNum = FreeFile()
                    FileOpen(iniFileNum, MyPath & "\rcps.ini", OpenMode.Binary, OpenAccess.Default)
                    IniData.CurrComPort = CurrComPort
                    IniData.CurrFingerCode = CurrFingerCode
                    IniData.ModelName = ModelName
                    FilePut(iniFileNum, IniData)
                End If

            Else
                ' With no saved settings, programming is disabled and focus goes to the
                ' configuration button instead.
                cmdProgRadio.Enabled = False
                cmdProgCfg.Focus()


            End If  'end of .ini setup file found

            FileClose(iniFileNum)

            Refresh()

        Else
            ' With no ports, a placeholder item fills the list and every radio-dependent menu
            ' item, including save and print, is disabled.
            cbComPorts.Items.Add("No Comport Available")
            cbComPorts.SelectedIndex = 0
            ReadRadioToolStripMenuItem.Enabled = False
            TerminalModeToolStripMenuItem.Enabled = False
            UpgradeFirmwareToolStripMenuItem.Enabled = False
            SaveFileToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
        End If

        ' A zero entry in AvComPorts for the current port disables programming and resets
        ' CurrComPort to 0; this test uses the port read from rcps.ini, before any argument's port
        ' is taken.
        If AvComPorts(CurrComPort) = 0 Then
            cmdProgRadio.Enabled = False
            cmdProgCfg.Focus()

            CurrComPort = 0
        ElseIf strarg <> "" Then
            ' The port saved here is the one the argument names.
            If CurrComPort <> Val(strarg) Then
                CurrComPort = Val(strarg)  'comport number from the argument
                CurrFingerCode = "ATE"
                ModelName = "DTXP-X60"
                iniFileNum = FreeFile()
                FileOpen(iniFileNum, MyPath & "\rcps.ini", OpenMode.Binary, OpenAccess.Default)
                IniData.CurrComPort = CurrComPort
                IniData.CurrFingerCode = CurrFingerCode
                IniData.ModelName = ModelName
                FilePut(iniFileNum, IniData)
                FileClose(iniFileNum)
            End If
            ' alignwarn is cleared before PerformClick, so the programming handler starts straight
            ' away with it False.
            alignwarn = False
            cmdProgRadio.Enabled = True
            cmdProgRadio.PerformClick()
        End If
    End Sub


End Class
