' Backs a Windows Forms screen that creates or edits one producer row in PATRON_PRODUCTORES of a
' SQL Server Compact database, as either a natural person (DNI, surnames, names) or a juridical
' one (RUC, business name, legal representative). The caption decides the mode: "Nuevo Productor."
' inserts, any other caption updates the row whose code is in TextBoxCodigo. The Load handler
' sizes the panels for the screen density and wires the shared connection, command and adapter.
' The save menu then runs a duplicate query, checks the fields, writes, and returns to the
' Productores form. controlCambios must take a snapshot of the fields before an edit so that
' cambio can tell whether anything changed.
Imports System.Data.SqlServerCe

Public Class EditarProductor

    ''' <summary>
    ''' The adapter, connection and command are shared by the Load handler and the duplicate-check
    ''' queries in MenuItem1_Click; the command is reused with new text and parameters for each
    ''' query.
    ''' </summary>
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    ''' <summary>
    ''' Reused for every duplicate check. Its tables are cleared before each Fill, so Tables(0)
    ''' always holds only the latest result.
    ''' </summary>
    Dim dtset As New DataSet
    Dim i As Integer
    Dim depV(), proV(), disV() As String
    Dim eBool As Boolean
    Dim iControles As Integer
    ''' <summary>
    ''' Scale factor computed in the Load handler and reused when a panel is shown again; it stays
    ''' (1, 1) until then.
    ''' </summary>
    Dim resolucion As New SizeF(1, 1)
    Dim resolucion2 As New SizeF(1, 1)
    Dim resolucion1_1 As SizeF
    ''' <summary>
    ''' Snapshot of the concatenated field texts taken by controlCambios and compared by cambio.
    ''' </summary>
    Dim cadenaCambios As String

    Dim PDAConeccion As String
    ''' <summary>
    ''' Copied from Login when this form instance is constructed, so later changes on Login do not
    ''' reach this form.
    ''' </summary>
    Dim PDAConeccion2 As String = Login.PDAConeccion2

    ''' <summary>
    ''' Accepts only digits and control keys such as Backspace; any other key, including date
    ''' separators, is swallowed with a beep.
    ''' </summary>
    Private Sub TextBoxFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxFecha.KeyPress
        If (Char.IsDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub
    Private Sub TextBoxApaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Char.IsLetter(e.KeyChar)) Then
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
    Private Sub TextBoxAmaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Char.IsLetter(e.KeyChar)) Then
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
    Private Sub TextBoxNombres_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Char.IsLetter(e.KeyChar)) Then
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

    Private Sub EditarProductor_Activated(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub EditarProductor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' Every panel is given fixed design-time bounds first and then scaled, so the layout tracks
    ''' the device density. Only PanelPn and PanelRsocial start visible, which matches a natural
    ''' producer with the business-name view showing.
    ''' </summary>
    Private Sub EditarProductor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PanelPn.Width = 222
        PanelPn.Height = 104
        PanelPn.Top = 54
        PanelPn.Left = 9
        PanelPn.Visible = True
        ' The factor is the current auto-scale dimension over 96. For example, 192 gives (2, 2),
        ' so a panel set to 222 wide becomes 444 after Scale.
        resolucion = New SizeF(CurrentAutoScaleDimensions.Width / 96, CurrentAutoScaleDimensions.Height / 96)
        resolucion2 = resolucion
        PanelPn.Scale(resolucion)
        ' Each child of the panel is scaled by its own call with the same factor.
        For iControles = 0 To PanelPn.Controls.Count - 1
            PanelPn.Controls.Item(iControles).Scale(resolucion2)
        Next

        PanelPj.Width = 222
        PanelPj.Height = 104
        PanelPj.Top = 54
        PanelPj.Left = 9
        PanelPj.Visible = False
        PanelPj.Scale(resolucion)
        For iControles = 0 To PanelPj.Controls.Count - 1
            PanelPj.Controls.Item(iControles).Scale(resolucion2)
        Next

        ' PanelRlegal and PanelRsocial take the same bounds, and only one of them is visible at a
        ' time.
        PanelRlegal.Top = 31
        PanelRlegal.Left = 1
        PanelRlegal.Width = 222
        PanelRlegal.Height = 62
        PanelRlegal.Visible = False
        PanelRlegal.Scale(resolucion)
        For iControles = 0 To PanelRlegal.Controls.Count - 1
            PanelRlegal.Controls.Item(iControles).Scale(resolucion2)
        Next

        PanelRsocial.Top = 31
        PanelRsocial.Left = 1
        PanelRsocial.Width = 222
        PanelRsocial.Height = 62
        PanelRsocial.Visible = True
        PanelRsocial.Scale(resolucion)
        For iControles = 0 To PanelRsocial.Controls.Count - 1
            PanelRsocial.Controls.Item(iControles).Scale(resolucion2)
        Next

        ' 78 is the height for any tab except index 1; TabControl1_SelectedIndexChanged switches
        ' between 78 and 103.
        TabControl1.Height = 78
        ' These limits match the lengths the save path checks: the DNI is capped at 8, so typing
        ' cannot go past the 8-digit rule.
        TextBoxDni.MaxLength = 8
        TextBoxApaterno.MaxLength = 50
        TextBoxAmaterno.MaxLength = 50
        TextBoxNombres.MaxLength = 50
        TextBoxDomicilio.MaxLength = 100
        TextBoxTelefono.MaxLength = 20
        TextBoxCorreo.MaxLength = 100
        ' The duplicate-check Fill calls in MenuItem1_Click depend on this wiring, so it has to
        ' run before the first save.
        connection.ConnectionString = PDAConeccion2
        command.Connection = connection
        adapter.SelectCommand = command

    End Sub
    ''' <summary>
    ''' Goes back to Productores without saving or asking anything.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Productores.Show()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Saves the producer. It runs a duplicate query for the chosen type and mode, then collects
    ''' every field error into one message and shows it. If there are no errors it builds an INSERT
    ''' or UPDATE whose parameter set depends on the mode, runs it, refreshes Productores and hides
    ''' this form. Any exception is shown in full rather than thrown.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try

            ' The caption string is the only mode switch here. It is tested again before the SQL
            ' text, the parameter list, the values and the execute step, so all of these must stay
            ' in step.
            If Me.Text = "Nuevo Productor." Then

                If RadioButtonPn.Checked = True Then
                    ' The duplicate check runs before the field checks, so empty or short values
                    ' reach this query. This form writes "" in IDEN_PROD_MOS for every juridical
                    ' producer, and an empty DNI is allowed, so only a DNI that is not empty counts.
                    command.CommandText = "SELECT CODI_PROD_MOS FROM PATRON_PRODUCTORES WHERE IDEN_PROD_MOS=@Iden AND IDEN_PROD_MOS<>''"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@Iden", TextBoxDni.Text.Trim()))
                    dtset.Tables.Clear()
                    adapter.Fill(dtset)
                Else
                    command.CommandText = "SELECT CODI_PROD_MOS FROM PATRON_PRODUCTORES WHERE RUC_PROD_MOS=@Ruc"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@Ruc", TextBoxRuc.Text.Trim()))
                    dtset.Tables.Clear()
                    adapter.Fill(dtset)
                End If
            Else
                ' In edit mode the form's own code is excluded, so keeping an unchanged DNI or RUC
                ' is not reported as a duplicate.
                If RadioButtonPn.Checked = True Then
                    command.CommandText = "SELECT CODI_PROD_MOS FROM PATRON_PRODUCTORES WHERE IDEN_PROD_MOS=@Iden AND IDEN_PROD_MOS<>'' AND CODI_PROD_MOS<>@Codi"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@Iden", TextBoxDni.Text.Trim()))
                    command.Parameters.Add(New SqlCeParameter("@Codi", TextBoxCodigo.Text.Trim()))
                    dtset.Tables.Clear()
                    adapter.Fill(dtset)
                Else
                    command.CommandText = "SELECT CODI_PROD_MOS FROM PATRON_PRODUCTORES WHERE RUC_PROD_MOS=@Ruc AND CODI_PROD_MOS<>@Codi"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@Ruc", TextBoxRuc.Text.Trim()))
                    command.Parameters.Add(New SqlCeParameter("@Codi", TextBoxCodigo.Text.Trim()))
                    dtset.Tables.Clear()
                    adapter.Fill(dtset)
                End If
            End If
            ' Zero rows means no other producer holds this DNI or RUC, so saving may go on.
            If dtset.Tables(0).Rows.Count = 0 Then

                Dim cGrabar As String = ""
                'SI EL DNI ES TIPO N
                If RadioButtonPn.Checked = True Then
                    ' The DNI may be empty or exactly 8 characters. For example, a length of 7
                    ' adds a message, while 0 or 8 adds none.
                    If TextBoxDni.Text.Length <> 8 And TextBoxDni.Text.Length > 0 Then
                        cGrabar = cGrabar & "* El DNI debe tener 8 digitos." & vbCrLf
                    End If
                    If TextBoxApaterno.Text.Length = 0 Then
                        cGrabar = cGrabar & "* El Campo Apellido Paterno esta vacío." & vbCrLf
                    End If
                    If TextBoxNombres.Text.Length = 0 Then
                        cGrabar = cGrabar & "* El Campo Nombres esta vacío." & vbCrLf
                    End If
                    If TextBoxDomicilio.Text.Length = 0 Then
                        cGrabar = cGrabar & "* El Campo Domicilio esta vacío." & vbCrLf
                    End If
                Else
                    ' The RUC is required and must have exactly 11 characters, so an empty RUC
                    ' also fails this check.
                    If TextBoxRuc.Text.Length <> 11 Then
                        cGrabar = cGrabar & "* El RUC debe tener 11 digitos." & vbCrLf
                    End If
                    If TextBoxAprl.Text.Length = 0 Then
                        cGrabar = cGrabar & "* El Campo Apellido Paterno (Rep. Legal) esta vacío." & vbCrLf
                    End If
                    If TextBoxAmrl.Text.Length = 0 Then
                        cGrabar = cGrabar & "* El Campo Apellido Materno (Rep. Legal) esta vacío." & vbCrLf
                    End If
                    If TextBoxNnrl.Text.Length = 0 Then
                        cGrabar = cGrabar & "* El Campo Nombres (Rep. Legal) esta vacío." & vbCrLf
                    End If

                    If TextBoxRsocial.Text.Length = 0 Then
                        cGrabar = cGrabar & "* El Campo Razón Social esta vacío." & vbCrLf
                    End If
                End If
                ' Any error from closing is ignored. This only makes sure the connection is closed
                ' before it is reopened for the write.
                Try
                    connection.Close()
                Catch ex As Exception
                End Try

                ' All messages are shown together, one per line, and nothing is written.
                If cGrabar.Length > 0 Then
                    MessageBox.Show(cGrabar)
                    Exit Sub
                End If

                Dim oCommand As New SqlCeCommand
                ' The write command shares the form's connection, which was closed above, so Open
                ' must come after all parameters are added.
                connection.ConnectionString = PDAConeccion2
                oCommand.Connection = connection
                If Me.Text = "Nuevo Productor." Then
                    oCommand.CommandText = "insert into PATRON_productores(CODI_SEDE_SED, CODI_PROD_MOS, TIPO_PROD_MOS, APES_PROD_MOS, APE_MAT_PRO, NOMB_PROD_MOS, IDEN_PROD_MOS, RAZO_PROD_MOS, RUC_PROD_MOS, DIRE_PROD_MOS, TELE_PROD_MOS, CORR_ELEC_MOS, CORR_ASESOR, DEPARTAMENTO, PROVINCIA, DISTRITO, NFAX_PROD_MOS, FECH_REGI_MOS, PDA ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8, @Param9, @Param10, @Param11, @Param12, @Param13, @Param14, @Param15, @Param16, @Param17, @Param18, @Param19 )"
                Else
                    oCommand.CommandText = "UPDATE PATRON_productores SET TIPO_PROD_MOS=@Param3, APES_PROD_MOS=@Param4, APE_MAT_PRO=@Param5, NOMB_PROD_MOS=@Param6, IDEN_PROD_MOS=@Param7, RAZO_PROD_MOS=@Param8, RUC_PROD_MOS=@Param9, DIRE_PROD_MOS=@Param10, TELE_PROD_MOS=@Param11, CORR_ELEC_MOS=@Param12, CORR_ASESOR=@Param13, DEPARTAMENTO=@Param14, PROVINCIA=@Param15, DISTRITO=@Param16, NFAX_PROD_MOS=@Param17 WHERE CODI_PROD_MOS=@Param2"
                End If

                ' SQL Compact needs the parameter collection to match the command text. The UPDATE
                ' has no @Param1, @Param18 or @Param19, so those three are added only when
                ' inserting.
                If Me.Text = "Nuevo Productor." Then

                    Dim param01 As New SqlCeParameter("@Param1", SqlDbType.NChar)
                    oCommand.Parameters.Add(param01)
                End If
                Dim param02 As New SqlCeParameter("@Param2", SqlDbType.NChar)
                oCommand.Parameters.Add(param02)

                Dim param03 As New SqlCeParameter("@Param3", SqlDbType.NChar)
                oCommand.Parameters.Add(param03)

                Dim param04 As New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param04)

                Dim param05 As New SqlCeParameter("@Param5", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param05)

                Dim param06 As New SqlCeParameter("@Param6", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param06)

                Dim param07 As New SqlCeParameter("@Param7", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param07)

                Dim param08 As New SqlCeParameter("@Param8", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param08)

                Dim param09 As New SqlCeParameter("@Param9", SqlDbType.NChar)
                oCommand.Parameters.Add(param09)

                Dim param10 As New SqlCeParameter("@Param10", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param10)

                Dim param11 As New SqlCeParameter("@Param11", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param11)

                Dim param12 As New SqlCeParameter("@Param12", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param12)

                Dim param13 As New SqlCeParameter("@Param13", SqlDbType.NVarChar)
                oCommand.Parameters.Add(param13)

                Dim param14 As New SqlCeParameter("@Param14", SqlDbType.NChar)
                oCommand.Parameters.Add(param14)
                Dim param15 As New SqlCeParameter("@Param15", SqlDbType.NChar)
                oCommand.Parameters.Add(param15)
                Dim param16 As New SqlCeParameter("@Param16", SqlDbType.NChar)
                oCommand.Parameters.Add(param16)

                Dim param17 As New SqlCeParameter("@Param17", SqlDbType.NChar)
                oCommand.Parameters.Add(param17)

                If Me.Text = "Nuevo Productor." Then
                    Dim param18 As New SqlCeParameter("@Param18", SqlDbType.DateTime)
                    oCommand.Parameters.Add(param18)
                    Dim param19 As New SqlCeParameter("@Param19", SqlDbType.NVarChar)
                    oCommand.Parameters.Add(param19)
                End If
                ' Prepare needs an open connection. Values are set after Prepare, on the
                ' parameters already in the collection.
                connection.Open()
                oCommand.Prepare()
                If Me.Text = "Nuevo Productor." Then
                    ' The branch code is the first three characters of the sede combo on Login.
                    ' Text shorter than three characters throws, and the outer Catch reports it.
                    oCommand.Parameters.Item("@Param1").Value = Login.ComboBoxSede.Text.Substring(0, 3)
                End If
                oCommand.Parameters.Item("@Param2").Value = TextBoxCodigo.Text.ToUpper

                If Me.RadioButtonPn.Checked = True Then
                    'Natural
                    oCommand.Parameters.Item("@Param3").Value = "N"
                    ' Both surnames go into APES_PROD_MOS, joined by one space and upper-cased,
                    ' while APE_MAT_PRO gets only the maternal one. For example, " abc " and "xyz"
                    ' give "ABC XYZ" and "XYZ".
                    oCommand.Parameters.Item("@Param4").Value = TextBoxApaterno.Text.Trim.ToUpper & " " & TextBoxAmaterno.Text.Trim.ToUpper
                    oCommand.Parameters.Item("@Param5").Value = TextBoxAmaterno.Text.Trim.ToUpper
                    oCommand.Parameters.Item("@Param6").Value = TextBoxNombres.Text.ToUpper
                    oCommand.Parameters.Item("@Param7").Value = TextBoxDni.Text
                    oCommand.Parameters.Item("@Param8").Value = ""
                    oCommand.Parameters.Item("@Param9").Value = ""
                Else
                    'Juridica
                    oCommand.Parameters.Item("@Param3").Value = "J"
                    oCommand.Parameters.Item("@Param4").Value = TextBoxAprl.Text.ToUpper
                    oCommand.Parameters.Item("@Param5").Value = TextBoxAmrl.Text.ToUpper
                    oCommand.Parameters.Item("@Param6").Value = TextBoxNnrl.Text.ToUpper
                    ' Each type blanks the other type's identity columns: a juridical row gets an
                    ' empty DNI, and a natural row gets an empty business name and RUC. That empty
                    ' DNI is why the DNI duplicate query excludes ''.
                    oCommand.Parameters.Item("@Param7").Value = ""
                    oCommand.Parameters.Item("@Param8").Value = TextBoxRsocial.Text.ToUpper
                    oCommand.Parameters.Item("@Param9").Value = TextBoxRuc.Text
                End If

                oCommand.Parameters.Item("@Param10").Value = TextBoxDomicilio.Text.ToUpper
                oCommand.Parameters.Item("@Param11").Value = TextBoxTelefono.Text
                oCommand.Parameters.Item("@Param12").Value = TextBoxCorreo.Text.ToUpper
                oCommand.Parameters.Item("@Param13").Value = TextBoxAsesor.Text.ToUpper
                ' DEPARTAMENTO, PROVINCIA and DISTRITO are always written as empty strings from
                ' this form.
                oCommand.Parameters.Item("@Param14").Value = ""
                oCommand.Parameters.Item("@Param15").Value = ""
                oCommand.Parameters.Item("@Param16").Value = ""
                oCommand.Parameters.Item("@Param17").Value = TextBoxFax.Text.ToUpper
                If Me.Text = "Nuevo Productor." Then
                    ' Set only on insert: the registration time comes from the device clock, and
                    ' the PDA column is the constant "1".
                    oCommand.Parameters.Item("@Param18").Value = Date.Now
                    oCommand.Parameters.Item("@Param19").Value = "1"
                End If
                If Me.Text = "Nuevo Productor." Then
                    oCommand.ExecuteNonQuery()
                Else
                    ' The update runs only if cambio sees a difference from the snapshot and the
                    ' user confirms with OK. In both other cases the form still closes and
                    ' Productores is refreshed.
                    If cambio() = True Then
                        If MessageBox.Show("Desea guardar los cambios?", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                            oCommand.ExecuteNonQuery()
                        End If
                    End If
                End If
                ' Buscar is called before Show, so the Productores list already reflects the write
                ' when it reappears.
                connection.Close()
                Productores.Buscar()
                Productores.Show()
                Me.Hide()
            Else
                ' The same message is used for both types and both modes.
                MessageBox.Show("El DNI/RUC ya se encuentra registrado...")

            End If
        Catch ex As Exception
            ' The whole exception text is shown, including the stack, and the form stays open.
            MessageBox.Show(ex.ToString())

        End Try

    End Sub

    ''' <summary>
    ''' Index 1 needs the taller 103; every other tab uses the 78 set at load.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then
            TabControl1.Height = 103
        Else
            TabControl1.Height = 78
        End If
    End Sub
    Private Sub TextBoxDni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Char.IsDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub
    ''' <summary>
    ''' This handler and RadioButtonPj_CheckedChanged both read RadioButtonPn, so whichever of them
    ''' fires when the type changes, the result is the same.
    ''' </summary>
    Private Sub RadioButtonPn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPn.CheckedChanged
        Try
            If RadioButtonPn.Checked = True Then
                PanelPn.Visible = True
                PanelPj.Visible = False
                TextBoxDomicilio.Enabled = True
                TextBoxTelefono.Enabled = True
                TextBoxCorreo.Enabled = True
            Else
                PanelPn.Visible = False
                PanelPj.Visible = True
                ' Domicilio, teléfono and correo are disabled only when the legal-representative
                ' view is active. Otherwise they keep their current Enabled state.
                If RadioButtonRl.Checked = True Then
                    TextBoxDomicilio.Enabled = False
                    TextBoxTelefono.Enabled = False
                    TextBoxCorreo.Enabled = False
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Although this handles RadioButtonRs, it branches on RadioButtonRl. It shows one of the two
    ''' overlapping panels and turns the contact fields off for the legal-representative view and
    ''' back on for the business-name view.
    ''' </summary>
    Private Sub RadioButtonRs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRs.CheckedChanged
        Try
            If RadioButtonRl.Checked = True Then

                ' The bounds are reset to design values before scaling, so the panel's own size
                ' comes out as 222×62 times the factor, not multiplied again on every toggle.
                PanelRlegal.Top = 31
                PanelRlegal.Left = 1
                PanelRlegal.Width = 222
                PanelRlegal.Height = 62
                PanelRlegal.Visible = True
                PanelRlegal.Scale(resolucion)
                For iControles = 0 To PanelRlegal.Controls.Count - 1
                    PanelRlegal.Controls.Item(iControles).Scale(resolucion2)
                Next
                TextBoxDomicilio.Enabled = False
                TextBoxTelefono.Enabled = False
                TextBoxCorreo.Enabled = False
                PanelRsocial.Visible = False
            Else

                PanelRsocial.Top = 31
                PanelRsocial.Left = 1
                PanelRsocial.Width = 222
                PanelRsocial.Height = 62
                PanelRsocial.Visible = True
                PanelRsocial.Scale(resolucion)
                For iControles = 0 To PanelRsocial.Controls.Count - 1
                    PanelRsocial.Controls.Item(iControles).Scale(resolucion2)
                Next
                TextBoxDomicilio.Enabled = True
                TextBoxTelefono.Enabled = True
                TextBoxCorreo.Enabled = True
                PanelRlegal.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same logic as RadioButtonPn_CheckedChanged, so the panels end in the same state whichever
    ''' button raises the event.
    ''' </summary>
    Private Sub RadioButtonPj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPj.CheckedChanged
        Try
            If RadioButtonPn.Checked = True Then
                PanelPn.Visible = True
                PanelPj.Visible = False
                TextBoxDomicilio.Enabled = True
                TextBoxTelefono.Enabled = True
                TextBoxCorreo.Enabled = True
            Else
                PanelPn.Visible = False
                PanelPj.Visible = True
                If RadioButtonRl.Checked = True Then
                    TextBoxDomicilio.Enabled = False
                    TextBoxTelefono.Enabled = False
                    TextBoxCorreo.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The handler actually wired to TextBoxDni accepts digits and control keys only, which
    ''' together with MaxLength 8 leads toward the 8-digit rule.
    ''' </summary>
    Private Sub TextBoxDni_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDni.KeyPress
        If (Char.IsDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' Digits and control keys only; the exact 11-character length is checked on save, not while
    ''' typing.
    ''' </summary>
    Private Sub TextBoxRuc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxRuc.KeyPress
        If (Char.IsDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub
    ''' <summary>
    ''' Must be called after the fields are loaded for editing and before the user saves. Otherwise
    ''' cambio compares against an old snapshot, or against Nothing, which VB compares equal to "".
    ''' </summary>
    Public Sub controlCambios()
        cadenaCambios = TextBoxCodigo.Text & TextBoxApaterno.Text & TextBoxAmaterno.Text & _
                        TextBoxNombres.Text & TextBoxDni.Text & TextBoxAprl.Text & _
                        TextBoxAmrl.Text & TextBoxNnrl.Text & TextBoxRsocial.Text & _
                        TextBoxRuc.Text & TextBoxDomicilio.Text & TextBoxTelefono.Text & _
                        TextBoxCorreo.Text & TextBoxAsesor.Text & TextBoxFax.Text
    End Sub
    ''' <summary>
    ''' Only the fields concatenated in controlCambios count as a change. The parts are joined with
    ''' no separator, so "AB"+"C" compares equal to "A"+"BC".
    ''' </summary>
    Public Function cambio() As Boolean
        ' Rebuilds the same concatenation in the same field order as controlCambios; any field
        ' added to one must be added to the other at the same position.
        If cadenaCambios = TextBoxCodigo.Text & TextBoxApaterno.Text & TextBoxAmaterno.Text & _
                        TextBoxNombres.Text & TextBoxDni.Text & TextBoxAprl.Text & _
                        TextBoxAmrl.Text & TextBoxNnrl.Text & TextBoxRsocial.Text & _
                        TextBoxRuc.Text & TextBoxDomicilio.Text & TextBoxTelefono.Text & _
                        TextBoxCorreo.Text & TextBoxAsesor.Text & TextBoxFax.Text Then
            cambio = False
        Else
            cambio = True
        End If
    End Function
End Class
