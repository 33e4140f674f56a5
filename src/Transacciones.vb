''' <summary>
''' The transactions screen. Login shows it with both buttons disabled; Salir returns to Login.
''' </summary>
Public Class Transacciones

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Login.Show()
        Me.Hide()
    End Sub

End Class
