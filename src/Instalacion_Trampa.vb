Imports System.Data.SqlServerCe

''' <summary>
''' Installs a trap, or edits an installed one, for BuscarTrampas. A new trap gets the 9-character
''' subsector code in codigo; an edited one the 14-character trap code.
''' </summary>
Public Class Instalacion_Trampa
    Dim coneccionPDA As String = Login.PDAConeccion
    Public codigo As String
    ''' <summary>
    ''' True after CargarCbx and False after editarTrampa; it decides whether saving inserts a new
    ''' trap or only updates the route.
    ''' </summary>
    Dim nuevo As Boolean

    Public Sub CargarCbx()
        ' CargarCbx must run before editarTrampa: it fills the trap types that editarTrampa
        ' selects from, and it sets nuevo back to True.
        nuevo = True
        LblCodigo.Text = codigo
        LlenarCombo(CbxTipoTra, Tabla(coneccionPDA, "SELECT CODI_TIPO_TRA, NOMB_TIPO_TRA FROM TIPO_TRAMPA"))
        TxbRuta.Text = ""
    End Sub

    ''' <summary>Loads the trap's route and type; the type is part of the code, so it is locked.</summary>
    Public Sub editarTrampa()
        ' The 14-character code shows as six groups, 3-2-2-2-3-2: sede, zone, sector, subsector,
        ' trap number and type.
        LblCodigo.Text = Separar(codigo, 3, 2, 2, 2, 3, 2)
        Dim fila As DataRow = Tabla(coneccionPDA, "SELECT CODI_RUTA_RUT, CODI_TIPO_TRA FROM REGISTRO_DE_TRAMPAS WHERE CODI_TRAM_TRA = @trampa", _
            New SqlCeParameter("@trampa", codigo)).Rows(0)
        TxbRuta.Text = Separar(fila(0).ToString, 3, 2, 2, 3)
        SeleccionarCodigo(CbxTipoTra, fila(1).ToString)
        CbxTipoTra.Enabled = False
        nuevo = False
    End Sub

    Private Sub BtnRuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRuta.Click
        Tram_Ruta.codigo = codigo
        ' Shown first: its Load adds the "Rutas" column that cargarDatos and cargarTable use.
        Tram_Ruta.Show()
        Tram_Ruta.cargarDatos()
        Tram_Ruta.cargarTable()
        Me.Hide()
    End Sub

    Private Sub BtnProductor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProductor.Click
        Productores.origen = "trampas"
        Productores.Show()
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim mensaje As String = ""
        ' Both checks run before anything is shown, so one message lists every missing field.
        If CbxTipoTra.SelectedIndex = -1 Then mensaje = mensaje & "* Seleccione un Tipo de Trampa." & vbCrLf
        If TxbRuta.Text.Length = 0 Then mensaje = mensaje & "* Seleccione una Ruta." & vbCrLf
        If mensaje.Length > 0 Then
            MessageBox.Show(mensaje)
            Exit Sub
        End If
        ' The route goes back to its bare 10-character code, so "001 - 01 - 02 - 001" becomes
        ' "0010102001".
        Dim ruta As String = TxbRuta.Text.Replace(" - ", "")
        Try
            If nuevo Then
                ' The trap number follows the highest one under the subsector, padded to 3 digits.
                Dim ultimo As DataTable = Tabla(coneccionPDA, "SELECT MAX(SUBSTRING(CODI_TRAM_TRA, 10, 3)) FROM REGISTRO_DE_TRAMPAS WHERE CODI_TRAM_TRA LIKE @base", _
                    New SqlCeParameter("@base", codigo & "%"))
                ' SUBSTRING counts from 1, so positions 10 to 12 hold the trap number after the
                ' 9-character subsector. With "007" as the highest, Val gives 7 and the new number
                ' is "008". With no trap yet, MAX is null, its text is empty, Val gives 0 and the
                ' number is "001". The type code is appended last.
                Dim trampa As String = codigo & (Val(ultimo.Rows(0)(0).ToString) + 1).ToString("000") & CodigoDe(CbxTipoTra)
                ' The subsector code is cut into its four keys at offsets 0, 3, 5 and 7, the same
                ' offsets that Salir uses.
                Ejecutar(coneccionPDA, "INSERT INTO REGISTRO_DE_TRAMPAS(CODI_TRAM_TRA, CODI_SEDE_SED, CODI_VALL_VAL, CODI_SECT_SEC, CODI_SUBS_SBS, CODI_RUTA_RUT, CODI_TIPO_TRA, FECH_REGI_TRA, PDA) " & _
                    "VALUES(@trampa, @sede, @zona, @sector, @subsector, @ruta, @tipo, @fecha, '1')", _
                    New SqlCeParameter("@trampa", trampa), New SqlCeParameter("@sede", codigo.Substring(0, 3)), New SqlCeParameter("@zona", codigo.Substring(3, 2)), _
                    New SqlCeParameter("@sector", codigo.Substring(5, 2)), New SqlCeParameter("@subsector", codigo.Substring(7, 2)), New SqlCeParameter("@ruta", ruta), _
                    New SqlCeParameter("@tipo", CodigoDe(CbxTipoTra)), New SqlCeParameter("@fecha", DateTime.Now))
            Else
                ' An edited trap keeps its code and its type; only its route changes.
                Ejecutar(coneccionPDA, "UPDATE REGISTRO_DE_TRAMPAS SET CODI_RUTA_RUT = @ruta WHERE CODI_TRAM_TRA = @trampa", _
                    New SqlCeParameter("@ruta", ruta), New SqlCeParameter("@trampa", codigo))
            End If
        Catch ex As Exception
            ' On failure the form stays open with its input, so the save can be tried again.
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try
        Salir()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Salir()
    End Sub

    Private Sub Salir()
        ' This works for both kinds of code, because the first nine characters of a trap code are
        ' its subsector code.
        BuscarTrampas.refrescarCargas(codigo.Substring(3, 2), codigo.Substring(5, 2), codigo.Substring(7, 2))
        BuscarTrampas.cargar()
        BuscarTrampas.Show()
        Me.Hide()
    End Sub
End Class
