''' <summary>ROT: the vehicle of a route (Vehiculos and RotVehiculos), from BuscTrampROT.</summary>
Public Class VehiculosTests

    Private Shared Sub ElegirVehiculo(ByVal fila As Integer)
        ' BtnVehiculo opens the vehicle list, and MenuItem1 there puts the chosen vehicle's plate
        ' on the route form.
        F.Vehiculos.BtnVehiculo.PerformClick()
        F.RotVehiculos.DataGrid1.CurrentRowIndex = fila
        F.RotVehiculos.MenuItem1.PerformClick()
    End Sub

    <Fact>
    Public Sub La_ficha_guarda_el_vehiculo_y_al_volver_lo_muestra()
        Correr(Sub()
                   RotTests.AbrirRuta()
                   ' Button1 on the ROT trap list opens the route's vehicle form with route, year
                   ' and week, and the plate stays blank until a vehicle is chosen.
                   F.BuscTrampROT.Button1.PerformClick()
                   Assert.Equal({"0010101001", Date.Today.Year.ToString, F.BuscTrampROT.semana.ToString, ""}, {F.Vehiculos.LblRuta.Text, F.Vehiculos.LblAno.Text, F.Vehiculos.LblSemana.Text, F.Vehiculos.LblNPlaca.Text})
                   ElegirVehiculo(1)
                   Assert.Equal("XYZ-789", F.Vehiculos.LblNPlaca.Text)
                   F.Vehiculos.MenuItem1.PerformClick()
                   Assert.True(F.BuscTrampROT.Visible)
                   Dim fila As DataRow = Leer("SELECT VEHICULO_ID, EJECUTORA FROM FICHA_REGISTRO_OFICIAL_TRAMPEO WHERE CODI_RUTA_TRA = '0010101001'").Rows(0)
                   ' Row 1 of the vehicle list is saved as VEHICULO_ID 2 with EJECUTORA "0002",
                   ' and reopening the form shows the saved plate.
                   Assert.Equal({"2", "0002"}, {fila(0).ToString, fila(1).ToString})
                   F.BuscTrampROT.Button1.PerformClick()
                   Assert.Equal("XYZ-789", F.Vehiculos.LblNPlaca.Text)
                   Assert.Empty(Mensajes)
               End Sub)
    End Sub

    <Fact>
    Public Sub Sin_vehiculo_no_graba_y_una_segunda_vez_actualiza()
        Correr(Sub()
                   RotTests.AbrirRuta()
                   F.BuscTrampROT.Button1.PerformClick()
                   F.Vehiculos.MenuItem1.PerformClick()
                   ' Saving without a vehicle gives a one-line message and keeps the form open.
                   Assert.Equal("* Seleccione un Vehiculo." & vbCrLf, Mensajes.Single())
                   Assert.True(F.Vehiculos.Visible)
                   ElegirVehiculo(1)
                   F.Vehiculos.MenuItem1.PerformClick()
                   F.BuscTrampROT.Button1.PerformClick()
                   ElegirVehiculo(0)
                   F.Vehiculos.MenuItem1.PerformClick()
                   Dim fichas As DataTable = Leer("SELECT VEHICULO_ID FROM FICHA_REGISTRO_OFICIAL_TRAMPEO")
                   ' Saving again for the same route updates the single record to vehicle 1
                   ' instead of adding a second one.
                   Assert.Equal(1, fichas.Rows.Count)
                   Assert.Equal("1", fichas.Rows(0)(0).ToString)
               End Sub)
    End Sub
End Class
