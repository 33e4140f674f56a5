<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuscTrampROM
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.BtnCerRuta = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.LblFecha = New System.Windows.Forms.Label
        Me.LblSector = New System.Windows.Forms.Label
        Me.LblZonaP = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblRuta = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblSede = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Ingreso"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Retornar"
        '
        'BtnCerRuta
        '
        Me.BtnCerRuta.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCerRuta.Location = New System.Drawing.Point(153, 81)
        Me.BtnCerRuta.Name = "BtnCerRuta"
        Me.BtnCerRuta.Size = New System.Drawing.Size(83, 18)
        Me.BtnCerRuta.TabIndex = 188
        Me.BtnCerRuta.Text = "Cerrar Ruta"
        Me.BtnCerRuta.Visible = False
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(5, 102)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(231, 161)
        Me.DataGrid1.TabIndex = 187
        '
        'LblFecha
        '
        Me.LblFecha.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblFecha.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblFecha.Location = New System.Drawing.Point(66, 81)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(69, 16)
        Me.LblFecha.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblSector
        '
        Me.LblSector.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblSector.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblSector.Location = New System.Drawing.Point(66, 43)
        Me.LblSector.Name = "LblSector"
        Me.LblSector.Size = New System.Drawing.Size(170, 16)
        Me.LblSector.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblZonaP
        '
        Me.LblZonaP.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblZonaP.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblZonaP.Location = New System.Drawing.Point(66, 24)
        Me.LblZonaP.Name = "LblZonaP"
        Me.LblZonaP.Size = New System.Drawing.Size(170, 16)
        Me.LblZonaP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(5, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 12)
        Me.Label5.Text = "Sector"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(5, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 12)
        Me.Label4.Text = "Zona Prod."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(5, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 12)
        Me.Label3.Text = "Sede"
        '
        'LblRuta
        '
        Me.LblRuta.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblRuta.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblRuta.Location = New System.Drawing.Point(66, 62)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(170, 16)
        Me.LblRuta.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(5, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 18)
        Me.Label1.Text = "Fecha"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(5, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 12)
        Me.Label2.Text = "Ruta"
        '
        'LblSede
        '
        Me.LblSede.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblSede.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblSede.Location = New System.Drawing.Point(66, 5)
        Me.LblSede.Name = "LblSede"
        Me.LblSede.Size = New System.Drawing.Size(170, 16)
        Me.LblSede.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BuscTrampROM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LblSede)
        Me.Controls.Add(Me.BtnCerRuta)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.LblFecha)
        Me.Controls.Add(Me.LblSector)
        Me.Controls.Add(Me.LblZonaP)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblRuta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Menu = Me.mainMenu1
        Me.Name = "BuscTrampROM"
        Me.Text = "ROM - Trampa"
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnCerRuta As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents LblFecha As System.Windows.Forms.Label
    Friend WithEvents LblSector As System.Windows.Forms.Label
    Friend WithEvents LblZonaP As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblRuta As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents LblSede As System.Windows.Forms.Label
End Class
