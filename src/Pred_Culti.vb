Imports System.Data.SqlServerCe

''' <summary>
''' One crop of a plot, for BaseCultivos: CargarDatos prepares a new crop, editarCultivo loads the
''' crop of item itemf.
''' </summary>
Public Class Pred_Culti
    Dim coneccionPDA As String = Login.PDAConeccion
    ''' <summary>
    ''' True after CargarDatos and False after editarCultivo; Grabar uses it to choose between the
    ''' insert and the update.
    ''' </summary>
    Dim nuevo As Boolean

    Public Sub CargarDatos()
        nuevo = True
        Me.Text = "Nuevo Cultivo"
        LlenarCombo(CbxCultivo, Tabla(coneccionPDA, "SELECT CODI_CULT_CUL, NOMB_CULT_CUL FROM CULTIVOS"))
        TxbArea.Text = ""
    End Sub

    Public Sub editarCultivo()
        ' CbxCultivo must already hold the crops from CargarDatos, since SeleccionarCodigo only
        ' picks among existing items; itemf must already name the item.
        Dim fila As DataRow = Tabla(coneccionPDA, "SELECT CODI_CULT_CUL, AREA_CULT_MOS FROM DETALLE_PREDIO WHERE CODI_SEDE_SED = @sede AND CODI_PROD_MOS = @prod AND CODI_PRED_MOS = @pred AND ITEM_PRED_MOS = @item", Claves(True)).Rows(0)
        SeleccionarCodigo(CbxCultivo, fila(0).ToString)
        TxbArea.Text = fila(1).ToString
        nuevo = False
        Me.Text = "Edit. Cultivo"
    End Sub

    ''' <summary>
    ''' Builds the plot's key from the first three characters of the Login sede and the producer and
    ''' plot codes on the form; the item is added as a number only when one crop is meant.
    ''' </summary>
    Private Function Claves(ByVal conItem As Boolean) As SqlCeParameter()
        Dim valores As New List(Of SqlCeParameter)
        valores.Add(New SqlCeParameter("@sede", Login.ComboBoxSede.Text.Substring(0, 3)))
        valores.Add(New SqlCeParameter("@prod", codproductor.Text))
        valores.Add(New SqlCeParameter("@pred", codPredio.Text))
        If conItem Then valores.Add(New SqlCeParameter("@item", Val(itemf.Text)))
        Return valores.ToArray()
    End Function

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim mensaje As String = ""
        If CbxCultivo.SelectedIndex = -1 Then mensaje = mensaje & "* Seleccione un Cultivo." & vbCrLf
        ' IsNumeric must pass before CDbl runs below, so an empty or non-numeric area never
        ' reaches the conversion.
        If Not IsNumeric(TxbArea.Text) Then mensaje = mensaje & "* Escriba el Area del Cultivo." & vbCrLf
        If mensaje.Length > 0 Then
            MessageBox.Show(mensaje)
            Exit Sub
        End If
        If nuevo Then
            ' The item number follows the highest one of the plot.
            Dim ultimo As DataTable = Tabla(coneccionPDA, "SELECT MAX(ITEM_PRED_MOS) FROM DETALLE_PREDIO WHERE CODI_SEDE_SED = @sede AND CODI_PROD_MOS = @prod AND CODI_PRED_MOS = @pred", Claves(False))
            ' The new item is written to itemf before Claves(True) reads it, so the insert uses
            ' it. A plot with items 1 to 3 gets 4; a plot with none gets 1 (MAX is null, its text
            ' empty, Val 0).
            itemf.Text = (Val(ultimo.Rows(0)(0).ToString) + 1).ToString
        End If
        Dim valores As New List(Of SqlCeParameter)(Claves(True))
        valores.Add(New SqlCeParameter("@cultivo", CodigoDe(CbxCultivo)))
        valores.Add(New SqlCeParameter("@area", CDbl(TxbArea.Text)))
        ' Grabar shows any failure and returns False, which leaves the form open; only a
        ' successful save returns to the crops.
        If Grabar(coneccionPDA, nuevo, "INSERT INTO DETALLE_PREDIO(CODI_SEDE_SED, CODI_PROD_MOS, CODI_PRED_MOS, ITEM_PRED_MOS, CODI_CULT_CUL, AREA_CULT_MOS, PDA) " & _
                "VALUES(@sede, @prod, @pred, @item, @cultivo, @area, '1')", _
                "UPDATE DETALLE_PREDIO SET CODI_CULT_CUL = @cultivo, AREA_CULT_MOS = @area WHERE CODI_SEDE_SED = @sede AND CODI_PROD_MOS = @prod AND CODI_PRED_MOS = @pred AND ITEM_PRED_MOS = @item", valores) Then Salir()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Salir()
    End Sub

    Private Sub Salir()
        ' irCultivos reloads the plot's crops from the database, so the saved change shows in
        ' BaseCultivos.
        Predios.irCultivos()
        Me.Hide()
    End Sub
End Class
