<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditarProductor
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TextBoxDomicilio = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TextBoxTelefono = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TextBoxCorreo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.TextBoxAsesor = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TextBoxFax = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.RadioButtonPn = New System.Windows.Forms.RadioButton
        Me.RadioButtonPj = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBoxCodigo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxFecha = New System.Windows.Forms.TextBox
        Me.eDep = New System.Windows.Forms.Label
        Me.ePro = New System.Windows.Forms.Label
        Me.eDis = New System.Windows.Forms.Label
        Me.PanelPn = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxDni = New System.Windows.Forms.TextBox
        Me.TextBoxNombres = New System.Windows.Forms.TextBox
        Me.TextBoxAmaterno = New System.Windows.Forms.TextBox
        Me.TextBoxApaterno = New System.Windows.Forms.TextBox
        Me.PanelPj = New System.Windows.Forms.Panel
        Me.PanelRsocial = New System.Windows.Forms.Panel
        Me.LabelRuc = New System.Windows.Forms.Label
        Me.TextBoxRsocial = New System.Windows.Forms.TextBox
        Me.TextBoxRuc = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.RadioButtonRl = New System.Windows.Forms.RadioButton
        Me.RadioButtonRs = New System.Windows.Forms.RadioButton
        Me.PanelRlegal = New System.Windows.Forms.Panel
        Me.TextBoxAprl = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxAmrl = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxNnrl = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.PanelPn.SuspendLayout()
        Me.PanelPj.SuspendLayout()
        Me.PanelRsocial.SuspendLayout()
        Me.PanelRlegal.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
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
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.None
        Me.TabControl1.Location = New System.Drawing.Point(6, 160)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(228, 103)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBoxDomicilio)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(228, 80)
        Me.TabPage1.Text = "Domicilio"
        '
        'TextBoxDomicilio
        '
        Me.TextBoxDomicilio.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDomicilio.Location = New System.Drawing.Point(11, 12)
        Me.TextBoxDomicilio.Multiline = True
        Me.TextBoxDomicilio.Name = "TextBoxDomicilio"
        Me.TextBoxDomicilio.Size = New System.Drawing.Size(204, 32)
        Me.TextBoxDomicilio.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 50)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBoxTelefono)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(228, 80)
        Me.TabPage2.Text = "Telefono"
        '
        'TextBoxTelefono
        '
        Me.TextBoxTelefono.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxTelefono.Location = New System.Drawing.Point(11, 12)
        Me.TextBoxTelefono.Multiline = True
        Me.TextBoxTelefono.Name = "TextBoxTelefono"
        Me.TextBoxTelefono.Size = New System.Drawing.Size(204, 32)
        Me.TextBoxTelefono.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label2.Location = New System.Drawing.Point(3, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 50)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBoxCorreo)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(228, 80)
        Me.TabPage3.Text = "Corr. Prod."
        '
        'TextBoxCorreo
        '
        Me.TextBoxCorreo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCorreo.Location = New System.Drawing.Point(11, 12)
        Me.TextBoxCorreo.Multiline = True
        Me.TextBoxCorreo.Name = "TextBoxCorreo"
        Me.TextBoxCorreo.Size = New System.Drawing.Size(204, 32)
        Me.TextBoxCorreo.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label3.Location = New System.Drawing.Point(3, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(222, 50)
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.TextBoxAsesor)
        Me.TabPage9.Controls.Add(Me.Label23)
        Me.TabPage9.Location = New System.Drawing.Point(0, 0)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(228, 80)
        Me.TabPage9.Text = "Ase. Tec."
        '
        'TextBoxAsesor
        '
        Me.TextBoxAsesor.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAsesor.Location = New System.Drawing.Point(11, 12)
        Me.TextBoxAsesor.Multiline = True
        Me.TextBoxAsesor.Name = "TextBoxAsesor"
        Me.TextBoxAsesor.Size = New System.Drawing.Size(204, 32)
        Me.TextBoxAsesor.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label23.Location = New System.Drawing.Point(3, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(222, 50)
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.TextBoxFax)
        Me.TabPage10.Controls.Add(Me.Label24)
        Me.TabPage10.Location = New System.Drawing.Point(0, 0)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(220, 77)
        Me.TabPage10.Text = "Fax"
        '
        'TextBoxFax
        '
        Me.TextBoxFax.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxFax.Location = New System.Drawing.Point(11, 12)
        Me.TextBoxFax.Multiline = True
        Me.TextBoxFax.Name = "TextBoxFax"
        Me.TextBoxFax.Size = New System.Drawing.Size(204, 32)
        Me.TextBoxFax.TabIndex = 9
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label24.Location = New System.Drawing.Point(3, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(222, 50)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(9, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 18)
        Me.Label10.Text = "Persona"
        '
        'RadioButtonPn
        '
        Me.RadioButtonPn.Checked = True
        Me.RadioButtonPn.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonPn.Location = New System.Drawing.Point(73, 32)
        Me.RadioButtonPn.Name = "RadioButtonPn"
        Me.RadioButtonPn.Size = New System.Drawing.Size(67, 20)
        Me.RadioButtonPn.TabIndex = 28
        Me.RadioButtonPn.Text = "Natural"
        '
        'RadioButtonPj
        '
        Me.RadioButtonPj.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonPj.Location = New System.Drawing.Point(146, 32)
        Me.RadioButtonPj.Name = "RadioButtonPj"
        Me.RadioButtonPj.Size = New System.Drawing.Size(67, 20)
        Me.RadioButtonPj.TabIndex = 29
        Me.RadioButtonPj.Text = "Jurídica"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(9, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 18)
        Me.Label11.Text = "Código"
        '
        'TextBoxCodigo
        '
        Me.TextBoxCodigo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodigo.Location = New System.Drawing.Point(47, 9)
        Me.TextBoxCodigo.Name = "TextBoxCodigo"
        Me.TextBoxCodigo.ReadOnly = True
        Me.TextBoxCodigo.Size = New System.Drawing.Size(79, 18)
        Me.TextBoxCodigo.TabIndex = 32
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(132, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 18)
        Me.Label12.Text = "Fecha"
        '
        'TextBoxFecha
        '
        Me.TextBoxFecha.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxFecha.Location = New System.Drawing.Point(166, 8)
        Me.TextBoxFecha.Name = "TextBoxFecha"
        Me.TextBoxFecha.ReadOnly = True
        Me.TextBoxFecha.Size = New System.Drawing.Size(65, 18)
        Me.TextBoxFecha.TabIndex = 35
        '
        'eDep
        '
        Me.eDep.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.eDep.Location = New System.Drawing.Point(211, 34)
        Me.eDep.Name = "eDep"
        Me.eDep.Size = New System.Drawing.Size(20, 18)
        Me.eDep.Text = "T"
        Me.eDep.Visible = False
        '
        'ePro
        '
        Me.ePro.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.ePro.Location = New System.Drawing.Point(219, 34)
        Me.ePro.Name = "ePro"
        Me.ePro.Size = New System.Drawing.Size(20, 18)
        Me.ePro.Text = "T"
        Me.ePro.Visible = False
        '
        'eDis
        '
        Me.eDis.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.eDis.Location = New System.Drawing.Point(220, 34)
        Me.eDis.Name = "eDis"
        Me.eDis.Size = New System.Drawing.Size(20, 18)
        Me.eDis.Text = "T"
        Me.eDis.Visible = False
        '
        'PanelPn
        '
        Me.PanelPn.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelPn.Controls.Add(Me.Label9)
        Me.PanelPn.Controls.Add(Me.Label8)
        Me.PanelPn.Controls.Add(Me.Label7)
        Me.PanelPn.Controls.Add(Me.Label6)
        Me.PanelPn.Controls.Add(Me.TextBoxDni)
        Me.PanelPn.Controls.Add(Me.TextBoxNombres)
        Me.PanelPn.Controls.Add(Me.TextBoxAmaterno)
        Me.PanelPn.Controls.Add(Me.TextBoxApaterno)
        Me.PanelPn.Location = New System.Drawing.Point(6, 9)
        Me.PanelPn.Name = "PanelPn"
        Me.PanelPn.Size = New System.Drawing.Size(74, 72)
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(6, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 18)
        Me.Label9.Text = "DNI"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(6, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 18)
        Me.Label8.Text = "Nombres"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(6, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 18)
        Me.Label7.Text = "Ap. Materno"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(6, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 18)
        Me.Label6.Text = "Ap. Paterno"
        '
        'TextBoxDni
        '
        Me.TextBoxDni.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDni.Location = New System.Drawing.Point(75, 71)
        Me.TextBoxDni.MaxLength = 8
        Me.TextBoxDni.Name = "TextBoxDni"
        Me.TextBoxDni.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxDni.TabIndex = 21
        '
        'TextBoxNombres
        '
        Me.TextBoxNombres.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNombres.Location = New System.Drawing.Point(75, 51)
        Me.TextBoxNombres.Name = "TextBoxNombres"
        Me.TextBoxNombres.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxNombres.TabIndex = 20
        '
        'TextBoxAmaterno
        '
        Me.TextBoxAmaterno.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAmaterno.Location = New System.Drawing.Point(75, 31)
        Me.TextBoxAmaterno.Name = "TextBoxAmaterno"
        Me.TextBoxAmaterno.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxAmaterno.TabIndex = 19
        '
        'TextBoxApaterno
        '
        Me.TextBoxApaterno.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxApaterno.Location = New System.Drawing.Point(75, 11)
        Me.TextBoxApaterno.Name = "TextBoxApaterno"
        Me.TextBoxApaterno.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxApaterno.TabIndex = 18
        '
        'PanelPj
        '
        Me.PanelPj.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelPj.Controls.Add(Me.PanelRsocial)
        Me.PanelPj.Controls.Add(Me.RadioButtonRl)
        Me.PanelPj.Controls.Add(Me.RadioButtonRs)
        Me.PanelPj.Controls.Add(Me.PanelRlegal)
        Me.PanelPj.Location = New System.Drawing.Point(9, 55)
        Me.PanelPj.Name = "PanelPj"
        Me.PanelPj.Size = New System.Drawing.Size(225, 99)
        '
        'PanelRsocial
        '
        Me.PanelRsocial.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelRsocial.Controls.Add(Me.LabelRuc)
        Me.PanelRsocial.Controls.Add(Me.TextBoxRsocial)
        Me.PanelRsocial.Controls.Add(Me.TextBoxRuc)
        Me.PanelRsocial.Controls.Add(Me.Label17)
        Me.PanelRsocial.Location = New System.Drawing.Point(117, 3)
        Me.PanelRsocial.Name = "PanelRsocial"
        Me.PanelRsocial.Size = New System.Drawing.Size(92, 91)
        '
        'LabelRuc
        '
        Me.LabelRuc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LabelRuc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelRuc.Location = New System.Drawing.Point(6, 43)
        Me.LabelRuc.Name = "LabelRuc"
        Me.LabelRuc.Size = New System.Drawing.Size(60, 18)
        Me.LabelRuc.Text = "RUC"
        '
        'TextBoxRsocial
        '
        Me.TextBoxRsocial.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxRsocial.Location = New System.Drawing.Point(6, 23)
        Me.TextBoxRsocial.Name = "TextBoxRsocial"
        Me.TextBoxRsocial.Size = New System.Drawing.Size(208, 18)
        Me.TextBoxRsocial.TabIndex = 19
        '
        'TextBoxRuc
        '
        Me.TextBoxRuc.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxRuc.Location = New System.Drawing.Point(74, 43)
        Me.TextBoxRuc.MaxLength = 11
        Me.TextBoxRuc.Name = "TextBoxRuc"
        Me.TextBoxRuc.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxRuc.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(6, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 18)
        Me.Label17.Text = "Razon Social"
        '
        'RadioButtonRl
        '
        Me.RadioButtonRl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonRl.Location = New System.Drawing.Point(128, 3)
        Me.RadioButtonRl.Name = "RadioButtonRl"
        Me.RadioButtonRl.Size = New System.Drawing.Size(81, 20)
        Me.RadioButtonRl.TabIndex = 2
        Me.RadioButtonRl.TabStop = False
        Me.RadioButtonRl.Text = "Rep. Legal"
        '
        'RadioButtonRs
        '
        Me.RadioButtonRs.Checked = True
        Me.RadioButtonRs.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonRs.Location = New System.Drawing.Point(22, 3)
        Me.RadioButtonRs.Name = "RadioButtonRs"
        Me.RadioButtonRs.Size = New System.Drawing.Size(100, 20)
        Me.RadioButtonRs.TabIndex = 1
        Me.RadioButtonRs.Text = "Razon Social"
        '
        'PanelRlegal
        '
        Me.PanelRlegal.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelRlegal.Controls.Add(Me.TextBoxAprl)
        Me.PanelRlegal.Controls.Add(Me.Label13)
        Me.PanelRlegal.Controls.Add(Me.TextBoxAmrl)
        Me.PanelRlegal.Controls.Add(Me.Label14)
        Me.PanelRlegal.Controls.Add(Me.TextBoxNnrl)
        Me.PanelRlegal.Controls.Add(Me.Label15)
        Me.PanelRlegal.Location = New System.Drawing.Point(3, 26)
        Me.PanelRlegal.Name = "PanelRlegal"
        Me.PanelRlegal.Size = New System.Drawing.Size(219, 70)
        '
        'TextBoxAprl
        '
        Me.TextBoxAprl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAprl.Location = New System.Drawing.Point(74, 3)
        Me.TextBoxAprl.Name = "TextBoxAprl"
        Me.TextBoxAprl.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxAprl.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(6, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 18)
        Me.Label13.Text = "Nombres"
        '
        'TextBoxAmrl
        '
        Me.TextBoxAmrl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAmrl.Location = New System.Drawing.Point(74, 23)
        Me.TextBoxAmrl.Name = "TextBoxAmrl"
        Me.TextBoxAmrl.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxAmrl.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(6, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 18)
        Me.Label14.Text = "Ap. Materno"
        '
        'TextBoxNnrl
        '
        Me.TextBoxNnrl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNnrl.Location = New System.Drawing.Point(74, 43)
        Me.TextBoxNnrl.Name = "TextBoxNnrl"
        Me.TextBoxNnrl.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxNnrl.TabIndex = 20
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(6, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 18)
        Me.Label15.Text = "Ap. Paterno"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TextBox1)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Location = New System.Drawing.Point(0, 0)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(228, 80)
        Me.TabPage5.Text = "Domicilio"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(11, 12)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(204, 32)
        Me.TextBox1.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label5.Location = New System.Drawing.Point(3, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(222, 50)
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.ComboBox1)
        Me.TabPage6.Controls.Add(Me.ComboBox2)
        Me.TabPage6.Controls.Add(Me.ComboBox3)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Location = New System.Drawing.Point(0, 0)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(228, 80)
        Me.TabPage6.Text = "Ubicación"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(10, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 18)
        Me.Label16.Text = "Distrito"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(10, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 18)
        Me.Label18.Text = "Provincia"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(10, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 18)
        Me.Label19.Text = "Departam."
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox1.Location = New System.Drawing.Point(78, 53)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(140, 19)
        Me.ComboBox1.TabIndex = 11
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox2.Location = New System.Drawing.Point(78, 31)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(140, 19)
        Me.ComboBox2.TabIndex = 10
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox3.Location = New System.Drawing.Point(78, 9)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(140, 19)
        Me.ComboBox3.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label20.Location = New System.Drawing.Point(3, 2)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(222, 75)
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TextBox2)
        Me.TabPage7.Controls.Add(Me.Label21)
        Me.TabPage7.Location = New System.Drawing.Point(0, 0)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(228, 80)
        Me.TabPage7.Text = "Telefono"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox2.Location = New System.Drawing.Point(11, 12)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(204, 32)
        Me.TextBox2.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label21.Location = New System.Drawing.Point(3, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(222, 50)
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TextBox3)
        Me.TabPage8.Controls.Add(Me.Label22)
        Me.TabPage8.Location = New System.Drawing.Point(0, 0)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(228, 80)
        Me.TabPage8.Text = "Corr. Prod."
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox3.Location = New System.Drawing.Point(11, 12)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(204, 32)
        Me.TextBox3.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label22.Location = New System.Drawing.Point(3, 2)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(222, 50)
        '
        'EditarProductor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.PanelPn)
        Me.Controls.Add(Me.PanelPj)
        Me.Controls.Add(Me.eDis)
        Me.Controls.Add(Me.ePro)
        Me.Controls.Add(Me.eDep)
        Me.Controls.Add(Me.TextBoxFecha)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBoxCodigo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.RadioButtonPj)
        Me.Controls.Add(Me.RadioButtonPn)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "EditarProductor"
        Me.Text = "EditarProductor"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.PanelPn.ResumeLayout(False)
        Me.PanelPj.ResumeLayout(False)
        Me.PanelRsocial.ResumeLayout(False)
        Me.PanelRlegal.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxDomicilio As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCorreo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonPn As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPj As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFecha As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents eDep As System.Windows.Forms.Label
    Friend WithEvents ePro As System.Windows.Forms.Label
    Friend WithEvents eDis As System.Windows.Forms.Label
    Friend WithEvents PanelPn As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDni As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNombres As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAmaterno As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxApaterno As System.Windows.Forms.TextBox
    Friend WithEvents PanelPj As System.Windows.Forms.Panel
    Friend WithEvents PanelRlegal As System.Windows.Forms.Panel
    Friend WithEvents TextBoxAprl As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAmrl As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNnrl As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonRl As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRs As System.Windows.Forms.RadioButton
    Friend WithEvents PanelRsocial As System.Windows.Forms.Panel
    Friend WithEvents LabelRuc As System.Windows.Forms.Label
    Friend WithEvents TextBoxRsocial As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRuc As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxAsesor As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
