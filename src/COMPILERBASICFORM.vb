Partial Public Class COMPILERBASICFORM
    Inherits System.Windows.Forms.Form

End Class
