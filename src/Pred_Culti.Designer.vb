<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pred_Culti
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
        Me.LblProductor = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelPredio = New System.Windows.Forms.Label
        Me.codPredio = New System.Windows.Forms.Label
        Me.codproductor = New System.Windows.Forms.Label
        Me.itemf = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CbxCultivo = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxbArea = New System.Windows.Forms.TextBox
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
        Me.Label1.Text = "Productor"
        '
        'LblProductor
        '
        Me.LblProductor.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LblProductor.ForeColor = System.Drawing.Color.Navy
        Me.LblProductor.Location = New System.Drawing.Point(80, 6)
        Me.LblProductor.Name = "LblProductor"
        Me.LblProductor.Size = New System.Drawing.Size(150, 15)
        Me.LblProductor.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.Text = "Predio"
        '
        'LabelPredio
        '
        Me.LabelPredio.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelPredio.ForeColor = System.Drawing.Color.Navy
        Me.LabelPredio.Location = New System.Drawing.Point(80, 27)
        Me.LabelPredio.Name = "LabelPredio"
        Me.LabelPredio.Size = New System.Drawing.Size(150, 15)
        Me.LabelPredio.Text = ""
        '
        'codPredio
        '
        Me.codPredio.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.codPredio.Visible = False
        Me.codPredio.Location = New System.Drawing.Point(3, 48)
        Me.codPredio.Name = "codPredio"
        Me.codPredio.Size = New System.Drawing.Size(70, 15)
        Me.codPredio.Text = ""
        '
        'codproductor
        '
        Me.codproductor.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.codproductor.Visible = False
        Me.codproductor.Location = New System.Drawing.Point(80, 48)
        Me.codproductor.Name = "codproductor"
        Me.codproductor.Size = New System.Drawing.Size(70, 15)
        Me.codproductor.Text = ""
        '
        'itemf
        '
        Me.itemf.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.itemf.Visible = False
        Me.itemf.Location = New System.Drawing.Point(160, 48)
        Me.itemf.Name = "itemf"
        Me.itemf.Size = New System.Drawing.Size(40, 15)
        Me.itemf.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(3, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.Text = "Cultivo"
        '
        'CbxCultivo
        '
        Me.CbxCultivo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CbxCultivo.Location = New System.Drawing.Point(80, 70)
        Me.CbxCultivo.Name = "CbxCultivo"
        Me.CbxCultivo.Size = New System.Drawing.Size(150, 19)
        Me.CbxCultivo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(3, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.Text = "Area (ha)"
        '
        'TxbArea
        '
        Me.TxbArea.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxbArea.MaxLength = 8
        Me.TxbArea.Location = New System.Drawing.Point(80, 96)
        Me.TxbArea.Name = "TxbArea"
        Me.TxbArea.Size = New System.Drawing.Size(60, 21)
        Me.TxbArea.TabIndex = 1
        Me.TxbArea.Text = ""
        '
        'Pred_Culti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TxbArea)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CbxCultivo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.itemf)
        Me.Controls.Add(Me.codproductor)
        Me.Controls.Add(Me.codPredio)
        Me.Controls.Add(Me.LabelPredio)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblProductor)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Pred_Culti"
        Me.Text = "Nuevo Cultivo"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblProductor As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelPredio As System.Windows.Forms.Label
    Friend WithEvents codPredio As System.Windows.Forms.Label
    Friend WithEvents codproductor As System.Windows.Forms.Label
    Friend WithEvents itemf As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CbxCultivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxbArea As System.Windows.Forms.TextBox
End Class
