' Startup shows the splash form modally and closes it, then shows Form1 modally until it closes.
Option Strict Off
Option Explicit On

Module Main
    <STAThread()>
    Sub Main()
        Dim mainForm As Form1
        Dim splash As New frmSplash
        splash.ShowDialog()
        Application.DoEvents()
        splash.Close()
        mainForm = New Form1()
        mainForm.ShowDialog()
    End Sub
End Module
