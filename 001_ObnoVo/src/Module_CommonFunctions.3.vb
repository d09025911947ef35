' Runs configured cron tasks of five kinds: a MySQL statement, a web request, an ERP database
' process, an external program started without waiting, or one awaited until it exits. With
' Momento 0 only the row selected in the crons grid runs; other moments load the tasks stored for
' that moment and run them in table order. A MySQL connection is opened first when a type-0 task
' is present and closed at the end. An error in one task is logged and the next task still runs.
Imports MySql.Data.MySqlClient
Imports MetroFramework
Imports System.Deployment.Application
Imports System.Security.Cryptography
Imports ThoughtWorks
Imports System.Net.Http
Imports System.Runtime.Serialization.Formatters.Binary
Imports WinSCP
Imports MWS_WebClient
Imports System.Management
Imports ObnoVo.Connect_Prestashop17
Imports Newtonsoft.Json.JsonConvert
Imports Newtonsoft.Json
Imports System.ServiceProcess

Partial Public Module Module_CommonFunctions
  ''' <summary>
  ''' Shared shop connection object; the batch path sends its type-0 statements through it.
  ''' </summary>
  Public myeShop As Connect_Prestashop17

  Public Sub EjecutarCrons(Momento As Integer)
    'Momento 0 : Pulsado desde Opcion crones
    'Momento 1 : Antes de sincronizar articulos
    'Momento 2 : Antes de sincronizar pedidos
    Dim MyTablaTemporal As DataGridView
    Dim Dr As SqlClient.SqlDataReader
    Dim haycomandosMysql As Boolean = False
    Dim dg_CommandoMysql As DataGridView
    Dim Cn As MySqlConnection = Nothing

    ' Only Momento 0 needs the on-screen grid, because it reads the user's selection; other
    ' moments bind DtCrons to a new grid that is not shown and whose selection is never read.
    dg_CommandoMysql = If(Momento = 0, Form1.DataGridView16, New DataGridView)
    dg_CommandoMysql.DataSource = DtCrons
    MyTablaTemporal = dg_CommandoMysql

    If Momento = 0 Then
      'Comprobamos si hay alguna sentencia Mysql

      If MyTablaTemporal.SelectedRows.Count = 0 Then
        MsgBox("Selecciona una tarea Cron para poder ejecutarla")
        Exit Sub
      End If
      Dim fila As Integer = MyTablaTemporal.SelectedRows(0).Index
      ' The string is compared with the number 0, so VB converts it, and a type of "0" sets the
      ' flag.
      If MyTablaTemporal.Rows(fila).Cells("TipoCron").Value.ToString = 0 Then haycomandosMysql = True

    Else
      'Tenemos que mirar si hay comandos en MySqladresc
      Dr = myEU.getComandoCrons(Momento)
      ' One type-0 row among the commands for this moment is enough to require the MySQL
      ' connection.
      While (Dr.Read())
        If Dr("tipo").ToString = 0 Then haycomandosMysql = True
      End While
      ' The reader is closed before the ERP is queried again below.
      Dr.Close()
    End If

    Dim command = New MySqlCommand()

    If haycomandosMysql = True Then
      'Conectamos con Mysql
      Dim cadenaConexion As String = recuperarBBDDMysqlPrestashop(False)
      Cn = New MySqlConnection(cadenaConexion)
      command.Connection = Cn

      ' If the connection fails, the sub returns without running any task, including web, ERP and
      ' program tasks.
      Try
        Cn.Open()
      Catch ex As Exception
        ' The status label is only touched when a form is present.
        If modoConsola = False Then
          Form1.SyncStatusLabel.Text = "Error de conectando Mysql"
        End If
        Exit Sub
      End Try
    End If

    If Momento = 0 Then
      'Ejecutamos sólo la que han pedido (Boton de la columna en crons)
      Dim fila As Integer = MyTablaTemporal.SelectedRows(0).Index
      Dim tipoCron As String = MyTablaTemporal.Rows(fila).Cells("tipocron").Value.ToString
      If tipoCron = "0" Then
        Try
          ' Variables in the instruction are replaced first, then the statement runs on the
          ' connection opened above.
          command.CommandText = SustituirVariablesInstruccion(MyTablaTemporal.Rows(fila).Cells("instruccioncron").Value.ToString)
          command.ExecuteNonQuery()
        Catch ex As Exception
          myLog(ex.ToString, True, True)
        End Try
      ElseIf tipoCron = "1" Then
        Try
          getWeb(SustituirVariablesInstruccion(MyTablaTemporal.Rows(fila).Cells("instruccioncron").Value.ToString), "", "")
        Catch ex As Exception
          myLog(ex.ToString, True, True)
        End Try
      ElseIf tipoCron = "2" Then
        Try
          myEU.execERP(SustituirVariablesInstruccion(MyTablaTemporal.Rows(fila).Cells("instruccioncron").Value.ToString), 4)
        Catch ex As Exception
          myLog(ex.ToString, True, True)
        End Try
      ElseIf tipoCron = "3" Then
        Try
          ' Type 3 starts the program and continues at once.
          Shell(SustituirVariablesInstruccion(MyTablaTemporal.Rows(fila).Cells("instruccioncron").Value.ToString), AppWinStyle.NormalFocus, False, -1)
        Catch ex As Exception
          myLog(ex.ToString, True, True)
        End Try
      ElseIf tipoCron = "4" Then
        Try
          ' Type 4 waits for the program to exit, with no timeout because of -1.
          Shell(SustituirVariablesInstruccion(MyTablaTemporal.Rows(fila).Cells("instruccioncron").Value.ToString), AppWinStyle.NormalFocus, True, -1)
        Catch ex As Exception
          myLog(ex.ToString, True, True)
        End Try
      End If
    Else
      Dim Da As SqlClient.SqlDataAdapter
      Dim newDtCrons As DataTable
      Try
        ' The moment is passed in parentheses, so it goes by value to cronsDatatable.
        Da = myEU.cronsDatatable((Momento))
        newDtCrons = New DataTable
        Da.Fill(newDtCrons)
      Catch ex As Exception
        myLog("Error en EjecutarCrons: error cargar los crons " + ex.ToString, True, True)
      End Try
      ' Tasks run one by one in the order the table returns them.
      For X = 0 To newDtCrons.Rows.Count - 1
        ' Rows whose instruction is blank or only whitespace are skipped.
        If newDtCrons.Rows(X)("instruccion").ToString.Trim <> "" Then
          Dim myTipoCron As String = newDtCrons.Rows(X)("tipo").ToString
          If myTipoCron = "0" Then    ' MYSQL
            Try
              ' In this path MySQL statements go through myeShop with code 8, not through the
              ' command object.
              myeShop.execeShop(SustituirVariablesInstruccion(newDtCrons.Rows(X)("instruccion").ToString), 8)
            Catch ex As Exception
              myLog("Error en EjecutarCrons0 " + ex.ToString, True, True)
            End Try
          ElseIf myTipoCron = "1" Then   ' WWWget
            Try
              getWeb(SustituirVariablesInstruccion(newDtCrons.Rows(X)("instruccion").ToString), "", "")
            Catch ex As Exception
              myLog("Error en EjecutarCrons1 " + ex.ToString, True, True)
            End Try
          ElseIf myTipoCron = "2" Then  ' Procesos BBDD
            Try
              myEU.execERP(SustituirVariablesInstruccion(newDtCrons.Rows(X)("instruccion").ToString), 4)
            Catch ex As Exception
              myLog("Error en EjecutarCrons2 " + ex.ToString, True, True)
            End Try
          ElseIf myTipoCron = "3" Then  ' Proceso EXE
            Try
              Shell(SustituirVariablesInstruccion(newDtCrons.Rows(X)("instruccion").ToString), AppWinStyle.NormalFocus, False, -1)
            Catch ex As Exception
              myLog("Error en EjecutarCrons3 " + ex.ToString, True, True)
            End Try
          ElseIf myTipoCron = "4" Then  ' Proceso EXE
            Try
              Shell(SustituirVariablesInstruccion(newDtCrons.Rows(X)("instruccion").ToString), AppWinStyle.NormalFocus, True, -1)
            Catch ex As Exception
              myLog("Error en EjecutarCrons4 " + ex.ToString, True, True)
            End Try
          End If
        End If
      Next
    End If
    ' Cn is only assigned when the flag is set, so closing is guarded by the same flag.
    If haycomandosMysql = True Then
      Cn.Close()
    End If
  End Sub

End Module 'Module_CommonFunctions
