<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainTests
    ''' <summary>
    ''' Types an address into Main's default instance and clicks Check Now.
    ''' </summary>
    Private Shared Sub Check(ByVal address As String)
        ' PerformClick does nothing on a button that cannot be selected, so the form must be shown
        ' first.
        Main.Show()
        Main.tbEmail.Text = address
        ' The assertions read the labels right after this returns, so they rely on the check
        ' finishing within the click.
        Main.bCheck.PerformClick()
    End Sub

    <Fact>
    Public Sub StartShowsSplashThenMain()
        Dim opened As Boolean
        Dim t As New Timer With {.Interval = 100}
        ' The timer ticks on this thread inside the message loop of the Run below.
        AddHandler t.Tick, Sub()
                               opened = Main.Visible
                               ' Stopping first keeps later ticks from closing Main again. Closing
                               ' Main is what lets the Run below return.
                               If opened Then t.Stop() : Main.Close()
                           End Sub
        ' Started before Run because Run blocks until the program ends.
        t.Start()
        My.Application.Run(New String() {})
        ' Drains what the ended run left queued, which would otherwise end the next modal dialog.
        Application.DoEvents()
        Assert.True(opened)
        ' Splash must have set startPath to the startup folder.
        Assert.Equal(Application.StartupPath, Declarer.startPath)
    End Sub

    <Fact>
    Public Sub EmptyAddressIsBad()
        ' Whitespace only counts as an empty address.
        Check("   ")
        Assert.Equal("BAD", Main.lResult.Text)
        Assert.Equal("Please input an email address to check.", Main.lDesc.Text)
        ' A failed check must leave the form usable.
        Assert.True(Main.Enabled)
    End Sub

    <Fact>
    Public Sub MalformedAddressIsBad()
        ' A domain without a dot fails the format check.
        Check("john@example")
        Assert.Equal("BAD", Main.lResult.Text)
        Assert.Equal("Invalid email address format.", Main.lDesc.Text)
    End Sub

    <Fact>
    Public Sub UnverifiableDomainIsOkWithoutServer()
        ' The description shows the domain in lower case. The absence of "4." shows that no server
        ' step was logged.
        Check("john@Yahoo.co.uk")
        Assert.Equal("OK", Main.lResult.Text)
        Assert.Equal("yahoo.co.uk does not support email verifying, think of it as a valid mailbox.", Main.lDesc.Text)
        Assert.DoesNotContain("4.", Main.tbInteraction.Text)
    End Sub

    <Fact>
    Public Sub ListedMailboxIsOk()
        Check("john@example.com")
        Assert.Equal("OK", Main.lResult.Text)
        Assert.Equal("Email address REALLY exists on example.com.", Main.lDesc.Text)
        Assert.Contains("5. Checking email address existing...OK", Main.tbInteraction.Text)
        Assert.Contains("<< Answer: 220-localhost stand-in mail server" & vbCrLf & "220 ready", Main.tbInteraction.Text)
        Assert.Contains("<< Answer: 250 OK", Main.tbInteraction.Text)
    End Sub

    <Fact>
    Public Sub UnlistedMailboxIsBad()
        Check("nobody@example.com")
        Assert.Equal("BAD", Main.lResult.Text)
        Assert.Equal("Email address does NOT exists on example.com.", Main.lDesc.Text)
        ' A 550 reply makes the mailbox count as missing.
        Assert.Contains("<< Answer: 550 ", Main.tbInteraction.Text)
    End Sub

    <Fact>
    Public Sub DomainWithoutRecordIsBad()
        Check("john@norecord.example")
        Assert.Equal("BAD", Main.lResult.Text)
        Assert.Equal("Invalid email server or cannot connect to it in your network environment.", Main.lDesc.Text)
    End Sub

    <Fact>
    Public Sub RefusedConnectionIsBad()
        Check("john@example.net")
        Assert.Equal("BAD", Main.lResult.Text)
        ' A failed connection is logged as an ERROR answer, and the form stays enabled.
        Assert.Contains("<< ERROR: ", Main.tbInteraction.Text)
        Assert.True(Main.Enabled)
    End Sub

    <Fact>
    Public Sub EmptyButtonClearsAddress()
        Main.Show()
        Main.tbEmail.Text = "john@example.com"
        Main.bEmpty.PerformClick()
        Assert.Equal("", Main.tbEmail.Text)
    End Sub

    <Fact>
    Public Sub CheckEmailFormatRules()
        ' Spaces around the address are accepted. The rest reject a quote, a double dot, a space,
        ' a comma in the domain, an empty local part, a missing @, a second @, and a domain that
        ' ends or starts with a dot.
        Assert.True(SelfService.CheckEmailFormat(" john.smith@mail.example.com "))
        Assert.False(SelfService.CheckEmailFormat("jo""hn@example.com"))
        Assert.False(SelfService.CheckEmailFormat("john..smith@example.com"))
        Assert.False(SelfService.CheckEmailFormat("jo hn@example.com"))
        Assert.False(SelfService.CheckEmailFormat("john.smith.jones.long@example,com"))
        Assert.False(SelfService.CheckEmailFormat("@example.com"))
        Assert.False(SelfService.CheckEmailFormat("john.example.com"))
        Assert.False(SelfService.CheckEmailFormat("john@a@example.com"))
        Assert.False(SelfService.CheckEmailFormat("john@example."))
        Assert.False(SelfService.CheckEmailFormat("john@.com"))
    End Sub
End Class
