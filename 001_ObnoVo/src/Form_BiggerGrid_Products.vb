Public Class Form_BiggerGrid_Products
    Private Sub Form_BiggerGrid_Products_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Binds ErpToAmazon's binding source, so the grid shares its current row and position.
        ErpToAmazon.bindingSource_products.DataSource = ErpToAmazon.table_products
        DataGridView_productsZoom.AutoGenerateColumns = True
        DataGridView_productsZoom.DataSource = ErpToAmazon.bindingSource_products
    End Sub
End Class
