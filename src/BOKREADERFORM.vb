' Shows, on load, the text that CompilerBasicModul.MYCOMPILE.SpecialFileLoader returns for the
' path in mSkriptEditor.TheFileBokReader, and closes when MYBUTTON is clicked.
Option Strict Off
Option Explicit On
Public Class BOKREADERFORM
    Private Sub MYBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYBUTTON.Click
        Me.Close()
    End Sub
    Private Sub BOKREADERFORM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty path skips the loader and leaves the text box as designed.
        If mSkriptEditor.TheFileBokReader = "" Then Exit Sub
        BOKREADERTEXT.Text = CompilerBasicModul.MYCOMPILE.SpecialFileLoader(mSkriptEditor.TheFileBokReader)
    End Sub
    Private Sub BOKREADERTEXT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOKREADERTEXT.TextChanged

    End Sub

End Class
