''' <summary>An empty list, or the empty row under a list, is no row: each screen asks for one and the program goes on.</summary>
Public Class ListasVaciasTests

    ''' <summary>
    ''' Every click here meets an empty list or an unknown producer. Mensajes keeps the box texts in
    ''' the order they appeared, so the expected array must follow the order of the steps. Contestar
    ''' answers each box with OK, since Respuestas stays empty.
    ''' </summary>
    <Fact>
    Public Sub Cada_pantalla_pide_una_fila_cuando_su_lista_esta_vacia()
        Correr(Sub()
                   Ingresar("Registro de Productores")
                   F.Productores.TextBoxCodigo.Focus()
                   ' No producer has code 777 in the sample data, so the search reports it and
                   ' leaves the grid empty; Button2, Button4 and Button6 then each ask for a
                   ' producer.
                   F.Productores.TextBoxCodigo.Text = "777"
                   F.Productores.Button3.PerformClick()
                   F.Productores.Button2.PerformClick()
                   F.Productores.Button4.PerformClick()
                   F.Productores.Button6.PerformClick()
                   ' Plot P0003 of producer 90002 has no crops, so Cultivos opens on an empty list
                   ' for its edit and delete buttons.
                   PrediosTests.AbrirPredios("90002")
                   F.Predios.ButtonModulo.PerformClick()
                   Pulsar(F.BaseCultivos, "Button2")
                   Pulsar(F.BaseCultivos, "Button3")
                   Ingresar("ROT")
                   F.MantROT.BtnEditar.PerformClick()
                   F.MantROT.BtnNuevo.PerformClick()
                   F.BuscRutROT.MenuItem1.PerformClick()
                   Ingresar("ROM")
                   F.MantROM.BtnEditar.PerformClick()
                   TrampasTests.Elegir(subsector:=1)
                   F.BuscarTrampas.BtnBorrar.PerformClick()
                   F.BuscarTrampas.BtnEditar.PerformClick()
                   Assert.Equal({"Productor NO registrado...", "Seleccione un Productor", "Seleccione un Productor", "Seleccione un Productor", _
                                 "Seleccionar un Cultivo", "Seleccione un Cultivo", "No hay ROTs", "Seleccionar un ROT", "Seleccione una Ruta", _
                                 "No hay ROMs", "Seleccionar un ROM", "No hay Trampas Nuevas", "Seleccione una Trampa", "Seleccionar una Trampa"}, Mensajes)
               End Sub)
    End Sub

    ''' <summary>
    ''' Producer 10001 lists two plots, so row index 2 is the blank row under them and is refused.
    ''' Row 0 opens Cultivos, where row 2 is again the blank row under MANGO and PALTA, so that
    ''' screen stays up.
    ''' </summary>
    <Fact>
    Public Sub La_fila_vacia_bajo_una_lista_no_es_una_fila()
        Correr(Sub()
                   PrediosTests.AbrirPredios()
                   F.Predios.DataGrid1.CurrentRowIndex = 2
                   F.Predios.ButtonModulo.PerformClick()
                   F.Predios.DataGrid1.CurrentRowIndex = 0
                   F.Predios.ButtonModulo.PerformClick()
                   F.BaseCultivos.DataGrid1.CurrentRowIndex = 2
                   Pulsar(F.BaseCultivos, "Button2")
                   Assert.Equal({"Seleccione un Predio", "Seleccionar un Cultivo"}, Mensajes)
                   Assert.True(F.BaseCultivos.Visible)
               End Sub)
    End Sub
End Class
