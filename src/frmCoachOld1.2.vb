Option Strict Off
Option Explicit On 
Partial Public Class frmCoachOld1
    Inherits System.Windows.Forms.Form


End Class
