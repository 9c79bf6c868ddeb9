Option Strict Off
Option Explicit On
Partial Public Class frmDraft
    Inherits System.Windows.Forms.Form
End Class
