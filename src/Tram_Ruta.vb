' A form that lists the trap routes of one sector and lets the user pick one or create the next.
' The public codigo holds the location key: its first three characters are the sede, the next two
' the valle and the next two the sector. agregarParametros turns those slices into parameters on
' the one shared command. cargarDatos fills the three heading labels and cargarTable fills the
' grid, both through the shared adapter and dataset, so codigo must be set before either is
' called. The chosen route is copied as formatted text into Instalacion_Trampa, and BtnBuscar
' inserts the next numbered route and then reloads the grid.
Imports System
Imports System.Data
Imports System.Data.SqlServerCe
Public Class Tram_Ruta

    ''' <summary>
    ''' The adapter, connection, command and dataset are reused by the queries below; each query
    ''' clears dtset.Tables first so that Tables(0) holds its own result.
    ''' </summary>
    Dim adapter As New SqlCeDataAdapter()
    Dim connection As New SqlCeConnection()
    Dim command As New SqlCeCommand()
    Dim dtset As New DataSet()
    Dim coneccionPDA As String = Login.PDAConeccion
    Dim i As Integer
    ''' <summary>
    ''' Single-column table bound to DataGrid1, holding the formatted route codes the user sees.
    ''' </summary>
    Dim tablaRutas As New DataTable("tablaRutas", "tablaRutas")
    Public codigo As String
    Dim nuevaRuta As String

    Private Sub agregarParametros(ByVal niveles As Integer)
        command.Parameters.Clear()
        command.Parameters.Add(New SqlCeParameter("@sede", codigo.Substring(0, 3)))
        If niveles > 1 Then command.Parameters.Add(New SqlCeParameter("@valle", codigo.Substring(3, 2)))
        If niveles > 2 Then command.Parameters.Add(New SqlCeParameter("@sector", codigo.Substring(5, 2)))
    End Sub

    Public Sub cargarDatos()
        Try
            'Como crear nuestros datagridstyle
            Dim tableStyle As New DataGridTableStyle()
            'nombre de nuestra tabla 
            tableStyle.MappingName = "tablaRutas"
            DataGrid1.TableStyles.Clear()
            'agregamos el estilo a nuestro datagrid
            DataGrid1.TableStyles.Add(tableStyle)
            ' This width setting depends on the Rutas column created in the Load handler; any
            ' exception here jumps to the catch and skips all three lookups.
            DataGrid1.TableStyles.Item("tablaRutas").GridColumnStyles.Item("Rutas").Width = 208


            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            ' Each lookup reads Rows(0) of its result, so a code with no matching row raises an
            ' exception that the catch shows, leaving the later labels unchanged.
            command.CommandText = "SELECT CODI_SEDE_SED, DESC_SEDE_SED FROM SEDES_INEI WHERE CODI_SEDE_SED=@sede"
            agregarParametros(1)
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            LblSede.Text = dtset.Tables(0).Rows(0)(1).ToString
            command.CommandText = "SELECT CODI_VALL_VAL, NOMB_VALL_VAL FROM VALLE WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @valle"
            agregarParametros(2)
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            LabelZona.Text = dtset.Tables(0).Rows(0)(0).ToString + " - " + dtset.Tables(0).Rows(0)(1).ToString
            command.CommandText = "SELECT CODI_SECT_SEC, NOMB_SECT_SEC FROM VALLE_SECTOR WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @valle AND CODI_SECT_SEC=@sector"
            agregarParametros(3)
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            LabelSector.Text = dtset.Tables(0).Rows(0)(0).ToString + " - " + dtset.Tables(0).Rows(0)(1).ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Public Sub cargarTable()
        tablaRutas.Clear()
        connection.ConnectionString = coneccionPDA
        command.Connection = connection
        adapter.SelectCommand = command
        ' Unlike cargarDatos, this method has no catch of its own, so query or format errors reach
        ' the caller.
        command.CommandText = "SELECT CODI_RUTA_TRA FROM RUTAS_TRAMPAS WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL = @valle AND CODI_SECT_SEC = @sector"
        agregarParametros(3)
        dtset.Tables.Clear()
        adapter.Fill(dtset)
        If dtset.Tables(0).Rows.Count > 0 Then
            For i = 0 To dtset.Tables(0).Rows.Count - 1
                ' Each stored code is split into 3-2-2-3 characters joined with " - ", so
                ' 0011203007 becomes 001 - 12 - 03 - 007; a trimmed code shorter than 10
                ' characters throws.
                tablaRutas.Rows.Add(New Object(0) {dtset.Tables(0).Rows.Item(i)(0).ToString.Trim.Substring(0, 3) + " - " + dtset.Tables(0).Rows.Item(i)(0).ToString.Trim.Substring(3, 2) + " - " + dtset.Tables(0).Rows(i)(0).ToString.Trim.Substring(5, 2) + " - " + dtset.Tables(0).Rows(i)(0).ToString.Trim.Substring(7, 3)})
            Next
        Else
            MessageBox.Show("No hay Trampas")
        End If
    End Sub

    Public Sub enviarRuta()
        ' A return of -1 from FilaActual is treated as no route selected.
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Crear una Ruta")
            Exit Sub
        End If
        ' The other form receives the grid text with its " - " separators, not the raw stored
        ' code.
        Instalacion_Trampa.TxbRuta.Text = tablaRutas.Rows(DataGrid1.CurrentRowIndex)(0).ToString
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        enviarRuta()
        Instalacion_Trampa.Show()
        Me.Hide()
        ' Clearing happens after enviarRuta has read the selected row; Show and Hide still run
        ' when no row was selected.
        tablaRutas.Clear()
    End Sub

    Private Sub Tram_Ruta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gives tablaRutas the Rutas column that cargarTable fills and cargarDatos sizes.
        tablaRutas.Columns.Add("Rutas")
        DataGrid1.DataSource = tablaRutas

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Instalacion_Trampa.Show()
        Me.Hide()
        tablaRutas.Clear()
    End Sub

    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscar.Click
        Try
            ' The insert uses this separate connection and command, while the MAX query below
            ' still runs on the shared command and adapter.
            Dim conexion As New SqlCeConnection
            conexion.ConnectionString = coneccionPDA
            Dim Comando As SqlCeCommand = conexion.CreateCommand
            ' SQL SUBSTRING is 1-based, so characters 8-10 are the same three-digit suffix that
            ' cargarTable reads with Substring(7, 3). Because the suffix is zero-padded, the text
            ' MAX matches the numeric maximum.
            command.CommandText = "SELECT MAX(SUBSTRING(CODI_RUTA_TRA,8,3)) FROM RUTAS_TRAMPAS WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL = @valle AND CODI_SECT_SEC = @sector "
            agregarParametros(3)
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            ' With no routes in the sector, MAX returns NULL, whose ToString is empty, so
            ' numbering starts at 001.
            If dtset.Tables(0).Rows(0)(0).ToString = "" Then
                nuevaRuta = codigo.Substring(0, 7) + "001"
            Else
                ' The next number is padded to three digits: a maximum of 009 gives 10 and then
                ' 010, and 099 gives 100. The 7-character sector key of codigo is prefixed to the
                ' padded suffix.
                Dim siguiente As Integer = Val(dtset.Tables(0).Rows(0)(0).ToString) + 1
                If siguiente.ToString.Length = 3 Then
                    nuevaRuta = codigo.Substring(0, 7) + siguiente.ToString
                ElseIf siguiente.ToString.Length = 2 Then
                    nuevaRuta = codigo.Substring(0, 7) + "0" + siguiente.ToString
                Else
                    nuevaRuta = codigo.Substring(0, 7) + "00" + siguiente.ToString
                End If
            End If
            Comando.Parameters.Clear()
            Comando.CommandText = "INSERT INTO RUTAS_TRAMPAS(CODI_RUTA_TRA, CODI_SEDE_SED, CODI_VALL_VAL, CODI_SECT_SEC, CODI_SUBS_SBS, CATE_REDE_TRA, PDA) " & _
            " values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7)"
            Dim Param1 As SqlCeParameter = New SqlCeParameter("@Param1", SqlDbType.NVarChar)
            Comando.Parameters.Add(Param1)
            Dim Param2 As SqlCeParameter = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
            Comando.Parameters.Add(Param2)
            Dim Param3 As SqlCeParameter = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
            Comando.Parameters.Add(Param3)
            Dim Param4 As SqlCeParameter = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
            Comando.Parameters.Add(Param4)
            Dim Param5 As SqlCeParameter = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
            Comando.Parameters.Add(Param5)
            Dim Param6 As SqlCeParameter = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
            Comando.Parameters.Add(Param6)
            Dim Param7 As SqlCeParameter = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
            Comando.Parameters.Add(Param7)
            conexion.Open()
            ' Parameter values are assigned after Prepare, on the already prepared command.
            Comando.Prepare()
            Comando.Parameters.Item("@Param1").Value = nuevaRuta
            Comando.Parameters.Item("@Param2").Value = codigo.Substring(0, 3)
            Comando.Parameters.Item("@Param3").Value = codigo.Substring(3, 2)
            Comando.Parameters.Item("@Param4").Value = codigo.Substring(5, 2)
            Comando.Parameters.Item("@Param5").Value = ""
            Comando.Parameters.Item("@Param6").Value = "ROT"
            Comando.Parameters.Item("@Param7").Value = "1"
            Comando.ExecuteNonQuery()
            conexion.Close()
            MessageBox.Show("Se agregó nueva ruta")
            ' Reloading refills tablaRutas from the database so that the new route appears in the
            ' grid.
            cargarTable()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
