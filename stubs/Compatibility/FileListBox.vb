' Stand-in for FileListBox of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6),
' which is not to be had here. Only what COMPILERBASICFORM uses: a list box of the names of the
' files in Path that match Pattern, and FileName, the selected one.
Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits ListBox

        Private myPath As String = ""
        Private myPattern As String = "*.*"

        Public Property Path() As String
            Get
                Return myPath
            End Get
            Set(ByVal value As String)
                myPath = value
                Fill()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return myPattern
            End Get
            Set(ByVal value As String)
                myPattern = value
                Fill()
            End Set
        End Property

        ' The selected file's name without its folder; "" when none is selected.
        Public Property FileName() As String
            Get
                If SelectedIndex < 0 Then Return ""
                Return CStr(SelectedItem)
            End Get
            Set(ByVal value As String)
                SelectedIndex = Items.IndexOf(value)
            End Set
        End Property

        Private Sub Fill()
            Items.Clear()
            If myPath = "" Then Exit Sub
            For Each file As String In Directory.GetFiles(myPath, myPattern)
                Items.Add(System.IO.Path.GetFileName(file))
            Next
        End Sub

    End Class

End Namespace
