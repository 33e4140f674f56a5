''' <summary>Registro de Productores: search, new, edit and delete, from Login.</summary>
Public Class ProductoresTests

    ''' <summary>
    ''' Sets the Nuevos filter, focuses the field and types into it before Button3 runs the search.
    ''' By default matching starts from the left, so 1000 finds 10001 and 10002.
    ''' </summary>
    Private Shared Sub Buscar(ByVal campo As TextBox, ByVal texto As String, Optional ByVal nuevos As Boolean = False)
        F.Productores.CheckBoxNuevos.Checked = nuevos
        campo.Focus()
        campo.Text = texto
        F.Productores.Button3.PerformClick()
    End Sub

    ''' <summary>
    ''' Picks the grid row whose column 0 equals the code; IndexOf gives -1 when the code is not
    ''' listed.
    ''' </summary>
    Private Shared Sub Seleccionar(ByVal codigo As String)
        F.Productores.DataGrid1.CurrentRowIndex = Columna(F.Productores.DataGrid1).IndexOf(codigo)
    End Sub

    ''' <summary>
    ''' Each field searches its own column: DNI 8765 finds 90001, RUC 2012 finds 10002, and the
    ''' surname and business-name searches match the start of the name.
    ''' </summary>
    <Fact>
    Public Sub Busca_por_codigo_dni_ruc_apellido_y_razon_social()
        Correr(Sub()
                   Ingresar("Registro de Productores")
                   Buscar(F.Productores.TextBoxCodigo, "1000")
                   Assert.Equal({"10001", "10002"}, Columna(F.Productores.DataGrid1))
                   Buscar(F.Productores.TextBoxDni, "8765")
                   Assert.Equal({"90001"}, Columna(F.Productores.DataGrid1))
                   Buscar(F.Productores.TextBoxRuc, "2012")
                   Assert.Equal({"10002"}, Columna(F.Productores.DataGrid1))
                   ' A legal producer's name column joins the business name and the
                   ' representative's surname and first name with a dash.
                   Assert.Equal({"AGRICOLA SAN JOSE SAC - TORRES ANA"}, Columna(F.Productores.DataGrid1, 1))
                   Buscar(F.Productores.TextBoxApellido, "QUIS")
                   Assert.Equal({"QUISPE MAMANI JUAN"}, Columna(F.Productores.DataGrid1, 1))
                   Buscar(F.Productores.TextBoxRRSS, "AGRI")
                   Assert.Equal({"10002"}, Columna(F.Productores.DataGrid1))
                   Assert.Empty(Mensajes)
               End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox1 switches to right-to-left matching, where 01 finds codes ending in 01, that is
    ''' 10001 and 90001. Each search in that mode first shows a warning, answered from Respuestas.
    ''' With Nuevos ticked only 90001, a device producer, remains.
    ''' </summary>
    <Fact>
    Public Sub El_modo_sufijo_pide_confirmacion_y_Nuevos_filtra_los_del_equipo()
        Correr(Sub()
                   Ingresar("Registro de Productores")
                   Clic(F.Productores.PictureBox1)
                   Respuestas.Enqueue(DialogResult.OK)
                   Buscar(F.Productores.TextBoxCodigo, "01")
                   Assert.Equal({"10001", "90001"}, Columna(F.Productores.DataGrid1))
                   Assert.StartsWith("Las busquedas de caracteres de Derecha a Izquierda", Mensajes(0))
                   Respuestas.Enqueue(DialogResult.OK)
                   Buscar(F.Productores.TextBoxCodigo, "01", nuevos:=True)
                   Assert.Equal({"90001"}, Columna(F.Productores.DataGrid1))
                   ' Cancel on the warning skips the search, so the grid still holds the previous
                   ' result.
                   Respuestas.Enqueue(DialogResult.Cancel)
                   Buscar(F.Productores.TextBoxCodigo, "02")
                   Assert.Equal({"90001"}, Columna(F.Productores.DataGrid1))
                   ' A second click turns the mode off, so 777 brings no warning. That makes four
                   ' boxes in all: three warnings and the not-registered notice.
                   Clic(F.Productores.PictureBox1)
                   Buscar(F.Productores.TextBoxCodigo, "777")
                   Assert.Equal("Productor NO registrado...", Mensajes.Last())
                   Assert.Equal(4, Mensajes.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Button1 proposes 90003, the next code after the device's 90001 and 90002. Saving writes to
    ''' the second database: sede 001, type N, the surnames upper-cased and joined, PDA 1 and
    ''' today's date.
    ''' </summary>
    <Fact>
    Public Sub Nuevo_productor_natural_y_juridico()
        Correr(Sub()
                   Ingresar("Registro de Productores")
                   F.Productores.Button1.PerformClick()
                   Dim editar = F.EditarProductor
                   Assert.Equal("90003", editar.TextBoxCodigo.Text)
                   editar.TextBoxApaterno.Text = "Gomez"
                   editar.TextBoxAmaterno.Text = "Rojas"
                   editar.TextBoxNombres.Text = "Rosa"
                   editar.TextBoxDni.Text = "44556677"
                   editar.TextBoxDomicilio.Text = "Av. Peru 1"
                   editar.MenuItem1.PerformClick()
                   Assert.True(F.Productores.Visible)
                   Dim fila As DataRow = Leer("SELECT CODI_SEDE_SED, TIPO_PROD_MOS, APES_PROD_MOS, PDA, FECH_REGI_MOS FROM PATRON_PRODUCTORES WHERE CODI_PROD_MOS = '90003'", True).Rows(0)
                   Assert.Equal({"001", "N", "GOMEZ ROJAS", "1"}, {fila(0), fila(1), fila(2), fila(3)})
                   Assert.Equal(Date.Today, CDate(fila(4)).Date)

                   F.Productores.Button1.PerformClick()
                   ' Choosing a legal person shows the RUC field and sizes the business-name and
                   ' RUC boxes as checked; the row saves as type J under 90004.
                   editar.RadioButtonPj.Checked = True
                   Assert.True(editar.TextBoxRuc.Visible)
                   Assert.Equal({208, 140, 18}, {editar.TextBoxRsocial.Width, editar.TextBoxRuc.Width, editar.TextBoxRuc.Height})
                   editar.TextBoxRsocial.Text = "Frutos del Sur SAC"
                   editar.TextBoxRuc.Text = "20999888777"
                   editar.TextBoxAprl.Text = "Diaz"
                   editar.TextBoxAmrl.Text = "Vega"
                   editar.TextBoxNnrl.Text = "Pedro"
                   editar.MenuItem1.PerformClick()
                   Assert.Equal("J", Leer("SELECT TIPO_PROD_MOS FROM PATRON_PRODUCTORES WHERE CODI_PROD_MOS = '90004' AND RUC_PROD_MOS = '20999888777'", True).Rows(0)(0))

                   ' A natural producer with no DNI is accepted and stored with an empty
                   ' IDEN_PROD_MOS. No box appears across all three saves, so new producers are
                   ' stored without confirmation.
                   F.Productores.Button1.PerformClick()
                   editar.TextBoxApaterno.Text = "Vargas"
                   editar.TextBoxNombres.Text = "Rosa"
                   editar.TextBoxDomicilio.Text = "Av. Sol 1"
                   editar.MenuItem1.PerformClick()
                   Assert.Equal("", Leer("SELECT IDEN_PROD_MOS FROM PATRON_PRODUCTORES WHERE CODI_PROD_MOS = '90005'", True).Rows(0)(0))
                   Assert.Empty(Mensajes)
               End Sub)
    End Sub

    ''' <summary>
    ''' All faults come in one box, in the order DNI length, paternal surname, names, domicile.
    ''' 12345678 is 10001's DNI and 20123456789 is 10002's RUC, so both are refused as already
    ''' registered. The short RUC heads a box that goes on past that line. The count stays at the
    ''' sample's four producers and the form stays open.
    ''' </summary>
    <Fact>
    Public Sub Nuevo_productor_muestra_todas_las_faltas_juntas_y_rechaza_un_DNI_registrado()
        Correr(Sub()
                   Ingresar("Registro de Productores")
                   F.Productores.Button1.PerformClick()
                   F.EditarProductor.TextBoxDni.Text = "123"
                   F.EditarProductor.MenuItem1.PerformClick()
                   Assert.Equal("* El DNI debe tener 8 digitos." & vbCrLf & "* El Campo Apellido Paterno esta vacío." & vbCrLf & _
                                "* El Campo Nombres esta vacío." & vbCrLf & "* El Campo Domicilio esta vacío." & vbCrLf, Mensajes(0))
                   F.EditarProductor.TextBoxDni.Text = "12345678"
                   F.EditarProductor.MenuItem1.PerformClick()
                   Assert.Equal("El DNI/RUC ya se encuentra registrado...", Mensajes(1))
                   F.EditarProductor.RadioButtonPj.Checked = True
                   F.EditarProductor.TextBoxRuc.Text = "2099"
                   F.EditarProductor.MenuItem1.PerformClick()
                   Assert.StartsWith("* El RUC debe tener 11 digitos.", Mensajes(2))
                   F.EditarProductor.TextBoxRuc.Text = "20123456789"
                   F.EditarProductor.MenuItem1.PerformClick()
                   Assert.Equal("El DNI/RUC ya se encuentra registrado...", Mensajes(3))
                   Assert.Equal(4, Leer("SELECT COUNT(*) FROM PATRON_PRODUCTORES", True).Rows(0)(0))
                   Assert.True(F.EditarProductor.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' With every device producer deleted directly through Consultas, numbering restarts at 90001
    ''' rather than following the server codes.
    ''' </summary>
    <Fact>
    Public Sub El_primer_codigo_del_equipo_es_90001()
        Correr(Sub()
                   F.Login.Show()
                   Mosca_F.Consultas.Ejecutar(F.Login.PDAConeccion2, "DELETE FROM PATRON_PRODUCTORES WHERE PDA = '1'")
                   Ingresar("Registro de Productores")
                   F.Productores.Button1.PerformClick()
                   Assert.Equal("90001", F.EditarProductor.TextBoxCodigo.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Saving with no change shows nothing. Changing the telephone brings a confirmation, which
    ''' Contestar answers OK, and the value is stored. Each edit begins with a new search and
    ''' selection, since saving returns to Productores.
    ''' </summary>
    <Fact>
    Public Sub Editar_carga_el_productor_y_solo_pregunta_si_algo_cambio()
        Correr(Sub()
                   Ingresar("Registro de Productores")
                   Buscar(F.Productores.TextBoxCodigo, "10001")
                   Seleccionar("10001")
                   F.Productores.Button4.PerformClick()
                   Dim editar = F.EditarProductor
                   Assert.Equal({"QUISPE", "MAMANI", "JUAN", "12345678"}, {editar.TextBoxApaterno.Text, editar.TextBoxAmaterno.Text, editar.TextBoxNombres.Text, editar.TextBoxDni.Text})
                   editar.MenuItem1.PerformClick()
                   Assert.Empty(Mensajes)

                   Buscar(F.Productores.TextBoxCodigo, "10001")
                   Seleccionar("10001")
                   F.Productores.Button4.PerformClick()
                   editar.TextBoxTelefono.Text = "999111222"
                   editar.MenuItem1.PerformClick()
                   Assert.Equal("Desea guardar los cambios?", Mensajes.Single())
                   Assert.Equal("999111222", Leer("SELECT TELE_PROD_MOS FROM PATRON_PRODUCTORES WHERE CODI_PROD_MOS = '10001'", True).Rows(0)(0))

                   Buscar(F.Productores.TextBoxCodigo, "10001")
                   Seleccionar("10001")
                   F.Productores.Button4.PerformClick()
                   editar.TextBoxAsesor.Text = "ING. TORRES"
                   editar.MenuItem1.PerformClick()
                   Assert.Equal("ING. TORRES", Leer("SELECT CORR_ASESOR FROM PATRON_PRODUCTORES WHERE CODI_PROD_MOS = '10001'", True).Rows(0)(0))

                   Buscar(F.Productores.TextBoxCodigo, "10002")
                   Seleccionar("10002")
                   ' Producer 10002 is a legal person, so its edit form opens on the legal-person
                   ' panel with business name, RUC and representative's surname filled.
                   F.Productores.Button4.PerformClick()
                   Assert.True(editar.PanelPj.Visible)
                   Assert.Equal({"AGRICOLA SAN JOSE SAC", "20123456789", "TORRES"}, {editar.TextBoxRsocial.Text, editar.TextBoxRuc.Text, editar.TextBoxAprl.Text})
               End Sub)
    End Sub

    ''' <summary>
    ''' Only 90001 is removed. 10002 and 10001 come from the server, and 10001 and 90002 have plots
    ''' (P0001 and P0003 in the Predios tests), so those three stay.
    ''' </summary>
    <Fact>
    Public Sub Borrar_solo_quita_productores_del_equipo_sin_predios()
        Correr(Sub()
                   Ingresar("Registro de Productores")
                   For Each codigo As String In {"90001", "10002", "10001", "90002"}
                       Buscar(F.Productores.TextBoxCodigo, codigo)
                       Seleccionar(codigo)
                       F.Productores.Button6.PerformClick()
                   Next
                   Assert.Equal({"10001", "10002", "90002"}, Leer("SELECT CODI_PROD_MOS FROM PATRON_PRODUCTORES ORDER BY 1", True).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString))
                   ' Refusals are checked at fixed positions in Mensajes, so adding or removing
                   ' any box earlier in the loop shifts these checks.
                   Assert.Equal("No se puede eliminar el Productor porque esta registrado en el servidor de ELLADEX...", Mensajes(3))
                   Assert.Equal("No se puede eliminar el Productor porque tiene Predios registrados...", Mensajes(5))
                   Assert.Equal("No se puede eliminar el Productor porque tiene Predios registrados...", Mensajes(7))
               End Sub)
    End Sub
End Class
