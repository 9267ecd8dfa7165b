''' <summary>
''' Tests the toolbar and menu items of Main by observing side effects instead of return values.
''' Page openings are appended to a temp log whose path goes through the EXPLORER_LOG variable, and
''' OpenedPages polls that log. Message boxes block the click that raised them, so AnswerMessage
''' starts a timer on the same thread that finds the box by type name, reads its text by reflection
''' and presses a button. The version tests point the u_ver setting at a local HTTP address, at a
''' temp file holding "1.1", or at port 1.
''' </summary>
Public Class MenuTests
    ''' <summary>
    ''' All tests share this one path, so the constructor deletes the file before each test.
    ''' </summary>
    Private Shared ReadOnly opened As String = Path.Combine(Path.GetTempPath(), "explorer-test.log")

    ''' <summary>
    ''' Runs the action and, from a timer on this thread, answers the first message box it shows
    ''' with the named button. Returns the box's text (a field of Mono's message box form), or
    ''' Nothing when none showed.
    ''' </summary>
    Private Shared Function AnswerMessage(ByVal button As String, ByVal action As Action) As String
        ' Stays Nothing when no box appears before the action returns.
        Dim text As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim box As Form = Nothing
                               For Each f As Form In Application.OpenForms
                                   ' If several message boxes are open, the last one in OpenForms
                                   ' is answered.
                                   If f.GetType.Name = "MessageBoxForm" Then box = f
                               Next
                               ' Ticks before the box opens do nothing, so polling goes on every
                               ' 100 ms.
                               If box Is Nothing Then Return
                               t.Stop()
                               ' The text is read before the click, because the click closes the
                               ' box.
                               text = CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                               For Each c As Control In box.Controls
                                   ' Buttons are matched by caption, such as "OK" or "Cancel".
                                   If c.Text = button Then CType(c, Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        ' The ticks still fire while this blocks, because the modal box runs its own message loop
        ' on this thread.
        action()
        ' Stops the timer when no box ever showed.
        t.Stop()
        Return text
    End Function

    ''' <summary>
    ''' The addresses that the explorer stand-in recorded, once it has had time to record them.
    ''' </summary>
    Private Shared Function OpenedPages(ByVal count As Integer) As String()
        ' Waits up to 50 × 100 ms, about 5 s. With count 0 it returns at once if the file exists,
        ' and otherwise waits the whole 5 s and returns an empty array.
        For i As Integer = 1 To 50
            If File.Exists(opened) AndAlso File.ReadAllLines(opened).Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(File.Exists(opened), File.ReadAllLines(opened), New String() {})
    End Function

    Public Sub New()
        ' Child processes started later inherit this variable.
        Environment.SetEnvironmentVariable("EXPLORER_LOG", opened)
        ' File.Delete does not throw when the file is missing, so the first test starts cleanly.
        File.Delete(opened)
        Main.Show()
    End Sub

    <Fact>
    Public Sub ToolbarButtonOpensItsPage()
        ' Mono's PerformClick skips the toolbar's ItemClicked, so the mouse clicks the button.
        Dim center As Point = Main.tsbDonate.Bounds.Location + New Size(Main.tsbDonate.Width \ 2, Main.tsbDonate.Height \ 2)
        ' The move, down and up must come in this order for the ToolStrip to see a full click. The
        ' point comes from the item's Bounds, which are relative to the ToolStrip.
        For Each name As String In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(ToolStrip).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.ts, {New MouseEventArgs(MouseButtons.Left, 1, center.X, center.Y, 0)})
        Next
        Assert.Equal(New String() {My.Settings.u_pp}, OpenedPages(1))
    End Sub

    <Fact>
    Public Sub HelpItemOpensItsPage()
        Main.tsmiSupport.PerformClick()
        Assert.Equal(New String() {My.Settings.u_support}, OpenedPages(1))
    End Sub

    <Fact>
    Public Sub SameVersionIsNotNew()
        My.Settings("u_ver") = "http://127.0.0.1:8765/version.txt"
        Assert.Equal("No available new version for upgrading.", AnswerMessage("OK", AddressOf Main.tsmiCheckVersion.PerformClick))
    End Sub

    <Fact>
    Public Sub NewerVersionCancelledKeepsProgramOpen()
        Dim newer As String = Path.GetTempFileName()
        File.WriteAllText(newer, "1.1")
        My.Settings("u_ver") = New Uri(newer).AbsoluteUri
        Assert.StartsWith("New version found", AnswerMessage("Cancel", AddressOf Main.tsmiCheckVersion.PerformClick))
        Assert.True(Main.Visible)
        ' Shows that Cancel opened no page. Because no log exists, this takes the full 5 s wait.
        Assert.Empty(OpenedPages(0))
    End Sub

    <Fact>
    Public Sub StoppedServerShowsConnectionError()
        ' Port 1 is used so the connection fails.
        My.Settings("u_ver") = "http://127.0.0.1:1/version.txt"
        Assert.StartsWith("Cannot connect to ", AnswerMessage("OK", AddressOf Main.tsmiCheckVersion.PerformClick))
        Assert.True(Main.Enabled)
    End Sub

    <Fact>
    Public Sub ReportShowsMessage()
        Assert.StartsWith("If you encounter an unsupported email server,", AnswerMessage("OK", AddressOf Main.tsmiReport.PerformClick))
    End Sub

    <Fact>
    Public Sub AboutOpensAndOkCloses()
        Dim version As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Polls until About shows, since the click below returns only after
                               ' OK closes it.
                               If Not About.Visible Then Return
                               t.Stop()
                               version = About.lVersion.Text
                               About.bOK.PerformClick()
                           End Sub
        t.Start()
        Main.tsmiAbout.PerformClick()
        ' About_Load writes "Version " followed by the assembly version.
        Assert.Equal("Version 1.0.0.0", version)
        Assert.False(About.Visible)
    End Sub
End Class
