' Lets the user pick a location hierarchy (sede, zona, sector, sub-sector) from cascading combo
' boxes filled from a local SQL Server CE database, then list the traps registered there in a
' one-column grid. Each combo item shows a name, a run of spaces and a code at its end, and every
' query recovers that code by taking the last three or two characters of the trimmed text. One
' shared connection, command, adapter and DataSet serve all queries, so each handler resets the
' command text and parameters and clears the DataSet before filling. The selected trap's code goes
' to the Instalacion_Trampa form for installing or editing, and a trap can be deleted only after a
' listing made with CheckBoxNuevo checked.
Imports System.Data.SqlServerCe

Public Class BuscarTrampas
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    Dim dtset2 As New DataSet
    Dim dtset3 As New DataSet
    ''' <summary>
    ''' Both connection strings are copied from Login once, when this form is created.
    ''' </summary>
    Dim PDAConeccion As String = Login.PDAConeccion
    Dim PDAConeccion2 As String = Login.PDAConeccion2
    ''' <summary>
    ''' Shared loop counter for every loop in the class, including refrescarCargas, which forces it
    ''' past the bound to stop early.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Backing table for DataGrid1. Its name must match the table style's MappingName set in the
    ''' Load handler. Each row holds one formatted trap code.
    ''' </summary>
    Dim tablaTrampas As New DataTable("tablaTrampas", "tablaTrampas")
    Public trampaSel As String
    ''' <summary>
    ''' Set by cargar to "SI" for a new-traps listing or "NO" for a full listing; BtnBorrar_Click
    ''' refuses to delete when it is "NO".
    ''' </summary>
    Dim eliminar As String

    Public Sub CargarCbx()

        ' Builds the single sede item from Login's text, e.g. "001 Norte" gives "NORTE", the
        ' spaces, then "001". The code is read back later as the last three characters of the
        ' trimmed text.
        CbxSede.Items.Add((Login.ComboBoxSede.Text.Trim.Substring(4, Login.ComboBoxSede.Text.Trim.Length - 4).ToUpper) & "                                               " & Login.ComboBoxSede.Text.Substring(0, 3))
        ' Selecting index 0 fires CbxSede_SelectedIndexChanged, which loads the zones before the
        ' combo is locked.
        CbxSede.SelectedIndex = 0
        CbxSede.Enabled = False


    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Login.Show()
        Me.Hide()

    End Sub

    Private Sub CbxSede_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxSede.SelectedIndexChanged
        Try

            connection.ConnectionString = PDAConeccion

            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT CODI_VALL_VAL, NOMB_VALL_VAL FROM VALLE WHERE CODI_SEDE_SED = @sede"
            command.Parameters.Clear()
            ' The last three characters of the trimmed item are the sede code that CargarCbx
            ' appended.
            command.Parameters.AddWithValue("@sede", CbxSede.Text.Trim.Substring(CbxSede.Text.Trim.Length - 3, 3))

            ' dtset is shared with cargar and BtnBorrar_Click. Clearing its tables makes Tables(0)
            ' the fresh result. The trap of a grid row is read from tablaTrampas, which only cargar
            ' fills, so a combo change here does not change it.
            dtset.Tables.Clear()
            adapter.Fill(dtset)

            CbxZonaPro.Items.Clear()


            For i = 0 To dtset.Tables(0).Rows.Count - 1
                CbxZonaPro.Items.Add(dtset.Tables(0).Rows(i)(1) + "                                               " + dtset.Tables(0).Rows(i)(0))
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CbxZonaPro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxZonaPro.SelectedIndexChanged
        Try

            connection.ConnectionString = PDAConeccion

            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT CODI_SECT_SEC, NOMB_SECT_SEC FROM VALLE_SECTOR WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @zona"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@sede", CbxSede.Text.Trim.Substring(CbxSede.Text.Trim.Length - 3, 3))
            ' Zone items end in their two-character code, added by the loop in the sede handler.
            command.Parameters.AddWithValue("@zona", CbxZonaPro.Text.Trim.Substring(CbxZonaPro.Text.Trim.Length - 2, 2))

            dtset.Tables.Clear()
            adapter.Fill(dtset)

            ' Only the next level down is refilled; the sub-sector combo keeps its old items until
            ' a sector is picked.
            CbxSector.Items.Clear()

            For i = 0 To dtset.Tables(0).Rows.Count - 1
                CbxSector.Items.Add(dtset.Tables(0).Rows(i)(1) + "                                               " + dtset.Tables(0).Rows(i)(0))
            Next

        Catch ex As Exception

        End Try
    End Sub


    Private Sub CbxSector_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxSector.SelectedIndexChanged
        Try

            connection.ConnectionString = PDAConeccion

            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT CODI_SUBS_SBS, NOMB_SUBS_SBS FROM SUBSECTOR WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @zona AND CODI_SECT_SEC= @sector"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@sede", CbxSede.Text.Trim.Substring(CbxSede.Text.Trim.Length - 3, 3))
            command.Parameters.AddWithValue("@zona", CbxZonaPro.Text.Trim.Substring(CbxZonaPro.Text.Trim.Length - 2, 2))
            command.Parameters.AddWithValue("@sector", CbxSector.Text.Trim.Substring(CbxSector.Text.Trim.Length - 2, 2))

            dtset.Tables.Clear()
            adapter.Fill(dtset)

            CbxSubSec.Items.Clear()

            For i = 0 To dtset.Tables(0).Rows.Count - 1
                CbxSubSec.Items.Add(dtset.Tables(0).Rows(i)(1) + "                                               " + dtset.Tables(0).Rows(i)(0))
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The four checks run from top to bottom, so the message names the first level that still
        ' has no selection.
        If Me.CbxSede.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione una Sede")
        ElseIf Me.CbxZonaPro.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione una Zona")
        ElseIf Me.CbxSector.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione un Sector")
        ElseIf Me.CbxSubSec.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione un Sub-Sector")
        Else
            Instalacion_Trampa.Text = "Inst. Trampa"
            ' Joins the 3+2+2+2 character codes into a 9-character location key, the same length
            ' as the first nine characters of a trap code.
            Instalacion_Trampa.codigo = (Me.CbxSede.Text.Trim.Substring(Me.CbxSede.Text.Trim.Length - 3, 3) & Me.CbxZonaPro.Text.Trim.Substring(Me.CbxZonaPro.Text.Trim.Length - 2, 2) & Me.CbxSector.Text.Trim.Substring(Me.CbxSector.Text.Trim.Length - 2, 2) & Me.CbxSubSec.Text.Trim.Substring(Me.CbxSubSec.Text.Trim.Length - 2, 2))
            Instalacion_Trampa.CargarCbx()
            Instalacion_Trampa.CbxTipoTra.Enabled = True
            Instalacion_Trampa.Show()
            Me.Hide()
        End If

    End Sub

    Private Sub BuscarTrampas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CheckBoxNuevo.Checked = True

        ' The single column is named "Trampas"; the width setting below looks up its column style
        ' by this name.
        tablaTrampas.Columns.Add("Trampas")

        DataGrid1.DataSource = Me.tablaTrampas

        Dim tableStyle As New DataGridTableStyle
        ' Must equal the DataTable's name, "tablaTrampas", for the style to apply to the bound
        ' table.
        tableStyle.MappingName = "tablaTrampas"

        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.TableStyles.Add(tableStyle)


        Me.DataGrid1.TableStyles("tablaTrampas").GridColumnStyles("Trampas").Width = 208

    End Sub

    Public Sub refrescarCargas(ByVal zona As String, ByVal sector As String, ByVal subsector As String)
        ' Selecting a match fires that combo's SelectedIndexChanged, which refills the next combo.
        ' The three loops must therefore run in this order so that each search sees freshly loaded
        ' items.
        For i = 0 To Me.CbxZonaPro.Items.Count - 1
            If CbxZonaPro.Items.Item(i).ToString.EndsWith(zona) = True Then
                CbxZonaPro.SelectedIndex = i
                ' Setting i to Count makes the next increment pass the upper bound, so the loop
                ' stops at the first item whose text ends with the code.
                i = Me.CbxZonaPro.Items.Count
            End If

        Next

        For i = 0 To CbxSector.Items.Count - 1
            If CbxSector.Items.Item(i).ToString.EndsWith(sector) = True Then
                CbxSector.SelectedIndex = i
                i = Me.CbxSector.Items.Count
            End If

        Next


        For i = 0 To CbxSubSec.Items.Count - 1
            If CbxSubSec.Items.Item(i).ToString.EndsWith(subsector) = True Then
                CbxSubSec.SelectedIndex = i
                i = Me.CbxSubSec.Items.Count
            End If

        Next

        ' Leaves the form set to list only new traps; this does not itself reload the grid.
        Me.CheckBoxNuevo.Checked = True


    End Sub

    Public Sub cargar()

        Cursor.Current = Cursors.WaitCursor

        ' Unchecked lists every trap in the sub-sector and marks them as not deletable. Checked
        ' lists only rows with PDA = '1' and allows deletion.
        If CheckBoxNuevo.Checked = False Then

            eliminar = "NO"

            Try
                ' The grid rows are cleared first, so a failed query leaves an empty grid.
                tablaTrampas.Clear()

                connection.ConnectionString = PDAConeccion

                command.Connection = connection
                adapter.SelectCommand = command
                command.CommandText = "SELECT CODI_TRAM_TRA FROM REGISTRO_DE_TRAMPAS WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @zona AND CODI_SECT_SEC= @sector AND CODI_SUBS_SBS= @subsector"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@sede", CbxSede.Text.Trim.Substring(CbxSede.Text.Trim.Length - 3, 3))
                command.Parameters.AddWithValue("@zona", CbxZonaPro.Text.Trim.Substring(CbxZonaPro.Text.Trim.Length - 2, 2))
                command.Parameters.AddWithValue("@sector", CbxSector.Text.Trim.Substring(CbxSector.Text.Trim.Length - 2, 2))
                command.Parameters.AddWithValue("@subsector", CbxSubSec.Text.Trim.Substring(CbxSubSec.Text.Trim.Length - 2, 2))

                adapter.SelectCommand = command

                dtset.Tables.Clear()
                adapter.Fill(dtset)

                If dtset.Tables(0).Rows.Count > 0 Then

                    For i = 0 To dtset.Tables(0).Rows.Count - 1
                        ' Splits the trimmed code at 3,2,2,2,3,2 characters, e.g. "00101020300405"
                        ' becomes "001 - 01 - 02 - 03 - 004 - 05". A code shorter than 14
                        ' characters throws, and the catch below shows the exception.
                        tablaTrampas.Rows.Add(New Object() {(dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(0, 3) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(3, 2) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(5, 2) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(7, 2) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(9, 3) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(12, 2)})
                    Next

                Else

                    MessageBox.Show("No hay Trampas")
                End If
            Catch ex As Exception

                MessageBox.Show(ex.ToString)
            End Try
        Else

            eliminar = "SI"
            Try
                tablaTrampas.Clear()

                connection.ConnectionString = PDAConeccion

                command.Connection = connection
                adapter.SelectCommand = command
                ' Same query as the branch above, with the added filter PDA = '1'.
                command.CommandText = "SELECT CODI_TRAM_TRA FROM REGISTRO_DE_TRAMPAS WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @zona AND CODI_SECT_SEC= @sector AND CODI_SUBS_SBS= @subsector AND PDA= '1'"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@sede", CbxSede.Text.Trim.Substring(CbxSede.Text.Trim.Length - 3, 3))
                command.Parameters.AddWithValue("@zona", CbxZonaPro.Text.Trim.Substring(CbxZonaPro.Text.Trim.Length - 2, 2))
                command.Parameters.AddWithValue("@sector", CbxSector.Text.Trim.Substring(CbxSector.Text.Trim.Length - 2, 2))
                command.Parameters.AddWithValue("@subsector", CbxSubSec.Text.Trim.Substring(CbxSubSec.Text.Trim.Length - 2, 2))

                adapter.SelectCommand = command

                dtset.Tables.Clear()
                adapter.Fill(dtset)

                If dtset.Tables(0).Rows.Count > 0 Then

                    For i = 0 To dtset.Tables(0).Rows.Count - 1
                        tablaTrampas.Rows.Add(New Object() {(dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(0, 3) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(3, 2) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(5, 2) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(7, 2) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(9, 3) & " - " & (dtset.Tables(0).Rows(i)(0)).ToString.Trim.Substring(12, 2)})
                    Next

                Else

                    MessageBox.Show("No hay Trampas Nuevas")
                End If
            Catch ex As Exception

                MessageBox.Show(ex.ToString)
            End Try
        End If

        ' The cursor is reset after both branches, including when an exception was caught.
        Cursor.Current = Cursors.Default


    End Sub

    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscar.Click
        If Me.CbxSede.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione una Sede")
        ElseIf Me.CbxZonaPro.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione una Zona")
        ElseIf Me.CbxSector.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione un Sector")
        ElseIf Me.CbxSubSec.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione un Sub-Sector")
        Else
            ' cargar is reached only when all four combos have a selection, because it reads the
            ' code from each of them.
            cargar()
        End If
    End Sub

    Public Sub enviarDatos()
        ' The grid row index selects the row of tablaTrampas that the grid shows. Taking out the
        ' " - " separators gives the raw code.
        trampaSel = tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(0).ToString.Replace(" - ", "")
        ' Also stored in the public trampaSel field, so other forms can read the code of the
        ' selected trap.
        Instalacion_Trampa.codigo = trampaSel
    End Sub

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        Try
            If FilaActual(DataGrid1) = -1 Then
                MessageBox.Show("Seleccionar una Trampa")
                Exit Sub
            End If


            ' Chooses the title shown on Instalacion_Trampa: "Edit." for a new-traps listing,
            ' "N-Ed." for a full listing.
            If CheckBoxNuevo.Checked = True Then
                Instalacion_Trampa.Text = "Edit. Trampa"
            Else
                Instalacion_Trampa.Text = "N-Ed. Trampa"
            End If

            Instalacion_Trampa.TabControl1.SelectedIndex = 0

            ' Sets the trap code before CargarCbx and editarTrampa run, so the code is already in
            ' place when they are called.
            enviarDatos()

            Instalacion_Trampa.CargarCbx()
            Instalacion_Trampa.editarTrampa()




            Instalacion_Trampa.Show()
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


    Private Sub BtnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click
        If FilaActual(Me.DataGrid1) = -1 Then
            MessageBox.Show("Seleccione una Trampa")
            Exit Sub
        End If

        ' eliminar holds the mode of the last cargar call, so a full listing blocks deletion even
        ' if the checkbox has changed since then.
        If eliminar = "NO" Then
            MessageBox.Show("Esta Trampa no se puede borrar")
            Exit Sub
        End If

        connection.ConnectionString = PDAConeccion

        command.Connection = connection
        adapter.SelectCommand = command
        ' The trap is looked up in two tables that reference it. Each result gets its own DataSet,
        ' so both counts are still available when the check below runs.
        command.CommandText = "SELECT CODI_TRAM_TRA FROM REGISTRO_OFICIAL_TRAMPEO WHERE CODI_TRAM_TRA = @trampa"
        command.Parameters.Clear()
        command.Parameters.AddWithValue("@trampa", tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(0).ToString.Replace(" - ", ""))

        dtset2.Tables.Clear()
        adapter.Fill(dtset2)

        command.CommandText = "SELECT CODI_TRAM_TRA FROM REGISTRO_OFICIAL_MUESTREO WHERE CODI_TRAM_TRA = @trampa"
        command.Parameters.Clear()
        command.Parameters.AddWithValue("@trampa", tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(0).ToString.Replace(" - ", ""))

        dtset3.Tables.Clear()
        adapter.Fill(dtset3)


        ' Deletion is offered only when neither lookup found a row; otherwise the message names
        ' both tables.
        If dtset2.Tables(0).Rows.Count = 0 And dtset3.Tables(0).Rows.Count = 0 Then
            If MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " & vbCrLf & "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then

                command.CommandText = "DELETE FROM REGISTRO_DE_TRAMPAS WHERE CODI_TRAM_TRA = @trampa"
                command.Parameters.Clear()
                ' The code is read from tablaTrampas before it is cleared below. Swapping these
                ' steps would lose the selected row.
                command.Parameters.AddWithValue("@trampa", tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(0).ToString.Replace(" - ", ""))

                dtset.Tables.Clear()
                ' The DELETE is run through the adapter's select command with Fill, so its effect
                ' on dtset is a by-product of the call.
                adapter.Fill(dtset)
                tablaTrampas.Clear()
                ' Reloads the grid with the current checkbox state, which also sets eliminar
                ' again.
                cargar()
                MessageBox.Show("La trampa fue borrada")

            End If
        Else
            MessageBox.Show("La trampa no se puede borrar, tiene registro en ROM o ROT")

        End If
    End Sub

    Public Sub limpiar()

        ' Clears all four combos and the grid rows. CheckBoxNuevo and eliminar keep their values,
        ' and CargarCbx must run again before any query can read the sede code.
        CbxSede.Items.Clear()
        CbxSector.Items.Clear()
        CbxSubSec.Items.Clear()
        CbxZonaPro.Items.Clear()
        tablaTrampas.Clear()

    End Sub

End Class
