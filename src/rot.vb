Imports System.Data.SqlServerCe

''' <summary>
''' Registro Oficial de Trampeo: the inspection of one trap in one week. CargarCbx prepares a new
''' one for BuscTrampROT's trap; editarROT loads the stored one named by MantROT (origen
''' "detalle") or by BuscTrampROT (origen "busqueda").
''' </summary>
Public Class rot
    Dim coneccionPDA As String = Login.PDAConeccion
    ''' <summary>
    ''' "detalle" when the record was named by MantROT, otherwise read from BuscTrampROT; CargarCbx
    ''' does not reset it, and Salir reads it too.
    ''' </summary>
    Public origen As String
    Dim nuevo As Boolean

    Public Sub CargarCbx()
        ' No correlative is needed: the key is route, year, week and trap, so a trap has one
        ' record per week.
        nuevo = True
        Me.Text = "Nuevo ROT"
        LlenarCombo(CbxEstado, Tabla(coneccionPDA, "SELECT CODI_ESTA_TRA, NOMB_ESTA_TRA FROM ESTADO_TRAMPA"))
        TxbCapturas.Text = ""
        ' When the trap or route is Nothing, that label keeps its previous text.
        If BuscTrampROT.trampa IsNot Nothing Then LblTrampa.Text = BuscTrampROT.trampa.Replace(" - ", "")
        If BuscRutROT.codigo IsNot Nothing Then LblRuta.Text = BuscRutROT.codigo.Replace(" - ", "")
        LblAno.Text = DateTime.Now.Year.ToString
        LblSemana.Text = BuscTrampROT.semana.ToString
    End Sub

    Public Sub editarROT()
        ' CbxEstado must already hold the states from CargarCbx so SeleccionarCodigo can select
        ' the stored one; any origen other than "detalle" reads BuscTrampROT's selection.
        If origen = "detalle" Then
            LblTrampa.Text = MantROT.tramSel
            LblRuta.Text = MantROT.rutSel
            LblAno.Text = MantROT.AnoSel
            LblSemana.Text = MantROT.semanaSel.ToString
        Else
            LblTrampa.Text = BuscTrampROT.tramSel
            LblRuta.Text = BuscTrampROT.rutSel
            LblAno.Text = BuscTrampROT.AnoSel
            LblSemana.Text = BuscTrampROT.semanaSel.ToString
        End If
        Dim fila As DataRow = Tabla(coneccionPDA, "SELECT CODI_ESTA_TRA, NUME_CAPT_REG FROM REGISTRO_OFICIAL_TRAMPEO WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @trampa", Claves()).Rows(0)
        SeleccionarCodigo(CbxEstado, fila(0).ToString)
        TxbCapturas.Text = fila(1).ToString
        nuevo = False
        Me.Text = "Editar ROT"
    End Sub

    Private Function Claves() As SqlCeParameter()
        ' The week goes as a number through Val; route, year and trap go as text, as in the insert
        ' and update.
        Return New SqlCeParameter() {New SqlCeParameter("@ruta", LblRuta.Text), New SqlCeParameter("@anno", LblAno.Text), _
            New SqlCeParameter("@semana", Val(LblSemana.Text)), New SqlCeParameter("@trampa", LblTrampa.Text)}
    End Function

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim mensaje As String = ""
        If CbxEstado.SelectedIndex = -1 Then mensaje = mensaje & "* Seleccione un Estado." & vbCrLf
        ' Both checks run before anything is shown, so one message lists every missing field.
        If TxbCapturas.Text.Length = 0 Then mensaje = mensaje & "* El Campo Capturas esta vacío." & vbCrLf
        If mensaje.Length > 0 Then
            MessageBox.Show(mensaje)
            Exit Sub
        End If
        Dim valores As New List(Of SqlCeParameter)(Claves())
        valores.Add(New SqlCeParameter("@estado", CodigoDe(CbxEstado)))
        valores.Add(New SqlCeParameter("@capturas", Val(TxbCapturas.Text)))
        valores.Add(New SqlCeParameter("@fecha", DateTime.Now))
        ' Grabar shows any failure and returns False, which keeps the form open; only a successful
        ' save leaves it.
        If Grabar(coneccionPDA, nuevo, "INSERT INTO REGISTRO_OFICIAL_TRAMPEO(CODI_RUTA_TRA, ANNO_REGI_REG, NUME_SEMA_REG, CODI_TRAM_TRA, CODI_ESTA_TRA, NUME_CAPT_REG, FECH_REGI_REG) " & _
                "VALUES(@ruta, @anno, @semana, @trampa, @estado, @capturas, @fecha)", _
                "UPDATE REGISTRO_OFICIAL_TRAMPEO SET CODI_ESTA_TRA = @estado, NUME_CAPT_REG = @capturas, FECH_REGI_REG = @fecha " & _
                "WHERE CODI_RUTA_TRA = @ruta AND ANNO_REGI_REG = @anno AND NUME_SEMA_REG = @semana AND CODI_TRAM_TRA = @trampa", valores) Then Salir()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Salir()
    End Sub

    ''' <summary>An edit from the day's list returns there; anything else returns to the traps.</summary>
    Private Sub Salir()
        ' A new ROT always goes back to BuscTrampROT, even when origen still holds "detalle" from
        ' an earlier edit.
        If Not nuevo And origen = "detalle" Then
            MantROT.cargar()
            MantROT.Show()
        Else
            BuscTrampROT.cargar()
            BuscTrampROT.Show()
        End If
        Me.Hide()
    End Sub

    Private Sub TxbCapturas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxbCapturas.KeyPress
        ' Non-digit keys are rejected with a beep, so Val reads the whole capture count.
        SoloDigitos(e)
    End Sub
End Class
