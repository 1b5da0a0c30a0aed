Imports System.Net.Sockets

Public Class EmailTests

    <Fact>
    Public Sub SendDeliversTheFormsMessageAndReturnsToAccess()
        Dim maildir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' tests/App.config points the program's smtp setting at this server.
        Dim server As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:2526 -c aiosmtpd.handlers.Mailbox " & maildir) With {.UseShellExecute = False})
        Try
            ' Polls up to 100 times, 100 ms apart (about ten seconds), until the server accepts a
            ' TCP connection; if it never does, the loop just ends and the send below fails.
            For tries As Integer = 1 To 100
                Try
                    Using New TcpClient("127.0.0.1", 2526)
                    End Using
                    Exit For
                Catch ex As SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            My.Forms.F_email = Nothing
            Fire(My.Forms.F_access.P_email, "OnClick", EventArgs.Empty)
            Assert.False(My.Forms.F_access.Visible)
            My.Forms.F_email.T_from.Text = "ann@example.org"
            My.Forms.F_email.T_user_comments.Text = "Please call me back."
            Fire(My.Forms.F_email.P_send, "OnClick", EventArgs.Empty)
            ' The Mailbox handler writes each message as one file under maildir's new subfolder,
            ' so Single both finds the message and proves exactly one arrived.
            Dim message As String = File.ReadAllText(Directory.GetFiles(Path.Combine(maildir, "new")).Single())
            Assert.Contains("From: ann@example.org", message)
            Assert.Contains("To: support@vendor.example", message)
            Assert.Contains("Subject: Product: ObroVik Confidential", message)
            Assert.Contains("Please call me back.", message)
            Assert.False(My.Forms.F_email.Visible)
            Assert.True(My.Forms.F_access.Visible)

            ' Enter in the sender box sends too, and returns to the access screen the same way.
            Fire(My.Forms.F_access.P_email, "OnClick", EventArgs.Empty)
            ' ChrW(13) is the carriage return that pressing Enter gives.
            Fire(My.Forms.F_email.T_from, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
            ' Two files now: the message from the first send plus this one.
            Assert.Equal(2, Directory.GetFiles(Path.Combine(maildir, "new")).Length)
            Assert.False(My.Forms.F_email.Visible)
            Assert.True(My.Forms.F_access.Visible)
        Finally
            ' Killed in Finally so the listener on port 2526 never outlives the test, even when an
            ' assertion fails.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub AFailedSendIsShownAndTheFormStays()
        My.Forms.F_email = Nothing
        Fire(My.Forms.F_access.P_email, "OnClick", EventArgs.Empty)
        ' No mail server listens where tests/App.config points.
        My.Forms.F_email.T_from.Text = "ann@example.org"
        ' MessageBoxesShownBy closes each box from its own timer, so the modal error box doesn't
        ' block the test; a count of one means the failure was reported once.
        Assert.Equal(1, MessageBoxesShownBy(Sub() Fire(My.Forms.F_email.P_send, "OnClick", EventArgs.Empty)))
        Assert.True(My.Forms.F_email.Visible)
        ' Enter in an empty sender box.
        My.Forms.F_email.T_from.Text = ""
        Assert.Equal(1, MessageBoxesShownBy(Sub() Fire(My.Forms.F_email.T_from, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))))
        Assert.True(My.Forms.F_email.Visible)
    End Sub

    <Fact>
    Public Sub SendAppearsOnlyPastEightCharacters()
        My.Forms.F_email = Nothing
        My.Forms.F_email.Show()
        My.Forms.F_email.T_from.Text = "a@b.info"
        Assert.False(My.Forms.F_email.P_send.Visible)
        My.Forms.F_email.T_from.Text = "a@bc.info"
        Assert.True(My.Forms.F_email.P_send.Visible)
    End Sub

End Class
