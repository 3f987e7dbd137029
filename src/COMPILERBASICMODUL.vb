''' <summary>
''' Holds program-wide state in public module fields: a single shared cGDI and cNetCompiler
''' instance, screen sizes, text buffers and a spare bitmap with its Graphics. CopyPixel copies a B
''' by H block pixel by pixel from S at (X1,Y1) to D at (X2,Y2). When M is True it skips any pixel
''' whose ARGB value is exactly 0. A B or H of zero copies nothing, and coordinates outside either
''' bitmap make GetPixel or SetPixel throw.
''' </summary>
Module CompilerBasicModul

    Public MYGDI As New cGDI
    Public MYCOMPILE As New cNetCompiler

    Public SchirmB, SchirmH As Integer
    Public APIPath, Dummy, ErrorText As String
    Public DummyCopy As Bitmap
    Public DummyCopyG As Graphics
    Public DummySperr As Boolean

    Public Sub CopyPixel(ByVal S As Bitmap, ByVal X1 As Integer, ByVal Y1 As Integer, _
                         ByVal D As Bitmap, ByVal X2 As Integer, ByVal Y2 As Integer, _
                         ByVal B As Integer, ByVal H As Integer, ByVal M As Boolean)

        'Transparente Pixelkopierer hier verwalten !!!!
        'Übergabe der Parameter hier... und in die Bitmaps copieren !!!
        Dim Pixel As Color
        Dim X, Y As Integer
        Dim PX1, PY1, PX2, PY2 As Integer

        PY1 = Y1
        PY2 = Y2
        For Y = 1 To H
            PX1 = X1
            PX2 = X2
            For X = 1 To B
                Pixel = S.GetPixel(PX1, PY1)
                If M Then
                    If Pixel.ToArgb <> 0 Then
                        D.SetPixel(PX2, PY2, Pixel)
                    End If
                Else
                    D.SetPixel(PX2, PY2, Pixel)
                End If
                PX1 = PX1 + 1
                PX2 = PX2 + 1
            Next
            PY1 = PY1 + 1
            PY2 = PY2 + 1
        Next

    End Sub

End Module
