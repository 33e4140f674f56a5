''' <summary>ROM: the day's list, new samples from ROM and from ROT, edit and delete, from Login.</summary>
Public Class RomTests

    ''' <summary>ROM, Nuevo, zone RIMAC, sector CARAPONGO, route 001, Ingreso.</summary>
    Private Shared Sub AbrirRuta()
        ' Nuevo leads to the route search, where index 0 in the zone and sector lists and row 0 of
        ' the route grid pick the first of each before Ingreso opens that route's traps.
        Ingresar("ROM")
        F.MantROM.BtnNuevo.PerformClick()
        F.BuscRutROM.CbxZonaPro.SelectedIndex = 0
        F.BuscRutROM.CbxSector.SelectedIndex = 0
        F.BuscRutROM.DataGrid1.CurrentRowIndex = 0
        F.BuscRutROM.MenuItem1.PerformClick()
        ' Clearing Mensajes here lets each test check messages with Single or Empty, counting only
        ' those raised after the trap list is open.
        Mensajes.Clear()
    End Sub

    ''' <summary>Ingreso on a trap of the route, host MANGO and the fruits given.</summary>
    Private Shared Sub Muestrear(ByVal fila As Integer, ByVal frutos As String)
        ' The row index picks the trap, host index 0 is the first host in the list, and MenuItem1
        ' on the ROM form saves the sample.
        F.BuscTrampROM.DataGrid1.CurrentRowIndex = fila
        F.BuscTrampROM.MenuItem1.PerformClick()
        F.Rom.CbxHospedero.SelectedIndex = 0
        F.Rom.TxbFrutos.Text = frutos
        F.Rom.MenuItem1.PerformClick()
    End Sub

    Private Shared Function Muestras() As List(Of String)
        ' Each row of the day's ROM table becomes "trap/correlativo" from its first two columns,
        ' so a trap sampled twice shows as two entries that differ only after the slash.
        Return F.MantROM.tablaRom.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString & "/" & r(1).ToString).ToList()
    End Function

    <Fact>
    Public Sub El_dia_sin_ROM_lo_dice()
        Correr(Sub()
                   Ingresar("ROM")
                   ' With no ROM records for the day, opening ROM raises exactly one message and
                   ' the list form stays on screen.
                   Assert.Equal("No hay ROMs", Mensajes.Single())
                   Assert.True(F.MantROM.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Nuevo_ROM_toma_el_siguiente_correlativo_y_cuenta_las_muestras_de_la_semana()
        Correr(Sub()
                   AbrirRuta()
                   Assert.True(F.BuscTrampROM.Visible)
                   Assert.Equal({"001 - 01 - 01 - 01 - 001 - 01", "001 - 01 - 01 - 01 - 002 - 02", "001 - 01 - 01 - 01 - 003 - 01"}, Columna(F.BuscTrampROM.DataGrid1))
                   ' The second column holds the count of this week's samples per trap and starts
                   ' blank for all three.
                   Assert.Equal({"", "", ""}, Columna(F.BuscTrampROM.DataGrid1, 1))
                   F.BuscTrampROM.DataGrid1.CurrentRowIndex = 1
                   F.BuscTrampROM.MenuItem1.PerformClick()
                   ' The trap label is the row's code with the " - " separators removed, the route
                   ' label is its first ten digits, and correlativo 1 is used because the trap has
                   ' no sample yet this week.
                   Assert.Equal({"00101010100202", "0010101001", Date.Today.Year.ToString, F.BuscTrampROM.semana, "1"}, {F.Rom.LblTrampa.Text, F.Rom.LblRuta.Text, F.Rom.LblAno.Text, F.Rom.LblSemana.Text, F.Rom.LblCorrelativo.Text})
                   Assert.Equal(4, F.Rom.CbxHospedero.Items.Count)
                   ' Host index 1 is saved as code "02" and the text "13" as the fruit count, as
                   ' the query further down confirms.
                   F.Rom.CbxHospedero.SelectedIndex = 1
                   F.Rom.TxbFrutos.Text = "13"
                   F.Rom.MenuItem1.PerformClick()
                   Assert.True(F.BuscTrampROM.Visible)
                   ' Saving returns to the trap list, where only the sampled trap's count becomes
                   ' 1.
                   Assert.Equal({"", "1", ""}, Columna(F.BuscTrampROM.DataGrid1, 1))
                   F.BuscTrampROM.DataGrid1.CurrentRowIndex = 1
                   F.BuscTrampROM.MenuItem1.PerformClick()
                   ' A second sample on the same trap in the same week takes the next correlativo,
                   ' 2, and the count column then reads 2.
                   Assert.Equal("2", F.Rom.LblCorrelativo.Text)
                   F.Rom.CbxHospedero.SelectedIndex = 0
                   F.Rom.TxbFrutos.Text = "3"
                   F.Rom.MenuItem1.PerformClick()
                   Assert.Equal({"", "2", ""}, Columna(F.BuscTrampROM.DataGrid1, 1))
                   ' The week comes from the trap list form so the query matches the week the
                   ' sample was saved under, and correlativo 1 selects the first sample, not the
                   ' second.
                   Dim fila As DataRow = Leer("SELECT CODI_HOSP_HOS, NUME_FRUT_REG, FECH_REGI_REG FROM REGISTRO_OFICIAL_MUESTREO WHERE CODI_TRAM_TRA = '00101010100202' AND CORR_MUES_REG = 1 AND NUME_SEMA_REG = " & F.BuscTrampROM.semana).Rows(0)
                   Assert.Equal({"02", "13"}, {fila(0).ToString, fila(1).ToString})
                   ' Only the date part is compared because the saved value also carries a time.
                   Assert.Equal(Date.Today, CDate(fila(2)).Date)
                   Assert.Empty(Mensajes)
               End Sub)
    End Sub

    <Fact>
    Public Sub Un_ROM_sin_hospedero_ni_frutos_no_se_graba()
        Correr(Sub()
                   AbrirRuta()
                   F.BuscTrampROM.MenuItem1.PerformClick()
                   F.Rom.MenuItem1.PerformClick()
                   Assert.Equal("* Seleccione un Hospedero." & vbCrLf & "* El Campo Frutos esta vacío." & vbCrLf, Mensajes.Single())
                   Assert.True(F.Rom.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ROM_desde_ROT_vuelve_a_las_trampas_del_ROT()
        Correr(Sub()
                   RotTests.AbrirRuta()
                   F.BuscTrampROT.DataGrid1.CurrentRowIndex = 2
                   F.BuscTrampROT.BtnROM.PerformClick()
                   ' Opening ROM from row 2 of the ROT trap list fills the same trap and route
                   ' labels as the ROM path, starting at correlativo 1.
                   Assert.Equal({"00101010100301", "0010101001", "1"}, {F.Rom.LblTrampa.Text, F.Rom.LblRuta.Text, F.Rom.LblCorrelativo.Text})
                   F.Rom.CbxHospedero.SelectedIndex = 2
                   F.Rom.TxbFrutos.Text = "7"
                   F.Rom.MenuItem1.PerformClick()
                   ' Saving returns control to the ROT trap list that opened the form, not to the
                   ' ROM trap list.
                   Assert.True(F.BuscTrampROT.Visible)
                   Assert.False(F.Rom.Visible)
                   Assert.Equal("03", Leer("SELECT CODI_HOSP_HOS FROM REGISTRO_OFICIAL_MUESTREO WHERE CODI_TRAM_TRA = '00101010100301'").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub La_lista_del_dia_edita_y_solo_elimina_la_ultima_muestra()
        Correr(Sub()
                   AbrirRuta()
                   ' Two samples on trap row 0 get correlativos 1 and 2, and MenuItem2 on both
                   ' search forms backs out to the day's ROM list.
                   Muestrear(0, "4")
                   Muestrear(0, "6")
                   F.BuscTrampROM.MenuItem2.PerformClick()
                   F.BuscRutROM.MenuItem2.PerformClick()
                   Assert.True(F.MantROM.Visible)
                   Assert.Equal({"00101010100101/1", "00101010100101/2"}, Muestras())

                   ' Edit opens the form titled "Editar ROM" with the stored fruits and
                   ' correlativo, and saving changes that sample in place.
                   F.MantROM.DataGrid1.CurrentRowIndex = 0
                   F.MantROM.BtnEditar.PerformClick()
                   Assert.Equal({"Editar ROM", "4", "1"}, {F.Rom.Text, F.Rom.TxbFrutos.Text, F.Rom.LblCorrelativo.Text})
                   F.Rom.TxbFrutos.Text = "5"
                   F.Rom.MenuItem1.PerformClick()
                   Assert.True(F.MantROM.Visible)
                   Assert.Equal("5", Leer("SELECT NUME_FRUT_REG FROM REGISTRO_OFICIAL_MUESTREO WHERE CODI_TRAM_TRA = '00101010100101' AND CORR_MUES_REG = 1").Rows(0)(0).ToString)

                   F.MantROM.DataGrid1.CurrentRowIndex = 0
                   F.MantROM.BtnEliminar.PerformClick()
                   ' Deleting correlativo 1 while correlativo 2 exists is refused, and deleting
                   ' the highest one succeeds and leaves only the first.
                   Assert.Equal("Tiene que eliminar primero la ultima muestra", Mensajes.Last())
                   F.MantROM.DataGrid1.CurrentRowIndex = 1
                   F.MantROM.BtnEliminar.PerformClick()
                   Assert.Equal("El registro fue eliminado", Mensajes.Last())
                   Assert.Equal({"00101010100101/1"}, Muestras())
               End Sub)
    End Sub
End Class
