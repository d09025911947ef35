Imports System.Reflection
Imports ObnoVo

''' <summary>
''' Start of the program: the forms open with their resources, and the category tree of Form1
''' is rebuilt from the module tables the program keeps.
''' </summary>
Public Class FoundationTests

    <Fact>
    Public Sub Form_inicio2_y_Form1_se_crean_con_sus_recursos()
        Using inicio As New Form_inicio2()
            Assert.NotNull(inicio.Icon)
            Assert.NotNull(inicio.PictureBox2.Image)
        End Using
        Using f As New Form1()
            ' Every key the designer names exists in its image list.
            Assert.Equal(12, f.Imagenes5.Images.Count)
            Assert.True(f.Imagenes5.Images.ContainsKey("btn_ok_hov.png"))
            Assert.Equal(101, f.ImageList2.Images.Count)
            Assert.NotNull(f.PictureBox21.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ActualizarArbol_marca_inactivas_y_multiasignadas()
        ' DtCategoriasMultAsign is the module table that Form1.22 fills without New: it must
        ' exist as the program leaves it (one copy, created by the module).
        Dim multi As DataTable = Module_CommonFunctions.DtCategoriasMultAsign
        Assert.NotNull(multi)
        multi.Reset()
        multi.Columns.Add("id", GetType(Integer))
        multi.Rows.Add(4)
        Try
            Using f As New Form1()
                Dim cats As New DataTable
                For Each c In {"id", "padre", "position", "cargado", "inactiva", "nleft", "nright"}
                    cats.Columns.Add(c, GetType(Integer))
                Next
                For Each c In {"nombre", "imagen", "FamiliaEw", "SubfamiliaEw", "MarcaEw", "CaracEw"}
                    cats.Columns.Add(c, GetType(String))
                Next
                cats.Columns.Add("menu", GetType(Boolean))
                cats.Rows.Add(1, 0, 0, 0, 0, 0, 0, "Inicio", "", "", "", "", "", False)
                cats.Rows.Add(2, 1, 2, 0, 0, 0, 0, "Zapatos", "", "F1", "", "", "", False)
                cats.Rows.Add(3, 1, 1, 0, 1, 0, 0, "Bolsos", "", "", "", "", "", True)
                cats.Rows.Add(4, 2, 1, 0, 0, 0, 0, "Botas", "", "F2", "", "", "", False)
                GetType(Form1).GetField("DtCategoriasTreeview", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, cats)

                f.ActualizarArbol(False)

                Dim raiz As TreeNode = f.TreeView_Categorias.Nodes(0)
                Assert.Equal("Inicio", raiz.Text)
                Assert.Equal({"[M] Bolsos", "Zapatos"}, raiz.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                Assert.Equal(1, raiz.Nodes("3").ImageIndex)
                Assert.Equal(Color.Blue, raiz.Nodes("2").ForeColor)
                Assert.Equal(Color.Red, raiz.Nodes("2").Nodes("4").ForeColor)
                Assert.Equal(2, f.ImageList2.Images.Count)
            End Using
        Finally
            multi.Rows.Clear()
            multi.Columns.Clear()
        End Try
    End Sub
End Class
