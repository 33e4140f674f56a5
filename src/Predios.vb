Imports System.Data.SqlServerCe

''' <summary>
''' The plots of the producer that Productores.IrPredios loads. ButtonModulo (Cultivos) opens the
''' crops of the selected plot in BaseCultivos.
''' </summary>
Public Class Predios
    Dim coneccionPDA As String = Login.PDAConeccion

    Private Sub ButtonModulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModulo.Click
        irCultivos()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Productores.Show()
        Me.Hide()
    End Sub

    ''' <summary>Fills BaseCultivos with the selected plot and its crops for the Login sede.</summary>
    Public Sub irCultivos()
        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccione un Predio")
            Exit Sub
        End If
        BaseCultivos.TextBoxProductor.Text = TextBoxNomPro.Text
        BaseCultivos.TextBoxPredio.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 1))
        BaseCultivos.CODPROD.Text = TextBoxCodPro.Text
        BaseCultivos.CODPRED.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))
        BaseCultivos.areaPredio.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 2).ToString
        ' Column 0 is the item number, the key that BaseCultivos edits and deletes by.
        Dim cultivos As DataTable = Tabla(coneccionPDA, "SELECT d.ITEM_PRED_MOS AS Item, c.NOMB_CULT_CUL AS Cultivo, d.AREA_CULT_MOS AS Area FROM DETALLE_PREDIO d LEFT JOIN CULTIVOS c ON c.CODI_CULT_CUL = d.CODI_CULT_CUL " & _
            "WHERE d.CODI_SEDE_SED = @sede AND d.CODI_PROD_MOS = @prod AND d.CODI_PRED_MOS = @pred ORDER BY d.ITEM_PRED_MOS", _
            New SqlCeParameter("@sede", Login.ComboBoxSede.Text.Substring(0, 3)), New SqlCeParameter("@prod", TextBoxCodPro.Text), New SqlCeParameter("@pred", BaseCultivos.CODPRED.Text))
        BaseCultivos.DataGrid1.DataSource = cultivos
        BaseCultivos.Show()
        Me.Hide()
    End Sub
End Class
