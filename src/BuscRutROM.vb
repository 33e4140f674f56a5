''' <summary>
''' Route search of the ROM module: BuscRutROT's screen, handing on to BuscTrampROM and MantROM.
''' </summary>
Public Class BuscRutROM

    Protected Overrides Sub Ingresar()
        BuscTrampROM.Show()
        BuscTrampROM.cargar()
    End Sub

    Protected Overrides Sub Retornar()
        MantROM.Show()
        MantROM.cargar()
    End Sub

End Class
