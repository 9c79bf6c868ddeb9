Partial Class frmPlayEditor
    Inherits System.Windows.Forms.Form

End Class
