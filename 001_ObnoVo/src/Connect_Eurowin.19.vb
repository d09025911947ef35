' Reads stock and delivery-note data from the ERP databases, using configuration values to shape
' the SQL. The stock query sums units per article, size and colour in the Comunes database, and
' the delivery-note query joins each note to its client's email in the Gestion database.
Imports System.ServiceProcess
Imports System.Data.SqlClient
Imports Newtonsoft.Json


Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    Public Function getStockLotesUbica() As SqlDataReader

        Dim reader As SqlDataReader

        ' If AlmacenTienda is "##", every warehouse not listed in AlmacenesExcluir is counted, and
        ' an empty list becomes '' so NOT IN stays valid. Otherwise only the configured warehouse
        ' is counted, with single quotes doubled.
        reader = getERPdata("select articulo,talla,color,sum(unidades) as stock from " + Comunes + ".[dbo].[EW-Prestashop_StockLotesUbica] where " &
                            IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString() = "##",
                                " almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) & ") ",
                                " almacen='" + RecuperarValoresConfiguracion("AlmacenTienda", False).ToString().Replace("'", "''") + "' ") &
                            " group by articulo,talla,color", 0)

        Return reader

    End Function

    Public Function getPedidosFactura() As SqlDataAdapter
        ' The logged SQL text repeats the adapter's query, so both must be edited together.
        myLog("info sql:  SELECT letra, [pedido],[numero],[fecha] ,[cliente] ,[presup] ,[factura], [email] " +
            " FROM [" + Gestion + "].[dbo].[c_albven] " +
            "INNER JOIN [" + Gestion + "].[dbo].[clientes] on [clientes].[codigo] = [c_albven].[cliente] ", True, True)
        Return New SqlDataAdapter("SELECT letra, [pedido],[numero],[fecha] ,[cliente] ,[presup] ,[factura], [email] " +
            " FROM [" + Gestion + "].[dbo].[c_albven] " +
            "INNER JOIN [" + Gestion + "].[dbo].[clientes] on [clientes].[codigo] = [c_albven].[cliente] ", getConexioLliure(0))

    End Function


End Class
