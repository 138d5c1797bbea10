Imports System.Diagnostics
Imports Xunit.Abstractions
Imports Xunit.Sdk

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCaseOrderer("DTXP2PCPS.Tests.ByName", "DTXP2PCPS.Tests")>

''' <summary>
''' Runs the tests of a class in the order of their names: they share one running program, whose
''' splash screen is left once for good.
''' </summary>
Public Class ByName
    Implements ITestCaseOrderer
    Public Function OrderTestCases(Of T As ITestCase)(testCases As IEnumerable(Of T)) As IEnumerable(Of T) Implements ITestCaseOrderer.OrderTestCases
        Return testCases.OrderBy(Function(c) c.TestMethod.TestClass.Class.Name & "." & c.TestMethod.Method.Name, StringComparer.Ordinal)
    End Function
End Class

''' <summary>
''' The running program (Runner starts it in the work folder, where the radio stand-in links its
''' port as COM3). Test code reaches the form only through Ui.
''' </summary>
Public Module TestHost
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "dtxp2-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Root As String = FindRoot()
    Private Radio As Process
    Private AppForm As DTXP2_PCPS.frmMain

    Private Function FindRoot() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(d, "stubs"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        End While
        Return d
    End Function

    ''' <summary>The program's main window, found once it has opened.</summary>
    Public ReadOnly Property App As DTXP2_PCPS.frmMain
        Get
            ' xunit sets the test assembly's folder as the current directory before each class;
            ' the program finds its port in the work folder.
            Environment.CurrentDirectory = Work
            If AppForm Is Nothing Then StartApp()
            Return AppForm
        End Get
    End Property

    Private Sub StartApp()
        Dim until As Date = Now.AddSeconds(60)
        While AppForm Is Nothing OrElse Not AppForm.IsHandleCreated
            AppForm = Application.OpenForms.OfType(Of DTXP2_PCPS.frmMain)().FirstOrDefault()
            If Now > until Then Throw New TimeoutException("frmMain did not open")
            Thread.Sleep(100)
        End While
        Thread.Sleep(500)
        WaitIdle()
    End Sub

    ''' <summary>Runs code on the program's UI thread and waits for it.</summary>
    Public Function Ui(Of T)(f As Func(Of T)) As T
        Return App.Invoke(f)
    End Function
    Public Sub Ui(a As Action)
        App.Invoke(a)
    End Sub
    ''' <summary>Starts code on the UI thread without waiting (it may open a modal dialog).</summary>
    Public Function UiAsync(a As Action) As IAsyncResult
        Return App.BeginInvoke(a)
    End Function
    Public Sub WaitIdle()
        App.Invoke(Sub() Application.DoEvents())
    End Sub

    ''' <summary>
    ''' Waits for a dialog other than frmMain, returns its title and text, and closes it with the
    ''' button of the given caption (or with result OK).
    ''' </summary>
    Public Function Answer(Optional button As String = Nothing, Optional seconds As Integer = 60) As String
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) Not TypeOf x Is DTXP2_PCPS.frmMain AndAlso x.Visible)
            If f IsNot Nothing Then
                Dim text As String = Ui(Function() f.Text & "|" & AllText(f) & FieldText(f))
                Ui(Sub()
                       Dim b As Button = If(button Is Nothing, Nothing, Buttons(f).FirstOrDefault(Function(x) x.Text.Replace("&", "") = button))
                       If b IsNot Nothing Then
                           Click(b)
                       Else
                           f.DialogResult = DialogResult.OK
                       End If
                   End Sub)
                Return text
            End If
            If Now > until Then Throw New TimeoutException("no dialog")
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>
    ''' Clicks a button or menu item as the mouse does, through its OnClick (Mono's PerformClick
    ''' skips a button it deems not selectable, such as one in a dialog's table panel).
    ''' </summary>
    Public Sub Click(item As Object)
        Raise(item, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises a control's event the way Windows Forms does, through its On... method.</summary>
    Public Sub Raise(target As Object, method As String, args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>
    ''' Enters a value in a box as a user does: the box gets the focus (its Enter event), the text
    ''' is typed, then the Enter key is pressed. Runs on the UI thread without waiting, since the
    ''' program may answer with a message box.
    ''' </summary>
    Public Function Submit(box As Control, value As String) As IAsyncResult
        Return UiAsync(Sub()
                           Raise(box, "OnEnter", EventArgs.Empty)
                           box.Text = value
                           Raise(box, "OnKeyPress", New KeyPressEventArgs(vbCr))
                       End Sub)
    End Function

    ''' <summary>Waits for the UI thread to finish what was started with UiAsync.</summary>
    Public Sub Wait(started As IAsyncResult)
        App.EndInvoke(started)
    End Sub

    ''' <summary>Waits for the program's dialog of type T to show and returns it.</summary>
    Public Function Dialog(Of T As Form)() As T
        WaitFor(Function() Application.OpenForms.OfType(Of T)().Any(Function(f) f.Visible))
        Return Application.OpenForms.OfType(Of T)().Last(Function(f) f.Visible)
    End Function

    ''' <summary>Answers a file dialog with the given path (Open or Save).</summary>
    Public Sub AnswerFile(file As String)
        WaitFor(Function() Application.OpenForms.Cast(Of Form)().Any(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible))
        Dim f As Form = Application.OpenForms.Cast(Of Form)().Last(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
        Ui(Sub()
               f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
               Click(f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save"))
           End Sub)
    End Sub

    ''' <summary>File > Save File to the given path; waits for the whole file and returns its lines.</summary>
    Public Function SaveFile(saved As String) As String()
        UiAsync(Sub() Click(App.SaveFileToolStripMenuItem))
        AnswerFile(saved)
        Dim lines() As String = {}
        WaitFor(Function()
                    lines = If(File.Exists(saved), File.ReadAllLines(saved), {})
                    Return lines.Length = 3 AndAlso lines(2).Length = 12290
                End Function)
        Return lines
    End Function

    Private Function AllText(c As Control) As String
        Dim s As String = ""
        For Each x As Control In c.Controls
            s &= x.Text & "|" & AllText(x)
        Next
        Return s
    End Function

    ''' <summary>Text a dialog draws itself, such as Mono's message box text.</summary>
    Private Function FieldText(f As Form) As String
        Dim s As String = ""
        For Each fi In f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If fi.FieldType Is GetType(String) Then s &= fi.GetValue(f) & "|"
        Next
        Return s
    End Function

    Private Function Buttons(c As Control) As IEnumerable(Of Button)
        Dim l As New List(Of Button)
        For Each x As Control In c.Controls
            If TypeOf x Is Button Then l.Add(x)
            l.AddRange(Buttons(x))
        Next
        Return l
    End Function

    Private ReadOnly Radios As New Dictionary(Of Integer, Process)

    ''' <summary>The lines the stand-ins have received, as they log them ("*998<0D>").</summary>
    Public ReadOnly Received As New List(Of String)

    ''' <summary>Starts the radio stand-in in the work folder on COM(port); vhf picks a VHF radio.</summary>
    Public Sub StartRadio(Optional vhf As Boolean = False, Optional port As Integer = 3)
        StopRadio(port)
        Dim dir As String = If(port = 3, Work, Path.Combine(Work, "COM" & port & ".d"))
        Directory.CreateDirectory(dir)
        Dim exe As String = Path.Combine(Root, "stubs", "RadioStandIn", "bin", "Debug", "net48", "RadioStandIn.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ " & port & If(vhf, " --vhf", "")) With {
            .WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables.Remove("LD_PRELOAD")
        Radios(port) = Process.Start(psi)
        Radios(port).StandardOutput.ReadLine()
        AddHandler Radios(port).ErrorDataReceived, Sub(s, e)
                                                       If e.Data IsNot Nothing AndAlso e.Data.StartsWith("rx: ") Then SyncLock Received : Received.Add(e.Data.Substring(4)) : End SyncLock
                                                   End Sub
        Radios(port).BeginErrorReadLine()
        If port <> 3 Then
            File.Delete(Path.Combine(Work, "COM" & port))
            File.Move(Path.Combine(dir, "COM" & port), Path.Combine(Work, "COM" & port))
        End If
    End Sub

    Public Sub StopRadio(Optional port As Integer = 0)
        For Each p As Integer In Radios.Keys.ToList()
            If port = 0 OrElse p = port Then
                If Not Radios(p).HasExited Then Radios(p).Kill() : Radios(p).WaitForExit()
                Radios.Remove(p)
            End If
        Next
    End Sub

    ''' <summary>Starts the program itself in a process of its own, in the work folder.</summary>
    Public Function RunProgram(args As String) As Process
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DTXP2PCPS.exe")
        Return Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & args) With {.WorkingDirectory = Work, .UseShellExecute = False})
    End Function

    ''' <summary>Waits until the condition holds.</summary>
    Public Sub WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim until As Date = Now.AddSeconds(seconds)
        While Not cond()
            If Now > until Then Throw New TimeoutException("condition not met")
            Thread.Sleep(200)
        End While
    End Sub

    ''' <summary>The program's settings folder (MyPath).</summary>
    Public ReadOnly Settings As String = Path.Combine(Work, "config", "DTXP2_PCPS")

    ''' <summary>The stand-in's EEPROM image, as it writes it after every change.</summary>
    Public Function Eeprom() As Byte()
        Return File.ReadAllBytes(Path.Combine(Work, "radio_eeprom.bin"))
    End Function
    Public Function Ram() As Byte()
        Return File.ReadAllBytes(Path.Combine(Work, "radio_ram.bin"))
    End Function
End Module
