Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a job as the program runs it: on a UI thread of its own (so with its own default form
''' instances), on fresh sample databases, answering each MessageBox it shows and keeping its text.
''' </summary>
Friend Module Pantalla
    ''' <summary>Answers for the next message boxes, in order; OK when none is left.</summary>
    Public Respuestas As New Queue(Of DialogResult)
    Public Mensajes As New List(Of String)
    Public Carpeta As String

    Public ReadOnly Property F() As Mosca_F.My.MyProject.MyForms
        Get
            Return Mosca_F.My.MyProject.Forms
        End Get
    End Property

    Public Sub Correr(ByVal trabajo As Action)
        Carpeta = Path.Combine(Path.GetTempPath(), "moscaf-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        For Each guion As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "muestra"))
            File.Copy(guion, Path.Combine(Carpeta, Path.GetFileName(guion)))
        Next
        Environment.SetEnvironmentVariable("MOSCAF_DATOS", Carpeta)
        Respuestas.Clear()
        Mensajes.Clear()
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   Dim reloj As New System.Windows.Forms.Timer
                                   reloj.Interval = 30
                                   AddHandler reloj.Tick, AddressOf Contestar
                                   reloj.Start()
                                   Try
                                       trabajo()
                                   Catch ex As Exception
                                       fallo = ex
                                   End Try
                                   reloj.Stop()
                                   For Each abierto As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                       abierto.Dispose()
                                   Next
                               End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        hilo.Join()
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString(), fallo)
    End Sub

    Private Sub Contestar(ByVal sender As Object, ByVal e As EventArgs)
        For Each abierto As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If abierto.GetType().Name = "MessageBoxForm" AndAlso abierto.Visible Then
                Dim texto As FieldInfo = abierto.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Mensajes.Add(CStr(texto.GetValue(abierto)))
                abierto.DialogResult = If(Respuestas.Count > 0, Respuestas.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Logs in with the sample user into a module of Login's list.</summary>
    Public Sub Ingresar(ByVal modulo As String, Optional ByVal clave As String = "MOSCA2026")
        F.Login.Show()
        F.Login.ComboBoxModulo.SelectedItem = modulo
        F.Login.TextBoxContraseña.Text = clave
        F.Login.MenuItem1.PerformClick()
    End Sub

    ''' <summary>A click on a control that has no PerformClick, such as a PictureBox.</summary>
    Public Sub Clic(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    Public Sub DobleClic(ByVal control As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>A click on a button that the form keeps private.</summary>
    Public Sub Pulsar(ByVal pantalla As Form, ByVal boton As String)
        CType(pantalla.Controls.Find(boton, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>The values of one column of the table a grid shows.</summary>
    Public Function Columna(ByVal grid As DataGrid, Optional ByVal indice As Integer = 0) As List(Of String)
        Dim valores As New List(Of String)
        For Each fila As DataRow In CType(grid.DataSource, DataTable).Rows
            valores.Add(fila(indice).ToString)
        Next
        Return valores
    End Function

    ''' <summary>Reads the sample database mosca.sdf (or mosca2.sdf) through the program's own query.</summary>
    Public Function Leer(ByVal sql As String, Optional ByVal segunda As Boolean = False) As DataTable
        Return Mosca_F.Consultas.Tabla(If(segunda, F.Login.PDAConeccion2, F.Login.PDAConeccion), sql)
    End Function
End Module
