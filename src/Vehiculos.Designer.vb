<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Vehiculos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblRuta = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblAno = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblSemana = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblNPlaca = New System.Windows.Forms.Label
        Me.BtnVehiculo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Grabar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Salir"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 15)
        Me.Label1.Text = "Ruta"
        '
        'LblRuta
        '
        Me.LblRuta.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LblRuta.ForeColor = System.Drawing.Color.Navy
        Me.LblRuta.Location = New System.Drawing.Point(80, 6)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(150, 15)
        Me.LblRuta.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.Text = "Año"
        '
        'LblAno
        '
        Me.LblAno.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LblAno.ForeColor = System.Drawing.Color.Navy
        Me.LblAno.Location = New System.Drawing.Point(80, 27)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.Size = New System.Drawing.Size(150, 15)
        Me.LblAno.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(3, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.Text = "Semana"
        '
        'LblSemana
        '
        Me.LblSemana.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LblSemana.ForeColor = System.Drawing.Color.Navy
        Me.LblSemana.Location = New System.Drawing.Point(80, 48)
        Me.LblSemana.Name = "LblSemana"
        Me.LblSemana.Size = New System.Drawing.Size(150, 15)
        Me.LblSemana.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(3, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.Text = "Placa"
        '
        'LblNPlaca
        '
        Me.LblNPlaca.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LblNPlaca.ForeColor = System.Drawing.Color.Navy
        Me.LblNPlaca.Location = New System.Drawing.Point(80, 72)
        Me.LblNPlaca.Name = "LblNPlaca"
        Me.LblNPlaca.Size = New System.Drawing.Size(110, 15)
        Me.LblNPlaca.Text = ""
        '
        'BtnVehiculo
        '
        Me.BtnVehiculo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnVehiculo.Location = New System.Drawing.Point(194, 70)
        Me.BtnVehiculo.Name = "BtnVehiculo"
        Me.BtnVehiculo.Size = New System.Drawing.Size(26, 20)
        Me.BtnVehiculo.TabIndex = 0
        Me.BtnVehiculo.Text = "..."
        '
        'Vehiculos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.BtnVehiculo)
        Me.Controls.Add(Me.LblNPlaca)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblSemana)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblAno)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblRuta)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Vehiculos"
        Me.Text = "ROT - Vehiculo"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblRuta As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAno As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblSemana As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblNPlaca As System.Windows.Forms.Label
    Friend WithEvents BtnVehiculo As System.Windows.Forms.Button
End Class
