Imports System.Data.SqlClient

''' <summary>
''' La conexion de ExecSQL (Module_CommonFunctions.4.vb) con la base de datos del enlace Sage 200 -
''' Prestashop: la abre ExecSQL la primera vez, con la cadena de conexion de la configuracion
''' S200_SQLconnectionString.
''' </summary>
Public Module Module_common_S200_Prestashop
    Public my_MSSqlConnection As SqlConnection

    Public ReadOnly Property ConnectionString As String
        Get
            Return My.Settings.S200_SQLconnectionString
        End Get
    End Property
End Module
