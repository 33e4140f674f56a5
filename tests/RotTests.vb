''' <summary>ROT: the day's list, new inspections through route and trap, edit and delete, from Login.</summary>
Public Class RotTests

    ''' <summary>The week of semanas_deteccion that holds today: seven days from 1 January on.</summary>
    Private Shared ReadOnly Semana As Integer = (Date.Today.DayOfYear - 1) \ 7 + 1

    ''' <summary>ROT, Nuevo, zone RIMAC, sector CARAPONGO, route 001, Ingreso.</summary>
    Friend Shared Sub AbrirRuta()
        ' Same path as the ROM helper but for ROT; it is Friend so the ROM and vehicle tests can
        ' start from the ROT trap list.
        Ingresar("ROT")
        F.MantROT.BtnNuevo.PerformClick()
        F.BuscRutROT.CbxZonaPro.SelectedIndex = 0
        F.BuscRutROT.CbxSector.SelectedIndex = 0
        F.BuscRutROT.DataGrid1.CurrentRowIndex = 0
        F.BuscRutROT.MenuItem1.PerformClick()
        ' Clearing here means later message checks see only what the test itself triggers.
        Mensajes.Clear()
    End Sub

    ''' <summary>Ingreso on a trap of the route, state OPERATIVA and the captures given.</summary>
    Private Shared Sub Inspeccionar(ByVal fila As Integer, ByVal capturas As String)
        ' The row index picks the trap, state index 0 is the first state in the list, and
        ' MenuItem1 on the ROT form saves the inspection.
        F.BuscTrampROT.DataGrid1.CurrentRowIndex = fila
        F.BuscTrampROT.MenuItem1.PerformClick()
        F.rot.CbxEstado.SelectedIndex = 0
        F.rot.TxbCapturas.Text = capturas
        F.rot.MenuItem1.PerformClick()
    End Sub

    <Fact>
    Public Sub El_dia_sin_ROT_lo_dice()
        Correr(Sub()
                   Ingresar("ROT")
                   ' With no ROT records for the day, opening ROT gives exactly one message and
                   ' the day's table is empty.
                   Assert.Equal("No hay ROTs", Mensajes.Single())
                   Assert.Empty(F.MantROT.tablaRot.Rows)
               End Sub)
    End Sub

    <Fact>
    Public Sub Nuevo_muestra_las_rutas_del_sector_y_las_trampas_de_la_ruta()
        Correr(Sub()
                   AbrirRuta()
                   ' Sector CARAPONGO has two routes, and row 0 is the one the helper opens, shown
                   ' with its sede in the trap list header.
                   Assert.Equal({"001 - 01 - 01 - 001", "001 - 01 - 01 - 002"}, Columna(F.BuscRutROT.DataGrid1))
                   Assert.True(F.BuscTrampROT.Visible)
                   Assert.Equal("001 - 01 - 01 - 001", F.BuscTrampROT.LblRuta.Text)
                   Assert.Equal("SEDE LIMA CALLAO", F.BuscTrampROT.LblSede.Text)
                   ' The form's week must match (day of year - 1) \ 7 + 1: days 1 to 7 give week
                   ' 1, day 8 gives week 2, and day 365 gives week 53.
                   Assert.Equal(Semana, F.BuscTrampROT.semana)
                   Assert.Equal({"001 - 01 - 01 - 01 - 001 - 01", "001 - 01 - 01 - 01 - 002 - 02", "001 - 01 - 01 - 01 - 003 - 01"}, Columna(F.BuscTrampROT.DataGrid1))
                   ' The second column marks traps already inspected this week and starts blank
                   ' for each.
                   Assert.Equal({"", "", ""}, Columna(F.BuscTrampROT.DataGrid1, 1))
               End Sub)
    End Sub

    <Fact>
    Public Sub Nuevo_ROT_se_graba_marca_Ok_y_no_admite_otro_en_la_semana()
        Correr(Sub()
                   AbrirRuta()
                   F.BuscTrampROT.DataGrid1.CurrentRowIndex = 1
                   F.BuscTrampROT.MenuItem1.PerformClick()
                   ' The labels show the trap code without separators, its ten-digit route prefix,
                   ' the current year and the week.
                   Assert.Equal({"00101010100202", "0010101001", Date.Today.Year.ToString, Semana.ToString}, {F.rot.LblTrampa.Text, F.rot.LblRuta.Text, F.rot.LblAno.Text, F.rot.LblSemana.Text})
                   Assert.Equal(4, F.rot.CbxEstado.Items.Count)
                   ' State index 1 is stored as code "02" and "5" as the captures, and the trap's
                   ' mark then becomes "Ok".
                   F.rot.CbxEstado.SelectedIndex = 1
                   F.rot.TxbCapturas.Text = "5"
                   F.rot.MenuItem1.PerformClick()
                   Assert.True(F.BuscTrampROT.Visible)
                   Assert.Equal({"", "Ok", ""}, Columna(F.BuscTrampROT.DataGrid1, 1))
                   Dim fila As DataRow = Leer("SELECT CODI_ESTA_TRA, NUME_CAPT_REG, FECH_REGI_REG FROM REGISTRO_OFICIAL_TRAMPEO WHERE CODI_TRAM_TRA = '00101010100202'").Rows(0)
                   Assert.Equal({"02", "5"}, {fila(0).ToString, fila(1).ToString})
                   Assert.Equal(Date.Today, CDate(fila(2)).Date)

                   ' A second Ingreso on a trap already inspected this week is refused with a
                   ' single message, and the trap list stays open.
                   F.BuscTrampROT.DataGrid1.CurrentRowIndex = 1
                   F.BuscTrampROT.MenuItem1.PerformClick()
                   Assert.Equal("Ya se ingresó ROT para esta trampa en la Semana", Mensajes.Single())
                   Assert.True(F.BuscTrampROT.Visible)
                   ' Inspecting row 0 marks it as well, which leaves only row 2 blank.
                   Inspeccionar(0, "3")
                   Assert.Equal({"Ok", "Ok", ""}, Columna(F.BuscTrampROT.DataGrid1, 1))
                   F.BuscTrampROT.DataGrid1.CurrentRowIndex = 2
                   F.BuscTrampROT.MenuItem1.PerformClick()
                   ' A new ROT form opens with no state selected, so the previous inspection's
                   ' choice does not carry over.
                   Assert.Equal(-1, F.rot.CbxEstado.SelectedIndex)
                   Assert.Equal("", F.rot.CbxEstado.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Un_ROT_sin_estado_ni_capturas_no_se_graba()
        Correr(Sub()
                   AbrirRuta()
                   F.BuscTrampROT.DataGrid1.CurrentRowIndex = 0
                   F.BuscTrampROT.MenuItem1.PerformClick()
                   F.rot.MenuItem1.PerformClick()
                   ' Both missing-field lines are joined into one message, each ending in vbCrLf,
                   ' and the form stays open.
                   Assert.Equal("* Seleccione un Estado." & vbCrLf & "* El Campo Capturas esta vacío." & vbCrLf, Mensajes.Single())
                   Assert.True(F.rot.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Doble_clic_edita_el_ROT_de_la_semana_o_avisa_que_no_hay()
        Correr(Sub()
                   AbrirRuta()
                   Inspeccionar(0, "5")
                   ' Double-click on an inspected trap opens "Editar ROT" with its stored
                   ' captures, and saving updates that week's record.
                   DobleClic(F.BuscTrampROT.DataGrid1)
                   Assert.Equal("Editar ROT", F.rot.Text)
                   Assert.Equal("5", F.rot.TxbCapturas.Text)
                   F.rot.TxbCapturas.Text = "9"
                   F.rot.MenuItem1.PerformClick()
                   Assert.True(F.BuscTrampROT.Visible)
                   Assert.Equal(9L, CLng(Leer("SELECT NUME_CAPT_REG FROM REGISTRO_OFICIAL_TRAMPEO WHERE CODI_TRAM_TRA = '00101010100101' AND NUME_SEMA_REG = " & Semana).Rows(0)(0)))
                   F.BuscTrampROT.DataGrid1.CurrentRowIndex = 2
                   ' Row 2 has no inspection this week, so double-click only shows a message.
                   DobleClic(F.BuscTrampROT.DataGrid1)
                   Assert.Equal("Este ROT no tiene información para editar", Mensajes.Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub La_lista_del_dia_edita_y_elimina()
        Correr(Sub()
                   AbrirRuta()
                   Inspeccionar(0, "5")
                   ' MenuItem2 on the trap list and then on the route list returns to the day's
                   ' ROT list, which now holds the inspected trap.
                   F.BuscTrampROT.MenuItem2.PerformClick()
                   F.BuscRutROT.MenuItem2.PerformClick()
                   Assert.True(F.MantROT.Visible)
                   Assert.Equal({"00101010100101"}, F.MantROT.tablaRot.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString))

                   F.MantROT.DataGrid1.CurrentRowIndex = 0
                   F.MantROT.BtnEditar.PerformClick()
                   Assert.Equal("5", F.rot.TxbCapturas.Text)
                   ' State index 3 is stored as code "04".
                   F.rot.CbxEstado.SelectedIndex = 3
                   F.rot.MenuItem1.PerformClick()
                   Assert.True(F.MantROT.Visible)
                   Assert.Equal("04", Leer("SELECT CODI_ESTA_TRA FROM REGISTRO_OFICIAL_TRAMPEO WHERE CODI_TRAM_TRA = '00101010100101' AND NUME_SEMA_REG = " & Semana).Rows(0)(0))

                   F.MantROT.DataGrid1.CurrentRowIndex = 0
                   F.MantROT.BtnEliminar.PerformClick()
                   ' The last two messages are "No hay ROTs" and then "El registro fue eliminado",
                   ' and one row is left in the table after the delete.
                   Assert.Equal({"No hay ROTs", "El registro fue eliminado"}, Mensajes.Skip(Mensajes.Count - 2))
                   Assert.Equal(1, Leer("SELECT COUNT(*) FROM REGISTRO_OFICIAL_TRAMPEO").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub La_lista_del_dia_no_depende_del_separador_de_fechas()
        Correr(Sub()
                   ' Switching the thread culture to es-CL changes how dates are formatted, and
                   ' the day's list must still find today's inspection.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CL")
                   AbrirRuta()
                   Inspeccionar(0, "5")
                   F.BuscTrampROT.MenuItem2.PerformClick()
                   F.BuscRutROT.MenuItem2.PerformClick()
                   Assert.Equal({"00101010100101"}, F.MantROT.tablaRot.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString))
               End Sub)
    End Sub
End Class
