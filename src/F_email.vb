' Emails the form's fields through SmtpClient, then hides this form and shows F_access. P_send
' shows only while T_from has over eight characters; Enter in T_from also sends. A failed send
' shows its error and keeps the form; P_exit returns without sending.
Imports System.Net.Mail
Public Class F_email

    Private Sub T_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_from.KeyPress
        KeyAscii = Asc(e.KeyChar)
        ' Enter sends without the length check, then returns to F_access as the send picture does.
        If KeyAscii = Keys.Enter Then
            Try
                ' Arguments map to sender, recipient, subject and body; the parameterless
                ' SmtpClient reads host and port from the application's mail settings.
                Using MM As New MailMessage(T_from.Text, L_to.Text, T_TEXT.Text, T_user_comments.Text), Sc As New SmtpClient()
                    Sc.Send(MM)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            P_send.Visible = False
            ' Processes pending paint messages so the picture disappears before the form hides.
            Application.DoEvents()
            Me.Hide()
            F_access.Show()
        End If
    End Sub

    Private Sub T_from_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_from.TextChanged
        ' Nine characters show the picture, eight or fewer hide it.
        If Len(T_from.Text) > 8 Then
            P_send.Visible = True
        Else
            P_send.Visible = False
        End If
    End Sub

    Private Sub P_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_send.Click

        ' Send blocks until the server replies; if it fails, the error is shown and this form stays.
        Try
            Using MM As New MailMessage(T_from.Text, L_to.Text, T_TEXT.Text, T_user_comments.Text), Sc As New SmtpClient()
                Sc.Send(MM)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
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
