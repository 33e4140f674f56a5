' Lists the traps of the route chosen in BuscRutROM, shows that route's headquarters, valley and
' sector, and counts this week's samples per trap so one trap can be picked and passed on to the
' Rom form. The Load handler builds the two-column tablaTrampas bound to DataGrid1 and stores the
' current week number in semana. cargar then fills the table and the labels through the shared
' connection, command and adapter, and it relies on semana being set first. MenuItem1 hands the
' selected trap to Rom, while MenuItem2 returns to BuscRutROM and clears everything through
' limpiar.
Imports System
Imports System.Data
Imports System.Data.SqlServerCe


Public Class BuscTrampROM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three objects are shared by cargar and calcularSemana, and each query overwrites the
    ''' command's text and parameters before use.
    ''' </summary>
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    ''' <summary>
    ''' This is reused for every lookup in cargar, and its tables are cleared before each Fill so
    ''' that Tables(0) always holds the latest result.
    ''' </summary>
    Dim dtset As New DataSet
    Dim dtset2 As New DataSet
    Public trampa As String
    Dim coneccionPDA As String = Login.PDAConeccion
    Dim i As Integer
    ''' <summary>
    ''' The table name must stay "tablaTrampas", because the grid's table style in cargar maps to it
    ''' by that name.
    ''' </summary>
    Public tablaTrampas As New DataTable("tablaTrampas", "tablaTrampas")
    Public semana As String = ""


    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click


        If FilaActual(DataGrid1) <> -1 Then
            ' Column 0 holds the display form of the code, with " - " separators, not the raw
            ' database value.
            trampa = tablaTrampas.Rows(Me.DataGrid1.CurrentRowIndex).Item(0).ToString
            Rom.TabControl1.SelectedIndex = 0

            Rom.Show()
            Rom.origen = "ROM"
            Rom.CargarCbx()
            Me.Hide()
        End If

    End Sub

    Private Sub BuscTrampROM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tablaTrampas.Columns.Add("Trampas")
        tablaTrampas.Columns.Add("N. Mues.")

        DataGrid1.DataSource = tablaTrampas

        ' The week number is computed once, when the form loads, and cargar later uses it to count
        ' samples.
        calcularSemana()

    End Sub
    Sub cargar()
        Dim cod As String = BuscRutROM.codigo
        ' The compact route code is built from fixed positions in the displayed code, so cod must
        ' have at least 19 characters after trimming. For example, "123 - 45 - 67 - 890" becomes
        ' "1234567890".
        Dim codigo = cod.Trim.Substring(0, 3) & cod.Trim.Substring(6, 2) & cod.Trim.Substring(11, 2) & cod.Trim.Substring(16, 3)


        Dim tableStyle As New DataGridTableStyle()
        ' A DataGridTableStyle applies only to the DataTable whose TableName equals its
        ' MappingName.
        tableStyle.MappingName = "tablaTrampas"

        'limpio el DataGrid
        DataGrid1.TableStyles.Clear()

        'le aplico el tablestyle al datagrid
        DataGrid1.TableStyles.Add(tableStyle)

        DataGrid1.TableStyles("tablaTrampas").GridColumnStyles("Trampas").Width = 150
        DataGrid1.TableStyles("tablaTrampas").GridColumnStyles("N. Mues.").Width = 50

        Try

            tablaTrampas.Clear()
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT CODI_TRAM_TRA" & _
             " FROM REGISTRO_DE_TRAMPAS" & _
             " WHERE CODI_RUTA_RUT = @ruta" & _
             " AND convert(NVarchar, FECH_REGI_TRA, 103) <>  @fecha"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@ruta", codigo))
            ' The format dd/MM/yyyy matches SQL style 103, so traps whose registration date is
            ' today are excluded.
            command.Parameters.Add(New SqlCeParameter("@fecha", Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)))

            dtset.Tables.Clear()
            adapter.Fill(dtset)
            If dtset.Tables(0).Rows.Count > 0 Then

                For i = 0 To dtset.Tables(0).Rows.Count - 1

                    ' The raw trap code is cut into parts of 3, 2, 2, 2, 3 and 2 characters, so it
                    ' needs at least 14 characters. For example, "12345678901234" becomes "123 -
                    ' 45 - 67 - 89 - 012 - 34". The sample count column starts empty.
                    tablaTrampas.Rows.Add(New Object() {(dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(0, 3) & " - " & dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(3, 2) & " - " & dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(5, 2) & " - " & dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(7, 2) & " - " & dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(9, 3) & " - " & dtset.Tables(0).Rows(i).Item(0).ToString.Trim.Substring(12, 2)), ""})

                Next

            Else
                MessageBox.Show("No hay Trampas")
            End If

            'datos de cabecera
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT CODI_SEDE_SED, DESC_SEDE_SED FROM SEDES_INEI WHERE CODI_SEDE_SED = @sede"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@sede", cod.Trim.Substring(0, 3)))
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            ' Rows(0) throws if the headquarters is not found, and the Catch below then shows the
            ' exception, leaving the remaining labels and the counts unfilled.
            LblSede.Text = dtset.Tables(0).Rows(0)(1).ToString

            command.CommandText = "SELECT CODI_VALL_VAL, NOMB_VALL_VAL FROM VALLE WHERE CODI_SEDE_SED = @sede" & _
                " AND CODI_VALL_VAL= @valle"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@sede", cod.Trim.Substring(0, 3)))
            command.Parameters.Add(New SqlCeParameter("@valle", cod.Trim.Substring(6, 2)))
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            LblZonaP.Text = dtset.Tables(0).Rows(0)(0) + " - " + dtset.Tables(0).Rows(0)(1)

            command.CommandText = "SELECT CODI_SECT_SEC, NOMB_SECT_SEC FROM VALLE_SECTOR WHERE CODI_SEDE_SED = @sede" & _
                " AND CODI_VALL_VAL= @valle AND CODI_SECT_SEC= @sector"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@sede", cod.Trim.Substring(0, 3)))
            command.Parameters.Add(New SqlCeParameter("@valle", cod.Trim.Substring(6, 2)))
            command.Parameters.Add(New SqlCeParameter("@sector", cod.Trim.Substring(11, 2)))
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            LblSector.Text = dtset.Tables(0).Rows(0)(0) + " - " + dtset.Tables(0).Rows(0)(1)


            LblRuta.Text = cod
            LblFecha.Text = Date.Now.ToShortDateString

            'hallar ids convocados

            command.CommandText = "SELECT  CODI_TRAM_TRA , COUNT(CODI_TRAM_TRA) FROM REGISTRO_OFICIAL_MUESTREO" & _
            " WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana" & _
            " GROUP BY CODI_TRAM_TRA"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@ruta", codigo))
            ' The count is limited to the current year and to the week number that calcularSemana
            ' found.
            command.Parameters.Add(New SqlCeParameter("@anno", Date.Now.Year.ToString))
            Dim paramSemana As New SqlCeParameter("@semana", SqlDbType.Int)
            paramSemana.Value = semana.ToString
            command.Parameters.Add(paramSemana)
            dtset2.Tables.Clear()
            adapter.Fill(dtset2)

            Dim w, a As Integer

            If dtset2.Tables(0).Rows.Count > 0 Then


                For w = 0 To tablaTrampas.Rows.Count - 1

                    For a = 0 To dtset2.Tables(0).Rows.Count - 1


                        ' Removing the dashes and spaces turns the display code back into the raw
                        ' code. For example, "123 - 45 - 67 - 89 - 012 - 34" becomes
                        ' "12345678901234", which is then compared with CODI_TRAM_TRA. Rows with
                        ' no match keep an empty count.
                        If tablaTrampas.Rows(w)(0).ToString.Trim.Replace("-", "").Replace(" ", "") = dtset2.Tables(0).Rows(a)(0).ToString Then

                            tablaTrampas.Rows(w)(1) = dtset2.Tables(0).Rows(a)(1).ToString

                        End If

                    Next

                Next

            End If


        Catch ex As Exception

            MessageBox.Show(ex.ToString)

        End Try


    End Sub
    ''' <summary>
    ''' Resets the header labels and empties the trap list so the next route starts blank. The
    ''' column definitions are kept.
    ''' </summary>
    Sub limpiar()

        LblSede.Text = ""
        LblSector.Text = ""
        LblZonaP.Text = ""
        LblRuta.Text = ""
        LblFecha.Text = ""
        tablaTrampas.Clear()

    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        BuscRutROM.Show()
        Me.Hide()
        ' The form is only hidden, not closed, so it is cleared here to keep stale data from
        ' showing when it is reused.
        limpiar()

    End Sub
    Sub calcularSemana()

        Try

            connection.ConnectionString = coneccionPDA
            command.Connection = connection

            Dim cmd As SqlCeCommand = connection.CreateCommand()
            ' The query picks the detection week of the current year whose start and end dates
            ' enclose today.
            cmd.CommandText = "select NUME_SEMA_REG from semanas_deteccion where PERI_ANUA_SEM=@param3 and FECH_INIC_SEM <= @param1    and FEC_FINA_SEM>=  @param2"
            Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
            cmd.Parameters.Add(param)
            param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
            cmd.Parameters.Add(param)
            param = New SqlCeParameter("@Param3", SqlDbType.Int)
            cmd.Parameters.Add(param)

            connection.Open()
            cmd.Prepare()
            ' Today's date is passed as a short date string, so the result depends on the device's
            ' date format matching how the week dates are stored.
            cmd.Parameters("@Param1").Value = System.DateTime.Now.ToShortDateString
            cmd.Parameters("@Param2").Value = System.DateTime.Now.ToShortDateString
            cmd.Parameters("@Param3").Value = System.DateTime.Now.Year.ToString
            ' If no week matches, ExecuteScalar returns Nothing, so ToString throws and the Catch
            ' shows the exception while semana keeps its previous value.
            semana = cmd.ExecuteScalar.ToString
            connection.Close()

        Catch ex As Exception

            MessageBox.Show(ex.ToString)
            connection.Close()

        End Try

    End Sub


End Class
