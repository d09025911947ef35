''' <summary>
''' Lets the user pick a language row from the ERP database's idioma table and change its name and
''' company value. On load it reads the configuration, creates the shared connection if none exists,
''' finds the database of the exercise flagged predet=1, and fills the combo with every language
''' except code "001". Each selection change loads that row into the display boxes. Saving writes
''' the edit boxes back by code, keeping the current values where an edit box is empty. The other
''' handlers use common.gestion, which load sets, so load must run first.
''' </summary>
Public Class languageConfig

    ''' <summary>
    ''' Set to "001" during load, and that code is left out of the combo list.
    ''' </summary>
    Dim IdiomaDefault As String = ""
    Private data As DataTable

    Private Sub languageConfig_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim ldtDataTable As New DataTable
        Try

            common.leerConfiguracion("registry")

            ' The connection is shared across forms and is built only when none exists yet.
            If IsNothing(common.myEU) Then common.myEU = New Connect_ERP_BBDD(common.ServidorBBDD, common.BBDD, common.UsuarioBBDD, common.ContrasenaBBDD, common.UseWindows)

            common.comunes = common.BBDD

            common.multi = Trim(common.myEU.getERPSingleValue("select tablas from [" & common.comunes & "].dbo.modulos where nombre='MULTIIDI' "))

            ' The exercise flagged predet=1 gives the database name that every later query in this
            ' form is built against.
            common.gestion = common.myEU.getERPSingleValue("select conexion from [" & common.comunes & "].dbo.ejercici where predet=1").Trim

            IdiomaDefault = "001"

            common.myEU.getERPdataAdapter(String.Format("select distinct codigo, concat('[',codigo,'] ',nombre) as nombre from [{0}].dbo.idioma where codigo <> '{1}' ", common.gestion, IdiomaDefault)).Fill(ldtDataTable)

            ComboBox1.ValueMember = "codigo"
            ComboBox1.DisplayMember = "nombre"
            ComboBox1.DataSource = ldtDataTable

            ' An empty list makes this throw, and the exception is only logged.
            ComboBox1.SelectedIndex = 0

            ' If any one of the boxes is read-only, all four are greyed.
            If txtBoxCode.ReadOnly = True Or txtBoxCodeEdit.ReadOnly = True Or txtBoxName.ReadOnly = True Or txtBoxEmpresa.ReadOnly = True Then
                txtBoxCode.BackColor = Color.LightGray
                txtBoxCodeEdit.BackColor = Color.LightGray
                txtBoxName.BackColor = Color.LightGray
                txtBoxEmpresa.BackColor = Color.LightGray
            End If


        Catch ex As Exception
            common.myLog("Error en languageConfig_Load . " & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        Try
            data = New DataTable

            ' Single quotes in the selected code are doubled so the value stays inside one SQL
            ' string literal.
            common.myEU.getERPdataAdapter(String.Format("select [codigo],[nombre],[empresa] from [" & common.gestion & "].[dbo].[idioma] where codigo = '{0}'", ComboBox1.SelectedValue.ToString().Replace("'", "''"))).Fill(data)

            With data
                ' Rows(0) throws if the selected code no longer exists, and that error is only
                ' logged.
                txtBoxCode.Text = .Rows(0)(0).ToString()
                txtBoxCodeEdit.Text = .Rows(0)(0).ToString()
                txtBoxName.Text = .Rows(0)(1).ToString()
                txtBoxEmpresa.Text = .Rows(0)(2).ToString()
            End With

        Catch ex As Exception
            common.myLog("Error on IndexChange in languageConfig.vb: " & ex.ToString(), True, True)
        End Try


    End Sub

    Private Sub btnSaveConfig_Click(sender As Object, e As EventArgs) Handles btnSaveConfig.Click

        Try

            Dim newName As String
            Dim newEmpresa As String

            ' An empty edit box keeps the current value: a blank name edit next to a name of
            ' "English" saves "English".
            If String.IsNullOrEmpty(txtBoxNameEdit.Text) = True Then
                newName = txtBoxName.Text
            Else
                newName = txtBoxNameEdit.Text
            End If

            If String.IsNullOrEmpty(txtBoxEmpresaEdit.Text) = True Then
                newEmpresa = txtBoxEmpresa.Text
            Else
                newEmpresa = txtBoxEmpresaEdit.Text
            End If

            ' The row to update is chosen by the combo's selected code, not by the code text
            ' boxes.
            Using cmd As New SqlClient.SqlCommand("update [" & common.gestion & "].[dbo].[idioma] set nombre = @nombre, empresa = @empresa where codigo = @codigo", common.myEU.getConexioLliure())
                cmd.Parameters.AddWithValue("@nombre", newName)
                cmd.Parameters.AddWithValue("@empresa", newEmpresa)
                cmd.Parameters.AddWithValue("@codigo", ComboBox1.SelectedValue.ToString())
                cmd.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            common.myLog("Error executing save language configuration: " & ex.ToString(), True, True)
        End Try

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
