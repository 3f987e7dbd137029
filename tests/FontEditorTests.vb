Imports System.IO

Public Class FontEditorTests

    ''' <summary>
    ''' P serves as colour strip and edit picture; PO shows the chosen colour in its BackColor.
    ''' </summary>
    Private ReadOnly P As New PictureBox With {.Width = 164}
    Private ReadOnly PO As New PictureBox

    ''' <summary>
    ''' Editor state lives in shared module fields while xUnit builds a new instance for each test,
    ''' so each test starts from reset sets and selections.
    ''' </summary>
    Public Sub New()
        mFontEditor.InitFont()
        mFontEditor.InitFonts()
        FontFarbWahl = 0
        FontNummerWahl = 0
        DummySperr = False
    End Sub

    <Fact>
    Public Sub PicksAColourThenPaintsLeftAndErasesRightInTheChosenCharacter()
        ' From the test data, colours lie 10 pixels apart: x 57 picks 5, and x 160 lies past the
        ' last of the 16.
        MyOnMausFONTCOLORPIC(Mouse(MouseButtons.Left, 57, 5), P, PO)
        Assert.Equal(5, FontFarbWahl)
        Assert.Equal(MYGDI.GetColorPalette(5), PO.BackColor)

        FontNummerWahl = 23
        MyOnScrollFONTSCROLLER(P, PO)
        ' Edit cells are 10 pixels: 35, 25 is pixel 3, 2 and 45, 25 is pixel 4, 2 of the
        ' character, which are set pixels 51, 18 and 52, 18.
        MyOnMausDownEDITFONTPIC(Mouse(MouseButtons.Left, 35, 25), P)
        MyOnMausMoveEDITFONTPIC(Mouse(MouseButtons.Left, 45, 25), P)
        ' Character 23 is the fourth of the second row: 48, 16 in the set.
        Assert.Equal(MYGDI.GetColorPalette(5).ToArgb, BitMapFontKomplett.GetPixel(51, 18).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(5).ToArgb, BitMapFontKomplett.GetPixel(52, 18).ToArgb)
        ' Moving with the right button erases to black.
        MyOnMausMoveEDITFONTPIC(Mouse(MouseButtons.Right, 35, 25), P)
        Assert.Equal(Color.Black.ToArgb, BitMapFontKomplett.GetPixel(51, 18).ToArgb)
        ' Choosing another character and back shows what the set holds.
        FontNummerWahl = 0
        MyOnScrollFONTSCROLLER(P, PO)
        FontNummerWahl = 23
        MyOnScrollFONTSCROLLER(P, PO)
        Assert.Equal(MYGDI.GetColorPalette(5).ToArgb, BitMapFontShow.GetPixel(4, 2).ToArgb)
    End Sub

    <Fact>
    Public Sub ClicksOutsideTheStripAndTheGridChangeNothing()
        FontFarbWahl = 3
        MyOnMausFONTCOLORPIC(Mouse(MouseButtons.Left, 160, 5), P, PO)
        MyOnMausFONTCOLORPIC(Mouse(MouseButtons.Right, 57, 5), P, PO)
        Assert.Equal(3, FontFarbWahl)
        ' x 160 lies past the 16 edit cells, so the shown character stays black.
        MyOnMausDownEDITFONTPIC(Mouse(MouseButtons.Left, 160, 25), P)
        Assert.Equal(Color.Black.ToArgb, BitMapFontShow.GetPixel(15, 2).ToArgb)
    End Sub

    <Fact>
    Public Sub CopiesOneCharacterIntoAnotherThroughAOneSlotBuffer()
        FontFarbWahl = 2
        FontNummerWahl = 1
        FloodFont(P, PO)
        CopyFont(P, PO)
        ' Without Using, one timer covers the next four calls; the first copy needs none. A second
        ' copy is refused while the one slot is full, a paste empties it, and so the second paste
        ' is refused.
        Dim Closer As Timer = Modal.Answer()
        CopyFont(P, PO)
        FontNummerWahl = 7
        PasteFont(P, PO)
        PasteFont(P, PO)
        Closer.Dispose()
        Assert.Equal({" Copy-Buffer ist noch voll !!!", "Copy-Buffer ist noch lehr !!!"}, Modal.Messages)
        ' Character 7 starts at 7 * 16 = 112, so 127, 15 is its last pixel.
        Assert.Equal(MYGDI.GetColorPalette(2).ToArgb, BitMapFontKomplett.GetPixel(112 + 15, 15).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(2).ToArgb, BitMapFontShow.GetPixel(0, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub FloodFillsOneCharacterAndClearEmptiesTheSet()
        FontFarbWahl = 4
        FontNummerWahl = 20
        FloodFont(P, PO)
        ' Character 20 opens the second row at 0, 16, so 15, 31 is its last pixel. Pixel 16, 31
        ' lies in character 21 and 15, 15 in character 0.
        Assert.Equal(MYGDI.GetColorPalette(4).ToArgb, BitMapFontKomplett.GetPixel(15, 31).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapFontKomplett.GetPixel(16, 31).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapFontKomplett.GetPixel(15, 15).ToArgb)
        ClearFont(P, PO)
        Assert.Equal(Color.Black.ToArgb, BitMapFontKomplett.GetPixel(15, 31).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapFontShow.GetPixel(15, 15).ToArgb)
    End Sub

    <Fact>
    Public Sub SavesTheSetAsABmpAndLoadsItBack()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        FontFarbWahl = 10
        FontNummerWahl = 39
        FloodFont(P, PO)
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Datei)
            SaveFont(Dialog)
        End Using
        Using Saved As New Bitmap(Datei)
            ' 320 by 32 holds 20 by 2 characters of 16 pixels, and character 39 ends at 319, 31.
            Assert.Equal(New Size(320, 32), Saved.Size)
        End Using
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Path.Combine(NewFile(""), "Satz.bmp"))
            SaveFont(Dialog)
        End Using
        Assert.Equal({"Datei wurde NICHT gesichert !!!"}, Modal.Messages)
        ClearFont(P, PO)
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Datei)
            LoadFont(Dialog, P, PO)
        End Using
        File.Delete(Datei)
        Assert.Equal(MYGDI.GetColorPalette(10).ToArgb, BitMapFontKomplett.GetPixel(319, 31).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(10).ToArgb, BitMapFontShow.GetPixel(0, 0).ToArgb)
    End Sub

End Class
