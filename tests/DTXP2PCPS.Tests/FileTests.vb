<Collection("App")>
Public Class C_FileTests

    Private Shared ReadOnly Saved As String = Path.Combine(Work, "radio.cfg")
    Private Shared ReadOnly Resaved As String = Path.Combine(Work, "resaved.cfg")

    ''' <summary>Values on every tab: Frequency, Settings 1, Settings 2, Alignment, Summary, Restore Data.</summary>
    Private Shared Function TabValues() As String()
        Return Ui(Function() New String() {App.rtbTXFreq_1.Text, App.rtbRXFreq_8.Text, App.rtbTXTimeOut.Text,
            CStr(App.rbTXTimerOn.Checked), App.rtbTXGN.Text, App.rtbRXGN.Text, App.rtbAudPAGN.Text, App.rtbHiSq.Text,
            App.rtbDevCh1.Text, App.rtbMODBALCh1.Text, App.rtbPWRHCh1.Text, App.rtbADEVL.Text, App.rtbABALH.Text,
            App.rtbCD_CAL_LOW.Text, App.cmbPwrTblFreq.Items.Count, App.lblModel2.Text, App.lblSN2.Text,
            App.lblTXFreq_1.Text, App.lblFreqRange.Text, CStr(App.rbFRestore.Enabled)})
    End Function

    ''' <summary>
    ''' Alt+Shift+L on the splash opens a saved file (made here from the radio's image, with
    ''' channel 1 moved to 453.125 MHz) and fills every tab; the window takes its main size.
    ''' </summary>
    <Fact>
    Public Sub C1_OpenFile_AltShiftL_FillsEveryTab()
        Dim image() As Byte = Eeprom()
        System.Text.Encoding.ASCII.GetBytes("453125000").CopyTo(image, 136)
        File.WriteAllText(Saved, "rrcp1" & vbCrLf & "DTX-460-G" & vbCrLf & String.Concat(image.Select(Function(b) b.ToString("X2"))) & vbCrLf)
        Dim onKeyDown = GetType(Form).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        UiAsync(Sub() onKeyDown.Invoke(App, {New KeyEventArgs(Keys.L Or Keys.Alt Or Keys.Shift)}))
        AnswerFile(Saved)
        WaitFor(Function() Not Ui(Function() App.panSplash.Visible))
        Assert.Equal({"453.125000", "468.750000", "60", "True", "1.250", "2.50", "64", "-80.0", "100", "121", "6", "100", "136",
                      "-120.0", "6", "DTX-460-GBN6D", "24060460", "453.125000", "450 - 470 MHz", "True"}, TabValues())
        Assert.Equal({True, True, False}, Ui(Function() {App.MenuStrip1.Visible, App.tcMain.Visible, App.RadioToolStripMenuItem.Enabled}))
        Assert.Equal(New Drawing.Size(765, 496), Ui(Function() App.ClientSize))
    End Sub

    ''' <summary>File > Save File writes rrcp1, the model and the image; opening it again shows the same values.</summary>
    <Fact>
    Public Sub C2_SaveFile_ReopensWithSameValues()
        Dim before() As String = TabValues()
        Dim lines() As String = SaveFile(Resaved)
        Assert.Equal({"rrcp1", "DTX-460-G", "12290"}, {lines(0), lines(1), CStr(lines(2).Length)})
        Ui(Sub()
               App.rtbTXFreq_1.Text = "" : App.rtbDevCh1.Text = ""
           End Sub)
        ' Opened again as the Alt+Shift+L branch opens a file: with Reading set while the form is
        ' filled; then Reading is left as it was.
        UiAsync(Sub()
                    Dim wasReading As Boolean = DTXP2_PCPS.Globals.Reading
                    DTXP2_PCPS.Globals.Reading = True
                    If App.ReadEEFile() Then
                        Array.Copy(DTXP2_PCPS.Globals.outBuf, DTXP2_PCPS.Globals.inBuf, 6145)
                        DTXP2_PCPS.Comm.InBuftoRadioData(DTXP2_PCPS.Structures.RadioData, DTXP2_PCPS.Globals.inBuf)
                        App.LoadMainFormData()
                    End If
                    DTXP2_PCPS.Globals.Reading = wasReading
                End Sub)
        AnswerFile(Resaved)
        WaitFor(Function() Ui(Function() App.rtbDevCh1.Text) <> "")
        Assert.Equal(before, TabValues())
    End Sub

    ''' <summary>File > Print shows the print dialog, then prints the summary page.</summary>
    <Fact>
    Public Sub C3_Print_PrintsSummaryPage()
        Dim pdfs As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim before As Integer = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").Length, 0)
        UiAsync(Sub() Click(App.PrintToolStripMenuItem))
        Assert.StartsWith("Print", Answer("OK"))
        WaitFor(Function() Directory.Exists(pdfs) AndAlso Directory.GetFiles(pdfs, "*.pdf").Length > before, 120)
        Dim pdf As String = Directory.GetFiles(pdfs, "*.pdf").OrderBy(Function(f) File.GetLastWriteTime(f)).Last()
        Thread.Sleep(2000)
        Dim text As String = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
        Assert.Contains("DTX-460-GBN6D", text)
        Assert.Contains("453.125000", text)
        Assert.Contains("Channel 8", text)
    End Sub

End Class
