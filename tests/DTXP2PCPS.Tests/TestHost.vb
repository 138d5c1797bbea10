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
                Dim text As String = Ui(Function() f.Text & "|" & AllText(f))
                Ui(Sub()
                       Dim b As Button = If(button Is Nothing, Nothing, Buttons(f).FirstOrDefault(Function(x) x.Text.Replace("&", "") = button))
                       If b IsNot Nothing Then
                           b.PerformClick()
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

    Private Function AllText(c As Control) As String
        Dim s As String = ""
        For Each x As Control In c.Controls
            s &= x.Text & "|" & AllText(x)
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

    ''' <summary>Starts the radio stand-in in the work folder (port COM3); vhf picks a VHF radio.</summary>
    Public Sub StartRadio(Optional vhf As Boolean = False)
        StopRadio()
        Directory.CreateDirectory(Work)
        Dim exe As String = Path.Combine(Root, "stubs", "RadioStandIn", "bin", "Debug", "net48", "RadioStandIn.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ 3" & If(vhf, " --vhf", "")) With {
            .WorkingDirectory = Work, .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables.Remove("LD_PRELOAD")
        Radio = Process.Start(psi)
        Radio.StandardOutput.ReadLine()
    End Sub

    Public Sub StopRadio()
        If Radio IsNot Nothing AndAlso Not Radio.HasExited Then Radio.Kill() : Radio.WaitForExit()
        Radio = Nothing
    End Sub

    ''' <summary>The stand-in's EEPROM image, as it writes it after every change.</summary>
    Public Function Eeprom() As Byte()
        Return File.ReadAllBytes(Path.Combine(Work, "radio_eeprom.bin"))
    End Function
    Public Function Ram() As Byte()
        Return File.ReadAllBytes(Path.Combine(Work, "radio_ram.bin"))
    End Function
End Module
