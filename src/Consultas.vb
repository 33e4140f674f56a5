Imports System.Data.SqlServerCe

''' <summary>
''' Queries and combo helpers shared by Transacciones, the route searches, rot, Rom,
''' Instalacion_Trampa, Predios, Pred_Culti and Vehiculos, on the same SqlCe classes as the other
''' forms.
''' </summary>
Module Consultas

    ''' <summary>Runs a select and returns its rows; the adapter opens and closes the connection.</summary>
    Function Tabla(ByVal conexion As String, ByVal sql As String, ByVal ParamArray parametros() As SqlCeParameter) As DataTable
        Dim adapter As New SqlCeDataAdapter
        Dim command As New SqlCeCommand
        Dim dtset As New DataSet
        command.Connection = New SqlCeConnection
        command.Connection.ConnectionString = conexion
        command.CommandText = sql
        For Each parametro As SqlCeParameter In parametros
            command.Parameters.Add(parametro)
        Next
        adapter.SelectCommand = command
        adapter.Fill(dtset)
        Return dtset.Tables(0)
    End Function

    ''' <summary>Runs an insert, update or delete and returns the rows it changed.</summary>
    Function Ejecutar(ByVal conexion As String, ByVal sql As String, ByVal ParamArray parametros() As SqlCeParameter) As Integer
        Dim command As New SqlCeCommand
        command.Connection = New SqlCeConnection
        command.Connection.ConnectionString = conexion
        command.CommandText = sql
        For Each parametro As SqlCeParameter In parametros
            command.Parameters.Add(parametro)
        Next
        command.Connection.Open()
        Try
            Return command.ExecuteNonQuery()
        Finally
            command.Connection.Close()
        End Try
    End Function

    ''' <summary>Saves a new record with the insert, an edited one with the update; a failure is
    ''' shown and gives False.</summary>
    Function Grabar(ByVal conexion As String, ByVal nuevo As Boolean, ByVal insertar As String, ByVal actualizar As String, ByVal valores As List(Of SqlCeParameter)) As Boolean
        Try
            Ejecutar(conexion, If(nuevo, insertar, actualizar), valores.ToArray())
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>Fills a combo in the form BuscarTrampas uses: name, padding, code (columns 1 and 0).</summary>
    Sub LlenarCombo(ByVal combo As ComboBox, ByVal tabla As DataTable)
        combo.Items.Clear()
        combo.Text = ""
        For Each fila As DataRow In tabla.Rows
            combo.Items.Add(fila(1).ToString.Trim & "                                               " & fila(0).ToString.Trim)
        Next
    End Sub

    ''' <summary>The code at the end of the selected combo item.</summary>
    Function CodigoDe(ByVal combo As ComboBox) As String
        Dim texto As String = combo.Text.Trim
        Return texto.Substring(texto.LastIndexOf(" ") + 1)
    End Function

    Sub SeleccionarCodigo(ByVal combo As ComboBox, ByVal cod As String)
        For i As Integer = 0 To combo.Items.Count - 1
            If combo.Items(i).ToString.EndsWith(" " & cod.Trim) Then combo.SelectedIndex = i
        Next
    End Sub

    ''' <summary>A code shown in groups joined by " - ", as the trap and route lists show them.</summary>
    Function Separar(ByVal cod As String, ByVal ParamArray largos() As Integer) As String
        Dim partes As New List(Of String)
        Dim inicio As Integer = 0
        For Each largo As Integer In largos
            partes.Add(cod.Trim.Substring(inicio, largo))
            inicio += largo
        Next
        Return String.Join(" - ", partes.ToArray())
    End Function

    ''' <summary>The grid's current row, -1 when it is not a row of the bound DataTable: on an empty list
    ''' (Mono keeps row 0 current there) and on the empty row that Mono's grid draws under the list.</summary>
    Function FilaActual(ByVal grid As DataGrid) As Integer
        If grid.DataSource IsNot Nothing AndAlso grid.CurrentRowIndex >= CType(grid.DataSource, DataTable).Rows.Count Then Return -1
        Return grid.CurrentRowIndex
    End Function

    ''' <summary>Only digits and control keys such as backspace.</summary>
    Sub SoloDigitos(ByVal e As KeyPressEventArgs)
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar))
        If e.Handled Then Beep()
    End Sub

End Module
