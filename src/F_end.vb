''' <summary>
''' Each tick of Timer1 ends the whole application immediately.
''' </summary>
Public Class F_end

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        End
    End Sub
End Class
