' Lets the user build a file list in DataGridView1 and act on it. Confirming the file dialog hands
' control to F_file_sorting_add. A non-left mouse press on the grid removes the current row and
' re-enables the add button. The enter button runs process_grid before save_par_file. Exiting may
' copy a file from the startup folder, then shows F_end and hides this form.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO
Imports System.Environment
Imports Microsoft.Win32
Imports System.IO.Directory
Public Class F_files

    Private Sub P_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_exit.Click
        If sec_files_no > 0 Then
            ' Only when sec_files_no is positive, the startup folder's "ObroVik Private.dat" is
            ' copied to drive_location plus data_location under an .exe name.
            FileCopy(Application.StartupPath & "\ObroVik Private.dat", drive_location & data_location & "ObroVik Private.exe")
        End If
        ' F_end's timer is set to 3000 ms and enabled before the form is shown.
        F_end.Timer1.Interval = 3000
        F_end.Timer1.Enabled = True
        F_end.Show()
        Me.Hide()
    End Sub

    Private Sub P_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_add.Click
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        F_file_sorting_add()
    End Sub

    Private Sub P_web_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("WWW.obrovik.example")
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub P_enter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_enter.Click
        process_grid()
        save_par_file()
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        ' MouseButtons flags divided by &H100000: Left (&H100000) gives 1 and returns early, while
        ' Right (&H200000) gives 2 and goes on to remove the row.
        Dim intButton As Short = e.Button \ &H100000
        If intButton = 1 Then Exit Sub
        DataGridView1.ClearSelection()
        P_add.BackgroundImage = My.Resources.folder_add
        If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.CurrentRow.ToString <> "" Then
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
        End If
        P_add.Enabled = True

    End Sub

    Private Sub P_files_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub P_restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub F_files_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

    End Sub

    Private Sub L_work_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_work.Click

    End Sub
End Class
