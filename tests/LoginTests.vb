''' <summary>
''' Drives the login screen through Ingresar and checks where each attempt ends. A module picked in
''' the combo, with the right password, opens the form whose Name matches the second argument
''' (looked up in Application.OpenForms) and hides Login. A wrong password shows one box, leaves
''' Login up and opens no module form; an empty one shows a box that names the missing field. Merely
''' showing Login writes EJECUTORA for vehicle 1, its exit menu disposes it, and Transacciones opens
''' with two buttons off and its menu returns to Login.
''' </summary>
Public Class LoginTests

    <Theory>
    <InlineData("ROT", "MantROT")>
    <InlineData("ROM", "MantROM")>
    <InlineData("Instalación de Trampas", "BuscarTrampas")>
    <InlineData("Registro de Productores", "Productores")>
    <InlineData("Transacciones", "Transacciones")>
    Public Sub El_usuario_correcto_abre_el_modulo(ByVal modulo As String, ByVal pantalla As String)
        Correr(Sub()
                   Ingresar(modulo)
                   Dim abierta As Form = Application.OpenForms(pantalla)
                   Assert.NotNull(abierta)
                   Assert.True(abierta.Visible)
                   Assert.False(F.Login.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Una_clave_errada_no_entra()
        Correr(Sub()
                   Ingresar("ROT", "otra")
                   Assert.Equal("Usuario y/o contraseña INCORRECTA." & vbNewLine, Mensajes.Single())
                   Assert.True(F.Login.Visible)
                   Assert.Null(Application.OpenForms("MantROT"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Sin_clave_pide_la_contraseña()
        Correr(Sub()
                   Ingresar("ROT", "")
                   Assert.Contains("* Escriba una Contraseña.", Mensajes.Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub El_primer_inicio_agrega_la_ejecutora()
        Correr(Sub()
                   F.Login.Show()
                   ' The value is read from the fresh sample copy right after Show, with no login
                   ' made, so it comes from Login's own startup.
                   Assert.Equal("0002", Leer("SELECT EJECUTORA FROM CVE_VEHICULOS WHERE VEHICULO_ID = 1").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Salir_cierra_el_programa()
        Correr(Sub()
                   Dim pantalla As Form = F.Login
                   pantalla.Show()
                   F.Login.MenuItem2.PerformClick()
                   Assert.True(pantalla.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub Transacciones_vuelve_a_Login()
        Correr(Sub()
                   Ingresar("Transacciones")
                   Assert.False(F.Transacciones.Button2.Enabled)
                   Assert.False(F.Transacciones.Button4.Enabled)
                   F.Transacciones.MenuItem1.PerformClick()
                   Assert.True(F.Login.Visible)
                   Assert.False(F.Transacciones.Visible)
               End Sub)
    End Sub
End Class
