Imports System.IO

Partial Public Module Module_CommonFunctions

    ''' <summary>
    ''' Writes every row of TablaGrupos where leerConfiguracionGrupos reads it back: to the registry
    ''' (HKCU\Software\EW-PrestaShop) as the values "column" &amp; group, or to myDir\grupos.xml as
    ''' root/Grupos/Grupo/column, one Grupo per row. The passwords go in plain text, as the reader
    ''' takes them. The active group and shop go to the registry in both modes, where Inicio reads
    ''' them.
    ''' </summary>
    Public Sub GuardarConfiguracionGrupos(Optional ByVal tipo = "registry")
        If tipo = "registry" Then
            Dim clave As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\EW-PrestaShop")
            For X = 0 To TablaGrupos.Rows.Count - 1
                For Y = 0 To TablaGrupos.Columns.Count - 1
                    clave.SetValue(TablaGrupos.Columns.Item(Y).ColumnName & X, TablaGrupos.Rows(X)(Y).ToString)
                Next
            Next
        Else
            Dim myXMLdocument As New Xml.XmlDocument()
            Dim myGruposNode As Xml.XmlElement = myXMLdocument.CreateElement("Grupos")
            myXMLdocument.AppendChild(myXMLdocument.CreateElement("root")).AppendChild(myGruposNode)
            For X = 0 To TablaGrupos.Rows.Count - 1
                Dim myGrupoNode As Xml.XmlElement = myGruposNode.AppendChild(myXMLdocument.CreateElement("Grupo"))
                For Y = 0 To TablaGrupos.Columns.Count - 1
                    myGrupoNode.AppendChild(myXMLdocument.CreateElement(TablaGrupos.Columns.Item(Y).ColumnName)).InnerText = TablaGrupos.Rows(X)(Y).ToString
                Next
            Next
            If Not Directory.Exists(myDir) Then Directory.CreateDirectory(myDir)
            myXMLdocument.Save(myDir & "\grupos.xml")
        End If
        GuardarGrupoYTiendaActivos()
    End Sub

    ''' <summary>The group and shop Inicio selects at the next start.</summary>
    Public Sub GuardarGrupoYTiendaActivos()
        Dim clave As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\EW-PrestaShop")
        clave.SetValue("grupoactual", GrupoActual)
        clave.SetValue("tienda_activa", Tienda_activa)
        clave.Flush()
    End Sub

End Module
