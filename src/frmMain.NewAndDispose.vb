' Builds the main form through InitializeComponent and releases its component container on
' disposal, and also holds form-wide flags, tab collections and two print documents.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public RadioRead As Boolean = False
    Public alignwarn As Boolean = True

    Private colRemovedTabs As New Collection
    Private colSavedTabs As New Collection
    Private WithEvents docToPrint As New Printing.PrintDocument
    Private WithEvents docToPrint2 As New Printing.PrintDocument

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally ensures base disposal runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
