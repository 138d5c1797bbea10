' Declares the main window as a Windows Forms form, with its designer component container, its
' WithEvents control fields and a set of form-wide state fields. The controls come in repeated
' groups: a group box holding a horizontal scroll bar, a label and a rich text box, and eight
' numbered channel slots, each with two rich text boxes and a value label. The state fields take
' the language defaults until code assigns them.
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components so they can be disposed together with the form; it stays
    ''' Nothing until something creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    '==========================================
    'Form and Controls Declarations
    '==========================================

    Friend WithEvents rtbTXFreq As System.Windows.Forms.RichTextBox
    Friend WithEvents gbAudPAGN As System.Windows.Forms.GroupBox
    Friend WithEvents hsAudPAGN As System.Windows.Forms.HScrollBar
    Friend WithEvents lblAudPAGN As System.Windows.Forms.Label
    Friend WithEvents rtbAudPAGN As System.Windows.Forms.RichTextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPWRLCh As System.Windows.Forms.Label
    Friend WithEvents rtbPWRLCh8 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRLCh7 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRLCh6 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRLCh5 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRLCh4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRLCh3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRLCh2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRLCh1 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblPerChVal8 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal1 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal7 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal2 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal6 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal3 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal5 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal4 As System.Windows.Forms.Label
    Friend WithEvents rtbPWRHCh1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRHCh2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRHCh3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRHCh4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRHCh5 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRHCh6 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRHCh7 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPWRHCh8 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal As System.Windows.Forms.Label
    Friend WithEvents gbCOMNLOPWR As System.Windows.Forms.GroupBox
    Friend WithEvents hsCOMNLOPWR As System.Windows.Forms.HScrollBar
    Friend WithEvents lblCOMNLOPWR As System.Windows.Forms.Label
    Friend WithEvents rtbCOMNLOPWR As System.Windows.Forms.RichTextBox
    Dim printFont As Font

    Dim strPrintRecord As String
    Dim strPrintTestData As String

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, until assigned.
    ''' </summary>
    Public OldValueFinger As String

    ''' <summary>
    ''' Byte fields hold 0 to 255 and start at 0; assigning a value outside that range raises an
    ''' overflow error.
    ''' </summary>
    Public TuneEnabled As Byte
    Public Tune As Byte

    Public ColumnIndex As Byte

    Public LiteProg As Boolean
    ''' <summary>
    ''' Shared, so a single value is seen by every frmMain instance, unlike the instance fields
    ''' around it; it starts False.
    ''' </summary>
    Shared _continue As Boolean
    Public Warnformtxt As String
    Public tcMainIndex As Integer

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can attach to this tab page's events
    ''' through this field.
    ''' </summary>
    Private TabPage1 As TabPage
    Private Rxadj As Boolean

    Public MyLength As Integer
End Class
