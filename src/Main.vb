''' <summary>
''' Windows form that checks an email address in stages and shows a progress log and a verdict, plus
''' toolbar and help-menu handlers that open configured links or run an update check. The check
''' handler first calls WaitPrompt to disable the form and show a centred wait label, then walks
''' five steps (non-empty input, format, domains treated as unverifiable, mail-server lookup,
''' existence check), appending each step's status to tbInteraction. Any failing or deciding step
''' jumps to RESULT_PROCESS, which sets the verdict and undoes WaitPrompt's changes. Each handler
''' except ts_ItemClicked turns on On Error Resume Next unless startPath ends in "Debug", so runtime
''' errors surface only when run from such a folder.
''' </summary>
Class Main
    Dim startPath As String = Application.StartupPath '//When use to debug, startPath shows like this format: "**\bin\Debug". Otherwise, it looks like: "C:\Program Files\<Company Name>\<Product Name>".

    Private Sub bCheck_Click(sender As Object, e As EventArgs) Handles bCheck.Click
        ' The empty Then branch is intentional: errors are suppressed only when the startup path
        ' does not end in "Debug".
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Leading and trailing spaces are removed, so input that is only spaces counts as empty in
        ' step 1.
        Dim adr As String = tbEmail.Text.Trim
        Dim description As String = String.Empty ' to record the reason when return a result 'BAD'
        Dim result As Boolean
        Dim svr As String = String.Empty
        ' This leaves the form disabled with a wait cursor; the RESULT_PROCESS block restores
        ' both, so every path must reach that label.
        WaitPrompt("Now checking, please wait...")
        tbInteraction.Clear()
        tbInteraction.Text &= "1. Checking input..."

        If adr.Length < 1 Then
            result = False
            description = "Please input an email address to check."
            tbInteraction.Text &= "ERROR"
            ' Each early exit sets result and description and then skips the remaining steps.
            GoTo RESULT_PROCESS
        End If
        tbInteraction.Text &= "OK" & vbCrLf
        tbInteraction.Text &= "2. Checking email address format..."
        If SelfService.CheckEmailFormat(adr) = False Then
            result = False
            description = "Invalid email address format."
            tbInteraction.Text &= "ERROR"
            GoTo RESULT_PROCESS
        End If
        tbInteraction.Text &= "OK" & vbCrLf
        tbInteraction.Text &= "3. Checking whether the email server supports email verifying..."
        ' The domain is the text after the first "@". Any domain matching this pattern, or one of
        ' the three names below, is reported as valid without contacting a server.
        If adr.Split("@")(1).ToLower Like "yahoo.*" Then
            result = True
            description = adr.Split("@")(1).ToLower & " does not support email verifying, think of it as a valid mailbox."
            tbInteraction.Text &= "OK"
            GoTo RESULT_PROCESS
        ElseIf adr.Split("@")(1).ToLower = "compuserve.com" _
        OrElse adr.Split("@")(1).ToLower = "dialnet.co.uk" _
        OrElse adr.Split("@")(1).ToLower = "rocketmail.com" Then
            result = True
            description = adr.Split("@")(1).ToLower & " does not support email verifying, think of it as a valid mailbox."
            tbInteraction.Text &= "OK"
            GoTo RESULT_PROCESS
        End If
        tbInteraction.Text &= "OK" & vbCrLf
        tbInteraction.Text &= "4. Checking email domain name..."
        ' An empty server name is read as "no usable mail server", which stops the check with BAD
        ' before the existence step.
        svr = SelfService.GetMXServer(adr)
        If svr.Length < 1 Then
            result = False
            description = "Invalid email server or cannot connect to it in your network environment."
            tbInteraction.Text &= "ERROR"
            GoTo RESULT_PROCESS
        End If
        tbInteraction.Text &= "OK" & vbCrLf
        tbInteraction.Text &= "5. Checking email address existing..."
        If SelfService.CheckEmailExists(adr, svr) = True Then
            result = True
            description = "Email address REALLY exists on " & adr.Split("@")(1) & "."
            ' Replace writes the status right after the step-5 label wherever it sits in the log,
            ' rather than appending it at the end.
            tbInteraction.Text = tbInteraction.Text.Replace("5. Checking email address existing...", "5. Checking email address existing...OK")
        Else
            result = False
            description = "Email address does NOT exists on " & adr.Split("@")(1) & "."
            tbInteraction.Text = tbInteraction.Text.Replace("5. Checking email address existing...", "5. Checking email address existing...ERROR")
        End If
