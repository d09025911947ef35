' Stand-in for Microsoft.VisualBasic's Dir (FileSystem.Dir), the one overload ObnoVo calls: a path and
' optional attributes, returning the first name found or "". Mono's Dir returns "" for a one-level path
' from the root written with a backslash (Dir("\imagenes", vbDirectory) although /imagenes exists), so
' the program's "If Dir(p, vbDirectory) = "" Then MkDir(p)" threw on an existing folder. ObnoVo.vbproj
' compiles this module into the program's namespace, where the callers' name lookup finds it before
' the project import Microsoft.VisualBasic; it hands the path on to the run-time's Dir with this
' system's separator in place of the backslash.
Friend Module DirStandIn
    Function Dir(PathName As String, Optional Attributes As FileAttribute = FileAttribute.Normal) As String
        Return Global.Microsoft.VisualBasic.FileSystem.Dir(PathName.Replace("\"c, IO.Path.DirectorySeparatorChar), Attributes)
    End Function
End Module
