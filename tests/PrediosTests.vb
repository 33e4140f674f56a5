''' <summary>Predios and Cultivos: a producer's plots and their crops, from Productores.</summary>
Public Class PrediosTests

    ''' <summary>Registro de Productores, producer 10001, Predios.</summary>
    Friend Shared Sub AbrirPredios(Optional ByVal codigo As String = "10001")
        ' Unticks Nuevos so the search also covers server producers such as 10001, not only those
        ' made on the device. Codes 10001 and 90002 each match one row, so row 0 is the chosen
        ' producer and Button2 opens its Predios.
        Ingresar("Registro de Productores")
        F.Productores.CheckBoxNuevos.Checked = False
        F.Productores.TextBoxCodigo.Focus()
        F.Productores.TextBoxCodigo.Text = codigo
        F.Productores.Button3.PerformClick()
        F.Productores.DataGrid1.CurrentRowIndex = 0
        F.Productores.Button2.PerformClick()
    End Sub

    ''' <summary>Then plot P0001, Cultivos.</summary>
    Private Shared Sub AbrirCultivos()
        ' Row 0 of producer 10001's Predios is plot P0001, whose crops are MANGO and PALTA.
        AbrirPredios()
        F.Predios.DataGrid1.CurrentRowIndex = 0
        F.Predios.ButtonModulo.PerformClick()
    End Sub

    ''' <summary>
    ''' Column 1 of the Cultivos grid holds the crop names, e.g. MANGO and PALTA for P0001.
    ''' </summary>
    Private Shared Function Cultivos() As List(Of String)
        Return Columna(F.BaseCultivos.DataGrid1, 1)
    End Function

    <Fact>
    Public Sub Predios_lista_los_predios_del_productor_y_vuelve()
        Correr(Sub()
                   AbrirPredios()
                   Assert.True(F.Predios.Visible)
                   Assert.Equal("10001", F.Predios.TextBoxCodPro.Text)
                   Assert.Equal("QUISPE MAMANI JUAN", F.Predios.TextBoxNomPro.Text)
                   Assert.Equal({"P0001", "P0002"}, Columna(F.Predios.DataGrid1))
                   F.Predios.MenuItem1.PerformClick()
                   Assert.True(F.Productores.Visible)
                   Assert.False(F.Predios.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Cultivos_lista_los_cultivos_del_predio_y_sin_predio_avisa()
        Correr(Sub()
                   AbrirCultivos()
                   Assert.True(F.BaseCultivos.Visible)
                   Assert.Equal({"FUNDO EL SOL", "P0001", "10001"}, {F.BaseCultivos.TextBoxPredio.Text, F.BaseCultivos.CODPRED.Text, F.BaseCultivos.CODPROD.Text})
                   Assert.Equal({"MANGO", "PALTA"}, Cultivos())
                   ' Steps back to Productores and opens producer 10002, whose Predios has no row
                   ' to choose, so ButtonModulo refuses with one box and Predios stays up.
                   F.BaseCultivos.MenuItem2.PerformClick()
                   F.Predios.MenuItem1.PerformClick()
                   F.Productores.TextBoxCodigo.Text = "10002"
                   F.Productores.Button3.PerformClick()
                   F.Productores.DataGrid1.CurrentRowIndex = 0
                   F.Productores.Button2.PerformClick()
                   F.Predios.ButtonModulo.PerformClick()
                   Assert.Equal("Seleccione un Predio", Mensajes.Single())
                   Assert.True(F.Predios.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Of the four crops offered, index 2 is UVA with code 03. The new row takes item 3, after
    ''' P0001's items 1 and 2, and is stamped with PDA 1 and sede 001.
    ''' </summary>
    <Fact>
    Public Sub Nuevo_cultivo_toma_el_siguiente_item()
        Correr(Sub()
                   AbrirCultivos()
                   Pulsar(F.BaseCultivos, "Button1")
                   Assert.Equal(4, F.Pred_Culti.CbxCultivo.Items.Count)
                   F.Pred_Culti.CbxCultivo.SelectedIndex = 2
                   F.Pred_Culti.TxbArea.Text = "0.75"
                   F.Pred_Culti.MenuItem1.PerformClick()
                   Assert.True(F.BaseCultivos.Visible)
                   Assert.Equal({"MANGO", "PALTA", "UVA"}, Cultivos())
                   Dim fila As DataRow = Leer("SELECT ITEM_PRED_MOS, CODI_CULT_CUL, AREA_CULT_MOS, PDA, CODI_SEDE_SED FROM DETALLE_PREDIO WHERE CODI_CULT_CUL = '03'").Rows(0)
                   ' The area is formatted with the invariant culture, so 0.75 compares the same
                   ' under any regional decimal separator.
                   Assert.Equal({"3", "03", "0.75", "1", "001"}, {fila(0).ToString, fila(1), CDbl(fila(2)).ToString(Globalization.CultureInfo.InvariantCulture), fila(3), fila(4)})
               End Sub)
    End Sub

    ''' <summary>
    ''' Plot P0003 of producer 90002 starts with no crops, so the first one saved takes item 1 and
    ''' no box appears.
    ''' </summary>
    <Fact>
    Public Sub Primer_cultivo_de_un_predio_sin_cultivos()
        Correr(Sub()
                   AbrirPredios("90002")
                   F.Predios.DataGrid1.CurrentRowIndex = 0
                   F.Predios.ButtonModulo.PerformClick()
                   Assert.Empty(Cultivos())
                   Pulsar(F.BaseCultivos, "Button1")
                   Assert.Equal("Nuevo Cultivo", F.Pred_Culti.Text)
                   F.Pred_Culti.CbxCultivo.SelectedIndex = 0
                   F.Pred_Culti.TxbArea.Text = "1.2"
                   F.Pred_Culti.MenuItem1.PerformClick()
                   Assert.Equal({"MANGO"}, Cultivos())
                   Assert.Equal("1", Leer("SELECT ITEM_PRED_MOS FROM DETALLE_PREDIO WHERE CODI_PRED_MOS = 'P0003'").Rows(0)(0).ToString)
                   Assert.Empty(Mensajes)
               End Sub)
    End Sub

    ''' <summary>
    ''' Saving with neither crop nor area gives one box listing both faults and keeps the form open.
    ''' DETALLE_PREDIO stays at its two sample rows, the crops of P0001.
    ''' </summary>
    <Fact>
    Public Sub Un_cultivo_sin_cultivo_ni_area_no_se_graba()
        Correr(Sub()
                   AbrirCultivos()
                   Pulsar(F.BaseCultivos, "Button1")
                   F.Pred_Culti.MenuItem1.PerformClick()
                   Assert.Equal("* Seleccione un Cultivo." & vbCrLf & "* Escriba el Area del Cultivo." & vbCrLf, Mensajes.Single())
                   Assert.True(F.Pred_Culti.Visible)
                   Assert.Equal(2, Leer("SELECT COUNT(*) FROM DETALLE_PREDIO").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Editar_cultivo_guarda_el_cambio()
        Correr(Sub()
                   AbrirCultivos()
                   F.BaseCultivos.DataGrid1.CurrentRowIndex = 1
                   Pulsar(F.BaseCultivos, "Button2")
                   Assert.Equal("Edit. Cultivo", F.Pred_Culti.Text)
                   ' The combo text starts with the crop name followed by a space, so only the
                   ' first word is compared.
                   Assert.Equal("PALTA", F.Pred_Culti.CbxCultivo.Text.Split(" "c)(0))
                   Assert.Equal("1.5", F.Pred_Culti.TxbArea.Text)
                   ' Index 3 is CITRICOS; the edited row keeps item 2 and takes PALTA's place in
                   ' the list.
                   F.Pred_Culti.CbxCultivo.SelectedIndex = 3
                   F.Pred_Culti.TxbArea.Text = "2"
                   F.Pred_Culti.MenuItem1.PerformClick()
                   Assert.Equal({"MANGO", "CITRICOS"}, Cultivos())
                   Assert.Equal(2.0, CDbl(Leer("SELECT AREA_CULT_MOS FROM DETALLE_PREDIO WHERE ITEM_PRED_MOS = 2").Rows(0)(0)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Any confirmation box is answered OK by Contestar, so PALTA at row 1 is removed. MANGO is
    ''' then refused as a server crop and stays, leaving one row.
    ''' </summary>
    <Fact>
    Public Sub Borrar_cultivo_solo_quita_los_del_equipo()
        Correr(Sub()
                   AbrirCultivos()
                   F.BaseCultivos.DataGrid1.CurrentRowIndex = 1
                   Pulsar(F.BaseCultivos, "Button3")
                   Assert.Equal({"MANGO"}, Cultivos())
                   F.BaseCultivos.DataGrid1.CurrentRowIndex = 0
                   Pulsar(F.BaseCultivos, "Button3")
                   Assert.Equal({"MANGO"}, Cultivos())
                   Assert.Equal("No se puede eliminar el Cultivo porque esta registrado en el servidor de ELLADEX...", Mensajes.Last())
               End Sub)
    End Sub
End Class
