''' <summary>
''' Watermark designer. The image routines (Connect_Prestashop17.19, Module_ImportarTodo .2/.4)
''' read it directly: CheckBox2 draws Label1 (text, font, colour, position), CheckBox1 draws
''' PictureBox1 (image, position, size), both scaled from the GroupBox3 frame onto each product
''' image. The design is kept per shop in the configuration (MarcaAgua* keys): loaded when the
''' form is created, also in console mode where it is never shown, and saved when it closes.
''' </summary>
Public Class MarcaAgua

    Private RutaImagen As String = ""
    Private Arrastrando As Control
    Private PuntoInicial As Point

    Public Sub New()
        InitializeComponent()
        ' The default instance is created by a module field initialiser (Module_ImportarTodo), so
        ' nothing here may throw.
        Try
            CargarMarcaAgua()
        Catch ex As Exception
            myLog("MarcaAgua: no se ha podido leer la configuración " & ex.Message, True, True)
        End Try
    End Sub

    Private Sub CargarMarcaAgua()
        Dim valor As String = Convert.ToString(RecuperarValoresConfiguracion("MarcaAguaTexto"))
        If valor <> "" Then TextBox1.Text = valor
        valor = Convert.ToString(RecuperarValoresConfiguracion("MarcaAguaFuente"))
        If valor <> "" Then Label1.Font = CType(New FontConverter().ConvertFromInvariantString(valor), Font)
        valor = Convert.ToString(RecuperarValoresConfiguracion("MarcaAguaColor"))
        If valor <> "" Then Label1.ForeColor = Color.FromArgb(CInt(valor))
        valor = Convert.ToString(RecuperarValoresConfiguracion("MarcaAguaImagen"))
        If valor <> "" AndAlso IO.File.Exists(valor) Then CargarImagen(valor)
        ' "texto;x;y;imagen;x;y;ancho;alto", e.g. "True;20;250;False;190;20;90;60".
        Dim disposicion() As String = Split(Convert.ToString(RecuperarValoresConfiguracion("MarcaAguaDisposicion")), ";")
        If disposicion.Length = 8 Then
            CheckBox2.Checked = (disposicion(0) = "True")
            Label1.Location = New Point(CInt(disposicion(1)), CInt(disposicion(2)))
            CheckBox1.Checked = (disposicion(3) = "True") And PictureBox1.Image IsNot Nothing
            PictureBox1.Location = New Point(CInt(disposicion(4)), CInt(disposicion(5)))
            NumericUpDown1.Value = Math.Max(NumericUpDown1.Minimum, Math.Min(NumericUpDown1.Maximum, CInt(disposicion(6))))
            PictureBox1.Size = New Size(CInt(disposicion(6)), CInt(disposicion(7)))
        End If
    End Sub

    Private Sub MarcaAgua_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            GuardarConfiguraciones("MarcaAguaTexto", Label1.Text)
            GuardarConfiguraciones("MarcaAguaFuente", New FontConverter().ConvertToInvariantString(Label1.Font))
            GuardarConfiguraciones("MarcaAguaColor", CStr(Label1.ForeColor.ToArgb()))
            GuardarConfiguraciones("MarcaAguaImagen", RutaImagen)
            GuardarConfiguraciones("MarcaAguaDisposicion", String.Join(";", New String() {
                CStr(CheckBox2.Checked), CStr(Label1.Left), CStr(Label1.Top),
                CStr(CheckBox1.Checked), CStr(PictureBox1.Left), CStr(PictureBox1.Top), CStr(PictureBox1.Width), CStr(PictureBox1.Height)}))
        Catch ex As Exception
            myLog("MarcaAgua: no se ha podido guardar la configuración " & ex.Message, True, True)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Label1.Text = TextBox1.Text
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FontDialog1.Font = Label1.Font
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then Label1.Font = FontDialog1.Font
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ColorDialog1.Color = Label1.ForeColor
        If ColorDialog1.ShowDialog(Me) = DialogResult.OK Then Label1.ForeColor = ColorDialog1.Color
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            CargarImagen(OpenFileDialog1.FileName)
            CheckBox1.Checked = True
        End If
    End Sub

    ' Read into memory so the file is not held open while the program runs.
    Private Sub CargarImagen(ruta As String)
        PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ruta)))
        RutaImagen = ruta
        AjustarAltoImagen()
    End Sub

    ' The routines take the drawn height from the box's own proportions, so the box keeps the
    ' image's.
    Private Sub AjustarAltoImagen()
        If PictureBox1.Image Is Nothing Then Exit Sub
        PictureBox1.Height = Math.Max(1, CInt(PictureBox1.Width * PictureBox1.Image.Height / PictureBox1.Image.Width))
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        PictureBox1.Width = CInt(NumericUpDown1.Value)
        AjustarAltoImagen()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        PictureBox1.Visible = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Label1.Visible = CheckBox2.Checked
    End Sub

    ' Text and image are moved with the mouse inside the GroupBox3 frame.
    Private Sub Elemento_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown, PictureBox1.MouseDown
        If e.Button = MouseButtons.Left Then
            Arrastrando = CType(sender, Control)
            PuntoInicial = e.Location
        End If
    End Sub

    Private Sub Elemento_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove, PictureBox1.MouseMove
        If Arrastrando Is sender Then
            Dim x As Integer = Math.Max(0, Math.Min(GroupBox3.Width - Arrastrando.Width, Arrastrando.Left + e.X - PuntoInicial.X))
            Dim y As Integer = Math.Max(0, Math.Min(GroupBox3.Height - Arrastrando.Height, Arrastrando.Top + e.Y - PuntoInicial.Y))
            Arrastrando.Location = New Point(x, y)
        End If
    End Sub

    Private Sub Elemento_MouseUp(sender As Object, e As MouseEventArgs) Handles Label1.MouseUp, PictureBox1.MouseUp
        Arrastrando = Nothing
    End Sub

End Class
