' Lists today's rows of REGISTRO_OFICIAL_MUESTREO from the local SQL Server Compact database and
' lets the user edit or delete one. cargar fills dtset, whose columns keep query order, then
' copies each row into tablaRom in display order for the grid. Code that uses the selection reads
' dtset by the grid's current row index, so the two tables must stay row-aligned. One adapter,
' connection and command serve every query, and each method resets the text and parameters before
' use. Deletion is allowed only for the highest correlative in its route, year, week and trap
' group.
Imports System.Data
Imports System.Data.SqlServerCe

Public Class MantROM

#Region "Declaracion de Variables"
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    ''' <summary>
    ''' Both connection strings are copied from Login when the form is created.
    ''' </summary>
    Private coneccionPDA As String = Login.PDAConeccion
    Private coneccionPDA2 As String = Login.PDAConeccion2

    Dim i As Integer

    ''' <summary>
    ''' Set by enviarDatos from the selected row; public so they can be read outside this form.
    ''' </summary>
    Public tramSel As String
    Public rutSel As String
    Public AnoSel As String
    Public semanaSel As String
    Public corSel As String

    ''' <summary>
    ''' The name "tablaRom" must match the MappingName set in cargar for the column widths to apply.
    ''' </summary>
    Public tablaRom As DataTable = New DataTable("tablaRom", "tablaRom")

#End Region

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click

        ' A value of -1 from FilaActual is treated as no row selected.
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccionar un ROM")
        Else
            Rom.Text = "Editar ROM"
            Rom.TabControl1.SelectedIndex = 0
            ' Runs before Rom is shown and editarROM is called, so the selection fields already
            ' hold the chosen row.
            enviarDatos()
            Rom.Show()
            Rom.CargarCbx()
            Rom.editarROM()
            Me.Hide()
        End If

    End Sub

    Sub enviarDatos()
        ' dtset keeps query column order (0 route, 1 year, 2 week, 3 trap, 4 correlative); reading
        ' it by grid row index assumes tablaRom rows match dtset rows one-to-one.
        rutSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(0).ToString
        tramSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(3).ToString
        semanaSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(2).ToString
        AnoSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(1).ToString
        corSel = dtset.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item(4).ToString
    End Sub

    Private Sub MantROM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' These header names are the keys cargar uses to set widths; "C" holds the
            ' correlative.
            tablaRom.Columns.Add("Cod. Trampa")
            tablaRom.Columns.Add("C")
            tablaRom.Columns.Add("Semana")
            tablaRom.Columns.Add("Año")
            tablaRom.Columns.Add("Ruta")
            DataGrid1.DataSource = tablaRom

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Sub cargar()

        Dim tableStyle As New DataGridTableStyle
        tableStyle.MappingName = "tablaRom"

        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(tableStyle)

        ' Each lookup uses a header name added in MantROM_Load.
        DataGrid1.TableStyles("tablaRom").GridColumnStyles("Cod. Trampa").Width = 88
        DataGrid1.TableStyles("tablaRom").GridColumnStyles("C").Width = 12
        DataGrid1.TableStyles("tablaRom").GridColumnStyles("Semana").Width = 35
        DataGrid1.TableStyles("tablaRom").GridColumnStyles("Año").Width = 40
        DataGrid1.TableStyles("tablaRom").GridColumnStyles("Ruta").Width = 75
        Try

            ' Emptied first so a reload does not append duplicate rows.
            tablaRom.Clear()
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command

            ' Style 103 renders the stored date as dd/mm/yyyy text, which is compared with today's
            ' date formatted the same way, so only today's rows return, sorted by trap and then
            ' correlative.
            command.CommandText = "SELECT CODI_RUTA_TRA, ANNO_REGI_REG, NUME_SEMA_REG, CODI_TRAM_TRA, CORR_MUES_REG FROM REGISTRO_OFICIAL_MUESTREO " & _
                                  "WHERE convert(NVarchar, FECH_REGI_REG, 103) = @fecha " & _
                                  "ORDER BY CODI_TRAM_TRA, CORR_MUES_REG"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@fecha", DateTime.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)))

            ' Dropping the old table makes Fill create a fresh Tables(0) instead of merging new
            ' rows into the previous result.
            dtset.Tables.Clear()
            adapter.Fill(dtset)

            If dtset.Tables(0).Rows.Count > 0 Then
                For i = 0 To dtset.Tables(0).Rows.Count - 1
                    ' Reorders columns to trap, correlative, week, year, route to match the
                    ' tablaRom headers.
                    tablaRom.Rows.Add(New String() {dtset.Tables(0).Rows(i).Item(3).ToString, dtset.Tables(0).Rows(i).Item(4).ToString, _
                                                    dtset.Tables(0).Rows(i).Item(2).ToString, dtset.Tables(0).Rows(i).Item(1).ToString, dtset.Tables(0).Rows(i).Item(0).ToString})
                Next
            Else
                MessageBox.Show("No hay ROMs")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub BtnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEliminar.Click
        Try

            enviarDatos()

            If dtset.Tables(0).Rows.Count > 0 Then

                ' False means the selected row holds the highest correlative in its group, so it
                ' may be deleted.
                If validarCorrelativo() = False Then
                    If MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " & vbCrLf & "¿DESEA CONTINUAR?", "?", _
                                                                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then

                        connection.ConnectionString = coneccionPDA
                        command.Connection = connection
                        adapter.SelectCommand = command

                        command.CommandText = "DELETE FROM REGISTRO_OFICIAL_MUESTREO " & _
                                             "WHERE CODI_RUTA_TRA = @ruta " & _
                                             "AND ANNO_REGI_REG = @anno " & _
                                             "AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @tram and CORR_MUES_REG = @cor"
                        command.Parameters.Clear()
                        command.Parameters.Add(New SqlCeParameter("@ruta", rutSel))
                        command.Parameters.Add(New SqlCeParameter("@anno", AnoSel.Trim))
                        command.Parameters.Add(New SqlCeParameter("@semana", semanaSel))
                        command.Parameters.Add(New SqlCeParameter("@tram", tramSel))
                        command.Parameters.Add(New SqlCeParameter("@cor", corSel))

                        dtset.Tables.Clear()
                        ' The DELETE is executed through Fill, which returns no rows; cargar then
                        ' rebuilds both dtset and tablaRom.
                        adapter.Fill(dtset)

                        tablaRom.Clear()
                        cargar()
                        MessageBox.Show("El registro fue eliminado")
                    End If
                Else
                    MessageBox.Show("Tiene que eliminar primero la ultima muestra")
                End If

            Else
                MessageBox.Show("No hay registros para eliminar")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Login.Show()
        Me.Hide()
        ' Empties the grid data before the user returns through Login.
        tablaRom.Clear()
    End Sub

    ''' <summary>
    ''' Returns False when the selected row's "C" value equals the group's MAX correlative. With
    ''' correlatives 1, 2, 3, selecting 3 returns False and permits deletion, while selecting 2
    ''' returns True and blocks it. After an exception it shows the message and returns False.
    ''' </summary>
    Function validarCorrelativo()
        Try

            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command

            command.CommandText = "SELECT MAX(CORR_MUES_REG) FROM REGISTRO_OFICIAL_MUESTREO " & _
                                    "WHERE CODI_RUTA_TRA = @ruta " & _
                                    "AND ANNO_REGI_REG = @anno " & _
                                    "AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @tram"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@ruta", rutSel))
            command.Parameters.Add(New SqlCeParameter("@anno", AnoSel.Trim))
            command.Parameters.Add(New SqlCeParameter("@semana", semanaSel))
            command.Parameters.Add(New SqlCeParameter("@tram", tramSel))

            Dim dtsetMax As New DataSet
            adapter.Fill(dtsetMax)

            ' Compares both values as text: column 1 of tablaRom against the single MAX value.
            If tablaRom.Rows(DataGrid1.CurrentRowIndex).Item(1).ToString = dtsetMax.Tables(0).Rows(0).Item(0).ToString Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    Private Sub BtnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
     
    End Sub

    Private Sub BtnNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevo.Click
        ' CargarCbx is called after Show.
        BuscRutROM.Show()
        BuscRutROM.CargarCbx()
        Me.Hide()
    End Sub
End Class
