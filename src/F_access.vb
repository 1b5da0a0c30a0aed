''' <summary>
''' Sign-in screen: loading it calls set_variable, and Enter joins the user and password boxes into
''' user_pass, writes a new parameter file, loads the file list and swaps this form for F_files.
''' Email swaps to F_email, and Exit starts F_end's three-second timer before showing it.
''' </summary>
Public Class F_access

    Private Sub F_access_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        set_variable()
    End Sub

    Private Sub P_enter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_enter.Click
        user_pass = T_user.Text & T_pass.Text
        write_new_par_file()
        load_file_data()
        F_files.Show()
        Me.Hide()
    End Sub

    Private Sub P_email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_email.Click
        F_email.Show()
        Me.Hide()
    End Sub

    Private Sub P_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_exit.Click
        F_end.Timer1.Interval = 3000
        F_end.Timer1.Enabled = True
        F_end.Show()
        Me.Hide()
    End Sub

End Class
