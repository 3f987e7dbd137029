Partial Class COMPILERBASICFORM
    Inherits System.Windows.Forms.Form

End Class
