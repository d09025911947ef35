' Reads an article's sale price for a given rate from the ERP database named by Gestion, using the
' size/colour price table or the plain price table.
Imports System.Data.SqlClient


Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    Public Overloads Function geterp_getPVP(ByVal articulo As String, ByVal tarifa As String, ByVal ArticuloPrecioTallaColor As Boolean) As SqlDataReader
        If (ArticuloPrecioTallaColor) Then
            ' Takes the highest size/colour price and gives 0 if the article has none for this
            ' rate; an unknown article returns no row.
            Return getERPdata("select coalesce(max(t3.pvp),0) as pvp from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & Replace(tarifa, "'", "''") & "' where t1.codigo='" & Replace(articulo, "'", "''") & "' group by t1.codigo", 0)
        Else
            ' Returns no row when the article has no price for this rate.
            Return getERPdata("select t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.tarifa='" & Replace(tarifa, "'", "''") & "'", 0)
        End If

    End Function


End Class
