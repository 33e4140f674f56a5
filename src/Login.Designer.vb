<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Login
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Login))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ComboBoxSede = New System.Windows.Forms.ComboBox
        Me.ComboBoxUsuario = New System.Windows.Forms.ComboBox
        Me.TextBoxContraseña = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ComboBoxModulo = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Ingresar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Salir"
        '
        'ComboBoxSede
        '
        Me.ComboBoxSede.BackColor = System.Drawing.Color.Black
        Me.ComboBoxSede.ForeColor = System.Drawing.SystemColors.Window
        Me.ComboBoxSede.Location = New System.Drawing.Point(92, 8)
        Me.ComboBoxSede.Name = "ComboBoxSede"
        Me.ComboBoxSede.Size = New System.Drawing.Size(145, 22)
        Me.ComboBoxSede.TabIndex = 0
        '
        'ComboBoxUsuario
        '
        Me.ComboBoxUsuario.BackColor = System.Drawing.Color.Black
        Me.ComboBoxUsuario.ForeColor = System.Drawing.SystemColors.Window
        Me.ComboBoxUsuario.Items.Add("Demo1")
        Me.ComboBoxUsuario.Location = New System.Drawing.Point(92, 50)
        Me.ComboBoxUsuario.Name = "ComboBoxUsuario"
        Me.ComboBoxUsuario.Size = New System.Drawing.Size(145, 22)
        Me.ComboBoxUsuario.TabIndex = 1
        '
        'TextBoxContraseña
        '
        Me.TextBoxContraseña.BackColor = System.Drawing.Color.Black
        Me.TextBoxContraseña.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBoxContraseña.Location = New System.Drawing.Point(92, 71)
        Me.TextBoxContraseña.Name = "TextBoxContraseña"
        Me.TextBoxContraseña.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxContraseña.Size = New System.Drawing.Size(145, 21)
        Me.TextBoxContraseña.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Gold
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.Text = "Sede:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(10, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 20)
        Me.Label2.Text = "Usuario:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(10, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 20)
        Me.Label3.Text = "Contraseña:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(24, 86)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(190, 177)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ComboBoxModulo
        '
        Me.ComboBoxModulo.BackColor = System.Drawing.Color.Black
        Me.ComboBoxModulo.ForeColor = System.Drawing.SystemColors.Window
        Me.ComboBoxModulo.Items.Add("Registro de Productores")
        Me.ComboBoxModulo.Items.Add("Instalación de Trampas")
        Me.ComboBoxModulo.Items.Add("ROT")
        Me.ComboBoxModulo.Items.Add("ROM")
        Me.ComboBoxModulo.Items.Add("Transacciones")
        Me.ComboBoxModulo.Location = New System.Drawing.Point(92, 29)
        Me.ComboBoxModulo.Name = "ComboBoxModulo"
        Me.ComboBoxModulo.Size = New System.Drawing.Size(145, 22)
        Me.ComboBoxModulo.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(10, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 20)
        Me.Label4.Text = "Módulo:"
        '
        'LabelVersion
        '
        Me.LabelVersion.BackColor = System.Drawing.Color.Black
        Me.LabelVersion.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelVersion.ForeColor = System.Drawing.Color.Gold
        Me.LabelVersion.Location = New System.Drawing.Point(192, 250)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(38, 12)
        Me.LabelVersion.Text = "4.31"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Gold
        Me.Label5.Location = New System.Drawing.Point(160, 249)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 12)
        Me.Label5.Text = "Ver."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(24, 247)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 12)
        Me.Label6.Text = "DESA: 5"
        Me.Label6.Visible = False
        '
        'Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxModulo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxContraseña)
        Me.Controls.Add(Me.ComboBoxUsuario)
        Me.Controls.Add(Me.ComboBoxSede)
        Me.Controls.Add(Me.PictureBox2)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "Login"
        Me.Text = "Mosca de la Fruta"
        Me.ResumeLayout(False)

    End Sub

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ComboBoxSede As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxContraseña As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxModulo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
