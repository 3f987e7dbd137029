Imports System.IO

''' <summary>
''' What the tests hand the editors: a mouse event, a sheet of 32×32 tiles, each filled with its
''' own colour, saved as a BMP, and the name of a new temporary file.
''' </summary>
Module Sheets

    Public Function Mouse(ByVal Button As MouseButtons, ByVal X As Integer, ByVal Y As Integer) As MouseEventArgs
        Return New MouseEventArgs(Button, 1, X, Y, 0)
    End Function

    Public Function TileColour(ByVal Nummer As Integer) As Color
        Return Color.FromArgb(255, 4 * Nummer, 100, 200)
    End Function

    Public Function NewFile(ByVal Extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & Extension)
    End Function

    Public Function SheetFile(ByVal Rows As Integer) As String
        Dim Datei As String = NewFile(".bmp")
        Using Sheet As New Bitmap(320, Rows * 32), G As Graphics = Graphics.FromImage(Sheet)
            For Nummer As Integer = 0 To Rows * 10 - 1
                Using Brush As New SolidBrush(TileColour(Nummer))
                    G.FillRectangle(Brush, (Nummer Mod 10) * 32, (Nummer \ 10) * 32, 32, 32)
                End Using
            Next
            Sheet.Save(Datei, System.Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Return Datei
    End Function

End Module
