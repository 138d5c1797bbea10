<Collection("App")>
Public Class W_FirmwareTests

    ''' <summary>
    ''' Alt+Shift+F12 (Preload) programs a HEX file that holds one word in each page: every page,
    ''' the preload pages &H9C00-&HA800 too, is written and verified, and the words the file leaves
    ''' out stay &HFF in the radio's flash.
    ''' </summary>
    <Fact>
    Public Sub W1_PreloadUpgrade_WritesAndVerifiesEveryPage()
        Dim pages = {0}.Concat(Enumerable.Range(0, 34).Select(Function(k) &HC00 + &H400 * k)).Concat({&H9C00, &HA000, &HA400, &HA800}).ToArray()
        Dim lines As New List(Of String) From {"RADIOTYPE=DTX-460", "VERSION=1.300"}
        Dim flash(&HA800 * 3 \ 2 + 1535) As Byte
        For i As Integer = 0 To flash.Length - 1 : flash(i) = &HFF : Next
        For i As Integer = 0 To pages.Length - 1
            Dim word As Integer = pages(i) + 2
            If word = &H8002 Then lines.Add(":020000040001F9")
            lines.Add(":04" & (word * 2 And &HFFFF).ToString("X4") & "00" & i.ToString("X2") & "5AA50000")
            flash(word * 3 \ 2) = i : flash(word * 3 \ 2 + 1) = &H5A : flash(word * 3 \ 2 + 2) = &HA5
        Next
        lines.Add(":00000001FF")
        Dim hexFile As String = Path.Combine(Work, "firmware.hex")
        File.WriteAllLines(hexFile, lines)
        Dim started As IAsyncResult = UiAsync(Sub() Raise(App, "OnKeyDown", New KeyEventArgs(Keys.F12 Or Keys.Alt Or Keys.Shift)))
        Assert.Contains("All custom programming", Answer("OK"))
        AnswerFile(hexFile)
        Assert.Contains("The firmware was programmed and verified.", Answer("OK", 400))
        Wait(started)
        Assert.Equal(flash, File.ReadAllBytes(Path.Combine(Work, "radio_flash.bin")))
    End Sub

End Class
