''' <summary>
''' Checks cGDI through one instance per test. Numbered bitmap slots are made, drawn, saved, freed
''' and read back. A back buffer and a double-size z-buffer exist between Aktiviere and DeAktiviere,
''' which the back-buffer tests call first and last. Bitmaps are copied plain and stretched into the
''' back buffer, z-buffer windows are shown in it, and system-font text is drawn. Palette entries,
''' colour builders and Random are checked against fixed values and ranges, and the bitmap-to-bitmap
''' pixel helpers are checked with and without masking.
''' </summary>
Public Class GdiTests

    Private ReadOnly Gdi As New cGDI

    <Fact>
    Public Sub NumberedBitmapsAreMadeSavedAndReadWithTheirPixels()
        Dim Datei As String = NewFile(".bmp")
        Gdi.NeueBitMap(7, 40, 20, False)
        Gdi.SetGrafikBitMapPixel(7, 39, 19, Color.Red)
        Gdi.SichereBitMap(7, Datei)
        Gdi.LöscheBitMap(7)
        ' Slot 7 is freed first, so slot 255 gets its pixels only from the file.
        Gdi.LeseBitMap(255, Datei, True)
        System.IO.File.Delete(Datei)
        Assert.Equal(40, Gdi.BitMapBreite(255))
        Assert.Equal(20, Gdi.BitMapHöhe(255))
        Assert.Equal(Color.Red.ToArgb, Gdi.GetGrafikBitMapPixel(255, 39, 19).ToArgb)
        ' With the mask, black turns transparent.
        Assert.Equal(0, Gdi.GetGrafikBitMapPixel(255, 0, 0).A)
    End Sub

    <Fact>
    Public Sub BitmapsAreCopiedIntoTheBackBufferAndTheZBufferWindowIsShown()
        Gdi.Aktiviere(320, 192)
        ' The z-buffer is twice the activated size: 320 by 192 gives 640 by 384.
        Assert.Equal(New Size(640, 384), New Size(Gdi.ZBufferBreite(), Gdi.ZBufferHöhe()))
        Gdi.NeueBitMap(1, 32, 32, False)
        Gdi.SetGrafikBitMapPixel(1, 5, 6, Color.Lime)
        Gdi.LöscheBackBuffer(Color.Blue)
        ' Source pixel 5, 6 lands at 100 + 5, 50 + 6.
        Gdi.KopiereBitMap(1, 100, 50, 0, 0, 32, 32)
        Assert.Equal(Color.Lime.ToArgb, Gdi.LeseBackBufferPixel(105, 56).ToArgb)
        Gdi.KopiereBitMapStretch(1, 0, 0, 64, 64, 5, 6, 1, 1)
        ' The 1 by 1 source at 5, 6 is spread over 64 by 64. Green is checked within a range, so
        ' scaling filters need not give the exact value.
        Assert.InRange(Gdi.LeseBackBufferPixel(32, 32).G, CByte(200), CByte(255))

        Gdi.LöscheZBuffer(Color.White)
        Gdi.SetzeZBufferPixel(330, 200, Color.Red)
        Gdi.SchaueZBuffer(320, 192)
        ' The window starts at 320, 192, so z-buffer pixel 330, 200 shows at 10, 8.
        Assert.Equal(Color.Red.ToArgb, Gdi.LeseBackBufferPixel(10, 8).ToArgb)
        Assert.Equal(Color.White.ToArgb, Gdi.LeseBackBufferPixel(0, 0).ToArgb)
        Gdi.DeAktiviere()
    End Sub

    <Fact>
    Public Sub SystemFontTextIsDrawnIntoTheBackBuffer()
        Gdi.Aktiviere(100, 30)
        Gdi.LöscheBackBuffer(Color.Black)
        Gdi.LeseSystemFont("Liberation Sans", 20, FontStyle.Bold)
        Gdi.SchreibeSystemFont(2, 2, "WWW", Color.Yellow, True)
        Gdi.LöscheSystemFont()
        Dim Gelb As Integer = 0
        For X As Integer = 0 To 99
            For Y As Integer = 0 To 29
                If Gdi.LeseBackBufferPixel(X, Y).ToArgb = Color.Yellow.ToArgb Then Gelb += 1
            Next
        Next
        ' The font may be substituted, so only a loose count of yellow pixels out of 3000 is
        ' checked.
        Assert.InRange(Gelb, 20, 1500)
        Gdi.DeAktiviere()
    End Sub

    <Fact>
    Public Sub PaletteColoursAndRandomStayInTheirRanges()
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, Gdi.GetColorPalette(4).ToArgb)
        Assert.Equal(Color.FromArgb(255, 0, 255).ToArgb, Gdi.GetColorPalette(15).ToArgb)
        Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb, Gdi.MakeRGBColor(1, 2, 3).ToArgb)
        Assert.Equal(9, Gdi.MakeARGBColor(9, 1, 2, 3).A)
        For I As Integer = 1 To 200
            Assert.InRange(Gdi.Random(6), 1, 6)
        Next
    End Sub

    <Fact>
    Public Sub PixelCopiesAndFillsKeepOrSkipMaskedPixels()
        Using S As New Bitmap(4, 1), D As New Bitmap(4, 1)
            S.SetPixel(0, 0, Color.Red)
            S.SetPixel(1, 0, Color.Black)
            D.SetPixel(2, 0, Color.Blue)
            ' Pixel 2 of S is transparent (ARGB 0): masked, D keeps its blue.
            Gdi.CopyPixelBitsMaps(S, 0, 0, D, 0, 0, 3, 1, True)
            Assert.Equal({Color.Red.ToArgb, Color.Black.ToArgb, Color.Blue.ToArgb}, {D.GetPixel(0, 0).ToArgb, D.GetPixel(1, 0).ToArgb, D.GetPixel(2, 0).ToArgb})
            ' The masked fill leaves opaque black alone.
            Gdi.FillPixelBitsMaps(D, Color.Green, 0, 0, 2, 1, True)
            Assert.Equal(Color.Green.ToArgb, D.GetPixel(0, 0).ToArgb)
            Assert.Equal(Color.Black.ToArgb, D.GetPixel(1, 0).ToArgb)
            Gdi.CopyBlockBitMap(D, 0, 0, S, 3, 0, 1, 1)
            Assert.Equal(Color.Green.ToArgb, S.GetPixel(3, 0).ToArgb)
        End Using
    End Sub

End Class
