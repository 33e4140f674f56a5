Partial Class BuscRutROM
    Inherits Mosca_F.BuscRutROT

    Public Sub New()
        MyBase.New()
        Me.Name = "BuscRutROM"
        Me.Text = "ROM - Rutas"
    End Sub

End Class
