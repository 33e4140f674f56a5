''' <summary>Instalación de Trampas: BuscarTrampas, Instalacion_Trampa and Tram_Ruta, from Login.</summary>
Public Class TrampasTests

    ''' <summary>Sede 001, zone RIMAC, sector CARAPONGO, subsector ALTO (or BAJO, 1).</summary>
    Friend Shared Sub Elegir(Optional ByVal nuevos As Boolean = True, Optional ByVal subsector As Integer = 0)
        ' Zone and sector take index 0, the subsector index comes from the argument, and
        ' CheckBoxNuevo narrows what Buscar returns.
        Ingresar("Instalación de Trampas")
        F.BuscarTrampas.CbxZonaPro.SelectedIndex = 0
        F.BuscarTrampas.CbxSector.SelectedIndex = 0
        F.BuscarTrampas.CbxSubSec.SelectedIndex = subsector
        F.BuscarTrampas.CheckBoxNuevo.Checked = nuevos
        F.BuscarTrampas.BtnBuscar.PerformClick()
    End Sub

    Private Shared Function Trampas() As List(Of String)
        ' Returns the first column of the trap grid as text.
        Return Columna(F.BuscarTrampas.DataGrid1)
    End Function

    Private Shared Sub ElegirRuta(ByVal fila As Integer)
        ' BtnRuta opens the route picker, and MenuItem1 there returns the chosen row's route to
        ' the install form.
        F.Instalacion_Trampa.BtnRuta.PerformClick()
        F.Tram_Ruta.DataGrid1.CurrentRowIndex = fila
        F.Tram_Ruta.MenuItem1.PerformClick()
    End Sub

    <Fact>
    Public Sub Las_listas_bajan_de_sede_a_subsector_y_Buscar_lista_las_trampas()
        Correr(Sub()
                   Elegir(nuevos:=False)
                   ' Each list is filled from the one above it: sede, then zones, sectors and
                   ' subsectors.
                   Assert.EndsWith(" 001", F.BuscarTrampas.CbxSede.Text)
                   Assert.Equal(2, F.BuscarTrampas.CbxZonaPro.Items.Count)
                   Assert.StartsWith("CARAPONGO ", F.BuscarTrampas.CbxSector.Text)
                   Assert.Equal(2, F.BuscarTrampas.CbxSubSec.Items.Count)
                   Assert.Equal({"001 - 01 - 01 - 01 - 001 - 01", "001 - 01 - 01 - 01 - 002 - 02", "001 - 01 - 01 - 01 - 003 - 01"}, Trampas())
                   ' Checking CheckBoxNuevo and searching again narrows the three traps down to
                   ' trap 003.
                   F.BuscarTrampas.CheckBoxNuevo.Checked = True
                   F.BuscarTrampas.BtnBuscar.PerformClick()
                   Assert.Equal({"001 - 01 - 01 - 01 - 003 - 01"}, Trampas())
               End Sub)
    End Sub

    <Fact>
    Public Sub Nueva_trampa_con_ruta_elegida_toma_el_siguiente_numero()
        Correr(Sub()
                   Elegir()
                   F.BuscarTrampas.MenuItem1.PerformClick()
                   ' A new trap's code label holds only the nine-digit subsector prefix, 001 then
                   ' 01 three times, until the trap is saved.
                   Assert.Equal("001010101", F.Instalacion_Trampa.LblCodigo.Text)
                   Assert.Equal(3, F.Instalacion_Trampa.CbxTipoTra.Items.Count)
                   ElegirRuta(1)
                   Assert.Equal("001 - 01 - 01 - 002", F.Instalacion_Trampa.TxbRuta.Text)
                   F.Instalacion_Trampa.CbxTipoTra.SelectedIndex = 1
                   F.Instalacion_Trampa.MenuItem1.PerformClick()
                   Assert.True(F.BuscarTrampas.Visible)
                   ' The new trap takes number 004, one past the highest existing number 003, and
                   ' it lists beside 003 under the new-trap filter.
                   Assert.Equal({"001 - 01 - 01 - 01 - 003 - 01", "001 - 01 - 01 - 01 - 004 - 02"}, Trampas())
                   Dim fila As DataRow = Leer("SELECT CODI_RUTA_RUT, CODI_SUBS_SBS, PDA, FECH_REGI_TRA FROM REGISTRO_DE_TRAMPAS WHERE CODI_TRAM_TRA = '00101010100402'").Rows(0)
                   ' The stored route is 0010101002 from picker row 1, with subsector 01 and PDA
                   ' set to 1.
                   Assert.Equal({"0010101002", "01", "1"}, {fila(0), fila(1), fila(2)})
                   Assert.Equal(Date.Today, CDate(fila(3)).Date)
                   Assert.Empty(Mensajes)
               End Sub)
    End Sub

    <Fact>
    Public Sub Crear_Ruta_agrega_la_siguiente_ruta_del_sector()
        Correr(Sub()
                   Elegir()
                   F.BuscarTrampas.MenuItem1.PerformClick()
                   F.Instalacion_Trampa.BtnRuta.PerformClick()
                   ' BtnBuscar in the route picker adds the sector's next route, 003 after 001 and
                   ' 002, and reports it with one message.
                   F.Tram_Ruta.BtnBuscar.PerformClick()
                   Assert.Equal("Se agregó nueva ruta", Mensajes.Single())
                   Assert.Equal({"001 - 01 - 01 - 001", "001 - 01 - 01 - 002", "001 - 01 - 01 - 003"}, Columna(F.Tram_Ruta.DataGrid1))
               End Sub)
    End Sub

    <Fact>
    Public Sub Una_trampa_sin_tipo_ni_ruta_no_se_graba()
        Correr(Sub()
                   Elegir()
                   F.BuscarTrampas.MenuItem1.PerformClick()
                   F.Instalacion_Trampa.MenuItem1.PerformClick()
                   Assert.Equal("* Seleccione un Tipo de Trampa." & vbCrLf & "* Seleccione una Ruta." & vbCrLf, Mensajes.Single())
                   Assert.True(F.Instalacion_Trampa.Visible)
                   ' The record count stays at 7, the number of traps already present, so nothing
                   ' was written.
                   Assert.Equal(7, Leer("SELECT COUNT(*) FROM REGISTRO_DE_TRAMPAS").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Editar_trampa_cambia_solo_la_ruta()
        Correr(Sub()
                   Elegir()
                   F.BuscarTrampas.CbxSector.SelectedIndex = 1
                   ' The grid still holds the rows of the last search, where row 0 is trap 003.
                   F.BuscarTrampas.DataGrid1.CurrentRowIndex = 0
                   F.BuscarTrampas.BtnEditar.PerformClick()
                   Assert.Equal("001 - 01 - 01 - 01 - 003 - 01", F.Instalacion_Trampa.LblCodigo.Text)
                   Assert.Equal("Edit. Trampa", F.Instalacion_Trampa.Text)
                   Assert.Equal("001 - 01 - 01 - 001", F.Instalacion_Trampa.TxbRuta.Text)
                   Assert.StartsWith("JACKSON ", F.Instalacion_Trampa.CbxTipoTra.Text)
                   ' The disabled type list means only the route can change in edit mode, and
                   ' saving stores route 0010101002.
                   Assert.False(F.Instalacion_Trampa.CbxTipoTra.Enabled)
                   ElegirRuta(1)
                   F.Instalacion_Trampa.MenuItem1.PerformClick()
                   Assert.Equal("0010101002", Leer("SELECT CODI_RUTA_RUT FROM REGISTRO_DE_TRAMPAS WHERE CODI_TRAM_TRA = '00101010100301'").Rows(0)(0))
                   Assert.True(F.BuscarTrampas.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Borrar_solo_quita_trampas_nuevas_sin_ROT_ni_ROM()
        Correr(Sub()
                   Elegir(nuevos:=False)
                   F.BuscarTrampas.DataGrid1.CurrentRowIndex = 2
                   ' In the unfiltered list, row 2 is trap 003 and deletion is refused there.
                   F.BuscarTrampas.BtnBorrar.PerformClick()
                   Assert.Equal("Esta Trampa no se puede borrar", Mensajes(0))

                   ' A ROM row is inserted directly so trap 003 has a sample, and under the filter
                   ' deletion is then refused for that reason.
                   Mosca_F.Consultas.Ejecutar(F.Login.PDAConeccion, "INSERT INTO REGISTRO_OFICIAL_MUESTREO VALUES ('0010101001', '2026', 3, '00101010100301', 1, '01', 4, '2026-01-20 10:00:00')")
                   F.BuscarTrampas.CheckBoxNuevo.Checked = True
                   F.BuscarTrampas.BtnBuscar.PerformClick()
                   F.BuscarTrampas.DataGrid1.CurrentRowIndex = 0
                   F.BuscarTrampas.BtnBorrar.PerformClick()
                   Assert.Equal("La trampa no se puede borrar, tiene registro en ROM o ROT", Mensajes(1))

                   ' Removing that ROM row clears the block, and Borrar then deletes trap 003, the
                   ' row selected before the sector change.
                   Mosca_F.Consultas.Ejecutar(F.Login.PDAConeccion, "DELETE FROM REGISTRO_OFICIAL_MUESTREO WHERE CODI_TRAM_TRA = '00101010100301'")
                   F.BuscarTrampas.CbxSector.SelectedIndex = 1
                   F.BuscarTrampas.BtnBorrar.PerformClick()
                   Assert.Equal("La trampa fue borrada", Mensajes.Last())
                   Assert.Equal(0, Leer("SELECT COUNT(*) FROM REGISTRO_DE_TRAMPAS WHERE CODI_TRAM_TRA = '00101010100301'").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Productor_abre_Productores_y_su_Salir_vuelve_a_la_trampa()
        Correr(Sub()
                   Elegir()
                   F.BuscarTrampas.MenuItem1.PerformClick()
                   F.Instalacion_Trampa.BtnProductor.PerformClick()
                   Assert.True(F.Productores.Visible)
                   ' MenuItem5 on Productores closes it and shows the install form again.
                   F.Productores.MenuItem5.PerformClick()
                   Assert.True(F.Instalacion_Trampa.Visible)
                   Assert.False(F.Productores.Visible)
               End Sub)
    End Sub
End Class
