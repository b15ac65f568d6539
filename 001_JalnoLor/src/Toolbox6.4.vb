Partial Class Toolbox6
    Inherits System.Windows.Forms.Form

End Class
