Imports System.Data.SqlServerCe

''' <summary>
''' Registro Oficial de Muestreo: one fruit sample of a trap in one week. CargarCbx prepares the next
''' sample of the trap chosen in BuscTrampROM (origen "ROM") or BuscTrampROT (origen "ROT");
''' editarROM loads the sample chosen in MantROM.
''' </summary>
Public Class Rom
    Dim coneccionPDA As String = Login.PDAConeccion
    ''' <summary>
    ''' Set before CargarCbx; it picks the search screen that supplies the trap, route and week, and
    ''' the screen that Salir returns a new sample to.
    ''' </summary>
    Public origen As String
    Dim nuevo As Boolean

    Public Sub CargarCbx()
        nuevo = True
        Me.Text = "Nuevo ROM"
        LlenarCombo(CbxHospedero, Tabla(coneccionPDA, "SELECT CODI_HOSP_HOS, NOMB_HOSP_HOS FROM HOSPEDERO"))
        TxbFrutos.Text = ""
        ' Any other origen leaves after the host list and fruits field are reset, so the labels
        ' and the correlative keep their previous values.
        If origen = "ROT" Then
            LblTrampa.Text = BuscTrampROT.trampa.Replace(" - ", "")
            LblRuta.Text = BuscRutROT.codigo.Replace(" - ", "")
            LblSemana.Text = BuscTrampROT.semana.ToString
        ElseIf origen = "ROM" Then
            LblTrampa.Text = BuscTrampROM.trampa.Replace(" - ", "")
            LblRuta.Text = BuscRutROM.codigo.Replace(" - ", "")
            LblSemana.Text = BuscTrampROM.semana
        Else
            Exit Sub
        End If
        ' The year comes from the clock, not from the search screen.
        LblAno.Text = DateTime.Now.Year.ToString
        ' The next correlative follows the highest one of the trap in that week.
        Dim ultimo As DataTable = Tabla(coneccionPDA, "SELECT MAX(CORR_MUES_REG) FROM REGISTRO_OFICIAL_MUESTREO WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @trampa", Claves(False))
        ' Claves(False) reads the labels set just above, so they must be filled first. If the
        ' highest correlative is 2, the new one is 3; with no sample for that trap and week it is
        ' 1.
        LblCorrelativo.Text = (Val(ultimo.Rows(0)(0).ToString) + 1).ToString
    End Sub

    Public Sub editarROM()
        ' The key comes from MantROM's selection; CbxHospedero must already be filled by CargarCbx
        ' for SeleccionarCodigo to find the stored host.
        LblTrampa.Text = MantROM.tramSel
        LblRuta.Text = MantROM.rutSel
        LblAno.Text = MantROM.AnoSel
        LblSemana.Text = MantROM.semanaSel
        LblCorrelativo.Text = MantROM.corSel
        Dim fila As DataRow = Tabla(coneccionPDA, "SELECT CODI_HOSP_HOS, NUME_FRUT_REG FROM REGISTRO_OFICIAL_MUESTREO WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @trampa AND CORR_MUES_REG = @cor", Claves(True)).Rows(0)
        SeleccionarCodigo(CbxHospedero, fila(0).ToString)
        TxbFrutos.Text = fila(1).ToString
        nuevo = False
        Me.Text = "Editar ROM"
    End Sub

    Private Function Claves(ByVal conCorrelativo As Boolean) As SqlCeParameter()
        Dim valores As New List(Of SqlCeParameter)
        ' Route, year and trap go as text, while week and correlative go as numbers through Val;
        ' the same key serves the correlative lookup, the read and the update.
        valores.Add(New SqlCeParameter("@ruta", LblRuta.Text))
        valores.Add(New SqlCeParameter("@anno", LblAno.Text))
        valores.Add(New SqlCeParameter("@semana", Val(LblSemana.Text)))
        valores.Add(New SqlCeParameter("@trampa", LblTrampa.Text))
        If conCorrelativo Then valores.Add(New SqlCeParameter("@cor", Val(LblCorrelativo.Text)))
        Return valores.ToArray()
    End Function

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim mensaje As String = ""
        If CbxHospedero.SelectedIndex = -1 Then mensaje = mensaje & "* Seleccione un Hospedero." & vbCrLf
        ' SoloDigitos keeps other characters out when typing, so a non-empty field gives Val its
        ' number.
        If TxbFrutos.Text.Length = 0 Then mensaje = mensaje & "* El Campo Frutos esta vacío." & vbCrLf
        If mensaje.Length > 0 Then
            MessageBox.Show(mensaje)
            Exit Sub
        End If
        Dim valores As New List(Of SqlCeParameter)(Claves(True))
        valores.Add(New SqlCeParameter("@hospedero", CodigoDe(CbxHospedero)))
        valores.Add(New SqlCeParameter("@frutos", Val(TxbFrutos.Text)))
        ' The record's date is set again on every save, an edit included.
        valores.Add(New SqlCeParameter("@fecha", DateTime.Now))
        If Grabar(coneccionPDA, nuevo, "INSERT INTO REGISTRO_OFICIAL_MUESTREO(CODI_RUTA_TRA, ANNO_REGI_REG, NUME_SEMA_REG, CODI_TRAM_TRA, CORR_MUES_REG, CODI_HOSP_HOS, NUME_FRUT_REG, FECH_REGI_REG) " & _
                "VALUES(@ruta, @anno, @semana, @trampa, @cor, @hospedero, @frutos, @fecha)", _
                "UPDATE REGISTRO_OFICIAL_MUESTREO SET CODI_HOSP_HOS = @hospedero, NUME_FRUT_REG = @frutos, FECH_REGI_REG = @fecha " & _
                "WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @trampa AND CORR_MUES_REG = @cor", valores) Then Salir()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Salir()
    End Sub

    ''' <summary>An edit returns to MantROM; a new sample to the trap list it came from.</summary>
    Private Sub Salir()
        ' This is checked first, so an edit goes back to MantROM whatever origen holds.
        If Not nuevo Then
            MantROM.cargar()
            MantROM.Show()
        ElseIf origen = "ROT" Then
            BuscTrampROT.cargar()
            BuscTrampROT.Show()
        Else
            BuscTrampROM.cargar()
            BuscTrampROM.Show()
        End If
        Me.Hide()
    End Sub

    Private Sub TxbFrutos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxbFrutos.KeyPress
        SoloDigitos(e)
    End Sub
End Class
