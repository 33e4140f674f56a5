' Lists vehicles from a local SQL Server Compact database in a grid and passes the chosen one to
' the Vehiculos form. On load it creates the four columns of tablaVehiculos, binds the grid,
' applies a table style so column widths can be set, then calls cargarVehiculos to fill the rows.
' MenuItem1 copies the selected row's ID, plate and Ejecutora into Vehiculos before swapping
' forms.
Imports System.Data.SqlServerCe

Public Class RotVehiculos
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    Dim coneccionPDA As String = Login.PDAConeccion
    Dim i As Integer

    ''' <summary>
    ''' The grid style's MappingName must match this table name, or the width lookups in
    ''' RotVehiculos_Load fail.
    ''' </summary>
    Public tablaVehiculos As New DataTable("tablaVehiculos", "tablaVehiculos")

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' A result of -1 from FilaActual is treated as no row selected.
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Selecciones un Vehiculo")
        Else

            Try
                ' Item indexes follow the column order added on load: 0 is ID, 1 is Placa, 3 is
                ' Ejecutora.
                Vehiculos.LblNPlaca.Text = tablaVehiculos.Rows(DataGrid1.CurrentRowIndex).Item(1).ToString
                Vehiculos.ID_Vehiculo = Val(tablaVehiculos.Rows(DataGrid1.CurrentRowIndex).Item(0))
                Vehiculos.EJECUTORA = tablaVehiculos.Rows(DataGrid1.CurrentRowIndex).Item(3).ToString
                Vehiculos.Show()
                Me.Hide()

            Catch ex As Exception

            End Try
        End If

    End Sub

    Public Sub cargarVehiculos()
        Try
            ' Clearing first makes repeat calls replace the rows instead of appending duplicates.
            tablaVehiculos.Clear()
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT VEHICULO_ID, PLACA_NUMERO, DESCRIPCION_VEHICULO, EJECUTORA FROM CVE_VEHICULOS"
            ' Clearing the tables makes Fill build a fresh Tables(0) rather than merge into the
            ' last result.
            dtset.Tables.Clear()
            adapter.Fill(dtset)

            If dtset.Tables(0).Rows.Count > 0 Then
                For i = 0 To dtset.Tables(0).Rows.Count - 1
                    tablaVehiculos.Rows.Add(dtset.Tables(0).Rows(i).Item(0), dtset.Tables(0).Rows(i).Item(1), dtset.Tables(0).Rows(i).Item(2), dtset.Tables(0).Rows(i).Item(3).ToString)
                Next
            Else
                MessageBox.Show("No hay Vehiculos")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub RotVehiculos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tablaVehiculos.Columns.Add("ID")
        tablaVehiculos.Columns.Add("Placa")
        tablaVehiculos.Columns.Add("Descripción")
        tablaVehiculos.Columns.Add("Ejecutora")

        DataGrid1.DataSource = tablaVehiculos

        Dim newtablestyle As New DataGridTableStyle()
        newtablestyle.MappingName = "tablaVehiculos"

        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(newtablestyle)

        ' These lookups work only after the style with a matching MappingName is added to the
        ' bound grid, which creates column styles named after the columns; Ejecutora keeps its
        ' default width.
        DataGrid1.TableStyles("tablaVehiculos").GridColumnStyles("ID").Width = 30
        DataGrid1.TableStyles("tablaVehiculos").GridColumnStyles("Placa").Width = 70
        DataGrid1.TableStyles("tablaVehiculos").GridColumnStyles("Descripción").Width = 150

        ' Rows are loaded only after the four columns exist, since each Rows.Add passes four
        ' values.
        Me.cargarVehiculos()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Vehiculos.Show()
        Me.Hide()
    End Sub

End Class