' Reached by GoTo from steps 1 to 4 or by falling through after step 5. Labels and icons are set
' from result alone, with description explaining it.
RESULT_PROCESS:
        If result = True Then
            lResult.Text = "OK"
            lResult.ForeColor = Color.Blue
            pbOK.Visible = True
            pbBad.Visible = False
        Else
            lResult.Text = "BAD"
            lResult.ForeColor = Color.Red
            pbOK.Visible = False
            pbBad.Visible = True
        End If
        lDesc.Text = description
        tbInteraction.Text &= vbCrLf & vbCrLf & "Done."
        tbEmail.Focus()
        ' These three lines reverse the cursor, enabled state and label visibility set by
        ' WaitPrompt.
        Cursor.Current = Cursors.Default
        Enabled = True
        lProgress.Visible = False
    End Sub

    Private Sub bEmpty_Click(sender As Object, e As EventArgs) Handles bEmpty.Click
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        tbEmail.Text = ""
        tbEmail.Focus()
    End Sub

    ''' <summary>
    ''' Note: Make sure the .lProgress is already exist on form, or causes exception.
    ''' </summary>
    ''' <param name="prompt">The message you want to display export.</param>
    Private Sub WaitPrompt(ByVal prompt As String)
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        Cursor.Current = Cursors.WaitCursor
        Enabled = False
        lProgress.Visible = True
        lProgress.Text = prompt
        ' The label is centred in the client area. For example, a width of 400 and a label width
        ' of 150 give x = (400 - 150) / 2 = 125. The division yields a Double that is implicitly
        ' converted to Integer.
        lProgress.Location = New Point((Me.ClientSize.Width - lProgress.Width) / 2, (Me.ClientSize.Height - lProgress.Height) / 2)
        lProgress.BringToFront()
        ' Refresh repaints at once, so the label and cursor appear before the long-running work
        ' that follows in the same handler.
        Refresh()
    End Sub

    ''' <summary>
    ''' Handles the click event when enduser clicks the toolbar.
    ''' </summary>
    ''' <param name="tsi">The toolbar item clicked</param>
    Private Sub ToolbarClicked(ByRef tsi As ToolStripItem)
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Items are matched by control name. A clicked item with any other name does nothing here.
        Select Case tsi.Name
            Case "tsbHome"
                SelfService.OpenRes(My.Settings.u_home)
            Case "tsbDonate"
                SelfService.OpenRes(My.Settings.u_pp)
        End Select
    End Sub

    Private Sub ts_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ts.ItemClicked
        ToolbarClicked(e.ClickedItem)
    End Sub

    Private Sub tsddb_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsddbHelp.DropDownItemClicked
        ' Seperate this event sub with the ts_ItemClicked to simply the process.
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' The menu is closed before the chosen action runs, so it does not stay open behind a
        ' dialog or the wait label.
        tsddbHelp.HideDropDown()
        Select Case e.ClickedItem.Name
            Case "tsmiHome"
                SelfService.OpenRes(My.Settings.u_home)
            Case "tsmiSupport"
                SelfService.OpenRes(My.Settings.u_support)
            Case "tsmiReport"
                MsgBox("If you encounter an unsupported email server," & vbCrLf _
                       & "please let us know, we will test it and add it to the known unsupported email servers list." & vbCrLf & vbCrLf _
                       & "Note: the unsupported email server means that checking any email address on it will always get 'OK' or 'BAD' result." & vbCrLf & vbCrLf _
                       & "Please send the unsupported server name to support@vendor.example, thank you!", MsgBoxStyle.Information)
            Case "tsmiCheckVersion"
                WaitPrompt("Checking update, please wait...")
                SelfService.CheckLatestVer(False)
                ' The same restore steps as the end of bCheck_Click, needed because WaitPrompt
                ' disabled the form.
                Cursor.Current = Cursors.Default
                Enabled = True
                lProgress.Visible = False
            Case "tsmiRecommend"
                SelfService.OpenRes(My.Settings.u_recommend)
            Case "tsmiFB"
                SelfService.OpenRes(My.Settings.u_facebook)
            Case "tsmiTwitter"
                SelfService.OpenRes(My.Settings.u_twitter)
            Case "tsmiAbout"
                About.ShowDialog()
        End Select
    End Sub

End Class
