<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuscarTrampas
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.BtnBuscar = New System.Windows.Forms.Button
        Me.BtnEditar = New System.Windows.Forms.Button
        Me.BtnBorrar = New System.Windows.Forms.Button
        Me.CbxSede = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CbxZonaPro = New System.Windows.Forms.ComboBox
        Me.CbxSector = New System.Windows.Forms.ComboBox
        Me.CbxSubSec = New System.Windows.Forms.ComboBox
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.CheckBoxNuevo = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Nuevo"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Terminar"
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBuscar.Location = New System.Drawing.Point(6, 247)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(54, 18)
        Me.BtnBuscar.TabIndex = 10
        Me.BtnBuscar.Text = "Buscar"
        '
        'BtnEditar
        '
        Me.BtnEditar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEditar.Location = New System.Drawing.Point(62, 247)
        Me.BtnEditar.Name = "BtnEditar"
        Me.BtnEditar.Size = New System.Drawing.Size(54, 18)
        Me.BtnEditar.TabIndex = 11
        Me.BtnEditar.Text = "Editar"
        '
        'BtnBorrar
        '
        Me.BtnBorrar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBorrar.Location = New System.Drawing.Point(118, 247)
        Me.BtnBorrar.Name = "BtnBorrar"
        Me.BtnBorrar.Size = New System.Drawing.Size(54, 18)
        Me.BtnBorrar.TabIndex = 12
        Me.BtnBorrar.Text = "Borrar"
        '
        'CbxSede
        '
        Me.CbxSede.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CbxSede.Location = New System.Drawing.Point(66, 6)
        Me.CbxSede.Name = "CbxSede"
        Me.CbxSede.Size = New System.Drawing.Size(169, 19)
        Me.CbxSede.TabIndex = 134
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.Text = "Sede"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.Text = "Zona Prod."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.Text = "Sector"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 15)
        Me.Label4.Text = "Sub-Sector"
        '
        'CbxZonaPro
        '
        Me.CbxZonaPro.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CbxZonaPro.Location = New System.Drawing.Point(66, 27)
        Me.CbxZonaPro.Name = "CbxZonaPro"
        Me.CbxZonaPro.Size = New System.Drawing.Size(169, 19)
        Me.CbxZonaPro.TabIndex = 143
        '
        'CbxSector
        '
        Me.CbxSector.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CbxSector.Location = New System.Drawing.Point(66, 48)
        Me.CbxSector.Name = "CbxSector"
        Me.CbxSector.Size = New System.Drawing.Size(169, 19)
        Me.CbxSector.TabIndex = 144
        '
        'CbxSubSec
        '
        Me.CbxSubSec.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CbxSubSec.Location = New System.Drawing.Point(66, 69)
        Me.CbxSubSec.Name = "CbxSubSec"
        Me.CbxSubSec.Size = New System.Drawing.Size(169, 19)
        Me.CbxSubSec.TabIndex = 145
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(6, 94)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(228, 150)
        Me.DataGrid1.TabIndex = 146
        '
        'CheckBoxNuevo
        '
        Me.CheckBoxNuevo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBoxNuevo.Location = New System.Drawing.Point(173, 248)
        Me.CheckBoxNuevo.Name = "CheckBoxNuevo"
        Me.CheckBoxNuevo.Size = New System.Drawing.Size(65, 15)
        Me.CheckBoxNuevo.TabIndex = 151
        Me.CheckBoxNuevo.Text = "Nuevos"
        '
        'BuscarTrampas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.CheckBoxNuevo)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.CbxSubSec)
        Me.Controls.Add(Me.CbxSector)
        Me.Controls.Add(Me.CbxZonaPro)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CbxSede)
        Me.Controls.Add(Me.BtnBorrar)
        Me.Controls.Add(Me.BtnEditar)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Menu = Me.mainMenu1
        Me.Name = "BuscarTrampas"
        Me.Text = "Trampas"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnBuscar As System.Windows.Forms.Button
    Friend WithEvents BtnEditar As System.Windows.Forms.Button
    Friend WithEvents BtnBorrar As System.Windows.Forms.Button
    Friend WithEvents CbxSede As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CbxZonaPro As System.Windows.Forms.ComboBox
    Friend WithEvents CbxSector As System.Windows.Forms.ComboBox
    Friend WithEvents CbxSubSec As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents CheckBoxNuevo As System.Windows.Forms.CheckBox
End Class
