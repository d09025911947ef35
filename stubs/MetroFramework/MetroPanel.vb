' Stand-in for MetroFramework.Controls.MetroPanel (the MetroFramework UI library is not served here):
' a plain Panel plus the six scrollbar properties that ObnoVo's Form1 designer sets on its five panels.
Namespace MetroFramework.Controls

    Public Class MetroPanel
        Inherits System.Windows.Forms.Panel

        Public Property HorizontalScrollbarBarColor As Boolean = True
        Public Property HorizontalScrollbarHighlightOnWheel As Boolean
        Public Property HorizontalScrollbarSize As Integer = 10
        Public Property VerticalScrollbarBarColor As Boolean = True
        Public Property VerticalScrollbarHighlightOnWheel As Boolean
        Public Property VerticalScrollbarSize As Integer = 10

    End Class

End Namespace
