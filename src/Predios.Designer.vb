<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Predios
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxCodPro = New System.Windows.Forms.TextBox
        Me.TextBoxNomPro = New System.Windows.Forms.TextBox
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.ButtonModulo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Salir"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 15)
        Me.Label1.Text = "Productor"
        '
        'TextBoxCodPro
        '
        Me.TextBoxCodPro.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodPro.ReadOnly = True
        Me.TextBoxCodPro.Location = New System.Drawing.Point(70, 4)
        Me.TextBoxCodPro.Name = "TextBoxCodPro"
        Me.TextBoxCodPro.Size = New System.Drawing.Size(60, 21)
        Me.TextBoxCodPro.TabIndex = 0
        Me.TextBoxCodPro.Text = ""
        '
        'TextBoxNomPro
        '
        Me.TextBoxNomPro.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNomPro.ReadOnly = True
        Me.TextBoxNomPro.Location = New System.Drawing.Point(3, 28)
        Me.TextBoxNomPro.Name = "TextBoxNomPro"
        Me.TextBoxNomPro.Size = New System.Drawing.Size(234, 21)
        Me.TextBoxNomPro.TabIndex = 1
        Me.TextBoxNomPro.Text = ""
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(3, 54)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(234, 180)
        Me.DataGrid1.TabIndex = 2
        '
        'ButtonModulo
        '
        Me.ButtonModulo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonModulo.Location = New System.Drawing.Point(3, 240)
        Me.ButtonModulo.Name = "ButtonModulo"
        Me.ButtonModulo.Size = New System.Drawing.Size(80, 20)
        Me.ButtonModulo.TabIndex = 3
        Me.ButtonModulo.Text = "Cultivos"
        '
        'Predios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.ButtonModulo)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.TextBoxNomPro)
        Me.Controls.Add(Me.TextBoxCodPro)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Predios"
        Me.Text = "Predios"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodPro As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNomPro As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents ButtonModulo As System.Windows.Forms.Button
End Class
