Imports System.ComponentModel

''' <summary>
''' The watermark design that MarcaAgua keeps with the shop's settings (MarcaAgua* keys): as every
''' setting, a property, so that reading the configuration finds where to put it.
''' </summary>
Partial Public Class ConfiguracioParametres
    <Category("MarcaAgua"), Description("Texto de la marca de agua de las imagenes")> Public Property MarcaAguaTexto As String
    <Category("MarcaAgua"), Description("Fuente del texto de la marca de agua")> Public Property MarcaAguaFuente As String
    <Category("MarcaAgua"), Description("Color del texto de la marca de agua (ARGB)")> Public Property MarcaAguaColor As String
    <Category("MarcaAgua"), Description("Imagen de la marca de agua")> Public Property MarcaAguaImagen As String
    <Category("MarcaAgua"), Description("Disposicion de la marca de agua: texto;x;y;imagen;x;y;ancho;alto")> Public Property MarcaAguaDisposicion As String
End Class
