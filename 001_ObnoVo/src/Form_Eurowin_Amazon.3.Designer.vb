Partial Class Form_Eurowin_Amazon
    Inherits System.Windows.Forms.Form

End Class
