Public Class INFOFORM

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The only action the dialog offers is closing itself.
    ''' </summary>
    Private Sub MYBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYBUTTON.Click

        Me.Close()

    End Sub
End Class
