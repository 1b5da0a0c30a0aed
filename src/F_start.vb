''' <summary>
''' Splash form: on load it shows itself and starts waitime, and the first tick shows F_access,
''' hides this form and stops the timer.
''' </summary>
Public Class F_start
    Private Sub F_start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        Me.waitime.Enabled = True
    End Sub

    Private Sub waitime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles waitime.Tick
        F_access.Show()
        Me.Hide()
        F_access.Refresh()
        waitime.Enabled = False
    End Sub

End Class
