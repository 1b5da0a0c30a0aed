Imports System.Net.Mail
Public Class F_email

    Private Sub T_from_KeyPress(ByVal sender As Object, ByVal EventArgs2 As System.Windows.Forms.KeyPressEventArgs) Handles T_from.KeyPress
        KeyAscii = Asc(EventArgs2.KeyChar)
        ' Enter sends without the length check, then End stops the program instead of returning to
        ' F_access.
        If KeyAscii = 13 Then
            Dim MM As MailMessage = New MailMessage(T_from.Text, L_to.Text, T_TEXT.Text, T_user_comments.Text)
            Dim Sc As SmtpClient = New SmtpClient()
            Sc.Send(MM)
            P_send.Visible = False
            Application.DoEvents()
            Me.Hide()
            End
        End If
    End Sub

    Private Sub T_from_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_from.TextChanged
        ' The send picture appears only after more than eight characters.
        If Len(T_from.Text) > 8 Then
            P_send.Visible = True
        End If
    End Sub

    Private Sub P_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_send.Click

        Dim MM As MailMessage = New MailMessage(T_from.Text, L_to.Text, T_TEXT.Text, T_user_comments.Text)
        Dim Sc As SmtpClient = New SmtpClient()
        ' Send blocks until the server replies; if it throws, this form stays shown.
        Sc.Send(MM)
        P_send.Visible = False
        Application.DoEvents()
        Me.Hide()
        F_access.Show()
    End Sub

    Private Sub P_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_exit.Click
        Me.Hide()
        F_access.Show()
    End Sub

End Class
