''' <summary>
''' Drives the file screen through the TestSupport helpers: SignIn gives a fresh F_access and
''' F_files over a new temporary folder, AddFile fakes a pick in the file dialog, and Fire clicks
''' Enter to secure or Exit. The grid columns the tests read are 0 the shown name, 1 the status, 2
''' the full source path, 3 the secured copy's name in the folder and 5 a one-letter action code.
''' Secured copies are checked by decrypting them with the user name and password joined, and
''' par.fil lines with dec.
''' </summary>
Public Class FilesTests

    <Fact>
    Public Sub SecuredFileComesBackByteForByte()
        Dim folder As String = NewTempFolder()
        Dim original(999) As Byte
        ' A fixed seed gives the same 1000 bytes on every run, so a failure can be repeated.
        Call New Random(7).NextBytes(original)
        File.WriteAllBytes(folder & "plain.bin", original)
        enc_file_full("Ann Smith, Key", folder & "plain.bin", folder & "secured")
        ' Both calls take the key, then the plain path, then the secured path; here the plain path
        ' is where the restored bytes are written.
        dec_file_full("Ann Smith, Key", folder & "back.bin", folder & "secured")
        Assert.Equal(original, File.ReadAllBytes(folder & "back.bin"))
    End Sub

    <Fact>
    Public Sub AddShowsALongPathShortened()
        SignIn("ann", "secret1")
        AddFile("C:\Users\ann\Documents\Quarterly reports\budget 2026 final.xlsx")
        Dim row As DataGridViewRow = My.Forms.F_files.DataGridView1.Rows(0)
        ' The last 45 characters would begin inside Documents, but the expected name goes back to
        ' the backslash before it, so 51 characters follow the "...".
        Assert.Equal("...\Documents\Quarterly reports\budget 2026 final.xlsx", row.Cells(0).Value)
        Assert.Equal("Add", row.Cells(1).Value)
        Assert.Equal("C:\Users\ann\Documents\Quarterly reports\budget 2026 final.xlsx", row.Cells(2).Value)
        ' Column 5 holds A for a row that was just added, and Enter becomes enabled once there is
        ' a row.
        Assert.Equal("A", row.Cells(5).Value)
        Assert.True(My.Forms.F_files.P_enter.Enabled)

        ' A long path with no backslash in it, as the file dialog gives here, keeps its last 45 characters.
        AddFile("/home/ann/Documents/Quarterly reports/budget 2026 final.xlsx")
        Assert.Equal("...ents/Quarterly reports/budget 2026 final.xlsx", My.Forms.F_files.DataGridView1.Rows(1).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub RightClickRemovesTheCurrentRow()
        SignIn("ann", "secret1")
        Dim grid As DataGridView = My.Forms.F_files.DataGridView1
        ' A right-click on the empty grid comes first, so removal with no rows must not throw.
        Fire(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 20, 40, 0))
        AddFile("C:\first.txt")
        AddFile("C:\second.txt")
        ' A left click removes nothing.
        Fire(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 40, 0))
        Assert.Equal(2, grid.RowCount)
        ' With two rows the current row is the first, so this right-click removes C:\first.txt and
        ' leaves C:\second.txt.
        Fire(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 20, 40, 0))
        Assert.Equal(1, grid.RowCount)
        Assert.Equal("C:\second.txt", grid.Rows(0).Cells(2).Value)
    End Sub

    <Fact>
    Public Sub SecureEncryptsEachAddedFileIntoTheFolder()
        Dim folder As String = SignIn("ann", "secret1")
        Dim source As String = NewTempFolder()
        For n As Integer = 0 To 1
            File.WriteAllText(source & "note" & n & ".txt", "note number " & n)
            AddFile(source & "note" & n & ".txt")
        Next
        Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty)
        Dim lines() As String = File.ReadAllLines(folder & "par.fil")
        For n As Integer = 0 To 1
            Dim row As DataGridViewRow = My.Forms.F_files.DataGridView1.Rows(n)
            Assert.Equal("Secured", row.Cells(1).Value)
            ' Column 3 is the secured copy's name inside the folder, and annsecret1 is the user
            ' name and password joined as at sign-in.
            dec_file_full("annsecret1", source & "back.txt", folder & row.Cells(3).Value)
            Assert.Equal("note number " & n, File.ReadAllText(source & "back.txt"))
            Assert.Equal(row.Cells(0).Value, dec("RENNERIX", lines(20 + 5 * n)))
        Next
    End Sub

    <Fact>
    Public Sub FortySixFilesAreKeptAndLoadBack()
        Dim folder As String = SignIn("ann", "secret1")
        Dim source As String = NewTempFolder()
        For n As Integer = 1 To 46
            File.WriteAllText(source & "résumé " & n & ".txt", "cv " & n)
            AddFile(source & "résumé " & n & ".txt")
        Next
        ' The parameter file has room for 46 entries before the user's own lines.
        Assert.False(My.Forms.F_files.P_add.Enabled)
        Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty)
        ' 47 files: the 46 secured copies plus par.fil.
        Assert.Equal(47, Directory.GetFiles(folder).Length)
        Assert.Equal("ann", dec("rennerix", File.ReadAllLines(folder & "par.fil")(250)))
        Dim grid As DataGridView = My.Forms.F_files.DataGridView1
        grid.Rows.Clear()
        ' passwd is set to the upper-case key the entries were written with before the list is
        ' reloaded from par.fil.
        passwd = "RENNERIX"
        load_file_data()
        Assert.Equal(46, grid.RowCount)
        ' Row 45 is the 46th file, and its accented path comes back intact.
        Assert.Equal(source & "résumé 46.txt", grid.Rows(45).Cells(2).Value)
    End Sub

    <Fact>
    Public Sub ResecuringARowRewritesItsFileInTheFolder()
        Dim folder As String = SignIn("ann", "secret1")
        Dim source As String = NewTempFolder() & "note.txt"
        File.WriteAllText(source, "first")
        AddFile(source)
        Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty)
        Dim row As DataGridViewRow = My.Forms.F_files.DataGridView1.Rows(0)
        File.WriteAllText(source, "second")
        ' S on an already secured row makes Enter secure it again, writing the new text to the
        ' copy named in column 3.
        row.Cells(5).Value = "S"
        Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty)
        dec_file_full("annsecret1", source & ".back", folder & row.Cells(3).Value)
        Assert.Equal("second", File.ReadAllText(source & ".back"))
    End Sub

    <Fact>
    Public Sub AFailedStepStopsTheRunAndLeavesTheOriginal()
        SignIn("ann", "secret1")
        Dim source As String = NewTempFolder()
        File.WriteAllText(source & "old.txt", "old")
        File.WriteAllText(source & "gone.txt", "gone")
        AddFile(source & "old.txt")
        Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty)
        Dim grid As DataGridView = My.Forms.F_files.DataGridView1
        ' A row marked for removal, then a row whose file was deleted after it was added.
        grid.Rows(0).Cells(5).Value = "D"
        AddFile(source & "gone.txt")
        File.Delete(source & "gone.txt")
        Assert.ThrowsAny(Of Exception)(Sub() Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty))
        ' The second row stays at Processing, the status it had when its step threw.
        Assert.Equal("Processing", grid.Rows(1).Cells(1).Value)

        ' A row marked for restoring whose secured copy is damaged.
        Dim folder As String = SignIn("ann", "secret1")
        File.WriteAllText(source & "mine.txt", "my own words")
        AddFile(source & "mine.txt")
        Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty)
        grid = My.Forms.F_files.DataGridView1
        ' Writing plain text over the secured copy makes its decryption fail.
        File.WriteAllText(folder & grid.Rows(0).Cells(3).Value, "not secured!")
        ' R asks Enter to restore the source from its secured copy.
        grid.Rows(0).Cells(5).Value = "R"
        Assert.ThrowsAny(Of Exception)(Sub() Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty))
        ' The failed restore leaves the source file's text as it was.
        Assert.Equal("my own words", File.ReadAllText(source & "mine.txt"))
    End Sub

    <Fact>
    Public Sub ExitCopiesTheCompanionOnlyAfterAFileWasSecured()
        My.Forms.F_end = Nothing
        Dim folder As String = SignIn("ann", "secret1")
        Dim empty As String = NewTempFolder() & "empty.txt"
        File.WriteAllText(empty, "")
        AddFile(empty)
        Fire(My.Forms.F_files.P_enter, "OnClick", EventArgs.Empty)
        Fire(My.Forms.F_files.P_exit, "OnClick", EventArgs.Empty)
        Assert.True(My.Forms.F_end.Timer1.Enabled)
        My.Forms.F_end.Timer1.Enabled = False
        Assert.Equal(3000, My.Forms.F_end.Timer1.Interval)
        Assert.True(My.Forms.F_end.Visible)
        ' Securing even an empty file is enough for Exit to copy the companion program into the
        ' folder.
        Assert.True(File.Exists(folder & "ObroVik Private.exe"))

        ' A fresh sign-in with nothing secured: Exit still starts the end screen but copies
        ' nothing.
        folder = SignIn("ann", "secret1")
        Fire(My.Forms.F_files.P_exit, "OnClick", EventArgs.Empty)
        My.Forms.F_end.Timer1.Enabled = False
        Assert.False(File.Exists(folder & "ObroVik Private.exe"))
    End Sub

End Class
