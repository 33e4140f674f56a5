' Lets the user search the producers table of the device's SQL Server CE database, then open a
' producer's parcels, edit it, create one or delete one. The active search box is tracked only
' through its background color. The GotFocus handlers paint the chosen box with the window color
' and gray out the rest, and Buscar builds a LIKE filter only from boxes painted with the window
' color. Three picture toggles switch the code, DNI and RUC filters between prefix and suffix
' matching. The grid's current row feeds IrPredios, eProductor and bProductor, which fill another
' form or refresh this grid, and the navigating ones hide this form.
Imports System.Data.SqlServerCe

Public Class Productores

    Dim soloLetras As String
    Dim soloNumeros As String
    Dim i As Integer
    ''' <summary>
    ''' Both connection strings are copied from Login once, when this form instance is created, so a
    ''' later change in Login is not seen here. Every query in this form uses PDAConeccion2.
    ''' </summary>
    Public PDAConeccion As String = Login.PDAConeccion
    Public PDAConeccion2 As String = Login.PDAConeccion2
    ''' <summary>
    ''' Screen scale against the 96-dpi baseline. It is set in Load and multiplied into every grid
    ''' column width, in this grid and in the Predios grid.
    ''' </summary>
    Dim resolucion As SizeF
    ''' <summary>
    ''' Public so it can be set from outside. The only value tested is "trampas", in
    ''' MenuItem5_Click, which then clears it.
    ''' </summary>
    Public origen As String

    Private Sub Productores_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Login.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub

    Private Sub Productores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These lengths cap what the search boxes accept: 8 characters for DNI, 11 for RUC and 10
        ' for the code.
        TextBoxDni.MaxLength = 8
        TextBoxRuc.MaxLength = 11
        TextBoxCodigo.MaxLength = 10
        ' At 192 dpi the factor is 192 / 96 = 2, so the 58-pixel code column becomes 116 pixels.
        resolucion = New SizeF(CurrentAutoScaleDimensions.Width / 96, CurrentAutoScaleDimensions.Height / 96)

        ' All three match toggles start with PictureBox4's image, which Buscar reads as prefix
        ' matching ("text%").
        PictureBox1.Image = PictureBox4.Image
        PictureBox2.Image = PictureBox4.Image
        PictureBox3.Image = PictureBox4.Image
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Buscar()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        eProductor("N")

    End Sub
    ''' <summary>
    ''' Flips between the image objects of PictureBox4 (prefix) and PictureBox5 (suffix). Buscar
    ''' tells the mode apart by comparing against those same objects, so those two source images
    ''' must stay different.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If PictureBox1.Image.Equals(PictureBox5.Image) Then
            PictureBox1.Image = PictureBox4.Image
        Else
            PictureBox1.Image = PictureBox5.Image
        End If
    End Sub

    ''' <summary>
    ''' Same toggle, applied to the DNI filter.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If PictureBox2.Image.Equals(PictureBox5.Image) Then
            PictureBox2.Image = PictureBox4.Image
        Else
            PictureBox2.Image = PictureBox5.Image
        End If
    End Sub

    ''' <summary>
    ''' Same toggle, applied to the RUC filter.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If PictureBox3.Image.Equals(PictureBox5.Image) Then
            PictureBox3.Image = PictureBox4.Image
        Else
            PictureBox3.Image = PictureBox5.Image
        End If
    End Sub

    ''' <summary>
    ''' Only the box with the window background is searched. Every other box is grayed out and its
    ''' text color is set to the same gray, so text left in those boxes fades out and Buscar ignores
    ''' it.
    ''' </summary>
    Private Sub TextBoxCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCodigo.GotFocus
        TextBoxCodigo.BackColor = SystemColors.Window
        TextBoxDni.BackColor = SystemColors.InactiveBorder
        TextBoxRuc.BackColor = SystemColors.InactiveBorder
        TextBoxApellido.BackColor = SystemColors.InactiveBorder
        TextBoxNombre.BackColor = SystemColors.InactiveBorder
        TextBoxCodigo.ForeColor = SystemColors.WindowText
        TextBoxDni.ForeColor = SystemColors.InactiveBorder
        TextBoxRuc.ForeColor = SystemColors.InactiveBorder
        TextBoxApellido.ForeColor = SystemColors.InactiveBorder
        TextBoxNombre.ForeColor = SystemColors.InactiveBorder
        TextBoxRRSS.BackColor = SystemColors.InactiveBorder
        TextBoxRRSS.ForeColor = SystemColors.InactiveBorder
    End Sub

    ''' <summary>
    ''' Makes the DNI box the only active search field, using the same color scheme as
    ''' TextBoxCodigo_GotFocus.
    ''' </summary>
    Private Sub TextBoxDni_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDni.GotFocus
        TextBoxCodigo.BackColor = SystemColors.InactiveBorder
        TextBoxDni.BackColor = SystemColors.Window
        TextBoxRuc.BackColor = SystemColors.InactiveBorder
        TextBoxApellido.BackColor = SystemColors.InactiveBorder
        TextBoxNombre.BackColor = SystemColors.InactiveBorder
        TextBoxCodigo.ForeColor = SystemColors.InactiveBorder
        TextBoxDni.ForeColor = SystemColors.WindowText
        TextBoxRuc.ForeColor = SystemColors.InactiveBorder
        TextBoxApellido.ForeColor = SystemColors.InactiveBorder
        TextBoxNombre.ForeColor = SystemColors.InactiveBorder
        TextBoxRRSS.BackColor = SystemColors.InactiveBorder
        TextBoxRRSS.ForeColor = SystemColors.InactiveBorder
    End Sub

    ''' <summary>
    ''' Makes the RUC box the only active search field.
    ''' </summary>
    Private Sub TextBoxRuc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRuc.GotFocus
        TextBoxCodigo.BackColor = SystemColors.InactiveBorder
        TextBoxDni.BackColor = SystemColors.InactiveBorder
        TextBoxRuc.BackColor = SystemColors.Window
        TextBoxApellido.BackColor = SystemColors.InactiveBorder
        TextBoxNombre.BackColor = SystemColors.InactiveBorder
        TextBoxCodigo.ForeColor = SystemColors.InactiveBorder
        TextBoxDni.ForeColor = SystemColors.InactiveBorder
        TextBoxRuc.ForeColor = SystemColors.WindowText
        TextBoxApellido.ForeColor = SystemColors.InactiveBorder
        TextBoxNombre.ForeColor = SystemColors.InactiveBorder
        TextBoxRRSS.BackColor = SystemColors.InactiveBorder
        TextBoxRRSS.ForeColor = SystemColors.InactiveBorder
    End Sub

    ''' <summary>
    ''' Surname and first name are activated together, so focusing either one lets Buscar combine
    ''' both filters in one query.
    ''' </summary>
    Private Sub TextBoxApellido_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxApellido.GotFocus
        TextBoxCodigo.BackColor = SystemColors.InactiveBorder
        TextBoxDni.BackColor = SystemColors.InactiveBorder
        TextBoxRuc.BackColor = SystemColors.InactiveBorder
        TextBoxApellido.BackColor = SystemColors.Window
        TextBoxNombre.BackColor = SystemColors.Window
        TextBoxCodigo.ForeColor = SystemColors.InactiveBorder
        TextBoxDni.ForeColor = SystemColors.InactiveBorder
        TextBoxRuc.ForeColor = SystemColors.InactiveBorder
        TextBoxApellido.ForeColor = SystemColors.WindowText
        TextBoxNombre.ForeColor = SystemColors.WindowText
        TextBoxRRSS.BackColor = SystemColors.InactiveBorder
        TextBoxRRSS.ForeColor = SystemColors.InactiveBorder
    End Sub

    ''' <summary>
    ''' Mirror of TextBoxApellido_GotFocus: it also activates both name boxes.
    ''' </summary>
    Private Sub TextBoxNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNombre.GotFocus
        TextBoxCodigo.BackColor = SystemColors.InactiveBorder
        TextBoxDni.BackColor = SystemColors.InactiveBorder
        TextBoxRuc.BackColor = SystemColors.InactiveBorder
        TextBoxApellido.BackColor = SystemColors.Window
        TextBoxNombre.BackColor = SystemColors.Window
        TextBoxCodigo.ForeColor = SystemColors.InactiveBorder
        TextBoxDni.ForeColor = SystemColors.InactiveBorder
        TextBoxRuc.ForeColor = SystemColors.InactiveBorder
        TextBoxApellido.ForeColor = SystemColors.WindowText
        TextBoxNombre.ForeColor = SystemColors.WindowText
        TextBoxRRSS.BackColor = SystemColors.InactiveBorder
        TextBoxRRSS.ForeColor = SystemColors.InactiveBorder
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' FilaActual returning -1 is treated as "no row selected". In that case the parcels screen is
    ''' not opened.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccione un Productor")
            Exit Sub
        End If

        IrPredios()
    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        eProductor("E")

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        IrPredios()
    End Sub

    ''' <summary>
    ''' Runs the producer search from the active box's text and fills DataGrid1. Before querying, it
    ''' asks for confirmation when suffix matching is on for the active field.
    ''' </summary>
    Sub Buscar()
        Dim flag As Boolean = True
        ' And binds tighter than Or in VB. The test therefore reads (code in suffix mode and code
        ' box active) or (DNI likewise) or (RUC likewise), so a toggle on an inactive box never
        ' triggers the warning.
        If PictureBox1.Image.Equals(PictureBox5.Image) And TextBoxCodigo.BackColor = SystemColors.Window _
        Or PictureBox2.Image.Equals(PictureBox5.Image) And TextBoxDni.BackColor = SystemColors.Window _
        Or PictureBox3.Image.Equals(PictureBox5.Image) And TextBoxRuc.BackColor = SystemColors.Window _
        Then
            ' If the user cancels, flag stays False. No query runs and the grid keeps its previous
            ' rows.
            If MessageBox.Show("Las busquedas de caracteres de Derecha a Izquierda puede tardar unos minutos...  ¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.OK Then
                flag = False
            End If
        End If
        If flag Then
            Cursor.Current = Cursors.WaitCursor

            Dim SqlCeDataAdapter1 As SqlCeDataAdapter
            Dim SqlCeCommand1 As SqlCeCommand
            Dim SqlCeConnection1 As SqlCeConnection
            Dim DataSet11 As DataSet
            Dim filtro_codigo As String = ""
            Dim filtro_dni As String = ""
            Dim filtro_apellido As String
            Dim filtro_nombre As String
            Dim filtro_ruc As String = ""
            Dim filtro_Nuevo As String = ""
            Dim filtro_RRSS As String = ""
            Dim parametros As New List(Of SqlCeParameter)
            filtro_apellido = ""
            filtro_nombre = ""
            filtro_Nuevo = ""
            filtro_RRSS = ""

            ' A filter is added only when its box has text and is the active box. Prefix mode
            ' sends "text%" and suffix mode sends "%text". For example, 123 in suffix mode becomes
            ' LIKE '%123'.
            If TextBoxCodigo.Text.Length > 0 And TextBoxCodigo.BackColor = SystemColors.Window Then
                If PictureBox1.Image.Equals(PictureBox4.Image) Then
                    filtro_codigo = "  and CODI_PROD_MOS LIKE @codigo  "
                    parametros.Add(New SqlCeParameter("@codigo", TextBoxCodigo.Text + "%"))
                Else
                    filtro_codigo = "  and CODI_PROD_MOS LIKE @codigo  "
                    parametros.Add(New SqlCeParameter("@codigo", "%" + TextBoxCodigo.Text))
                End If
            End If

            If TextBoxDni.Text.Length > 0 And TextBoxDni.BackColor = SystemColors.Window Then
                If PictureBox2.Image.Equals(PictureBox4.Image) Then
                    filtro_dni = "  and IDEN_PROD_MOS LIKE @dni  "
                    parametros.Add(New SqlCeParameter("@dni", TextBoxDni.Text + "%"))
                Else
                    filtro_dni = "  and IDEN_PROD_MOS LIKE @dni  "
                    parametros.Add(New SqlCeParameter("@dni", "%" + TextBoxDni.Text))

                End If
            End If

            If TextBoxRuc.Text.Length > 0 And TextBoxRuc.BackColor = SystemColors.Window Then
                If PictureBox3.Image.Equals(PictureBox4.Image) Then
                    filtro_ruc = "  and RUC_PROD_MOS LIKE @ruc  "
                    parametros.Add(New SqlCeParameter("@ruc", TextBoxRuc.Text + "%"))
                Else
                    filtro_ruc = "  and RUC_PROD_MOS LIKE @ruc  "
                    parametros.Add(New SqlCeParameter("@ruc", "%" + TextBoxRuc.Text))
                End If
            End If

            ' Name filters are always prefix matches. Apellido and nombre can both apply at once
            ' because they are activated together.
            If TextBoxApellido.Text.Length > 0 And TextBoxApellido.BackColor = SystemColors.Window Then
                filtro_apellido = "  and APES_PROD_MOS LIKE @apellido  "
                parametros.Add(New SqlCeParameter("@apellido", TextBoxApellido.Text + "%"))
            End If
            If TextBoxNombre.Text.Length > 0 And TextBoxNombre.BackColor = SystemColors.Window Then
                filtro_nombre = "  and NOMB_PROD_MOS LIKE @nombre  "
                parametros.Add(New SqlCeParameter("@nombre", TextBoxNombre.Text + "%"))
            End If
            If TextBoxRRSS.Text.Length > 0 And TextBoxRRSS.BackColor = SystemColors.Window Then
                filtro_RRSS = "  and RAZO_PROD_MOS LIKE @rrss  "
                parametros.Add(New SqlCeParameter("@rrss", TextBoxRRSS.Text + "%"))
            End If
            ' This filter ignores the active-box rule. It is combined with whichever text filter
            ' is active.
            If CheckBoxNuevos.Checked Then
                ' PDA='1' marks producers created on this device. bProductor deletes only those
                ' rows, and eProductor numbers new codes from them.
                filtro_Nuevo = "  and PDA='1'  "
            End If
            SqlCeDataAdapter1 = New SqlCeDataAdapter
            SqlCeConnection1 = New SqlCeConnection
            SqlCeCommand1 = New SqlCeCommand
            DataSet11 = New DataSet
            SqlCeConnection1.ConnectionString = PDAConeccion2
            SqlCeCommand1.Connection = SqlCeConnection1
            ' "WHERE 1=1" lets every optional filter start with "and", including when none
            ' applies. The aliases Codigo and Detalle are what the column styles below look up by
            ' name. Other methods read the cells by position, so the column order also matters.
            SqlCeCommand1.CommandText = "select CODI_PROD_MOS as Codigo,  RAZO_PROD_MOS + ' - ' + APES_PROD_MOS + ' ' + NOMB_PROD_MOS as Detalle from PATRON_PRODUCTORES WHERE 1=1 " + filtro_codigo + filtro_dni + filtro_ruc + filtro_apellido + filtro_nombre + filtro_Nuevo + filtro_RRSS
            ' Only the parameters whose filter text was appended are added, so every @name in the
            ' SQL has exactly one value.
            For Each parametro As SqlCeParameter In parametros
                SqlCeCommand1.Parameters.Add(parametro)
            Next
            SqlCeDataAdapter1.SelectCommand = SqlCeCommand1
            ' Start 0 and maximum 100 load only the first 100 matches, into a table named
            ' productores_padron, which is the name the table style maps to.
            SqlCeDataAdapter1.Fill(DataSet11, 0, 100, "productores_padron")

            DataGrid1.DataSource = DataSet11.Tables(0)

            ' Uses the form-level field i as the counter. A producer with an empty business name
            ' yields " - PEREZ JUAN". The first three characters are cut off, which leaves "PEREZ
            ' JUAN".
            For i = 0 To DataSet11.Tables(0).Rows.Count - 1
                If DataSet11.Tables(0).Rows(i).Item(1).ToString.StartsWith(" - ") Then
                    DataSet11.Tables(0).Rows(i).Item(1) = DataSet11.Tables(0).Rows(i).Item(1).ToString.Substring(3, DataSet11.Tables(0).Rows(i).Item(1).ToString.Length - 3)
                End If
            Next

            ' An empty result still goes on to the styling below, so the grid shows its two
            ' headers with no rows.
            If DataSet11.Tables(0).Rows.Count = 0 Then MessageBox.Show("Productor NO registrado...")

            ' The style is rebuilt on each search. Widths are 58 and 200 pixels times the screen
            ' factor, looked up through the SQL aliases.
            Dim ts1 As New DataGridTableStyle
            ts1.MappingName = "productores_padron"
            DataGrid1.TableStyles.Clear()
            DataGrid1.TableStyles.Add(ts1)
            DataGrid1.TableStyles("productores_padron").GridColumnStyles("Codigo").Width = 58 * resolucion.Width
            DataGrid1.TableStyles("productores_padron").GridColumnStyles("Detalle").Width = 200 * resolucion.Width

            ' The cursor is reset only inside the flag branch. A cancelled search never set it.
            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected producer's code and detail into Predios, loads that producer's parcels
    ''' into Predios' grid, then shows Predios and hides this form. Errors are shown as the
    ''' exception text.
    ''' </summary>
    Sub IrPredios()
        Cursor.Current = Cursors.WaitCursor
        Try
            Predios.TextBoxCodPro.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))
            Predios.TextBoxNomPro.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 1))

            Dim SqlCeDataAdapter1 As New SqlCeDataAdapter
            Dim SqlCeCommand1 As SqlCeCommand
            Dim SqlCeConnection1 As New SqlCeConnection
            Dim DataSet11 As New DataSet
            SqlCeCommand1 = New SqlCeCommand
            SqlCeConnection1.ConnectionString = PDAConeccion2
            SqlCeCommand1.Connection = SqlCeConnection1
            SqlCeCommand1.CommandText = "SELECT CODI_PRED_MOS as Codigo, NOMB_PRED_MOS as Predio, AREA_PRED_MOS AS Area FROM PREDIOS WHERE CODI_PROD_MOS=@codigo"
            ' The filter takes the producer code from grid column 0, the same cell copied into
            ' TextBoxCodPro above.
            SqlCeCommand1.Parameters.Add(New SqlCeParameter("@codigo", CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))))
            SqlCeDataAdapter1.SelectCommand = SqlCeCommand1
            ' At most 20 parcels are loaded, into the table name the style below maps to.
            SqlCeDataAdapter1.Fill(DataSet11, 0, 20, "predios_padron")

            Predios.DataGrid1.DataSource = DataSet11.Tables(0)

            Dim ts1 As New DataGridTableStyle
            ts1.MappingName = "predios_padron"

            Predios.DataGrid1.TableStyles.Clear()

            Predios.DataGrid1.TableStyles.Add(ts1)

            ' Codigo, Predio and Area must match the SQL aliases. Widths are 58, 180 and 40
            ' pixels, scaled.
            Predios.DataGrid1.TableStyles("predios_padron").GridColumnStyles("Codigo").Width = 58 * resolucion.Width
            Predios.DataGrid1.TableStyles("predios_padron").GridColumnStyles("Predio").Width = 180 * resolucion.Width
            Predios.DataGrid1.TableStyles("predios_padron").GridColumnStyles("Area").Width = 40 * resolucion.Width

            ' The forms are swapped only after every earlier step succeeds. On an error this form
            ' stays visible.
            Predios.Show()
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

        ' The reset sits outside the Try, so it runs both on success and after an error message.
        Cursor.Current = Cursors.Default
    End Sub

    Sub bProductor()
        Try
            Dim SqlCeDataAdapter1 As New SqlCeDataAdapter
            Dim SqlCeCommand1 As SqlCeCommand
            Dim SqlCeConnection1 As New SqlCeConnection
            Dim DataSet11 As New DataSet
            SqlCeCommand1 = New SqlCeCommand
            SqlCeConnection1.ConnectionString = PDAConeccion2
            SqlCeCommand1.Connection = SqlCeConnection1
            SqlCeCommand1.CommandText = "SELECT CODI_PRED_MOS FROM PREDIOS WHERE CODI_PROD_MOS=@codigo"
            SqlCeCommand1.Parameters.Add(New SqlCeParameter("@codigo", CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))))
            SqlCeDataAdapter1.SelectCommand = SqlCeCommand1
            ' The adapter opens and closes the connection itself. That is why it is still closed
            ' here and is opened explicitly for ExecuteNonQuery below.
            SqlCeDataAdapter1.Fill(DataSet11)
            If MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " + vbCrLf + "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
                ' Any parcel linked to the code blocks the delete, whatever the producer's PDA
                ' value.
                If DataSet11.Tables(0).Rows.Count <= 0 Then
                    SqlCeCommand1.CommandText = "DELETE FROM PATRON_PRODUCTORES WHERE CODI_PROD_MOS=@codigo AND PDA=1"
                    SqlCeConnection1.Open()
                    ' Zero affected rows means no row with this code had PDA=1. Rows with any
                    ' other PDA value are never removed here.
                    If SqlCeCommand1.ExecuteNonQuery = 0 Then
                        MessageBox.Show("No se puede eliminar el Productor porque esta registrado en el servidor de ELLADEX...")
                    End If
                    SqlCeConnection1.Close()
                    ' Refreshes the grid with the current filters. If a suffix toggle is active,
                    ' this can bring up the search warning again.
                    Buscar()
                Else
                    MessageBox.Show("No se puede eliminar el Productor porque tiene Predios registrados...")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' With modo "E" it fills EditarProductor from the selected row. Any other value prepares a
    ''' blank form with a new code. Both paths end by hiding this form, and an exception shows a
    ''' message and leaves this form visible.
    ''' </summary>
    Sub eProductor(ByVal modo As String)
        Try
            Dim SqlCeDataAdapter1 As New SqlCeDataAdapter
            Dim SqlCeCommand1 As SqlCeCommand
            Dim SqlCeConnection1 As New SqlCeConnection
            Dim DataSet11 As New DataSet
            SqlCeCommand1 = New SqlCeCommand

            If modo = "E" Then
                EditarProductor.Text = "Editar Productor."
                EditarProductor.TextBoxCodigo.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))
                EditarProductor.TextBoxFecha.Text = DateTime.Now.ToString("dd/MM/yyyy")
                Dim xcode As String = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))
                SqlCeConnection1.ConnectionString = PDAConeccion2
                SqlCeCommand1.Connection = SqlCeConnection1
                ' Values are read below by position: 0 TIPO_PROD_MOS, 1 APES_PROD_MOS, 2
                ' APE_MAT_PRO, 3 NOMB_PROD_MOS, 4 IDEN_PROD_MOS, 5 to 7 address, phone and mail,
                ' 11 RAZO_PROD_MOS, 12 RUC_PROD_MOS, 13 CORR_ASESOR, 14 NFAX_PROD_MOS. Columns 8
                ' to 10 are selected but not read here.
                SqlCeCommand1.CommandText = "SELECT TIPO_PROD_MOS, APES_PROD_MOS, APE_MAT_PRO, NOMB_PROD_MOS, IDEN_PROD_MOS, DIRE_PROD_MOS, TELE_PROD_MOS, CORR_ELEC_MOS, DEPARTAMENTO, PROVINCIA, DISTRITO, RAZO_PROD_MOS, RUC_PROD_MOS, CORR_ASESOR, NFAX_PROD_MOS FROM PATRON_PRODUCTORES WHERE CODI_PROD_MOS=@codigo"
                SqlCeCommand1.Parameters.Add(New SqlCeParameter("@codigo", xcode))
                SqlCeDataAdapter1.SelectCommand = SqlCeCommand1
                DataSet11.Tables.Clear()
                ' The code below assumes the code was found. With no row, Rows(0) throws, the
                ' outer Catch shows the error, and this form is not hidden.
                SqlCeDataAdapter1.Fill(DataSet11)
                'CONTRUIMOS LA PANTALLA DE EDITAR
                EditarProductor.RadioButtonPn.Checked = True
                EditarProductor.RadioButtonPj.Checked = True
                EditarProductor.RadioButtonRs.Focus()
                EditarProductor.RadioButtonPn.Focus()
                EditarProductor.TabControl1.SelectedIndex = 0
                EditarProductor.TextBoxDomicilio.Text = DataSet11.Tables(0).Rows(0).Item(5).ToString.Trim()
                EditarProductor.TextBoxTelefono.Text = DataSet11.Tables(0).Rows(0).Item(6).ToString.Trim()
                EditarProductor.TextBoxCorreo.Text = DataSet11.Tables(0).Rows(0).Item(7).ToString.Trim()
                ' Set to "T" in edit mode and "F" in new mode. EditarProductor reads these values
                ' outside this form.
                EditarProductor.eDep.Text = "T"
                EditarProductor.ePro.Text = "T"
                EditarProductor.eDis.Text = "T"
                EditarProductor.TextBoxAsesor.Text = DataSet11.Tables(0).Rows(0).Item(13).ToString.Trim()
                EditarProductor.TextBoxFax.Text = DataSet11.Tables(0).Rows(0).Item(14).ToString.Trim()
                ' The form becomes visible before the type-specific branch, so the radio and focus
                ' calls below act on a shown form.
                EditarProductor.Show()
                EditarProductor.Hide()
                EditarProductor.Show()

                ' Only TIPO "N" loads the personal-name and DNI fields. Any other value, empty
                ' included, takes the representative and business branch.
                If DataSet11.Tables(0).Rows(0).Item(0).ToString.Trim = "N" Then

                    EditarProductor.RadioButtonPn.Checked = True
                    EditarProductor.RadioButtonRs.Checked = True
                    EditarProductor.RadioButtonRs.Focus()
                    EditarProductor.RadioButtonPn.Focus()

                    ' The surname text is split on single spaces, and the first token becomes the
                    ' paternal surname. For "GARCIA DE LA CRUZ" that gives paternal GARCIA and
                    ' maternal "DE LA"; tokens after the third are not copied.
                    Dim separador() As String = Split(DataSet11.Tables(0).Rows(0).Item(1).ToString.Trim, " ")

                    EditarProductor.TextBoxApaterno.Text = separador(0).Trim

                    If separador.Length = 1 Then
                        EditarProductor.TextBoxAmaterno.Text = ""
                    ElseIf separador.Length = 2 Then
                        EditarProductor.TextBoxAmaterno.Text = separador(1).Trim
                    Else
                        EditarProductor.TextBoxAmaterno.Text = separador(1).Trim + " " + separador(2).Trim
                    End If

                    EditarProductor.TextBoxNombres.Text = DataSet11.Tables(0).Rows(0).Item(3).ToString.Trim
                    EditarProductor.TextBoxDni.Text = DataSet11.Tables(0).Rows(0).Item(4).ToString.Trim
                    EditarProductor.TextBoxAprl.Text = ""
                    EditarProductor.TextBoxAmrl.Text = ""
                    EditarProductor.TextBoxNnrl.Text = ""
                    EditarProductor.TextBoxRsocial.Text = ""
                    EditarProductor.TextBoxRuc.Text = ""
                Else
                    ' In this branch the representative's names come from columns 1 to 3, and the
                    ' personal-name fields are cleared.
                    EditarProductor.PanelPn.Visible = False
                    EditarProductor.PanelPj.Visible = True

                    EditarProductor.RadioButtonPj.Checked = True
                    EditarProductor.RadioButtonRs.Checked = True
                    EditarProductor.RadioButtonRs.Focus()
                    EditarProductor.RadioButtonPj.Focus()

                    EditarProductor.TextBoxApaterno.Text = ""
                    EditarProductor.TextBoxAmaterno.Text = ""
                    EditarProductor.TextBoxNombres.Text = ""
                    EditarProductor.TextBoxDni.Text = ""
                    EditarProductor.TextBoxAprl.Text = DataSet11.Tables(0).Rows(0).Item(1).ToString.Trim
                    EditarProductor.TextBoxAmrl.Text = DataSet11.Tables(0).Rows(0).Item(2).ToString.Trim
                    EditarProductor.TextBoxNnrl.Text = DataSet11.Tables(0).Rows(0).Item(3).ToString.Trim
                    EditarProductor.TextBoxRsocial.Text = DataSet11.Tables(0).Rows(0).Item(11).ToString.Trim
                    EditarProductor.TextBoxRuc.Text = DataSet11.Tables(0).Rows(0).Item(12).ToString.Trim
                End If
                ' Any exception from controlCambios is discarded. A failure there therefore
                ' neither stops the edit flow nor reaches the outer message box.
                Try
                    EditarProductor.controlCambios()
                Catch inerEx As Exception

                End Try
            Else


                SqlCeConnection1.ConnectionString = PDAConeccion2
                SqlCeCommand1.Connection = SqlCeConnection1
                ' This first query only tests whether any PDA='1' producer exists.
                SqlCeCommand1.CommandText = "SELECT CODI_PROD_MOS FROM PATRON_PRODUCTORES WHERE PDA = '1'"
                SqlCeDataAdapter1.SelectCommand = SqlCeCommand1
                SqlCeDataAdapter1.Fill(DataSet11)
                If DataSet11.Tables(0).Rows.Count > 0 Then
                    SqlCeCommand1.CommandText = "SELECT CODI_PROD_MOS FROM PATRON_PRODUCTORES WHERE PDA = '1' ORDER BY CODI_PROD_MOS DESC"
                    SqlCeDataAdapter1.SelectCommand = SqlCeCommand1
                    DataSet11.Tables.Clear()
                    ' A maximum of 1 keeps only the top row of the descending order, which is the
                    ' highest code.
                    SqlCeDataAdapter1.Fill(DataSet11, 0, 1, "PRODUCTORES_PADRON")
                    ' Object + 1 is late bound, so a stored "90005" becomes 90006, and Val plus
                    ' ToString give "90006".
                    EditarProductor.TextBoxCodigo.Text = Val(DataSet11.Tables("PRODUCTORES_PADRON").Rows(0).Item(0) + 1).ToString
                Else
                    ' Without any PDA='1' rows, numbering starts at 90001.
                    EditarProductor.TextBoxCodigo.Text = "90001"
                End If

                EditarProductor.Text = "Nuevo Productor."
                EditarProductor.TextBoxFecha.Text = DateTime.Now.ToString("dd/MM/yyyy")
                EditarProductor.RadioButtonPn.Checked = True
                EditarProductor.RadioButtonRs.Focus()
                EditarProductor.RadioButtonPn.Focus()
                EditarProductor.TabControl1.SelectedIndex = 0
                EditarProductor.TextBoxApaterno.Text = ""
                EditarProductor.TextBoxAmaterno.Text = ""
                EditarProductor.TextBoxNombres.Text = ""
                EditarProductor.TextBoxDni.Text = ""
                EditarProductor.TextBoxDomicilio.Text = ""
                EditarProductor.TextBoxTelefono.Text = ""
                EditarProductor.TextBoxCorreo.Text = ""
                EditarProductor.TextBoxRsocial.Text = ""
                EditarProductor.TextBoxRuc.Text = ""
                EditarProductor.TextBoxAprl.Text = ""
                EditarProductor.TextBoxAmrl.Text = ""
                EditarProductor.TextBoxNnrl.Text = ""
                EditarProductor.TextBoxAsesor.Text = ""
                EditarProductor.TextBoxFax.Text = ""
                EditarProductor.eDep.Text = "F"
                EditarProductor.ePro.Text = "F"
                EditarProductor.eDis.Text = "F"
                EditarProductor.Show()


            End If
            ' Reached in both modes once EditarProductor is filled and shown.
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccione un Productor")
            Exit Sub
        End If

        eProductor("E")
    End Sub


    ''' <summary>
    ''' Digits and control keys such as Backspace pass through. Any other typed key is swallowed
    ''' with a beep.
    ''' </summary>
    Private Sub TextBoxDni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDni.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Same digits-only rule for the producer code box.
    ''' </summary>
    Private Sub TextBoxCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCodigo.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub
    ''' <summary>
    ''' Same digits-only rule for the RUC box.
    ''' </summary>
    Private Sub TextBoxRuc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxRuc.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub
    ''' <summary>
    ''' Letters, control keys and separator characters such as space pass through. Digits and
    ''' punctuation are rejected with a beep.
    ''' </summary>
    Private Sub TextBoxApellido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxApellido.KeyPress
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Same letters-and-spaces rule for the first-name box.
    ''' </summary>
    Private Sub TextBoxNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNombre.KeyPress
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        eProductor("E")
    End Sub

    ''' <summary>
    ''' Delete is reached only after FilaActual confirms a selected row.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccione un Productor")
            Exit Sub
        End If

        bProductor()
    End Sub

    Private Sub Label3_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.ParentChanged

    End Sub

    ''' <summary>
    ''' Returns to Instalacion_Trampa when origen is "trampas" and clears origen, so the next exit
    ''' goes to Login.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        If origen = "trampas" Then
            Instalacion_Trampa.Show()
            origen = ""
            Me.Hide()
        Else
            Login.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        eProductor("N")
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        eProductor("E")
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

    End Sub

    ''' <summary>
    ''' Calls bProductor directly, which deletes using the grid's current row.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        bProductor()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        bProductor()
    End Sub

    ''' <summary>
    ''' Activates the business-name box alone. Its filter is a prefix match, like the name filters.
    ''' </summary>
    Private Sub TextBoxRRSS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRRSS.GotFocus
        TextBoxCodigo.BackColor = SystemColors.InactiveBorder
        TextBoxDni.BackColor = SystemColors.InactiveBorder
        TextBoxRuc.BackColor = SystemColors.InactiveBorder
        TextBoxApellido.BackColor = SystemColors.InactiveBorder
        TextBoxNombre.BackColor = SystemColors.InactiveBorder
        TextBoxCodigo.ForeColor = SystemColors.InactiveBorder
        TextBoxDni.ForeColor = SystemColors.InactiveBorder
        TextBoxRuc.ForeColor = SystemColors.InactiveBorder
        TextBoxApellido.ForeColor = SystemColors.InactiveBorder
        TextBoxNombre.ForeColor = SystemColors.InactiveBorder
        TextBoxRRSS.BackColor = SystemColors.Window
        TextBoxRRSS.ForeColor = SystemColors.WindowText
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

    End Sub
End Class
