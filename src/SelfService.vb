' Checks whether an email address is accepted by its domain's mail server, and also handles update
' checks and opening links. GetMXServer runs nslookup for the domain's MX host. CheckEmailExists
' opens an SMTP session with that host and sends HELO, MAIL FROM and RCPT TO in turn, logging each
' step to Main.tbInteraction. Every reply is read through SendData and GetData and judged by
' CheckResponse. CheckEmailFormat is a separate syntax check that uses only the characters of the
' address. Most routines skip runtime errors unless Declarer.startPath ends with "Debug".
Imports System.Text
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Text.RegularExpressions

Friend Module SelfService

    ''' <summary>
    ''' Returns True only if the greeting and the HELO, MAIL FROM and RCPT TO replies all pass
    ''' CheckResponse; the first failing reply stops the dialogue with False.
    ''' </summary>
    Function CheckEmailExists(ByVal ea As String, ByVal mxServer As String) As Boolean
        Dim ns As NetworkStream
        Dim ret As String = String.Empty
        Dim result As Boolean = False
        Dim tcp As TcpClient

        Try
            Main.tbInteraction.Text = Main.tbInteraction.Text + vbCrLf + ">> Connecting to mail server..." 'port 25
            ' Connects on port 25, and the 9-second timeouts bound each read and write so a silent
            ' server raises an error instead of hanging.
            tcp = New TcpClient(mxServer, 25)
            tcp.SendTimeout = 9000
            tcp.ReceiveTimeout = 9000
            ns = tcp.GetStream
            ' The server speaks first, so its greeting is read before any command is sent.
            ret = GetData(ns)
            Main.tbInteraction.Text = Main.tbInteraction.Text + vbCrLf + "<< Answer: " + ret
            If (CheckResponse(ret)) Then
                Main.tbInteraction.Text = Main.tbInteraction.Text + ">> Say HELLO to mail server..."
                ' The HELO name is five random characters plus ".com", for example "aB3x9.com".
                ret = SendData(ns, "HELO " & GetRndString(5) + ".com" & vbCrLf)
                Main.tbInteraction.Text = Main.tbInteraction.Text + vbCrLf + "<< Answer: " + ret
                If (CheckResponse(ret)) Then
                    Main.tbInteraction.Text = Main.tbInteraction.Text + ">> Checking " + ea + " existing..."
                    ret = SendData(ns, "MAIL FROM: <" & GetRndString(5) + "@domain.com" & ">" + vbCrLf)
                    Main.tbInteraction.Text = Main.tbInteraction.Text + vbCrLf + "<< Answer: " + ret
                    If (CheckResponse(ret)) Then
                        ' Acceptance of RCPT TO is what counts as the address existing; no message
                        ' data is ever sent.
                        ret = SendData(ns, "RCPT TO: <" & ea & ">" + vbCrLf)
                        Main.tbInteraction.Text = Main.tbInteraction.Text + "<< Answer: " + ret
                        If (CheckResponse(ret)) Then result = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, such as a refused connection or a timeout, gives False and logs the
            ' exception message.
            result = False
            Main.tbInteraction.Text = Main.tbInteraction.Text + vbCrLf + "<< " + "ERROR: " + ex.Message
        End Try

        ' QUIT is sent whenever a stream was opened, even after a failure, and SendData waits for
        ' its reply before the stream is closed.
        If ns IsNot Nothing Then
            SendData(ns, "QUIT" + vbCrLf)
            ns.Close()
        End If
        If tcp IsNot Nothing Then tcp.Close()

        Return result
    End Function

    ''' <summary>
    ''' Reads up to 2048 bytes at a time until the reply ends with a complete last line, one whose
    ''' code is not followed by "-", so a reply of several lines or packets comes back whole.
    ''' Returns an empty string when nothing is read.
    ''' </summary>
    Private Function GetData(ByRef ns As NetworkStream) As String
        ' When the startup path does not end in "Debug", errors are skipped and execution moves on
        ' to the next statement.
        If Not Declarer.startPath Like "*Debug" Then
            On Error Resume Next
        End If

        Dim ret As String = String.Empty

        Dim buffer As Byte() = New Byte(2048) {}

        Dim bytesRead As Integer

        Do
            ' A read that fails leaves 0 here and ends the loop.
            bytesRead = 0
            bytesRead = ns.Read(buffer, 0, 2048)
            If (bytesRead > 0) Then
                ' Encoding.ASCII turns any byte above 127 into "?", so non-ASCII text in a reply
                ' is not preserved.
                ret = ret & Encoding.ASCII.GetString(buffer, 0, bytesRead)
            End If
        Loop While bytesRead > 0 And Not Regex.IsMatch(ret, "(^|\n)\d{3}( [^\n]*)?\r?\n$")

        Return ret

    End Function

    Private Function SendData(ByRef ns As NetworkStream, ByVal data As String) As String
        If Not Declarer.startPath Like "*Debug" Then
            On Error Resume Next
        End If

        Dim buffer As Byte() = Encoding.ASCII.GetBytes(data)

        ns.Write(buffer, 0, buffer.Length)

        ' Each write is paired with exactly one reply read, so commands and answers stay in step.
        Return GetData(ns)

    End Function

    ''' <summary>
    ''' Only the first character is checked: "250 OK" gives 2, which is below 3, so True; "354" or
    ''' "550" give False. An answer of one character or less is False.
    ''' </summary>
    Private Function CheckResponse(ByVal answer As String) As Boolean
        If Not Declarer.startPath Like "*Debug" Then
            On Error Resume Next
        End If

        If answer.Length > 1 Then

            If IsNumeric(Strings.Left(answer, 1)) Then
                If CInt(Strings.Left(answer, 1)) < 3 Then
                    Return True
                End If
                Return False
            Else
                Return False
            End If

        Else
            Return False
        End If

    End Function

    Public Function GetMXServer( _
      ByVal ea As String) As String
        If Not Declarer.startPath Like "*Debug" Then
            On Error Resume Next
        End If

        Dim domain As String = ea.Split("@"c)(1)
        ' The domain must start with a word character and contain only word characters, dots and
        ' hyphens. For example, "example.com" passes, while "-x.com" returns an empty string
        ' without running nslookup.
        If Not Regex.IsMatch(If(domain, String.Empty).Trim, "^\w[\w.-]*$") Then Return String.Empty

        ' Captures the host name that follows "mail exchanger = ", up to the next whitespace or
        ' backslash.
        Dim regexFind As New Regex( _
          "mail exchanger = (?<server>[^\\\s]+)" _
        )

        Dim infoFind As New ProcessStartInfo
        infoFind.UseShellExecute = False
        infoFind.RedirectStandardInput = True
        infoFind.RedirectStandardOutput = True
        infoFind.CreateNoWindow = True
        infoFind.FileName = "nslookup"
        infoFind.Arguments = "-type=MX " & domain.Trim

        Dim processFind As Process = Process.Start(infoFind)
        Dim mystreamFind As StreamReader = processFind.StandardOutput

        Dim mailServer As String = String.Empty
        Dim dump As String = String.Empty

        ' Stops at the first matching line, so when several MX records are listed, the first one
        ' printed is used whatever its preference.
        While mystreamFind.Peek > -1

            dump = mystreamFind.ReadLine
            Dim ma As Match = regexFind.Match(dump)

            If ma.Success Then
                mailServer = ma.Groups("server").Value
                Exit While
            End If

        End While
        processFind.StandardInput.Close()
        mystreamFind.Close()
        processFind.Close()

        ' Empty when no line matched.
        Return mailServer.Trim

    End Function

    Public Function CheckEmailFormat(ByVal emailAddress As String) As Boolean
        If Not Declarer.startPath Like "*Debug" Then
            On Error Resume Next
        End If

        ' A space is included, so any embedded space rejects the address.
        Const invalidChars As String = "!#$%^&*()=+{}[]|\;:'/?>,< "
        Dim i As Integer
        emailAddress = emailAddress.Trim()

        CheckEmailFormat = (InStr(1, emailAddress, Chr(34)) <= 0)
        If Not CheckEmailFormat Then Exit Function

        CheckEmailFormat = (InStr(1, emailAddress, "..") <= 0)
        If Not CheckEmailFormat Then Exit Function

        ' check for any invalid characters

        If Len(emailAddress) > Len(invalidChars) Then
            ' Both branches test whether the two strings share any character; only the loop
            ' direction differs.
            For i = 1 To Len(invalidChars)
                If InStr(emailAddress, Mid(invalidChars, i, 1)) > 0 Then
                    CheckEmailFormat = False
                    Exit Function
                End If
            Next
        Else
            For i = 1 To Len(emailAddress)
                If InStr(invalidChars, Mid(emailAddress, i, 1)) > 0 Then
                    CheckEmailFormat = False
                    Exit Function
                End If
            Next
        End If


        ' check that user and domain names are at least one character.

        '1. get the first part of the email address
        If InStr(1, emailAddress, "@") > 1 Then
            ' InStr > 1 means "@" is present and not the first character, so the local part is
            ' non-empty.
            CheckEmailFormat = (Len(Left(emailAddress, InStr(1, emailAddress, "@") - 1)) > 0)
        Else
            CheckEmailFormat = False
        End If
        If Not CheckEmailFormat Then Exit Function

        '2. get part two user@oz so I can test it has more than just the domain
        emailAddress = Right(emailAddress, Len(emailAddress) - InStr(1, emailAddress, "@"))

        ' check that the domain type is valid.

        If InStr(1, emailAddress, ".") < 1 Then
            CheckEmailFormat = False
        Else
            ' A second "@" in the domain part rejects the address.
            CheckEmailFormat = (InStr(1, emailAddress, "@") <= 0)
            If Not CheckEmailFormat Then Exit Function

            Dim strtemp As String
            ' strtemp is everything after the domain's first dot, for example "example.com" from
            ' "mail.example.com".
            strtemp = Right(emailAddress, Len(emailAddress) - InStr(1, emailAddress, "."))
            CheckEmailFormat = Len(strtemp) > 0 And InStr(1, emailAddress, ".") < Len(emailAddress)
            If Not CheckEmailFormat Then Exit Function

            ' Keeps only the label before the first dot, for example "mail".
            emailAddress = Left(emailAddress, Len(emailAddress) - Len(strtemp) - 1)

            While InStr(1, emailAddress, ".") > 1
                If Len(emailAddress) >= InStr(1, emailAddress, ".") Then
                    emailAddress = Left(emailAddress, Len(emailAddress) - (InStr(1, emailAddress, ".") - 1))
                Else
                    CheckEmailFormat = False
                    Exit Function
                End If
            End While


            ' An empty first label fails. For "user@.com", strtemp is "com" and the label is "",
            ' so the result is False. Otherwise the True from the earlier check stands.
            If emailAddress = "." Or Len(emailAddress) = 0 Then CheckEmailFormat = False

        End If

    End Function

    Function GetRndString(ByVal length As Integer) As String
        If Not Declarer.startPath Like "*Debug" Then
            On Error Resume Next
        End If

        If length <= 0 Then
            Return ""
        End If

        Dim str As String = String.Empty
        Dim chars As String = "0123456789" & _
                              "ABCDEFGHIJKLMNOPQRSTUVWXYZ" & _
                              "abcdefghijklmnopqrstuvwxyz"

        ' There are 62 characters, so n = 61 and Rnd() * 61 + 1 yields positions 1 to 62 after
        ' CInt rounding.
        Dim n As Integer = chars.Length - 1
        ' Randomize seeds Rnd from the system timer, so each call gives a different sequence.
        Randomize()

        For i As Integer = 1 To length
            str = str & _
                  Mid$(chars, CInt(Rnd() * n + 1), 1)
        Next

        Return str

    End Function

    Public Sub CheckLatestVer(Optional ByVal silent As Boolean = False)
        Dim latestVer As String = String.Empty
        Dim client As WebClient = New WebClient
        Dim errMsg As String = "Cannot connect to ZALVINIA server to check the new version, please check the Internet connection and try again." + vbCrLf + vbCrLf + "Please note that if you get the Internet connection through a proxy server, you must set the proxy in Microsoft Internet Explorer."
        Try

            latestVer = client.DownloadString(My.Settings.u_ver)
            ' A reply of fewer than 3 or more than 9 characters is treated like a connection
            ' failure.
            If latestVer.Length > 2 And latestVer.Length < 10 Then
                ' Any reply other than exactly "1.0" counts as a newer version.
                If latestVer <> "1.0" Then
                    If MsgBox("New version found, please click <OK> to exit Email Checker Basic, view the update and download the latest version, to abandon upgrading, please click <Cancel>.", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.MsgBoxSetForeground) = MsgBoxResult.Ok Then
                        Call SelfService.OpenRes(My.Settings.u_updates)
                        Call SelfService.OpenRes(My.Settings.u_installer)
                        ' The app exits only when the user picks OK, after both URLs have been
                        ' opened.
                        Application.Exit()
                    End If
                Else
                    ' The silent flag hides only the "no update" and error messages; the
                    ' new-version prompt always appears.
                    If silent = False Then MsgBox("No available new version for upgrading.", MsgBoxStyle.Information)
                End If
            Else
                If silent = False Then MsgBox(errMsg, MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            If silent = False Then MsgBox(errMsg, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub OpenRes(ByVal uri As String)
        If Not Declarer.startPath Like "*Debug" Then
            On Error Resume Next
        End If

        ' The URI is wrapped in double quotes and passed to explorer, which opens it with its
        ' default handler.
        Shell("explorer " & Chr(34) & uri & Chr(34), vbNormalFocus)
    End Sub
End Module
