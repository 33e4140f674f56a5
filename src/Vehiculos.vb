Imports System.Data.SqlServerCe

''' <summary>
''' The route sheet of the ROT route (BuscRutROT.codigo) for this year and BuscTrampROT's week:
''' the vehicle that runs it, picked in RotVehiculos.
''' </summary>
Public Class Vehiculos
    Dim coneccionPDA As String = Login.PDAConeccion
    ''' <summary>
    ''' These hold the sheet's vehicle and executing body from cargarDatos, or 0 and "" when the
    ''' week has no sheet yet; saving writes whatever they hold at that moment.
    ''' </summary>
    Public ID_Vehiculo As Integer
    Public EJECUTORA As String

    Public Sub cargarDatos()
        LblRuta.Text = BuscRutROT.codigo.Replace(" - ", "")
        LblAno.Text = DateTime.Now.Year.ToString
        LblSemana.Text = BuscTrampROT.semana.ToString
        ' The LEFT JOIN keeps a sheet whose vehicle is missing from CVE_VEHICULOS; its plate then
        ' comes back empty.
        Dim ficha As DataTable = Tabla(coneccionPDA, "SELECT f.VEHICULO_ID, f.EJECUTORA, v.PLACA_NUMERO FROM FICHA_REGISTRO_OFICIAL_TRAMPEO f LEFT JOIN CVE_VEHICULOS v ON v.VEHICULO_ID = f.VEHICULO_ID " & _
            "WHERE f.CODI_RUTA_TRA = @ruta AND f.ANNO_REGI_REG = @anno AND f.NUME_SEMA_REG = @semana", Claves())
        If ficha.Rows.Count > 0 Then
            ID_Vehiculo = Val(ficha.Rows(0)(0).ToString)
            EJECUTORA = ficha.Rows(0)(1).ToString
            LblNPlaca.Text = ficha.Rows(0)(2).ToString
        Else
            ID_Vehiculo = 0
            EJECUTORA = ""
            LblNPlaca.Text = ""
        End If
    End Sub

    Private Function Claves() As SqlCeParameter()
        ' The key of a route sheet: route and year as text, and the week as a number through Val.
        Return New SqlCeParameter() {New SqlCeParameter("@ruta", LblRuta.Text), New SqlCeParameter("@anno", LblAno.Text), New SqlCeParameter("@semana", Val(LblSemana.Text))}
    End Function

    Private Sub BtnVehiculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVehiculo.Click
        RotVehiculos.Show()
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The plate label is the only check: it is empty when no vehicle was chosen or none was
        ' found for the sheet.
        If LblNPlaca.Text.Length = 0 Then
            MessageBox.Show("* Seleccione un Vehiculo." & vbCrLf)
            Exit Sub
        End If
        Try
            Dim valores As New List(Of SqlCeParameter)(Claves())
            valores.Add(New SqlCeParameter("@vehiculo", ID_Vehiculo))
            valores.Add(New SqlCeParameter("@ejecutora", EJECUTORA))
            valores.Add(New SqlCeParameter("@fecha", DateTime.Now))
            ' A route has one sheet a week: a second save updates it.
            If Ejecutar(coneccionPDA, "UPDATE FICHA_REGISTRO_OFICIAL_TRAMPEO SET VEHICULO_ID = @vehiculo, EJECUTORA = @ejecutora, FECH_REGI_REG = @fecha " & _
                    "WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana", valores.ToArray()) = 0 Then
                ' An update that changed 0 rows means the week has no sheet yet, so the same
                ' values are inserted.
                Ejecutar(coneccionPDA, "INSERT INTO FICHA_REGISTRO_OFICIAL_TRAMPEO(CODI_RUTA_TRA, ANNO_REGI_REG, NUME_SEMA_REG, VEHICULO_ID, EJECUTORA, FECH_REGI_REG) " & _
                    "VALUES(@ruta, @anno, @semana, @vehiculo, @ejecutora, @fecha)", valores.ToArray())
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try
        Salir()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Salir()
    End Sub

    Private Sub Salir()
        ' Goes back without reloading BuscTrampROT.
        BuscTrampROT.Show()
        Me.Hide()
    End Sub
End Class
