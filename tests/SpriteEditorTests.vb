Imports System.IO

Public Class SpriteEditorTests

    ''' <summary>
    ''' The colour-pick test reads x 157 against this width to choose colour 15.
    ''' </summary>
    Private ReadOnly P As New PictureBox With {.Width = 164}
    Private ReadOnly PO As New PictureBox

    ''' <summary>
    ''' Editor state lives outside this class, so each test resets the colour, the sprite and the
    ''' DummySperr flag.
    ''' </summary>
    Public Sub New()
        mSpriteEditor.InitSprite()
        mSpriteEditor.InitSprites()
        SpriteFarbWahl = 0
        SpriteNummerWahl = 0
        DummySperr = False
    End Sub

    <Fact>
    Public Sub PicksAColourThenPaintsLeftAndErasesRightInTheChosenSprite()
        MyOnMausSPRITECOLORPIC(Mouse(MouseButtons.Left, 157, 5), P, PO)
        Assert.Equal(15, SpriteFarbWahl)
        Assert.Equal(MYGDI.GetColorPalette(15), PO.BackColor)

        SpriteNummerWahl = 23
        MyOnScrollSPRITESCROLLER(P, PO)
        ' As the asserts show, x 315 and x 305 on the edit picture land on sprite pixels 31 and
        ' 30. In sprite 23 these are pixels 127 and 126 of row 95 in the set.
        MyOnMausDownEDITSPRITEPIC(Mouse(MouseButtons.Left, 315, 315), P)
        MyOnMausMoveEDITSPRITEPIC(Mouse(MouseButtons.Left, 305, 315), P)
        ' Sprite 23 lies at 96, 64 in the set.
        Assert.Equal(MYGDI.GetColorPalette(15).ToArgb, BitMapSpriteKomplett.GetPixel(127, 95).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(15).ToArgb, BitMapSpriteKomplett.GetPixel(126, 95).ToArgb)
        ' The right button erases to black.
        MyOnMausDownEDITSPRITEPIC(Mouse(MouseButtons.Right, 315, 315), P)
        Assert.Equal(Color.Black.ToArgb, BitMapSpriteKomplett.GetPixel(127, 95).ToArgb)
        ' After scrolling away and back, the shown sprite must still have pixel 30, 31 in colour
        ' 15, because it was painted and not erased.
        SpriteNummerWahl = 0
        MyOnScrollSPRITESCROLLER(P, PO)
        SpriteNummerWahl = 23
        MyOnScrollSPRITESCROLLER(P, PO)
        Assert.Equal(MYGDI.GetColorPalette(15).ToArgb, BitMapSpriteShow.GetPixel(30, 31).ToArgb)
    End Sub

    <Fact>
    Public Sub CopiesOneSpriteIntoAnotherThroughAOneSlotBuffer()
        SpriteFarbWahl = 2
        SpriteNummerWahl = 1
        FloodSprite(P, PO)
        CopySprite(P, PO)
        ' The timer starts only here, so the first copy passes silently and the second copy's
        ' "still full" box is the first message caught.
        Dim Closer As Timer = Modal.Answer()
        CopySprite(P, PO)
        SpriteNummerWahl = 59
        ' Sprite 59 is the last in the 10 by 6 set, so its bottom-right pixel is 319, 191. The
        ' second paste finds the buffer empty.
        PasteSprite(P, PO)
        PasteSprite(P, PO)
        Closer.Dispose()
        Assert.Equal({" Copy-Buffer ist noch voll !!!", "Copy-Buffer ist noch lehr !!!"}, Modal.Messages)
        Assert.Equal(MYGDI.GetColorPalette(2).ToArgb, BitMapSpriteKomplett.GetPixel(319, 191).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(2).ToArgb, BitMapSpriteShow.GetPixel(0, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub FloodFillsOneSpriteAndClearEmptiesTheSet()
        SpriteFarbWahl = 4
        ' Sprite 11 is row 1, column 1, covering pixels 32 to 63 each way. Pixel 64, 63 belongs to
        ' sprite 12 and pixel 63, 31 to sprite 1, so both stay black.
        SpriteNummerWahl = 11
        FloodSprite(P, PO)
        Assert.Equal(MYGDI.GetColorPalette(4).ToArgb, BitMapSpriteKomplett.GetPixel(63, 63).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapSpriteKomplett.GetPixel(64, 63).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapSpriteKomplett.GetPixel(63, 31).ToArgb)
        ClearSprite(P, PO)
        Assert.Equal(Color.Black.ToArgb, BitMapSpriteKomplett.GetPixel(63, 63).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapSpriteShow.GetPixel(31, 31).ToArgb)
    End Sub

    <Fact>
    Public Sub SavesTheSetAsABmpAndLoadsItBack()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        SpriteFarbWahl = 10
        SpriteNummerWahl = 59
        FloodSprite(P, PO)
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Datei)
            SaveSprite(Dialog)
        End Using
        ' 320 by 192 is the size of the whole set of 60 sprites, not of the single flooded one.
        Using Saved As New Bitmap(Datei)
            Assert.Equal(New Size(320, 192), Saved.Size)
        End Using
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Path.Combine(NewFile(""), "Satz.bmp"))
            SaveSprite(Dialog)
        End Using
        Assert.Equal({"Datei wurde NICHT gesichert !!!"}, Modal.Messages)
        ' Clearing first means colour 10 can only come back from the file.
        ClearSprite(P, PO)
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Datei)
            LoadSprite(Dialog, P, PO)
        End Using
        File.Delete(Datei)
        Assert.Equal(MYGDI.GetColorPalette(10).ToArgb, BitMapSpriteKomplett.GetPixel(319, 191).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(10).ToArgb, BitMapSpriteShow.GetPixel(0, 0).ToArgb)
    End Sub

End Class
