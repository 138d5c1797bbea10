''' <summary>
''' Lets the user pick a serial port and saves it with a fixed finger code and model name as the
''' binary IniData record in rcps.ini under MyPath. Load lists the ports, reads the saved record and
''' preselects its port. While Load runs, the startup flag keeps the handlers from writing the file.
''' OK saves the record, as does a selection change when only one port is listed, and both enable
''' frmMain.cmdProgRadio.
''' </summary>
Public Class diaProgCfg
    ''' <summary>
    ''' Set to True during Load so that selection changes made while filling the list do not write
    ''' the file.
    ''' </summary>
    Dim startup As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If startup = False Then
            ' Mid from position 5 drops the "COM " prefix, so "COM 3" gives 3.
            CurrComPort = Mid(cbComPorts.Text, 5)
            CurrFingerCode = "ATE"
            ModelName = "DTXP-X60"
            Dim fn As Integer
            fn = FreeFile()
            FileOpen(fn, (MyPath & "\rcps.ini"), OpenMode.Binary)
            IniData.CurrComPort = CurrComPort
            IniData.CurrFingerCode = CurrFingerCode
            IniData.ModelName = ModelName
            FilePut(fn, IniData)
            frmMain.cmdProgRadio.Enabled = True
            FileClose(fn)
        End If
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaProgCfg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        startup = True
        ' Cleared first, so the list is filled only if something later sets it to True.
        comavail = False
        OK_Button.Enabled = True

        frmMain.FindPorts()
        For i As Integer = 1 To 256
            ' Zero entries are skipped; each non-zero entry n becomes the item "COM n".
            If AvComPorts(i) = 0 Then
            Else
                cbComPorts.Items.Add("COM " & AvComPorts(i))
            End If
        Next
        If comavail Then
            Dim FN As Integer
            ' Dir$ returns an empty string for a missing file, so Len is 0 and the first port is
            ' selected.
            If Len(Dir$(MyPath & "\rcps.ini")) Then
                FN = FreeFile()
                FileOpen(FN, (MyPath & "\rcps.ini"), OpenMode.Binary)
                FileGet(FN, IniData)
                CurrComPort = IniData.CurrComPort
                CurrFingerCode = RTrim(IniData.CurrFingerCode)
                ModelName = RTrim(IniData.ModelName)
                ' A stored port of 0 or above 256 is replaced by the first listed port; for
                ' example, "COM 5" gives 5.
                If CurrComPort = 0 Or CurrComPort > 256 Then
                    FileClose(FN)
                    ' Closing and reopening makes FilePut write the new record from the start of
                    ' the file.
                    CurrComPort = Mid(cbComPorts.Items(0), 5)
                    CurrFingerCode = "ATE"
                    ModelName = "DTXP-X60"
                    FN = FreeFile()
                    FileOpen(FN, (MyPath & "\rcps.ini"), OpenMode.Binary)
                    IniData.CurrComPort = CurrComPort
                    IniData.CurrFingerCode = CurrFingerCode
                    IniData.ModelName = ModelName
                    FilePut(FN, IniData)
                End If
                If AvComPorts(CurrComPort) > 0 Then
                    cbComPorts.Text = "COM " & CurrComPort
                Else
                    cbComPorts.SelectedIndex = 0
                End If
            Else
                cbComPorts.SelectedIndex = 0
            End If

            FileClose(FN)
        Else
            ' This placeholder, together with the disabled OK button, stops a save when no port
            ' exists.
            cbComPorts.Items.Add("No Comport Available")
            cbComPorts.SelectedIndex = 0
            OK_Button.Enabled = False
        End If
        startup = False
    End Sub

    Private Sub cbComPorts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbComPorts.SelectedIndexChanged

        If startup = False Then
            If cbComPorts.Items.Count = 1 And cbComPorts.SelectedItem <> "No Comport Available" Then
                CurrComPort = Mid(cbComPorts.Text, 5)
                CurrFingerCode = "ATE"
                ModelName = "DTXP-X60"
                Dim fn As Integer
                fn = FreeFile()
                FileOpen(fn, (MyPath & "\rcps.ini"), OpenMode.Binary)
                IniData.CurrComPort = CurrComPort
                IniData.CurrFingerCode = CurrFingerCode
                IniData.ModelName = ModelName
                FilePut(fn, IniData)
                frmMain.cmdProgRadio.Enabled = True
                FileClose(fn)
            End If
        End If

    End Sub
End Class
