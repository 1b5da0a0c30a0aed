''' <summary>
''' Checks the screen changes made from the sign-in form, each on a fresh form made by setting its
''' My.Forms entry to Nothing. Fire calls the control's protected On... method, so the real handlers
''' run as if the control raised the event itself.
''' </summary>
Public Class AccessTests

    <Fact>
    Public Sub StartTimerShowsAccessScreenWithNewFolder()
        My.Forms.F_access = Nothing
        Fire(My.Forms.F_start.waitime, "OnTick", EventArgs.Empty)
        Assert.True(My.Forms.F_access.Visible)
        Assert.Equal(data_location, My.Forms.F_access.T_folder.Text)
        Assert.False(My.Forms.F_start.waitime.Enabled)
    End Sub

    <Fact>
    Public Sub EnterWritesParFileAndOpensFileScreen()
        Dim folder As String = SignIn("ann", "secret1")
        Dim lines() As String = File.ReadAllLines(folder & "par.fil")
        Assert.Equal(256, lines.Length)
        Assert.Equal("ann", dec("rennerix", lines(250)))
        Assert.Equal("secret1", dec("rennerix", lines(251)))
        Assert.True(My.Forms.F_files.Visible)
        Assert.Equal(6, My.Forms.F_files.DataGridView1.ColumnCount)
        Assert.False(My.Forms.F_access.Visible)
    End Sub

    <Fact>
    Public Sub ExitClosesThroughTheEndScreen()
        My.Forms.F_end = Nothing
        My.Forms.F_access.Show()
        Fire(My.Forms.F_access.P_exit, "OnClick", EventArgs.Empty)
        Assert.True(My.Forms.F_end.Timer1.Enabled)
        ' The timer is turned off right away so the end screen's tick doesn't run on into later
        ' tests.
        My.Forms.F_end.Timer1.Enabled = False
        Assert.Equal(3000, My.Forms.F_end.Timer1.Interval)
        Assert.True(My.Forms.F_end.Visible)
        Assert.False(My.Forms.F_access.Visible)
    End Sub

End Class
