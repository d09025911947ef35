' Web stand-in: the Infortisa price-list URL, the setting Infortisa_rutaFichero
' (http://shop.example/webservice/import/tarifas.csv in My.Settings, tienda.example in the_amazon
' settings), for the module ErpToAmazon (CarregarDadesdelFitxerInfortisa). Serves
' data/infortisa/tarifas.csv as it is; the column layout is in README.md.

Public Module ServidorInfortisa
    Public Function Atender(p As Peticion) As Respuesta
        If p.Ruta.ToLowerInvariant() <> "/webservice/import/tarifas.csv" Then Return Respuesta.NoEncontrado(p)
        Dim fichero = Path.Combine(Program.DatosDir, "infortisa", "tarifas.csv")
        If Not File.Exists(fichero) Then Return Respuesta.NoEncontrado(p)
        Dim r = Respuesta.Bytes(200, "text/csv; charset=utf-8", File.ReadAllBytes(fichero))
        r.AnadirCabecera("Last-Modified", File.GetLastWriteTimeUtc(fichero).ToString("r"))
        Return r
    End Function
End Module
