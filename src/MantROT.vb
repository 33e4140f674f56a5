' Lists the trap registration records dated today from a local SQL Server CE database in a grid,
' and lets the user edit, delete or add one. MantROT_Load creates the four columns of tablaRot and
' binds it to DataGrid1. cargar then fills the shared dtset from the database and copies each row
' into tablaRot. enviarDatos maps the grid's current row index back onto dtset, so both tables
' must keep the same row order.
Imports System.Data.SqlServerCe
Public Class MantROT

    Private adapter As New SqlCeDataAdapter
    Private connection As New SqlCeConnection
    Private command As New SqlCeCommand
    Private dtset As New DataSet
    ''' <summary>
    ''' Both connection strings are copied from Login when the form is created.
    ''' </summary>
    Private coneccionPDA As String = Login.PDAConeccion
    Private coneccionPDA2 As String = Login.PDAConeccion2
    Private i As Integer
    ''' <summary>
    ''' These fields are filled by enviarDatos from the selected row, and the delete handler uses
    ''' them as the record key.
    ''' </summary>
    Public tramSel As String
    Public rutSel As String
    Public AnoSel As String
    Public semanaSel As Integer

    ''' <summary>
    ''' The four columns are added only in MantROT_Load, so cargar needs the load handler to have
    ''' run first.
    ''' </summary>
    Public tablaRot As New DataTable("tablaRot", "tablaRot")

    Public Sub enviarDatos()
        ' dtset columns follow the SELECT order: route, year, week, trap.
        rutSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(0).ToString
        tramSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(3).ToString
        ' A week value that is not numeric makes this conversion throw.
        semanaSel = CType(dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(2).ToString(), Integer)
        AnoSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(1).ToString

    End Sub

    Public Sub cargar()
        Dim tablaStyle As New DataGridTableStyle
        ' The mapping name equals the table's name, so the style applies to tablaRot; the column
        ' names below must match those added in MantROT_Load.
        tablaStyle.MappingName = "tablaRot"
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.TableStyles.Add(tablaStyle)

        Me.DataGrid1.TableStyles("tablaRot").GridColumnStyles("Codigo").Width = 80
        Me.DataGrid1.TableStyles("tablaRot").GridColumnStyles("Semana").Width = 35
        Me.DataGrid1.TableStyles("tablaRot").GridColumnStyles("Año").Width = 40
        Me.DataGrid1.TableStyles("tablaRot").GridColumnStyles("Ruta").Width = 75

        Try
            Me.tablaRot.Clear()
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            ' Style 103 turns the stored date into dd/mm/yyyy text, so it matches the parameter
            ' formatted the same way below, and only today's records are returned.
            command.CommandText = "SELECT CODI_RUTA_TRA, ANNO_REGI_REG, NUME_SEMA_REG, CODI_TRAM_TRA FROM REGISTRO_OFICIAL_TRAMPEO WHERE convert(NVarchar, FECH_REGI_REG, 103) =  @fecha ORDER BY CODI_RUTA_TRA"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@fecha", Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture))

            ' The table is dropped so that Fill builds a fresh Tables(0) instead of merging into
            ' old rows.
            dtset.Tables.Clear()
            adapter.Fill(dtset)

            If (dtset.Tables(0).Rows.Count > 0) Then


                For i = 0 To dtset.Tables(0).Rows.Count - 1

                    ' The grid columns reverse the query order: the trap fills Codigo, the week
                    ' fills Semana, the year fills Año and the route fills Ruta.
                    tablaRot.Rows.Add(New Object() {dtset.Tables(0).Rows(i).Item(3).ToString(), dtset.Tables(0).Rows(i).Item(2).ToString(), dtset.Tables(0).Rows(i).Item(1).ToString(), dtset.Tables(0).Rows(i).Item(0).ToString()})
                Next
            Else
                MessageBox.Show("No hay ROTs")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' This stops the edit flow when no grid row is selected.
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccionar un ROT")
            Return
        End If
        rot.Text = "Editar ROT"

        rot.origen = "detalle"
        rot.TabControl1.SelectedIndex = 0
        ' The selection fields are filled before the edit form loads its combo boxes and the
        ' record.
        enviarDatos()
        rot.CargarCbx()
        rot.editarROT()
        rot.Show()
        Me.Hide()
    End Sub

    Private Sub MantROT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            tablaRot.Columns.Add("Codigo")
            tablaRot.Columns.Add("Semana")
            tablaRot.Columns.Add("Año")
            tablaRot.Columns.Add("Ruta")
            Me.DataGrid1.DataSource = tablaRot
        Catch x As Exception
            MessageBox.Show(x.ToString)
            Return
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub

    Private Sub BtnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEliminar.Click
        Dim resultado As New DialogResult
        If dtset.Tables(0).Rows.Count > 0 Then
            resultado = MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " & vbCrLf & "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If resultado = Windows.Forms.DialogResult.OK Then
                enviarDatos()
                connection.ConnectionString = coneccionPDA
                command.Connection = connection
                adapter.SelectCommand = command
                ' The row is matched on all four values taken from the selected row; the year is
                ' trimmed first.
                command.CommandText = "DELETE FROM REGISTRO_OFICIAL_TRAMPEO WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @trampa"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@ruta", rutSel)
                command.Parameters.AddWithValue("@anno", AnoSel.Trim)
                command.Parameters.AddWithValue("@semana", semanaSel)
                command.Parameters.AddWithValue("@trampa", tramSel)
                dtset.Tables.Clear()
                ' Fill runs the DELETE through the adapter's select command; cargar then reloads
                ' today's list.
                adapter.Fill(dtset)
                tablaRot.Clear()
                cargar()

                MessageBox.Show("El registro fue eliminado")
            Else
                Return
            End If
        Else
            MessageBox.Show("No hay registros para eliminar")
            Return
        End If
    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged

    End Sub

    Private Sub Label3_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.ParentChanged

    End Sub

    Private Sub BtnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevo.Click
        ' The search form is cleared and shown before its combo boxes are loaded.
        BuscRutROT.limpiar()
        BuscRutROT.Show()
        BuscRutROT.CargarCbx()
        Me.Hide()

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Login.Show()
        Me.Hide()
        ' The grid table is emptied after returning to Login, so the next visit starts with no
        ' rows.
        Me.tablaRot.Clear()
    End Sub
End Class
