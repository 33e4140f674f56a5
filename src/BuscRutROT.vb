Imports System.Data.SqlServerCe

''' <summary>
''' Route search of the ROT module: the Login sede, its zones and sectors, and the sector's routes
''' shown "sss - vv - ss - nnn". Ingreso opens the route's traps; Retornar goes back to the list of
''' the day. BuscRutROM is the same screen for the ROM module.
''' </summary>
Public Class BuscRutROT
    ''' <summary>
    ''' The connection string is read from Login once, when the form is created, and every query of
    ''' this screen uses it.
    ''' </summary>
    Dim coneccionPDA As String = Login.PDAConeccion
    ''' <summary>
    ''' Holds the chosen route as the grid shows it, with the " - " separators; Rom, rot and
    ''' Vehiculos remove them to get the bare code.
    ''' </summary>
    Public codigo As String
    Dim tablaRutas As New DataTable("tablaRutas", "tablaRutas")

    Public Sub CargarCbx()
        ' The sede item is built as BuscarTrampas builds it: name, padding, code.
        CbxSede.Items.Add((Login.ComboBoxSede.Text.Trim.Substring(4, Login.ComboBoxSede.Text.Trim.Length - 4).ToUpper) & "                                               " & Login.ComboBoxSede.Text.Substring(0, 3))
        ' Setting index 0 raises CbxSede_SelectedIndexChanged, which fills the zones, and only
        ' then is the combo locked to the Login sede.
        CbxSede.SelectedIndex = 0
        CbxSede.Enabled = False
    End Sub

    ''' <summary>
    ''' Empties every combo and the route list so the next CargarCbx starts again from the sede;
    ''' codigo keeps its last route.
    ''' </summary>
    Public Sub limpiar()
        CbxSede.Items.Clear()
        CbxZonaPro.Items.Clear()
        CbxZonaPro.Text = ""
        CbxSector.Items.Clear()
        CbxSector.Text = ""
        tablaRutas.Clear()
    End Sub

    Private Sub BuscRutROT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tablaRutas.Columns.Add("Rutas")
        DataGrid1.DataSource = tablaRutas
        Dim tableStyle As New DataGridTableStyle
        tableStyle.MappingName = "tablaRutas"
        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(tableStyle)
        ' This style lookup works only because the "Rutas" column was added before binding and the
        ' table style was mapped to the table's own name, "tablaRutas".
        DataGrid1.TableStyles("tablaRutas").GridColumnStyles("Rutas").Width = 208
    End Sub

    Private Sub CbxSede_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxSede.SelectedIndexChanged
        ' A new sede makes the sector and route lists stale, so they are emptied before
        ' LlenarCombo replaces the zones and clears their text.
        CbxSector.Items.Clear()
        tablaRutas.Clear()
        LlenarCombo(CbxZonaPro, Tabla(coneccionPDA, "SELECT CODI_VALL_VAL, NOMB_VALL_VAL FROM VALLE WHERE CODI_SEDE_SED = @sede", _
            New SqlCeParameter("@sede", CodigoDe(CbxSede))))
    End Sub

    Private Sub CbxZonaPro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxZonaPro.SelectedIndexChanged
        ' A new zone makes the routes stale; LlenarCombo then replaces the sectors of that sede
        ' and zone.
        tablaRutas.Clear()
        LlenarCombo(CbxSector, Tabla(coneccionPDA, "SELECT CODI_SECT_SEC, NOMB_SECT_SEC FROM VALLE_SECTOR WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL = @zona", _
            New SqlCeParameter("@sede", CodigoDe(CbxSede)), New SqlCeParameter("@zona", CodigoDe(CbxZonaPro))))
    End Sub

    Private Sub CbxSector_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxSector.SelectedIndexChanged
        tablaRutas.Clear()
        For Each fila As DataRow In Tabla(coneccionPDA, "SELECT CODI_RUTA_TRA FROM RUTAS_TRAMPAS WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL = @zona AND CODI_SECT_SEC = @sector ORDER BY CODI_RUTA_TRA", _
                New SqlCeParameter("@sede", CodigoDe(CbxSede)), New SqlCeParameter("@zona", CodigoDe(CbxZonaPro)), New SqlCeParameter("@sector", CodigoDe(CbxSector))).Rows
            ' Each code is split 3-2-2-3, so "0010102001" shows as "001 - 01 - 02 - 001"; the
            ' ORDER BY keeps the list in code order.
            tablaRutas.Rows.Add(New Object() {Separar(fila(0).ToString, 3, 2, 2, 3)})
        Next
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' FilaActual gives -1 on an empty list or on the blank row under it, so only a real route
        ' row is read below.
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccione una Ruta")
            Exit Sub
        End If
        codigo = tablaRutas.Rows(DataGrid1.CurrentRowIndex)(0).ToString
        ' Ingresar runs before Hide; BuscRutROM overrides it, so there the ROM trap search opens
        ' instead of the ROT one.
        Ingresar()
        Me.Hide()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Retornar()
        Me.Hide()
    End Sub

    ''' <summary>Opens the traps of the chosen route.</summary>
    Protected Overridable Sub Ingresar()
        BuscTrampROT.Show()
        BuscTrampROT.cargar()
    End Sub

    ''' <summary>
    ''' BuscRutROM overrides this as well, so MenuItem2 reaches MantROM there and MantROT here.
    ''' </summary>
    Protected Overridable Sub Retornar()
        MantROT.Show()
        MantROT.cargar()
    End Sub

End Class
