Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Helpers of the PelviFen tests: the form as the program opens it, direct SQL to arrange and read
''' rows, and the form's handlers as the UI joins them.
''' </summary>
Friend Module Erp

    ''' <summary>
    ''' Form_Main as the program opens it. The run (stubs/prestashop/hosts.sh config) has written
    ''' group 0's ERP connection in the registry, pointing at the SQL Server stand-in.
    ''' </summary>
    Function AbrirFormMain() As Form_Main
        Dim f As New Form_Main
        f.Show()    ' Form_Main_Load: configuration, languages, tree node 0
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Calls the handler the designer joins to an event, as the event does.</summary>
    Sub Llamar(objeto As Object, handler As String, ParamArray args() As Object)
        objeto.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objeto, args)
    End Sub

    ''' <summary>Picks a table in the tree (AfterSelect loads both grids).</summary>
    Sub Mostrar(f As Form_Main, tabla As String)
        f.TreeView_Menu.SelectedNode = f.TreeView_Menu.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = tabla)
    End Sub

    ''' <summary>Clicks the top-grid row of the code (DataGridView1.CellClick).</summary>
    Sub ClicBase(f As Form_Main, codigo As String)
        Llamar(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(1, Fila(f.DataGridView1, codigo).Index))
    End Sub

    Function Fila(grid As DataGridView, codigo As String) As DataGridViewRow
        Return grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Convert.ToString(r.Cells(0).Value).Trim = codigo)
    End Function

    ''' <summary>Codes shown in a grid, in grid order (the new-row placeholder left out).</summary>
    Function Codigos(grid As DataGridView) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value).Trim).ToList()
    End Function

    ''' <summary>A query of the test's own, on the connection the program read; values go as @p0, @p1...</summary>
    Function Leer(sql As String, ParamArray valores() As Object) As DataTable
        Dim tabla As New DataTable
        Using conexion As New SqlConnection($"data source={common.ServidorBBDD}; initial catalog={common.BBDD}; uid={common.UsuarioBBDD}; pwd={common.ContrasenaBBDD}")
            Dim cmd As New SqlCommand(sql, conexion)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Call New SqlDataAdapter(cmd).Fill(tabla)
        End Using
        Return tabla
    End Function

    Function Valor(sql As String, ParamArray valores() As Object) As String
        Dim tabla = Leer(sql, valores)
        Return If(tabla.Rows.Count = 0, Nothing, Convert.ToString(tabla.Rows(0)(0)).Trim)
    End Function

    ''' <summary>Arranges one translation row of a table: there (with a text of its own) or not.</summary>
    Sub Traduccion(tabla As String, idioma As String, codigo As String, existe As Boolean)
        Leer($"delete from {common.multi}.dbo.{tabla} where idioma = @p0 and codigo = @p1", idioma, codigo)
        If existe Then Leer($"insert into {common.multi}.dbo.{tabla} (idioma, codigo, traduc, vista) values (@p0, @p1, @p2, 1)", idioma, codigo, "texto " & codigo)
    End Sub

    ''' <summary>
    ''' The translation tables a test changes are copied first and put back after it: the program's
    ''' other tests read the seed's translations from the same database.
    ''' </summary>
    Function Conservar(ParamArray tablas() As String) As String()
        For Each tabla In tablas
            If Valor($"select count(*) from {common.multi}.Information_Schema.Tables where table_name = @p0", "pfcopia_" & tabla) <> "0" Then Leer($"drop table {common.multi}.dbo.pfcopia_{tabla}")
            Leer($"select * into {common.multi}.dbo.pfcopia_{tabla} from {common.multi}.dbo.{tabla}")
        Next
        Return tablas
    End Function

    Sub Restaurar(tablas As String())
        For Each tabla In tablas
            Leer($"delete from {common.multi}.dbo.{tabla}; insert into {common.multi}.dbo.{tabla} select * from {common.multi}.dbo.pfcopia_{tabla}; drop table {common.multi}.dbo.pfcopia_{tabla}")
        Next
    End Sub

    ''' <summary>Closes the MsgBox the insert path shows, as soon as it is up.</summary>
    Function CerrarMensajes() As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each modal In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   modal.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function
End Module
