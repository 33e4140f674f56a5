' Lists the traps on a route picked in BuscRutROT and marks those that already have a record for
' the current year and week, so one can be opened in the rot or Rom form. Load binds the grid to
' tablaTrampas and works out semana from the week table. cargar then fills the rows, the header
' labels and the "Ok" marks. Every query shares one connection, command and adapter, so each step
' resets the parameters and command text before filling. The chosen trap leaves through public
' fields that are set before the next form is shown and this one is hidden.
Imports System.Data.SqlServerCe

Public Class BuscTrampROT
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    ''' <summary>
    ''' Reused by every query in cargar: Tables is cleared before each Fill so Tables(0) is always
    ''' the latest result.
    ''' </summary>
    Dim dtset As New DataSet()
    Dim dtset2 As New DataSet()
    Public trampa As String
    ''' <summary>
    ''' Read once when the form is created, so a later change in Login does not reach this form.
    ''' </summary>
    Dim coneccionPDA As String = Login.PDAConeccion
    Dim i As Integer
    Public tablaTrampas As New DataTable("tablaTrampas", "tablaTrampas")
    ''' <summary>
    ''' Set by calcularSemana during Load. It stays 0 if that lookup fails, and the week filter in
    ''' cargar then uses 0.
    ''' </summary>
    Public semana As Integer

    Public tramSel As String
    Public rutSel As String
    Public AnoSel As String
    Public semanaSel As Integer

    Private Sub BuscTrampROT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tablaTrampas.Columns.Add("Trampas")
        tablaTrampas.Columns.Add("ROT")
        DataGrid1.DataSource = tablaTrampas
        ' The week is computed here, before cargar can use semana.
        calcularSemana()
    End Sub

    Public Sub cargar()

        ''sacar el cod. completo a buscar para poder filtrar
        Dim code As String = BuscRutROT.codigo
        ' Strips the separators from the displayed route code, e.g. "AAA - BB - CC - DDD" takes
        ' 0-3, 6-8, 11-13 and 16-19 to give "AAABBCCDDD". Any code shorter than 19 characters
        ' throws, which the Try below does not cover.
        Dim codigo = code.Trim.Substring(0, 3) + code.Trim.Substring(6, 2) + code.Trim.Substring(11, 2) + code.Trim.Substring(16, 3)

        Dim dgts As New DataGridTableStyle
        dgts.MappingName = "tablaTrampas"
        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(dgts)

        DataGrid1.TableStyles("tablaTrampas").GridColumnStyles("Trampas").Width = 156
        DataGrid1.TableStyles("tablaTrampas").GridColumnStyles("ROT").Width = 40
        Try
            tablaTrampas.Clear()
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@codigo", codigo))
            ' Leaves out traps whose registration date, formatted as dd/mm/yyyy (style 103),
            ' matches today's date as an invariant dd/MM/yyyy string.
            command.CommandText = "SELECT CODI_TRAM_TRA FROM REGISTRO_DE_TRAMPAS WHERE CODI_RUTA_RUT = @codigo AND convert(NVarchar, FECH_REGI_TRA, 103) <>  '" + DateTime.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + "'"

            dtset.Tables.Clear()
            adapter.Fill(dtset)
            If dtset.Tables(0).Rows.Count > 0 Then

                For i = 0 To dtset.Tables(0).Rows.Count - 1
                    ' Splits each 14-character trap code into parts of 3, 2, 2, 2, 3 and 2
                    ' characters joined by " - ". The ROT column starts empty until the week check
                    ' below.
                    tablaTrampas.Rows.Add(New Object() {dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(0, 3) + " - " + dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(3, 2) + " - " + dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(5, 2) + " - " + dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(7, 2) + " - " + dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(9, 3) + " - " + dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(12, 2), ""})
                Next
            Else
                MessageBox.Show("No hay Trampas")
            End If
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command

            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@sede", code.Trim.Substring(0, 3)))
            command.CommandText = "SELECT CODI_SEDE_SED, DESC_SEDE_SED FROM SEDES_INEI WHERE CODI_SEDE_SED = @sede"
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            ' Rows(0) assumes the lookup found a row. If none is found, the exception goes to the
            ' Catch, and the labels and marks after it are left unset.
            LblSede.Text = dtset.Tables(0).Rows(0).Item(1)

            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@sede", code.Trim.Substring(0, 3)))
            command.Parameters.Add(New SqlCeParameter("@valle", code.Trim.Substring(6, 2)))
            command.CommandText = "SELECT CODI_VALL_VAL, NOMB_VALL_VAL FROM VALLE WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @valle"
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            LblZonaP.Text = dtset.Tables(0).Rows(0).Item(0) + " - " + dtset.Tables(0).Rows(0).Item(1)

            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@sede", code.Trim.Substring(0, 3)))
            command.Parameters.Add(New SqlCeParameter("@valle", code.Trim.Substring(6, 2)))
            command.Parameters.Add(New SqlCeParameter("@sector", code.Trim.Substring(11, 2)))
            command.CommandText = "SELECT CODI_SECT_SEC, NOMB_SECT_SEC FROM VALLE_SECTOR WHERE CODI_SEDE_SED = @sede AND CODI_VALL_VAL= @valle AND CODI_SECT_SEC= @sector"
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            LblSector.Text = dtset.Tables(0).Rows(0).Item(0) + " - " + dtset.Tables(0).Rows(0).Item(1)

            LblRuta.Text = code
            LblFecha.Text = DateTime.Now.ToShortDateString

            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@codigo", codigo))
            ' Finds the traps that already have an official record for this year and the week in
            ' semana.
            command.CommandText = "SELECT CODI_TRAM_TRA FROM REGISTRO_OFICIAL_TRAMPEO WHERE CODI_RUTA_TRA = @codigo AND ANNO_REGI_REG = '" + DateTime.Now.Year.ToString + "' AND NUME_SEMA_REG = " + semana.ToString + ""
            dtset2.Tables.Clear()
            adapter.Fill(dtset2)
            If dtset2.Tables(0).Rows.Count > 0 Then
                For k = 0 To tablaTrampas.Rows.Count - 1
                    For j = 0 To dtset2.Tables(0).Rows.Count - 1
                        ' Removing "-" and spaces rebuilds the 14-character code, which is then
                        ' compared with the stored value without trimming it.
                        If tablaTrampas.Rows(k)(0).ToString.Trim.Replace("-", "").Replace(" ", "") = dtset2.Tables(0).Rows(j)(0).ToString Then
                            tablaTrampas.Rows(k)(1) = "Ok"
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' A value of -1 from FilaActual is taken to mean that no grid row is selected.
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccione una trampa")
            Exit Sub
        End If

        ' Only one entry is allowed per trap per week, so rows already marked "Ok" are turned
        ' away.
        If tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(1).ToString.Trim = "Ok" Then
            MessageBox.Show("Ya se ingresó ROT para esta trampa en la Semana")
            Exit Sub
        End If

        Try
            ' Keeps the formatted text, with its " - " separators, in the public field trampa
            ' before rot is shown.
            trampa = tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(0).ToString()
            rot.TabControl1.SelectedIndex = 0
            rot.Show()
            rot.CargarCbx()

            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        BuscRutROT.Show()
        Me.Hide()
        ' Clearing after Hide means the form is empty the next time it is shown. The grid's
        ' columns stay and only the rows are removed.
        limpiar()
    End Sub
    Public Sub limpiar()
        LblSede.Text = ""
        LblSector.Text = ""
        LblZonaP.Text = ""
        LblRuta.Text = ""
        LblFecha.Text = ""
        tablaTrampas.Clear()
    End Sub

    ''' <summary>
    ''' Unlike MenuItem1, this does no "Ok" check and shows no message when nothing is selected.
    ''' </summary>
    Private Sub BtnROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnROM.Click
        If FilaActual(DataGrid1) = -1 Then
            Exit Sub
        End If

        trampa = tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(0).ToString()
        Rom.TabControl1.SelectedIndex = 0
        ' Tells Rom that it was opened from this form.
        Rom.origen = "ROT"
        Rom.Show()
        Rom.CargarCbx()

        Me.Hide()
    End Sub
    Sub calcularSemana()
        connection.ConnectionString = coneccionPDA
        command.Connection = connection

        Try
            Dim sqlCmd As SqlCeCommand = connection.CreateCommand()
            ' Picks the week row for the current year whose start and end dates enclose today.
            sqlCmd.CommandText = "select NUME_SEMA_REG from semanas_deteccion where PERI_ANUA_SEM=@param3 and FECH_INIC_SEM <= @param1 " & _
                                   "   and FEC_FINA_SEM>=  @param2"

            Dim prm1 As New SqlCeParameter("@Param1", SqlDbType.DateTime)
            sqlCmd.Parameters.Add(prm1)

            Dim prm2 As New SqlCeParameter("@Param2", SqlDbType.DateTime)
            sqlCmd.Parameters.Add(prm2)

            Dim prm3 As New SqlCeParameter("@Param3", SqlDbType.Int)
            sqlCmd.Parameters.Add(prm3)

            'Open connection.
            connection.Open()
            sqlCmd.Prepare()

            'Receive results.
            sqlCmd.Parameters("@Param1").Value = DateTime.Now.ToShortDateString
            sqlCmd.Parameters("@Param2").Value = DateTime.Now.ToShortDateString
            sqlCmd.Parameters("@Param3").Value = DateTime.Now.Year.ToString
            ' When no week matches, ExecuteScalar returns Nothing and ToString throws, which lands
            ' in the Catch. Otherwise the text is converted to Integer when it is assigned.
            semana = sqlCmd.ExecuteScalar().ToString
            connection.Close()
        Catch ex As Exception
            MessageBox.Show("Revise la Fecha de su PDA hay un error al cargar la Semana")
            ' Closes the connection on failure too, so the next call can open it again.
            connection.Close()
        End Try

    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Try
            ' Only rows marked "Ok" in cargar have a record that can be edited. With no rows,
            ' CurrentRowIndex is -1 and the outer Catch handles it.
            If tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(1).ToString.Trim <> "Ok" Then
                MessageBox.Show("Este ROT no tiene información para editar")
                Exit Sub
            End If

            Try
                rot.Show()
                rot.Text = "Editar ROT"
                rot.TabControl1.SelectedIndex = 0
                ' Runs before CargarCbx and editarROT, so tramSel, rutSel, AnoSel, semanaSel and
                ' rot.origen are already set when those are called.
                enviarDatos()
                rot.CargarCbx()
                rot.editarROT()
                Me.Hide()
            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Public Sub enviarDatos()
        trampa = tablaTrampas.Rows(DataGrid1.CurrentRowIndex)(0).ToString()
        ' LblRuta holds the route code set in cargar, so this gives the same value as codigo there.
        rutSel = LblRuta.Text.Trim.Substring(0, 3) + LblRuta.Text.Trim.Substring(6, 2) + LblRuta.Text.Trim.Substring(11, 2) + LblRuta.Text.Trim.Substring(16, 3)

        ' Reverses the " - " formatting from cargar. The offsets 0, 6, 11, 16, 21 and 27 are where
        ' the six code parts start in the formatted text, and joined they give the 14-character
        ' code back.
        tramSel = trampa.Substring(0, 3) + trampa.Substring(6, 2) + trampa.Substring(11, 2) + trampa.Substring(16, 2) + trampa.Substring(21, 3) + trampa.Substring(27, 2)
        AnoSel = DateTime.Now.Year.ToString
        semanaSel = semana
        rot.origen = "busqueda"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' cargarDatos is called after Show, in the same way that rot and Rom are loaded after
        ' being shown.
        Vehiculos.Show()
        Vehiculos.cargarDatos()
        Me.Hide()
    End Sub

    Private Sub ButtonQR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQR.Click


    End Sub
End Class
