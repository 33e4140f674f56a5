' Lists the crops of one property in DataGrid1 and lets the user add, edit or delete them in the
' local SQL Server CE database. Add and edit both fill the Pred_Culti form through editarCultivo,
' then show that form and hide this one. Delete runs a parameterized DELETE and then asks Predios
' to reload the crop list. The property and producer codes come from CODPRED and CODPROD, which
' must already hold values when a button is pressed.
Imports System.Data.SqlServerCe
Public Class BaseCultivos
    ''' <summary>
    ''' Connection strings are copied from Login when the form is created; only PDAConeccion is used
    ''' here.
    ''' </summary>
    Dim PDAConeccion As String = Login.PDAConeccion
    Dim PDAConeccion2 As String = Login.PDAConeccion2

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Predios.Show()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Copies the producer and property names and codes into Pred_Culti. itemf gets the
    ''' first-column value of the selected row, or "0" when FilaActual returns -1 because no row is
    ''' selected.
    ''' </summary>
    Sub editarCultivo()
        Pred_Culti.LblProductor.Text = TextBoxProductor.Text
        Pred_Culti.LabelPredio.Text = TextBoxPredio.Text
        Pred_Culti.codPredio.Text = CODPRED.Text
        Pred_Culti.codproductor.Text = CODPROD.Text

        If FilaActual(DataGrid1) = -1 Then
            Pred_Culti.itemf.Text = "0"
        Else
            Pred_Culti.itemf.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        editarCultivo()
        Pred_Culti.Show()
        ' CargarDatos runs after Show, with the fields that editarCultivo set already in place.
        Pred_Culti.CargarDatos()
        Me.Hide()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccionar un Cultivo")
        Else
            editarCultivo()
            Pred_Culti.Show()
            Pred_Culti.Text = "Edit. Cultivo"
            Pred_Culti.CargarDatos()
            ' Unlike adding, editing also calls Pred_Culti.editarCultivo, after CargarDatos, with
            ' itemf holding the selected row's item.
            Pred_Culti.editarCultivo()
            Me.Hide()
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If FilaActual(DataGrid1) = -1 Then
            MessageBox.Show("Seleccione un Cultivo")
            Return
        End If
        Try
            Dim da As New SqlCeDataAdapter()
            Dim conn As New SqlCeConnection()
            Dim MyCMD As New SqlCeCommand()
            Dim DS As New DataSet
            conn.ConnectionString = PDAConeccion
            MyCMD.Connection = conn
            If MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " & vbCrLf & "¿DESEA CONTINUAR?", "?", _
            MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
                ' The PDA = '1' filter limits deletion to rows with that flag. A matching row
                ' without the flag is left untouched and ExecuteNonQuery returns 0.
                MyCMD.CommandText = "DELETE FROM DETALLE_PREDIO WHERE CODI_SEDE_SED = @sede AND CODI_PROD_MOS= @prod AND CODI_PRED_MOS=@pred AND ITEM_PRED_MOS= @item AND PDA= '1'"
                ' The sede is the first three characters of the combo text. Shorter text throws
                ' here, and the Catch reports the exception.
                MyCMD.Parameters.Add(New SqlCeParameter("@sede", Login.ComboBoxSede.Text.Substring(0, 3)))
                MyCMD.Parameters.Add(New SqlCeParameter("@prod", CODPROD.Text))
                MyCMD.Parameters.Add(New SqlCeParameter("@pred", CODPRED.Text))
                MyCMD.Parameters.Add(New SqlCeParameter("@item", DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)))
                conn.Open()
                ' ExecuteNonQuery returns the number of deleted rows. A count of 0 compares equal
                ' to False and triggers the message.
                If MyCMD.ExecuteNonQuery = False Then
                    MessageBox.Show("No se puede eliminar el Cultivo porque esta registrado en el servidor de ELLADEX...")
                End If
                conn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        ' Runs whether the delete succeeded, was cancelled or threw.
        Predios.irCultivos()
    End Sub

    Private Sub BaseCultivos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub
End Class
