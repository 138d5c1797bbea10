<Collection("App")>
Public Class R_RestoreTests

    Private Shared ReadOnly Saved As String = Path.Combine(Work, "restore.cfg")

    ''' <summary>Restore Data tab: the option opens the file dialog, the file goes into the radio, then the radio is read back.</summary>
    Private Shared Sub RestoreFile(button As RadioButton, image() As Byte)
        File.WriteAllText(Saved, "rrcp1" & vbCrLf & "DTX-460-G" & vbCrLf & String.Concat(image.Select(Function(b) b.ToString("X2"))) & vbCrLf)
        Dim started As IAsyncResult = UiAsync(Sub() Click(button))
        AnswerFile(Saved)
        Wait(started)
    End Sub

    ''' <summary>Channel 1 TX, TX timeout, channel 1 high power (W*100) and carrier detect on (&H10000 - dB*10).</summary>
    Private Shared Function Values() As String()
        Dim e() As Byte = Eeprom()
        Return {System.Text.Encoding.ASCII.GetString(e, 136, 9), CStr(e(22)), CStr(BitConverter.ToUInt16(e, 204)), CStr(BitConverter.ToUInt16(e, 210))}
    End Function

    ''' <summary>Full restore writes the file into the radio, power and squelch included, and reads it back.</summary>
    <Fact>
    Public Sub R1_FullRestore_WritesFileIntoRadioWithPowerAndSquelch()
        StartRadio()
        Ui(Sub() DTXP2_PCPS.Comm.SetSerialPort())
        Dim image() As Byte = Eeprom()
        System.Text.Encoding.ASCII.GetBytes("453125000").CopyTo(image, 136)
        image(22) = 90
        BitConverter.GetBytes(CUShort(450)).CopyTo(image, 204)
        BitConverter.GetBytes(CUShort(&H10000 - 900)).CopyTo(image, 210)
        RestoreFile(App.rbFRestore, image)
        Assert.Equal({"453125000", "90", "450", CStr(&H10000 - 900)}, Values())
        Assert.Equal("453.125000", Ui(Function() App.rtbTXFreq_1.Text))
    End Sub

    ''' <summary>Partial restore writes the file but leaves the radio's power and squelch alone.</summary>
    <Fact>
    Public Sub R2_PartialRestore_LeavesPowerAndSquelch()
        Dim image() As Byte = Eeprom()
        System.Text.Encoding.ASCII.GetBytes("454000000").CopyTo(image, 136)
        BitConverter.GetBytes(CUShort(300)).CopyTo(image, 204)
        BitConverter.GetBytes(CUShort(&H10000 - 950)).CopyTo(image, 210)
        RestoreFile(App.rbPRestore, image)
        Assert.Equal({"454000000", "90", "450", CStr(&H10000 - 900)}, Values())
    End Sub

    ''' <summary>
    ''' Old restore takes a 1024-byte file of an older radio (frequencies as BCD kHz, TX timeout,
    ''' TX and RX gain bytes): an RX gain byte of 128 is 16.20 and must reach the radio as 16.20.
    ''' </summary>
    <Fact>
    Public Sub R3_OldRestore_WritesOldFileIntoRadio()
        Dim old(1023) As Byte
        old(37) = &H80
        For c As Integer = 0 To 7
            Dim f As String = (451 + c) & "250" & (452 + c) & "750"
            For k As Integer = 0 To 2
                old(86 + 3 * c + k) = Convert.ToByte(f.Substring(2 * k, 2), 16)
                old(158 + 3 * c + k) = Convert.ToByte(f.Substring(6 + 2 * k, 2), 16)
            Next
        Next
        old(326) = 45 : old(270) = 64 : old(278) = 128
        Dim oldFile As String = Path.Combine(Work, "old.dat")
        File.WriteAllText(oldFile, String.Concat(old.Select(Function(b) b.ToString("X2"))) & vbCrLf)
        Dim started As IAsyncResult = UiAsync(Sub() Click(App.rbOldRestore))
        AnswerFile(oldFile)
        Wait(started)
        Dim e() As Byte = Eeprom()
        Assert.Equal({"451250000", "459750000", "45", "15 2621", "16 6553"},
                     {System.Text.Encoding.ASCII.GetString(e, 136, 9), System.Text.Encoding.ASCII.GetString(e, 136 + 560 + 9, 9), CStr(e(22)),
                      e(194) & " " & BitConverter.ToUInt16(e, 192), e(198) & " " & BitConverter.ToUInt16(e, 196)})
    End Sub

    ''' <summary>A file whose first line is not rrcp1 is refused, and nothing reaches the radio.</summary>
    <Fact>
    Public Sub R4_Restore_RefusesFileNotStartingWithRrcp1()
        Dim before() As Byte = Ram()
        File.WriteAllText(Saved, "rrcp0" & vbCrLf & "DTX-460-G" & vbCrLf & String.Concat(before.Select(Function(b) "00")) & vbCrLf)
        Dim started As IAsyncResult = UiAsync(Sub() Click(App.rbPRestore))
        AnswerFile(Saved)
        Assert.Contains("This file cannot be restored using this option.", Answer())
        Wait(started)
        Assert.Equal(before, Ram())
    End Sub

End Class
