Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Mosca_F.Login
        End Sub

    End Class

End Namespace
