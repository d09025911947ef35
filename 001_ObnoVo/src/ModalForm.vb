''' <summary>
''' Lets the user replace a customer's ERP code in the online shop: Accept passes the customer,
''' current code and new code to myeShop.updateCodigoEW, and on success stores the new code in
''' newCode and closes the form. Callers read newCode after the form closes.
''' </summary>
Public Class ModalForm

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        'cancelar
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        ' Empty or whitespace-only input does nothing and leaves the form open.
        If Not String.IsNullOrEmpty(txtNuevoCodigoERP.Text) And Not String.IsNullOrWhiteSpace(txtNuevoCodigoERP.Text) Then
            myLog("actualizar codigoERP del ecommerce por el nuevo", True, True)

            If myeShop.updateCodigoEW(txtCliente.Text, txtCodigoERP.Text, txtNuevoCodigoERP.Text) Then

                Dim myResult As DialogResult = MessageBox.Show("Valor  actualizado", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If myResult = DialogResult.OK Then
                    __newCode = txtNuevoCodigoERP.Text
                    Me.Close()
                End If

            Else
                ' On failure the form stays open and newCode is not set, so the user can retry.
                MessageBox.Show("Valor no actualizado", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If
    End Sub

    Private __newCode As String

    Public Property newCode() As String
        Get
            Return __newCode
        End Get
        Set(ByVal value As String)
            __newCode = value
        End Set
    End Property
End Class
