<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuscTrampROT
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
        Me.LblRuta = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LblZonaP = New System.Windows.Forms.Label
        Me.LblSector = New System.Windows.Forms.Label
        Me.LblFecha = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.BtnROM = New System.Windows.Forms.Button
        Me.LblSede = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ButtonQR = New System.Windows.Forms.Button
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
        'LblRuta
        '
        Me.LblRuta.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblRuta.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblRuta.Location = New System.Drawing.Point(64, 62)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(111, 16)
        Me.LblRuta.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 18)
        Me.Label1.Text = "Fecha"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 12)
        Me.Label2.Text = "Ruta"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 12)
        Me.Label3.Text = "Sede"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 12)
        Me.Label4.Text = "Zona Prod."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 12)
        Me.Label5.Text = "Sector"
        '
        'LblZonaP
        '
        Me.LblZonaP.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblZonaP.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblZonaP.Location = New System.Drawing.Point(64, 24)
        Me.LblZonaP.Name = "LblZonaP"
        Me.LblZonaP.Size = New System.Drawing.Size(170, 16)
        Me.LblZonaP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblSector
        '
        Me.LblSector.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblSector.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblSector.Location = New System.Drawing.Point(64, 43)
        Me.LblSector.Name = "LblSector"
        Me.LblSector.Size = New System.Drawing.Size(170, 16)
        Me.LblSector.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblFecha
        '
        Me.LblFecha.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblFecha.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblFecha.Location = New System.Drawing.Point(184, 62)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(50, 16)
        Me.LblFecha.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(3, 102)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(231, 161)
        Me.DataGrid1.TabIndex = 169
        '
        'BtnROM
        '
        Me.BtnROM.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnROM.Location = New System.Drawing.Point(125, 81)
        Me.BtnROM.Name = "BtnROM"
        Me.BtnROM.Size = New System.Drawing.Size(55, 18)
        Me.BtnROM.TabIndex = 176
        Me.BtnROM.Text = "ROM"
        '
        'LblSede
        '
        Me.LblSede.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LblSede.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LblSede.Location = New System.Drawing.Point(64, 5)
        Me.LblSede.Name = "LblSede"
        Me.LblSede.Size = New System.Drawing.Size(170, 16)
        Me.LblSede.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(64, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 18)
        Me.Button1.TabIndex = 186
        Me.Button1.Text = "Vehiculo"
        '
        'ButtonQR
        '
        Me.ButtonQR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonQR.Location = New System.Drawing.Point(186, 81)
        Me.ButtonQR.Name = "ButtonQR"
        Me.ButtonQR.Size = New System.Drawing.Size(48, 18)
        Me.ButtonQR.TabIndex = 197
        Me.ButtonQR.Text = "QR"
        '
        'BuscTrampROT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.ButtonQR)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LblSede)
        Me.Controls.Add(Me.BtnROM)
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
        Me.Name = "BuscTrampROT"
        Me.Text = "ROT - Trampas"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblRuta As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblZonaP As System.Windows.Forms.Label
    Friend WithEvents LblSector As System.Windows.Forms.Label
    Friend WithEvents LblFecha As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents BtnROM As System.Windows.Forms.Button
    Friend WithEvents LblSede As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonQR As System.Windows.Forms.Button
End Class
