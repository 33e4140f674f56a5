''' <summary>
''' Login form that checks a user code and password against a second SQL CE database and then opens
''' the form for the chosen module. Load fills the site and user lists and adds a missing EJECUTORA
''' column if needed. The menu handler checks the credentials and the required fields, then shows
''' the module's form and hides this one. Both handlers share one connection, command, adapter and
''' dataset, and the menu handler depends on the wiring that Load sets up.
''' </summary>
Public Class Login

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Shared query objects: Load links the command to the connection and makes it the adapter's
    ''' SelectCommand once. Each later query only swaps ConnectionString and CommandText, and it
    ''' clears dtset first so Tables(0) holds the latest result.
    ''' </summary>
    Private adapter As New SqlServerCe.SqlCeDataAdapter
    Private connection As New SqlServerCe.SqlCeConnection
    Private command As New SqlServerCe.SqlCeCommand
    Private dtset As New DataSet
    Private i As Integer

    ''' <summary>
    ''' The first two are SQL CE connection strings for separate databases, and the third is a
    ''' shapefile path. They are public, so other forms can read them.
    ''' </summary>
    Public PDAConeccion As String = "Data Source =""\SD-MMC card\Mosca_F\mosca.sdf""; Password =""DB_PASSWORD_PLACEHOLDER""; Max Database Size=256;"
    Public PDAConeccion2 As String = "Data Source =""\SD-MMC card\Mosca_F\mosca2.sdf""; Password =""DB_PASSWORD_PLACEHOLDER""; Max Database Size=256;"
    Public PDAConeccion3 As String = "\SD-MMC card\Mosca_F\shape\dist_peru_16.shp"

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' Only works after Login_Load has linked the command and the adapter. It points the shared
        ' connection at the users database.
        connection.ConnectionString = PDAConeccion2

        command.CommandText = "SELECT COUNT(*)  FROM SEG_USUARIO WHERE CODI_USUA_USU = @usuario AND PASS_WORD_USU = @clave"
        command.Parameters.Clear()
        command.Parameters.Add(New SqlServerCe.SqlCeParameter("@usuario", ComboBoxUsuario.Text.Trim.ToUpper))
        command.Parameters.Add(New SqlServerCe.SqlCeParameter("@clave", TextBoxContraseña.Text.Trim.ToUpper))

        dtset.Tables.Clear()
        adapter.Fill(dtset)
        command.Parameters.Clear()

        ' The COUNT(*) result is in the first cell. "0" means no user matched both the trimmed,
        ' uppercased code and password.
        Dim s As String = dtset.Tables(0).Rows(0).Item(0).ToString.Trim
        Dim mensaje As String = ""
        If s = "0" Then
            mensaje = "Usuario y/o contraseña INCORRECTA." & vbNewLine
        End If

        ' Each empty field adds its own line, so one message box lists every problem together. The
        ' credential error, if any, comes first.
        If ComboBoxSede.Text = "" Then
            mensaje = mensaje & "* Seleccione una Sede." & vbNewLine

        End If


        If ComboBoxModulo.Text = "" Then
            mensaje = mensaje & "* Seleccione un Módulo." & vbNewLine

        End If


        If ComboBoxUsuario.Text = "" Then
            mensaje = mensaje & "* Seleccione un Usuario." & vbNewLine

        End If

        If TextBoxContraseña.Text = "" Then

            mensaje = mensaje & "* Escriba una Contraseña." & vbNewLine

        End If


        ' The module form opens only when no message was built. The login form is hidden, not
        ' closed. For example, "ROT" shows MantROT, loads it, and resets and refills the
        ' BuscRutROT search.
        If mensaje = "" Then
            If ComboBoxModulo.Text = "Transacciones" Then
                Transacciones.PictureBox2.Visible = True
                Transacciones.Button2.Enabled = False
                Transacciones.Button4.Enabled = False

                Transacciones.Show()
                Me.Hide()


            ElseIf ComboBoxModulo.Text = "ROT" Then

                MantROT.Show()
                MantROT.cargar()
                BuscRutROT.limpiar()
                BuscRutROT.CargarCbx()

                Me.Hide()

            ElseIf ComboBoxModulo.Text = "ROM" Then

                MantROM.Show()
                MantROM.cargar()
                BuscRutROM.limpiar()
                BuscRutROM.CargarCbx()

                Me.Hide()

            ElseIf ComboBoxModulo.Text = "Instalación de Trampas" Then
                BuscarTrampas.CheckBoxNuevo.Checked = True
                BuscarTrampas.limpiar()
                BuscarTrampas.CargarCbx()
                BuscarTrampas.Show()
                Me.Hide()

            ElseIf ComboBoxModulo.Text = "Registro de Productores" Then

                ' The button is first given the module name and then overwritten with "Cultivos"
                ' after Productores is shown, so "Cultivos" is the text that remains.
                Predios.ButtonModulo.Text = ComboBoxModulo.Text.Trim
                Productores.Show()
                Productores.CheckBoxNuevos.Checked = True
                Predios.ButtonModulo.Text = "Cultivos"

                Me.Hide()
            End If

        Else
            MessageBox.Show(mensaje)

        End If
        ' The password box is cleared after every attempt, whether it succeeds or fails.
        TextBoxContraseña.Text = ""
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        connection.ConnectionString = PDAConeccion
        command.Connection = connection
        adapter.SelectCommand = command
        ' Fill opens and closes the connection itself when the connection is closed.
        command.CommandText = "SELECT * FROM SEDES_INEI "
        dtset.Tables.Clear()
        adapter.Fill(dtset)
        ComboBoxSede.Items.Clear()

        For i = 0 To dtset.Tables(0).Rows.Count - 1
            ' Each site entry joins columns 0 and 2 with a hyphen. For example, a row with "A" and
            ' "B" becomes "A-B".
            ComboBoxSede.Items.Add(dtset.Tables(0).Rows(i).Item(0) + "-" + dtset.Tables(0).Rows(i).Item(2))
        Next

        connection.ConnectionString = PDAConeccion2
        command.CommandText = "SELECT CODI_USUA_USU  FROM SEG_USUARIO"
        dtset.Tables.Clear()
        adapter.Fill(dtset)
        ' Switches back to the main database for the later queries.
        connection.ConnectionString = PDAConeccion
        ComboBoxUsuario.Items.Clear()
        ' Only the first row's user code is added, so the user list holds a single entry.
        ComboBoxUsuario.Items.Add(dtset.Tables(0).Rows(0).Item(0))

        ' These settings need items in each list: at least one site, one user and three modules.
        ComboBoxSede.SelectedIndex = 0
        ComboBoxModulo.SelectedIndex = 2
        ComboBoxUsuario.SelectedIndex = 0

        connection.ConnectionString = PDAConeccion
        ' This probes the EJECUTORA column. Any exception from the query is treated as the column
        ' being missing.
        command.CommandText = "select count(*) from cve_vehiculos where EJECUTORA <>''"
        dtset.Tables.Clear()
        Try
            adapter.Fill(dtset)
        Catch ex As Exception
            ' ExecuteNonQuery needs an open connection, so it is opened here. The column is then
            ' added and filled with '0002' in both tables. Finally closes the connection whether
            ' or not this block ran.
            connection.Open()
            command.CommandText = "alter table cve_vehiculos add column EJECUTORA nvarchar(4)"
            command.ExecuteNonQuery()
            command.CommandText = "update cve_vehiculos set EJECUTORA='0002'"
            command.ExecuteNonQuery()
            command.CommandText = "update ficha_registro_oficial_trampeo set EJECUTORA='0002'"
            command.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBoxUsuario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxUsuario.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Arrow keys and Enter are tested, but no branch takes any action.
    ''' </summary>
    Private Sub Login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then

        End If
        If e.KeyCode = Keys.Down Then

        End If
        If e.KeyCode = Keys.Left Then

        End If
        If e.KeyCode = Keys.Right Then

        End If
        If e.KeyCode = Keys.Enter Then

        End If

    End Sub

End Class
