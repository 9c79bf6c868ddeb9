Option Strict Off
Option Explicit On
Imports System.Linq
Imports System.Runtime.ExceptionServices
''' <summary>
''' Test helper: lays the shipped data afresh beside the runner, starts Form1 as Main does, and
''' works a screen while it is shown modally from one of Form1's menu items.
''' </summary>
Friend Module Shipped
    Private Failure As Exception
    ' Message boxes the screens showed since the last StartForm1; each is answered by closing it.
    Public Messages As Integer
    Public MessageTexts As New List(Of String)
    Private WithEvents Dismisser As New Timer With {.Interval = 100}

    ' How message boxes and file dialogs are answered: Yes or OK take the box's button of that
    ' result and accept a file dialog; Cancel or No close them.
    Public Answer As DialogResult = DialogResult.Yes
    Public OpenName As String
    ' Where a bare file name is saved; the season folder when Nothing.
    Public SaveFolder As String
    ' A file the user picks from the list an open dialog shows in the folder it opens in; the
    ' dialog is cancelled when it does not list it.
    Public PickName As String
    ' What the user types into the next input boxes, in turn.
    Public Typed As New Queue(Of String)
    Private DialogShown As Form
    Private DialogTicks As Integer

    Private Sub Dismisser_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Dismisser.Tick
        For Each Open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If Environment.GetEnvironmentVariable("TESTDEBUG") <> "" Then Console.WriteLine("open " & Open.GetType.FullName & " " & Open.Text)
            If Open.GetType.Name = "MessageBoxForm" Then
                Messages += 1
                MessageTexts.Add(CStr(Open.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Open)))
                If Environment.GetEnvironmentVariable("TESTDEBUG") <> "" Then Console.WriteLine("message " & MessageTexts.Last)
                Dim Choice As Button = AllControls(Open).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Answer.ToString OrElse (Answer = DialogResult.Yes AndAlso b.Text = "OK"))
                If Choice Is Nothing Then Open.Close() Else Choice.PerformClick()
            ElseIf Open.GetType() Is GetType(Form) AndAlso AllControls(Open).OfType(Of TextBox).Any() Then
                ' The runtime's input box: the next typed text and OK, or Cancel when none is left.
                If Typed.Count = 0 Then
                    Open.Close()
                Else
                    AllControls(Open).OfType(Of TextBox).First().Text = Typed.Dequeue()
                    AllControls(Open).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                End If
            ElseIf Open.GetType.FullName.Contains("CommonDialog") Then
                ' Mono's file view makes its pictures on a thread of its own, and a dialog closed
                ' before they are done hangs; a user takes that moment to read the list.
                If Open IsNot DialogShown Then DialogShown = Open : DialogTicks = 0
                DialogTicks += 1
                If DialogTicks < 5 Then Continue For
                ' The file name box: OpenName is typed into it, and a bare name is saved in SaveFolder,
                ' as a user would choose them.
                Dim Name As ComboBox = AllControls(Open).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)

                If PickName <> "" AndAlso Not Open.Text.StartsWith("Save") Then
                    Dim Listed As Boolean = AllControls(Open).OfType(Of ListView).Any(Function(l) l.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = PickName))
                    If Listed Then Name.Text = PickName : Open.AcceptButton.PerformClick() Else Open.Close()
                    Continue For
                End If
                If Name IsNot Nothing AndAlso OpenName <> "" AndAlso Not Open.Text.StartsWith("Save") Then Name.Text = OpenName
                If Name IsNot Nothing AndAlso Name.Text <> "" AndAlso Not IO.Path.IsPathRooted(Name.Text) Then Name.Text = IO.Path.Combine(If(SaveFolder, IO.Path.GetFullPath(FilePath.Replace("\", "/"))), Name.Text)
                If (Answer = DialogResult.Yes Or Answer = DialogResult.OK) AndAlso Open.AcceptButton IsNot Nothing Then Open.AcceptButton.PerformClick() Else Open.Close()
            End If
        Next
    End Sub

    Private Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Function StartForm1(Optional ByVal FreshData As Boolean = True) As Form1
        ' A test that failed may have left its windows, and so the program's files, open.
        For Each Open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            Open.Close()
        Next
        If FreshData Then CopyShippedData()
        Messages = 0
        MessageTexts.Clear()
        Answer = DialogResult.Yes
        OpenName = ""
        PickName = ""
        SaveFolder = Nothing
        Typed.Clear()
        Dismisser.Start()
        Dim Main As New Form1
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Private WebSite As String
    Private Server As WebServer.WebServer

    ''' <summary>
    ''' The folder the stand-in web server serves, started once for the run: the HTTP proxy setting
    ''' (read once by the runtime) points at it for the fixed hosts.
    ''' </summary>
    Public Function Site() As String
        If Server Is Nothing Then
            WebSite = IO.Path.Combine(IO.Path.GetTempPath(), "RalroRaWeb")
            If IO.Directory.Exists(WebSite) Then IO.Directory.Delete(WebSite, True)
            IO.Directory.CreateDirectory(IO.Path.Combine(WebSite, "Downloads"))
            Server = New WebServer.WebServer(WebSite)
            Server.Start()
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Server.Port)
        End If
        Return WebSite
    End Function

    ''' <summary>The league's download site on the stand-in server.</summary>
    Public Function SiteAddress() As String
        Site()
        Return "127.0.0.1:" & Server.Port
    End Function

    Private Sub CopyShippedData()
        Dim Source As String = IO.Path.GetFullPath(IO.Path.Combine(Application.StartupPath, "..", "..", "..", "..", "..", "src", "Data"))
        If IO.Directory.Exists(IO.Path.Combine(Application.StartupPath, "Data")) Then IO.Directory.Delete(IO.Path.Combine(Application.StartupPath, "Data"), True)
        For Each SourceFile As String In IO.Directory.GetFiles(Source, "*", IO.SearchOption.AllDirectories)
            Dim Target As String = IO.Path.Combine(Application.StartupPath, "Data", SourceFile.Substring(Source.Length + 1))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Target))
            IO.File.Copy(SourceFile, Target, True)
        Next
    End Sub

    ''' <summary>
    ''' Clicks the menu item or button (or raises its Handler) and runs the action on the first open form of type T, then closes it.
    ''' An exception anywhere in the screen fails the test.
    ''' </summary>
    Public Sub WhileShown(Of T As Form)(ByVal Item As Object, ByVal Action As Action(Of T), Optional ByVal Handler As String = "")
        Dim Seen As Boolean = False
        Dim Tick As New Timer With {.Interval = 100}
        Failure = Nothing
        AddHandler Application.ThreadException, AddressOf Caught
        AddHandler Tick.Tick, Sub()
                                  For Each Open As Form In Application.OpenForms
                                      ' A screen whose Load lets events run (a progress bar) is worked once Load is done.
                                      If TypeOf Open Is T AndAlso Not InLoad() Then
                                          Tick.Stop()
                                          Seen = True
                                          Try
                                              Action(DirectCast(Open, T))
                                          Catch ex As Exception
                                              Failure = ex
                                          End Try
                                          Open.Close()
                                          Exit For
                                      End If
                                  Next
                              End Sub
        Tick.Start()
        If Handler = "" Then Item.PerformClick() Else Raise(Item, Handler)
        Tick.Dispose()
        RemoveHandler Application.ThreadException, AddressOf Caught
        If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
        Assert.True(Seen, GetType(T).Name & " was not shown")
    End Sub

    ''' <summary>Raises a control's event as the user's mouse would, e.g. Raise(lbl, "OnDoubleClick").</summary>
    Public Sub Raise(ByVal Target As Control, ByVal Handler As String, Optional ByVal Args As EventArgs = Nothing)
        GetType(Control).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {If(Args, EventArgs.Empty)})
    End Sub

    Private Function InLoad() As Boolean
        Return New Diagnostics.StackTrace().GetFrames().Any(Function(Frame) Frame.GetMethod().Name = "OnLoad")
    End Function

    Private Sub Caught(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Failure = e.Exception
    End Sub

    ''' <summary>
    ''' Reads one record of a data file as the screens left it, once Form1 has closed it.
    ''' </summary>
    Public Function ReadRecord(Of T As Structure)(ByVal FileName As String, ByVal Record As Integer) As T
        Dim Value As T
        Dim Num As Integer = FreeFile()
        FileOpen(Num, FileName, OpenMode.Random, OpenAccess.Read, OpenShare.Shared, Len(Value))
        Try
            FileGet(Num, Value, Record)
        Finally
            FileClose(Num)
        End Try
        Return Value
    End Function

    ''' <summary>Answers the game options dialog that the game screen shows while it loads.</summary>
    Public Sub AnswerGameOptions(ByVal Action As Action(Of frmGameOptions))
        Dim Tick As New Timer With {.Interval = 100}
        AddHandler Tick.Tick, Sub()
                                  Dim Options As frmGameOptions = Application.OpenForms.OfType(Of frmGameOptions).FirstOrDefault()
                                  If Options IsNot Nothing AndAlso Options.Visible Then
                                      Tick.Dispose()
                                      Action(Options)
                                  End If
                              End Sub
        Tick.Start()
    End Sub

    ''' <summary>The game files the program wrote into the shipped season's Games folder.</summary>
    Public Function GameFiles() As String()
        Return IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "Data", "2007", "Games"))
    End Function
End Module
