<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tram_Ruta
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.LblSede = New System.Windows.Forms.Label
        Me.LabelZona = New System.Windows.Forms.Label
        Me.LabelSector = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.BtnBuscar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Seleccionar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Salir"
        '
        'LblSede
        '
        Me.LblSede.BackColor = System.Drawing.SystemColors.Highlight
        Me.LblSede.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblSede.ForeColor = System.Drawing.Color.White
        Me.LblSede.Location = New System.Drawing.Point(70, 6)
        Me.LblSede.Name = "LblSede"
        Me.LblSede.Size = New System.Drawing.Size(164, 16)
        Me.LblSede.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelZona
        '
        Me.LabelZona.BackColor = System.Drawing.SystemColors.Highlight
        Me.LabelZona.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelZona.ForeColor = System.Drawing.Color.White
        Me.LabelZona.Location = New System.Drawing.Point(70, 24)
        Me.LabelZona.Name = "LabelZona"
        Me.LabelZona.Size = New System.Drawing.Size(164, 16)
        Me.LabelZona.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelSector
        '
        Me.LabelSector.BackColor = System.Drawing.SystemColors.Highlight
        Me.LabelSector.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelSector.ForeColor = System.Drawing.Color.White
        Me.LabelSector.Location = New System.Drawing.Point(70, 42)
        Me.LabelSector.Name = "LabelSector"
        Me.LabelSector.Size = New System.Drawing.Size(164, 16)
        Me.LabelSector.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(6, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.Text = "Sector"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(6, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.Text = "Zona Prod."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(6, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.Text = "Sede"
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(6, 66)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(228, 175)
        Me.DataGrid1.TabIndex = 147
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBuscar.Location = New System.Drawing.Point(6, 245)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(117, 18)
        Me.BtnBuscar.TabIndex = 148
        Me.BtnBuscar.Text = "Crear Ruta"
        '
        'Tram_Ruta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelSector)
        Me.Controls.Add(Me.LabelZona)
        Me.Controls.Add(Me.LblSede)
        Me.Menu = Me.mainMenu1
        Me.Name = "Tram_Ruta"
        Me.Text = "Ruta"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblSede As System.Windows.Forms.Label
    Friend WithEvents LabelZona As System.Windows.Forms.Label
    Friend WithEvents LabelSector As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents BtnBuscar As System.Windows.Forms.Button
End Class
