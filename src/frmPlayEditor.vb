Partial Public Class frmPlayEditor
    Inherits System.Windows.Forms.Form

End Class
