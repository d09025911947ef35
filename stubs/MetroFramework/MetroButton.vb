' Stand-in for MetroFramework.Controls.MetroButton (the MetroFramework UI library is not served here):
' a plain Button plus UseSelectable, the one extra property ObnoVo's Form_inicio2 designer sets.
Namespace MetroFramework.Controls

    Public Class MetroButton
        Inherits System.Windows.Forms.Button

        ' When False the button takes no focus, as a label-like button would.
        Public Property UseSelectable As Boolean
            Get
                Return GetStyle(System.Windows.Forms.ControlStyles.Selectable)
            End Get
            Set(value As Boolean)
                SetStyle(System.Windows.Forms.ControlStyles.Selectable, value)
            End Set
        End Property

    End Class

End Namespace
