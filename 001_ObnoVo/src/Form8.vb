''' <summary>
''' Fills TextBox1 once, when the form loads, with fixed Spanish help text for the article import:
''' the row rules, the spreadsheet columns A to AD each paired with the field it feeds, and notes on
''' decimals, default values and options.
''' </summary>
Public Class Form8

    ' Help for "Importar" (Form1.Button89_Click): the column each value is read from and the
    ' ERP field it is written to, in the order of the getERP_importarDatos/importardatos2 calls.
    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each array element becomes one line, and the empty strings become blank lines between
        ' sections; single column letters carry two spaces and double letters one, so the
        ' descriptions line up in a fixed-width font. The list is literal text, so any change to
        ' the import's column order must be copied here by hand.
        TextBox1.Text = String.Join(vbCrLf, New String() {
            "Una fila por artículo, desde la fila 1 (desde la 2 con ""Contiene títulos de los campos"").",
            "La lectura termina en la primera fila con la columna A vacía.",
            "",
            "A  Código del artículo (obligatorio; si existe se actualiza, si no se crea)",
            "B  Definición (nombre)",
            "C  Tipo de IVA",
            "D  Código de barras",
            "E  Proveedor",
            "F  Referencia del proveedor",
            "G  Precio de compra",
            "H  Dto. 1 de compra",
            "I  Dto. 2 de compra",
            "J  Dto. 3 de compra",
            "K  Último coste",
            "L  Marca (nombre)",
            "M  Familia (nombre)",
            "N  Subfamilia (nombre)",
            "O  Observación corta",
            "P  Observación larga (HTML)",
            "Q  Ruta de la imagen",
            "R  PVP",
            "S  Tarifa",
            "T  Ubicación",
            "U  Fecha de baja (dd/mm/aaaa)",
            "V  Fecha del stock (dd/mm/aaaa)",
            "W  Almacén",
            "X  Unidades de stock",
            "Y  Ampliación de la definición",
            "Z  Fecha de alta (dd/mm/aaaa)",
            "AA Característica (nombre)",
            "AB Metatítulo",
            "AC MetaDescription",
            "AD MetaKeywords",
            "",
            "Los valores numéricos usan el punto como separador decimal.",
            "Si falta la familia, el tipo de IVA, la tarifa, el proveedor o el almacén se usan los elegidos en la pantalla.",
            "Con ""Crear familia, subfamilia, marca"" se dan de alta las que no existan (y las características).",
            "Con ""Validar ruta de la imagen"" un artículo nuevo se crea sin imagen si el archivo no existe.",
            "En los artículos que ya existen solo se actualizan los datos marcados en la ventana que se abre al pulsar Importar."
        })
        ' Puts the caret before the first character, at the top of the help.
        TextBox1.SelectionStart = 0
    End Sub

End Class
