Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    '==========================================
    'Form and Controls Declarations
    '==========================================


End Class
