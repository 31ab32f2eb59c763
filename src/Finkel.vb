''' <summary>
''' A dialog with no logic of its own; OK only closes it.
''' </summary>
Public Class Finkel

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub
End Class
