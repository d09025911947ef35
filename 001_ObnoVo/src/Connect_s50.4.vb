Imports System.Data.SqlClient


Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    Function geterp_getPVP(articulo As String, tarifa As String, ArticuloPrecioTallaColor As Boolean) As SqlDataReader
        ' Doubling single quotes lets the values sit inside the quoted SQL literals.
        Dim articuloSql As String = Replace(articulo, "'", "''")
        Dim tarifaSql As String = Replace(tarifa, "'", "''")
        If ArticuloPrecioTallaColor Then
            ' Left join plus group by give one row per existing article: the highest matching
            ' pvpcol price, or 0 when the tarifa has none.
            Return getERPdata("select coalesce(max(t3.pvp),0) as pvp from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & tarifaSql & "' where t1.codigo='" & articuloSql & "' group by t1.codigo", 0)
        End If

        ' Without a match here, no row comes back.
        Return getERPdata("select t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & articuloSql & "' and t1.tarifa='" & tarifaSql & "'", 0)
    End Function
End Class
