' Web stand-in: the banner host (https://obnovo.example/banner.php, Form1.vb Load, shown in
' WebBrowser_obnovo). Answers banner.php with the small page in data/banner/banner.html.

Public Module ServidorBanner
    Public Function Atender(p As Peticion) As Respuesta
        Dim fichero = Path.Combine(Program.DatosDir, "banner", "banner.html")
        If p.Ruta <> "/banner.php" OrElse Not File.Exists(fichero) Then Return Respuesta.NoEncontrado(p)
        Return Respuesta.Bytes(200, "text/html; charset=utf-8", File.ReadAllBytes(fichero))
    End Function
End Module
