''' <summary>
''' Form with one menu item whose click handler does nothing.
''' </summary>
Public Class login2

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub
End Class
