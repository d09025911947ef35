Public Class Form_ParametrosAvanzados

    ' Every setting of the active shop, grouped by the Category of its property.
    Private Sub Form_ParametrosAvanzados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PropertyGrid1.SelectedObject = Parametres
    End Sub

    ''' <summary>
    ''' A changed setting is copied onto its Form1 control (SetProperty) and saved under the
    ''' property's name, the key GrabarEstadoConfiguracion uses for it.
    ''' </summary>
    Private Sub PropertyGrid1_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Dim nombre As String = e.ChangedItem.PropertyDescriptor.Name
        Dim valor As String = Convert.ToString(e.ChangedItem.Value)
        Parametres.SetProperty(nombre, valor)
        If GuardarConfiguraciones(nombre, valor) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        End If
    End Sub

End Class
