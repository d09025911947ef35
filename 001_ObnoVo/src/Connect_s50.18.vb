' Builds the SQL for two ERP reads. One totals stock units per article, size and colour, filtered
' by warehouse settings from configuration. The other reads delivery notes joined to their
' customers, adding a configured invoice prefix. Database names come from Comunes and Gestion, and
' the inherited helpers run the queries.
Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    Public Function getStockLotesUbica() As SqlDataReader
        ' If AlmacenTienda is "##", every warehouse not listed in AlmacenesExcluir is summed, and
        ' an empty list becomes '' so NOT IN stays valid. Otherwise only that one warehouse is
        ' summed, with its quotes doubled.
        Return getERPdata("select articulo,talla,color,sum(unidades) as stock from [" & Comunes & "].[dbo].[EW-Prestashop_StockLotesUbica] where " & IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##",
                                                                                                                                                        " almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ",
                                                                                                                                                        " almacen='" & Replace(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString, "'", "''") & "' ") & " group by articulo,talla,color", 0)
    End Function
    Public Function getPedidosFactura() As System.Data.SqlClient.SqlDataAdapter
        ' This logs the same SQL the adapter below uses, so change both together. With prefix F
        ' and factura "A 12", the column reads "FA12".
        myLog("info sql: " & String.Format("SELECT letra, [pedido],[numero],[fecha] ,[c_albven].[cliente] ,[presup] ,'{0}'+REPLACE([factura],' ','')as [factura] ,[email]  FROM [", Replace(Convert.ToString(RecuperarValoresConfiguracion("PrefijoFactura", False)), "'", "''")) & Gestion & "].[dbo].[c_albven] INNER JOIN [" & Gestion & "].[dbo].[clientes] on [clientes].[codigo] = [c_albven].[cliente]", True, True)

        Return New SqlClient.SqlDataAdapter(String.Format("SELECT letra, [pedido],[numero],[fecha] ,[c_albven].[cliente] ,[presup] ,'{0}'+REPLACE([factura],' ','')as [factura] ,[email]  FROM [", Replace(Convert.ToString(RecuperarValoresConfiguracion("PrefijoFactura", False)), "'", "''")) & Gestion & "].[dbo].[c_albven] INNER JOIN [" & Gestion & "].[dbo].[clientes] on [clientes].[codigo] = [c_albven].[cliente]", getConexioLliure(0))

    End Function


End Class
