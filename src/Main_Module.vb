Option Explicit On
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility

Module Main_Module
    Public pic_count(10) As Integer
    Public group_row(10) As String
    Public Active() As Boolean
    ''' <summary>
    ''' Slots 0 to 255 become the lines of the parameter file. Slots 0 to 5 hold the header, and
    ''' slots 250 to 255 hold the user and serial details. Each grid row takes a group of five slots
    ''' starting at 20 + 5 × row, up to the group at 245, which allows 46 rows. A group whose first
    ''' slot begins with "00000" counts as empty.
    ''' </summary>
    Public print_data(256) As String          'used for parameter data
    ''' <summary>
    ''' b1 and b2 are one-character buffers that dec_file_full uses for the two halves of each
    ''' encoded pair.
    ''' </summary>
    Private b1 As New VB6.FixedLengthString(1)
    Private b2 As New VB6.FixedLengthString(1)
    Private fic As New VB6.FixedLengthString(1)
    Public rec_no As Long, rec_ix As Integer, E_in As Integer
    Public user_name As String, user As String, user_pass As String
    Public Rc_prompt As String, user_Npass As String
    Public access_ok As String, user_priv As String
    Public next_rec As Long, last_rec As Long
    Public Fac_w As Double, fac_h As Double
    Public Z_zoom As Integer, source_data As String
    Public ws_source_data As String, SETUP_source_data As String
    Public group_no As Integer, Nos_of_Records As Long
    Public update_password As String
    Public file_in As String
    Public file_out As String      'used for destination file when encry/ descry
    Public file_name As String, list_item As Long
    Public x_mouse As Long, y_mouse As Long
    Public drive_location As String
    Public data_location As String, sql_location As String
    Public csv_location As String, DB_LOC As String
    Public FL_loc As String, C_fl_loc As String
    Public c_fl_l As String, c_fl_l_DATE As String, disk_loc As String
    Public unfiled_loc As String
    Public doc_file As String
    Public x_cord As Long, Y_cord As Long, z_cord As Long
    Public A_cord As String, U_pass1 As String, u_pass2 As String
    Public an_ind As Integer, ex_zm As Integer, c_current_key As Long
    Public master_user As String, new_user As Boolean
    Public f_data_text_changed As Boolean, master_pass As String
    Public try_time As Integer, sec_files_no As Integer
    Public enc_user As String, pass As String, enc_pass As String
    Public enc_date As String, version_no As String
    Public data_enc As String
    Public data_in As String, data_out As String, passwd As String
    Public fav_line As String, fav_ans As String
    Public file_dat As String, file_par As String
    Public file_info As String, file_encs As String, test As Boolean
    Public last_app As String, entry_time As Integer
    Public all_records As Long, volume_name As String, volume_size As Long
    Public volume_space_left As Long, licence_ok As Boolean
    Public file_ctrl As String, no_of_files As Integer, lst1 As String
    Public file_name_only As String, RenneRix_email As String
    Public activation_key As String, serial_key As String
    Public random_str As String, serial_key_dash As String
    Public pass_ret As Boolean, fileContents() As Byte
    Public data_dec As String, email_file As String
    Public serial_calc As String, actv_file As String
    Public t As Integer, serial As String, unc_pass As String
    Public email_add As String
    ''' <summary>
    ''' Scratch state shared by enc, dec, enc_file_full and dec_file_full. Each of these routines
    ''' rebuilds k1, k2 and kl from its key and resets pc before use, so no value carries over from
    ''' one call to the next.
    ''' </summary>
    Private p2 As Short, p1 As Short, c2 As Short
    Private c As Short, li As Integer, op As String, pc As Short
    Private kl As Short, k2 As String, kc As String, i As Short
    Private k1 As String, vk As String, fk As String
    Public KeyAscii As Short, test_data_view As String
    Private fn As String, ofn As String
    Public dt_only As String
    Public ctrl_created As String, ctrl_access As String
    Public ctrl_modify As String, val_licence As Boolean
    Public val_control As Boolean, val_registry As Boolean
    Public val_user As Boolean, val_password As Boolean

    ''' <summary>
    ''' Turns each input character into two key-alphabet characters, so the output is twice the
    ''' input length. c2 is the previous character code (1 before the first) plus the current code.
    ''' The pair is k1(c2 Mod kl + 1) and k2(c2 \ kl + 1). With a 36-character alphabet, kl is 35:
    ''' "A" (65) as the first character gives c2 = 66, so the pair uses positions 32 and 2.
    ''' </summary>
    Public Function enc(ByRef passwd As String, ByRef data_in As String) As String
        Dim enc_str As New VB6.FixedLengthString(1)
        fk = "12345ABCDEFGHIJKLMNOPQRSTUV67890WXYZ"
        ' The key alphabet is the password's distinct uppercase characters in order, followed by
        ' each character of fk not already taken. Every character appears once, so InStr in dec
        ' finds a single position.
        vk = Trim(UCase(passwd))
        k1 = ""
        For i = 1 To Len(vk)
            kc = Mid(vk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next
        For i = 1 To Len(fk)
            kc = Mid(fk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next
        k2 = k1
        ' kl is one less than the alphabet length and serves as the base. The largest c2 is 510,
        ' and 510 \ 35 = 14, so p2 stays inside the alphabet.
        kl = Len(k1) - 1
        pc = 1
        op = ""
        For li = 1 To Len(data_in)
            enc_str.Value = Mid(data_in, li, 1)
            c = Asc(enc_str.Value)
            c2 = pc + c
            pc = c
            p1 = c2 Mod kl
            p2 = c2 \ kl
            op = op & Mid(k1, p1 + 1, 1) & Mid(k2, p2 + 1, 1)
        Next
        enc = op
    End Function

    ''' <summary>
    ''' Reverses enc: it reads characters in pairs and recovers c2 as p2 * kl + p1. It subtracts the
    ''' previous decoded code to get the current one, and pc keeps that unclamped value for the next
    ''' pair. The password and the fk order must match the ones used by enc.
    ''' </summary>
    Public Function dec(ByRef passwd As String, ByRef data_in As String) As String
        Dim dec_str As New VB6.FixedLengthString(1)
        Dim sdec_str As New VB6.FixedLengthString(1)
        fk = "12345ABCDEFGHIJKLMNOPQRSTUV67890WXYZ"
        vk = Trim(UCase(passwd))
        k1 = ""
        For i = 1 To Len(vk)
            kc = Mid(vk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next
        For i = 1 To Len(fk)
            kc = Mid(fk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next
        k2 = k1
        kl = Len(k1) - 1
        op = ""
        pc = 1
        For li = 1 To Len(data_in)
            dec_str.Value = Mid(data_in, li, 1)
            sdec_str.Value = Mid(data_in, li + 1, 1)
            c = 0
            p1 = InStr(k1, dec_str.Value) - 1
            p2 = InStr(k2, sdec_str.Value) - 1
            c = p2 * kl + p1
            pc = c - pc
            c2 = pc
            ' Clamping only changes the emitted character. pc keeps the raw value, so later pairs
            ' still decode from the true chain.
            If c2 > 255 Then c2 = 255
            If c2 < 9 Then c2 = 32

            op = op & Chr(c2)
            ' Together with the For step, this advances two characters per pass, consuming one
            ' pair.
            li = li + 1
        Next
        dec = op
    End Function

    ''' <summary>
    ''' Builds a one-letter check value. Each step appends the character code's decimal digits to
    ''' the running number, then takes Mod 25. With "A", 1 &amp; 65 = 165, and 165 Mod 25 = 15,
    ''' giving Chr(79). The result is always Chr(64) to Chr(88), and an empty string gives Chr(65).
    ''' The largest intermediate, 24 &amp; 255 = 24255, fits in an Integer.
    ''' </summary>
    Public Function checksum(ByRef s As String) As String
        Dim c As Integer
        c = 1
        If Len(s) > 0 Then
            For ci As Short = 1 To Len(s)
                c = c & Asc(Mid(s, ci, 1))
                c = c Mod 25
            Next
        End If
        checksum = Chr(c + 64)
    End Function
    ''' <summary>
    ''' Splits a string into six-character groups joined by dashes. "ABCDEFGHIJKLM" becomes
    ''' "ABCDEF-GHIJKL-M".
    ''' </summary>
    Public Function t_dash(ByRef t_no_dash As String) As String
        t_dash = Mid(t_no_dash, 1, 6)
        For p As Integer = 6 To Len(t_no_dash) - 1 Step 6
            t_dash = t_dash & "-" & Mid(t_no_dash, p + 1, 6)
        Next
    End Function
    ''' <summary>
    ''' Undoes t_dash by taking the first six characters, then six characters from every seventh
    ''' position starting at 8, which skips each dash.
    ''' </summary>
    Public Function t_no_dash(ByRef t_dash As String) As String
        t_no_dash = Mid(t_dash, 1, 6)
        For p As Integer = 8 To Len(t_dash) Step 7
            t_no_dash = t_no_dash & Mid(t_dash, p, 6)
        Next
    End Function

    ''' <summary>
    ''' Both locations end in a backslash so that later code can join them with a file name
    ''' directly. The data folder name comes from the current date and minute, so each run within
    ''' the same minute shares one folder.
    ''' </summary>
    Public Sub set_variable()
        try_time = 0
        drive_location = My.Computer.FileSystem.SpecialDirectories.Desktop & "\ObroVik Confidential Files\"
        data_location = Format(Now(), "dd MMM yyyy HHmm") & "\"
        F_access.T_folder.Text = data_location
        version_no = Application.ProductVersion
        sec_files_no = 0


    End Sub


    ''' <summary>
    ''' Creates the base and data folders if needed, then fills all 256 parameter slots and writes
    ''' slots 0 to 255 as lines to par.fil. It also sets file_par, which save_par_file relies on
    ''' later.
    ''' </summary>
    Public Sub write_new_par_file()
        If Dir(drive_location, FileAttribute.Directory) = "" Then
            My.Computer.FileSystem.CreateDirectory(drive_location)
        End If
        If Dir(drive_location & data_location, FileAttribute.Directory) = "" Then
            My.Computer.FileSystem.CreateDirectory(drive_location & data_location)
        End If
        file_par = drive_location & data_location & "par.fil"
        print_data(0) = "RenneRix 2006"
        passwd = master_pass
        passwd = "RENNERIX"
        ' Slots 1 to 5 are encoded with a fixed key rather than the user's password.
        data_out = enc(passwd, Rc_prompt)
        print_data(1) = data_out
        data_in = "dummy"
        data_out = enc(passwd, data_in)
        print_data(2) = data_out
        print_data(3) = data_out
        print_data(4) = data_out
        data_in = Now()
        data_out = enc(passwd, data_in)
        print_data(5) = data_out

        ' Every row group starts empty. Each slot gets the "00000" prefix plus random letters,
        ' which load_file_data reads as an unused group.
        For n As Integer = 6 To 249
            random_string()
            print_data(n) = "00000" & random_str

        Next
        ' enc uppercases its key, so this lowercase spelling builds the same alphabet as the
        ' uppercase key used elsewhere.
        print_data(250) = enc("rennerix", F_access.T_user.Text)
        print_data(251) = enc("rennerix", F_access.T_pass.Text)
        print_data(252) = serial
        print_data(253) = "ThT"
        print_data(254) = enc_date
        print_data(255) = "CONFIDENTIAL *****"

        FileOpen(2, file_par, OpenMode.Output)
        For t = 0 To 255
            PrintLine(2, print_data(t))
        Next
        FileClose(2)
        Application.DoEvents()

        file_dat = drive_location & data_location & file_name


    End Sub
    ''' <summary>
    ''' Produces ten digits from the .NET format "ssmmhhddmm": seconds, minutes, 12-hour hour, day,
    ''' then minutes again.
    ''' </summary>
    Public Sub date_time_only()
        Randomize()
        dt_only = Format(Now(), "ssmmhhddmm")
    End Sub

    ''' <summary>
    ''' The length is Rnd() * 26 rounded to an Integer, so 0 to 26 characters. Each character code
    ''' is 64 to 88. The public t serves as the loop counter, so callers must not depend on t across
    ''' this call.
    ''' </summary>
    Public Sub random_string()
        Randomize()
        Dim rand_count As Integer
        Dim rand_char As Integer
        rand_count = Rnd() * 26
        random_str = ""
        For t = 1 To rand_count
            rand_char = Rnd() * 24 + 64
            random_str = random_str & Chr(rand_char)
        Next

    End Sub
    ''' <summary>
    ''' Same scheme as random_string but shorter (0 to 7 characters) and with codes 64 to 90.
    ''' process_grid joins the result with dt_only to name a stored file.
    ''' </summary>
    Public Sub random_file()
        Randomize()
        Dim rand_count As Integer
        Dim rand_char As Integer
        rand_count = Rnd() * 7
        random_str = ""
        For t = 1 To rand_count
            rand_char = Rnd() * 26 + 64
            random_str = random_str & Chr(rand_char)
        Next

    End Sub

    ''' <summary>
    ''' Writes slots 0 to 255 over file_par, which must already be set, for example by
    ''' write_new_par_file.
    ''' </summary>
    Public Sub save_par_file()
        FileOpen(2, file_par, OpenMode.Output)
        For t = 0 To 255
            PrintLine(2, print_data(t))
        Next
        FileClose(2)
        Application.DoEvents()

    End Sub

    Public Sub save_data()
        ' process_grid calls this before encoding an added file, so user_pass becomes the file
        ' key.
        passwd = user_pass
        Application.DoEvents()
    End Sub


    Private Function ConvertByteArrayToString(ByVal fileContents As Byte()) As String
        Dim thisEncoding As System.Text.Encoding = System.Text.Encoding.UTF8

        ' UTF8.GetString replaces invalid byte sequences with the replacement character rather
        ' than failing.
        ConvertByteArrayToString = thisEncoding.GetString(fileContents)


    End Function

    ''' <summary>
    ''' Adds the file picked in F_files.OpenFileDialog1 as a pending row. The columns are the
    ''' display name, status, original path, stored name, time and action flag, and "A" marks it for
    ''' adding.
    ''' </summary>
    Public Sub F_file_sorting_add()
        Dim data_in As String = ""
        Dim data_out As String = ""
        Dim dispname As String = ""
        passwd = F_access.T_user.Text & F_access.T_pass.Text

        data_in = F_files.OpenFileDialog1.FileName
        dispname = data_in
        data_out = enc(passwd, data_in)

        ' Long paths are shortened to "..." plus the last 45 characters. The cut then widens until
        ' it lands on a backslash, so the display begins at a folder boundary. For a 60-character
        ' path, the character at position 15 is tested first, and if it is "\" the display keeps
        ' the last 46 characters.
        If Len(data_in) > 45 Then
            t = 45
            dispname = "..." & Right(data_in, t)

            While t < Len(data_in)
                If Mid(data_in, Len(data_in) - t, 1) = "\" Then
                    dispname = "..." & Right(data_in, t + 1)
                    Exit While
                End If
                t = t + 1
            End While
        End If

        F_files.DataGridView1.Rows.Add(New Object() {dispname, "Add", data_in, data_out, Now(), "A"})
        ' 46 rows fill the 46 five-slot groups from 20 to 245, so adding stops there.
        If F_files.DataGridView1.RowCount >= 46 Then F_files.P_add.Enabled = False
        F_files.DataGridView1.ClearSelection()
        F_files.P_enter.BackgroundImage = My.Resources.tickENABLED
        F_files.P_enter.Enabled = True
        F_files.P_add.BackgroundImage = My.Resources.folder_add
    End Sub

    ''' <summary>
    ''' Carries out each row's pending action in column 5, where the uppercase letters A, D, S and R
    ''' mean add, delete, re-secure and restore. After an action it lowercases the flag so the row
    ''' is not repeated. It then drops deleted rows, rewrites the row groups in the parameter slots
    ''' and saves the parameter file.
    ''' </summary>
    Public Sub process_grid()
        F_files.P_enter.Visible = False
        F_files.P_exit.Visible = False
        F_files.P_add.Visible = False

        Dim t_data As Integer = 0
        Dim t_cell As Integer = 0
        For t_cell = 0 To F_files.DataGridView1.RowCount - 1
            F_files.P_work.Visible = True
            F_files.L_work.Visible = True
            F_files.L_work.Refresh()
            F_files.ProgressBar1.Visible = True

            If Strings.Right(F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value, 1) = "A" Then
                file_in = F_files.DataGridView1.Rows.Item(t_cell).Cells(2).Value
                ' Picks random names until one does not already exist in the data folder, giving
                ' the added file its own stored name.
                Do
                    random_file()
                    date_time_only()
                    file_dat = drive_location & data_location & random_str & dt_only
                Loop While File.Exists(file_dat)
                save_data()
                file_out = random_str & dt_only
                F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value = "Processing"
                F_files.L_work.Text = "Working on .." & F_files.DataGridView1.Rows.Item(t_cell).Cells(0).Value
                enc_file_full(passwd, file_in, file_dat)
                sec_files_no = sec_files_no + 1
                F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value = "Secured"
                F_files.DataGridView1.Rows.Item(t_cell).Cells(3).Value = file_out
                F_files.DataGridView1.Rows.Item(t_cell).Cells(4).Value = Now()
                F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value = "a"
            End If

            If Strings.Right(F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value, 1) = "D" Then
                F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value = "Deleted "
                F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value = "d"
                F_files.L_work.Text = "Removing .. " & F_files.DataGridView1.Rows.Item(t_cell).Cells(0).Value
                file_dat = drive_location & data_location & F_files.DataGridView1.Rows.Item(t_cell).Cells(3).Value

                ' A stored file that is already gone does not stop the rest of the grid from
                ' processing.
                On Error Resume Next
                My.Computer.FileSystem.DeleteFile(file_dat)
                On Error GoTo 0
            End If

            If Strings.Right(F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value, 1) = "S" Then
                file_in = F_files.DataGridView1.Rows.Item(t_cell).Cells(2).Value
                ' Re-encodes the original file over its existing stored name, keeping column 3
                ' unchanged.
                file_dat = drive_location & data_location & F_files.DataGridView1.Rows.Item(t_cell).Cells(3).Value
                F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value = "Processing"
                F_files.L_work.Text = "Working on .." & F_files.DataGridView1.Rows.Item(t_cell).Cells(0).Value
                enc_file_full(passwd, file_in, file_dat)
                F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value = "Secured  "
                F_files.DataGridView1.Rows.Item(t_cell).Cells(4).Value = Now()
                F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value = "s"
            End If

            If Strings.Right(F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value, 1) = "R" Then
                Dim orig_path As String = ""
                file_in = F_files.DataGridView1.Rows.Item(t_cell).Cells(3).Value
                file_in = drive_location & data_location & file_in
                file_dat = drive_location & data_location & "temp"
                F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value = "Restoring"
                F_files.L_work.Text = "Working on .." & F_files.DataGridView1.Rows.Item(t_cell).Cells(0).Value
                ' dec_file_full takes the output path first. It decodes the stored file into
                ' "temp" in the data folder, and that file is then copied back.
                dec_file_full(passwd, file_dat, file_in)
                F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value = "Restored  " & Format(Now(), "(dd MMM yy)")
                F_files.DataGridView1.Rows.Item(t_cell).Cells(4).Value = Now()
                F_files.DataGridView1.Rows.Item(t_cell).Cells(5).Value = "r"
                orig_path = F_files.DataGridView1.Rows.Item(t_cell).Cells(2).Value
                Dim file_exists As Boolean = My.Computer.FileSystem.FileExists(orig_path)
                If file_exists = True Then
                    My.Computer.FileSystem.DeleteFile(orig_path)
                    Application.DoEvents()
                    My.Computer.FileSystem.CopyFile(file_dat, orig_path)
                Else
                    Dim fname As String
                    ' fname ends up as the text from the last backslash onward, including that
                    ' backslash, so it can be appended to SelectedPath. For "C:\a\b.txt" the last
                    ' backslash is at 5, and fname is "\b.txt".
                    For t = 2 To Len(orig_path)
                        If Mid(orig_path, t, 1) = "\" Then
                            fname = Right(orig_path, Len(orig_path) - t + 1)
                        End If
                    Next
                    F_files.FolderBrowserDialog1.ShowDialog()

                    orig_path = F_files.FolderBrowserDialog1.SelectedPath
                    My.Computer.FileSystem.CopyFile(file_dat, orig_path & fname)
                End If
            End If

            ' Row t_cell maps to slots 20 + 5 × t_cell through 24 + 5 × t_cell, encoded with the
            ' fixed key. The group is rewritten below, after deleted rows are removed.
            print_data((t_cell + 1) * 5 + 15) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(t_cell).Cells(0).Value)
            print_data((t_cell + 1) * 5 + 16) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(t_cell).Cells(1).Value)
            print_data((t_cell + 1) * 5 + 17) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(t_cell).Cells(2).Value)
            print_data((t_cell + 1) * 5 + 18) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(t_cell).Cells(3).Value)
            print_data((t_cell + 1) * 5 + 19) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(t_cell).Cells(4).Value)
            t_data = ((t_cell + 1) * 5) + 19 + 1
        Next
        F_files.ProgressBar1.Visible = False
        F_files.P_work.Visible = False
        F_files.L_work.Visible = False

        Dim i2 As Integer = 0

        ' Resetting to -1 restarts the scan at row 0 after each removal, because removing a row
        ' shifts the indexes of the rows after it.
        While i2 < F_files.DataGridView1.RowCount
            If Strings.Right(F_files.DataGridView1.Rows.Item(i2).Cells(5).Value, 1) = "d" Then
                F_files.DataGridView1.Rows.Remove(F_files.DataGridView1.Rows.Item(i2))
                i2 = -1
            End If
            i2 = i2 + 1
        End While


        F_files.DataGridView1.Refresh()

        ' With no rows left, the filler loop starts at 20 and blanks every group.
        t_data = 20

        For i1 As Integer = 0 To F_files.DataGridView1.RowCount - 1

            print_data((i1 + 1) * 5 + 15) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(i1).Cells(0).Value)
            print_data((i1 + 1) * 5 + 16) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(i1).Cells(1).Value)
            print_data((i1 + 1) * 5 + 17) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(i1).Cells(2).Value)
            print_data((i1 + 1) * 5 + 18) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(i1).Cells(3).Value)
            print_data((i1 + 1) * 5 + 19) = enc("RENNERIX", F_files.DataGridView1.Rows.Item(i1).Cells(4).Value)
            t_data = ((i1 + 1) * 5) + 19 + 1
        Next

        ' Only the first slot of each unused group gets the "00000" filler, which is the slot
        ' load_file_data tests. With three rows, the rows occupy 20 to 34 and filler goes to 35,
        ' 40, …, 245.
        For i1 As Integer = t_data To 245 Step 5
            random_string()
            print_data(i1) = "00000" & random_str
        Next
        F_files.DataGridView1.ClearSelection()
        F_files.P_add.BackgroundImage = My.Resources.folder_add
        F_files.P_enter.BackgroundImage = My.Resources.tickDISABLED1
        F_files.P_enter.Enabled = False
        F_files.P_enter.Visible = True
        F_files.P_exit.Visible = True
        F_files.P_add.Visible = True
        save_par_file()
    End Sub

    ''' <summary>
    ''' Decodes a file written by enc_file_full. It needs the same key and the same fk order, which
    ''' differs from the order used by enc and dec. Each text line yields one byte per character
    ''' pair. pc runs on across lines because enc_file_full chained bytes without resetting.
    ''' </summary>
    Public Sub dec_file_full(ByRef key As String, ByRef o_file As String, ByRef i_file As String)
        Dim file_exists As Boolean = My.Computer.FileSystem.FileExists(o_file)
        If file_exists = True Then
            My.Computer.FileSystem.DeleteFile(o_file)
        End If
        Dim file_size As Long
        Dim data_in As String
        Dim fs As System.IO.FileStream
        Dim outBuffer(4000) As Byte
        Dim outBuff_count As Long = 0

        F_files.ProgressBar1.Minimum = 0
        F_files.ProgressBar1.Maximum = 100
        F_files.ProgressBar1.Value = 0


        fk = "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        vk = Trim(UCase(key))
        k1 = ""
        For i = 1 To Len(vk)
            kc = Mid(vk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next
        For i = 1 To Len(fk)
            kc = Mid(fk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next

        k2 = k1
        kl = Len(k1) - 1

        ' The progress ratio uses characters read against the encoded file's length including line
        ' breaks, so it stays below 100.
        file_size = My.Computer.FileSystem.GetFileInfo(i_file).Length

        ' Any error jumps to pass1, which closes both files and rethrows the exception.
        On Error GoTo pass1
        data_in = ""

        outBuff_count = 0
        li = 0
        fs = System.IO.File.Create(o_file)

        pc = 1
        c2 = 0

        FileOpen(1, i_file, OpenMode.Input)

        While Not EOF(1)
            Application.DoEvents()
            data_in = LineInput(1)
            t = 1
            outBuff_count = 0
            While t <= Len(data_in)
                F_files.ProgressBar1.Value = (li / file_size) * 100
                b1.Value = Mid(data_in, t, 1)
                b2.Value = Mid(data_in, t + 1, 1)
                t = t + 2
                c = 0
                p1 = InStr(k1, b1.Value) - 1
                p2 = InStr(k2, b2.Value) - 1
                c = p2 * kl + p1
                pc = c - pc
                c2 = pc
                ' Storing into a Byte raises an overflow if the pair decodes outside 0 to 255, and
                ' that error goes to pass1.
                outBuffer(outBuff_count) = c2
                outBuff_count = outBuff_count + 1
                li = li + 2
            End While
            ' A line from enc_file_full holds at most 101 pairs, well under the 4001-byte buffer.
            ' An empty line writes nothing.
            If outBuff_count > 0 Then
                fs.Write(outBuffer, 0, outBuff_count)
            End If
        End While
        FileClose(1)


        fs.Close()
        Application.DoEvents()
        Exit Sub
pass1:
        Dim failure As Exception = Err.GetException()
        FileClose(1)
        If fs IsNot Nothing Then fs.Close()
        Throw failure

    End Sub

    ''' <summary>
    ''' Reads the whole input file into memory, encodes each byte as two characters using the same
    ''' scheme as enc, and writes text lines to o_file.
    ''' </summary>
    Public Sub enc_file_full(ByRef key As String, ByRef i_file As String, ByRef o_file As String)
        F_files.ProgressBar1.Minimum = 0
        F_files.ProgressBar1.Maximum = 100


        fk = "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        vk = Trim(UCase(key))
        k1 = ""
        For i = 1 To Len(vk)
            kc = Mid(vk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next
        For i = 1 To Len(fk)
            kc = Mid(fk, i, 1)
            If InStr(k1, kc) = 0 Then k1 = k1 & kc
        Next

        k2 = k1
        kl = Len(k1) - 1

        pc = 1
        Dim op As String
        Dim file_stream() As Byte
        Dim fil_size As Long = My.Computer.FileSystem.GetFileInfo(i_file).Length
        file_stream = My.Computer.FileSystem.ReadAllBytes(i_file)

        FileOpen(1, o_file, OpenMode.Output)
        For li = 0 To fil_size - 1
            F_files.ProgressBar1.Value = (li / fil_size) * 100
            Application.DoEvents()
            c = file_stream(li)
            c2 = pc + c
            pc = c
            p1 = c2 Mod kl
            p2 = c2 \ kl
            op = op & Mid(k1, p1 + 1, 1) & Mid(k2, p2 + 1, 1)
            ' A line is flushed once it passes 200 characters. Pairs add two characters at a time,
            ' so each full line is 202 characters, or 101 bytes.
            If Len(op) > 200 Then
                PrintLine(1, op)
                op = ""
            End If
        Next
        ' This writes the remainder as the last line. For an empty input, that line is the only
        ' one and is empty, and decoding it gives an empty file.
        PrintLine(1, op)
        FileClose(1)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Sets up the six grid columns and loads one row per used slot group from 20 to 245. It
    ''' decodes each group with the current passwd, so passwd must hold the key the groups were
    ''' written with.
    ''' </summary>
    Public Sub load_file_data()
        F_files.DataGridView1.ColumnCount = 6
        F_files.DataGridView1.Columns.Item(0).Width = 380
        F_files.DataGridView1.Columns.Item(1).Width = 80

        F_files.DataGridView1.Columns.Item(0).Name = "Files to be secured ... with their original location"
        F_files.DataGridView1.Columns.Item(1).Name = "Status"
        Dim tab0 As String = ""
        Dim tab1 As String = ""
        Dim tab2 As String = ""
        Dim tab3 As String = ""
        Dim tab4 As String = ""
        t = 20

        While t <= 245
            If Strings.Left(print_data(t), 5) <> "00000" Then
                tab0 = dec(passwd, print_data(t))
                tab1 = dec(passwd, print_data(t + 1))
                tab2 = dec(passwd, print_data(t + 2))
                tab3 = dec(passwd, print_data(t + 3))
                tab4 = dec(passwd, print_data(t + 4))
                ' The "O" flag matches none of the uppercase actions process_grid checks for, so
                ' loaded rows are only rewritten, not processed again.
                F_files.DataGridView1.Rows.Add(New Object() {tab0, tab1, tab2, tab3, tab4, "O"})
            End If
            t = t + 5
        End While
        F_files.DataGridView1.ClearSelection()
        F_files.P_add.BackgroundImage = My.Resources.folder_add
        F_files.P_enter.BackgroundImage = My.Resources.tickDISABLED1

    End Sub

End Module
