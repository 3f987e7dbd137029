Imports System.IO

Public Class IconEditorTests

    Private ReadOnly P As New PictureBox With {.Width = 164}
    Private ReadOnly PO As New PictureBox

    ''' <summary>
    ''' Resets the shared icon-editor state, as each test gets a new instance.
    ''' </summary>
    Public Sub New()
        mIconEditor.InitIcon()
        mIconEditor.InitIcons()
        IconFarbWahl = 0
        IconNummerWahl = 0
        DummySperr = False
    End Sub

    <Fact>
    Public Sub PicksAColourThenPaintsLeftAndErasesRightInTheChosenTile()
        ' x 157 picks the last colour, 15.
        MyOnMausICONCOLORPIC(Mouse(MouseButtons.Left, 157, 5), P, PO)
        Assert.Equal(15, IconFarbWahl)
        Assert.Equal(MYGDI.GetColorPalette(15), PO.BackColor)

        IconNummerWahl = 23
        MyOnScrollICONSCROLLER(P, PO)
        ' Edit cells are 10 pixels: 315, 315 is pixel 31, 31 of tile 23 and 305, 315 is pixel 30,
        ' 31, which are set pixels 127, 95 and 126, 95.
        MyOnMausDownEDITICONPIC(Mouse(MouseButtons.Left, 315, 315), P)
        MyOnMausMoveEDITICONPIC(Mouse(MouseButtons.Left, 305, 315), P)
        ' Tile 23 lies at 96, 64 in the set.
        Assert.Equal(MYGDI.GetColorPalette(15).ToArgb, BitMapIconKomplett.GetPixel(127, 95).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(15).ToArgb, BitMapIconKomplett.GetPixel(126, 95).ToArgb)
        ' Here a right click, not a move, does the erasing.
        MyOnMausDownEDITICONPIC(Mouse(MouseButtons.Right, 315, 315), P)
        Assert.Equal(Color.Black.ToArgb, BitMapIconKomplett.GetPixel(127, 95).ToArgb)
        IconNummerWahl = 0
        MyOnScrollICONSCROLLER(P, PO)
        IconNummerWahl = 23
        MyOnScrollICONSCROLLER(P, PO)
        Assert.Equal(MYGDI.GetColorPalette(15).ToArgb, BitMapIconShow.GetPixel(30, 31).ToArgb)
    End Sub

    <Fact>
    Public Sub CopiesOneTileIntoAnotherThroughAOneSlotBuffer()
        IconFarbWahl = 2
        IconNummerWahl = 1
        FloodIcon(P, PO)
        CopyIcon(P, PO)
        ' One timer spans the second copy and both pastes. The slot holds one tile, so a second
        ' copy is refused while it is full; a paste empties it, and a second paste is refused.
        Dim Closer As Timer = Modal.Answer()
        CopyIcon(P, PO)
        IconNummerWahl = 39
        PasteIcon(P, PO)
        PasteIcon(P, PO)
        Closer.Dispose()
        Assert.Equal({" Copy-Buffer ist noch voll !!!", "Copy-Buffer ist noch lehr !!!"}, Modal.Messages)
        ' Tile 39 is the last, at 288, 96, so 319, 127 is its far corner.
        Assert.Equal(MYGDI.GetColorPalette(2).ToArgb, BitMapIconKomplett.GetPixel(319, 127).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(2).ToArgb, BitMapIconShow.GetPixel(0, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub FloodFillsOneTileAndClearEmptiesTheSet()
        IconFarbWahl = 4
        IconNummerWahl = 11
        FloodIcon(P, PO)
        ' Tiles are 32 pixels, 10 to a row. Tile 11 covers 32 to 63 both ways, 64, 63 lies in tile
        ' 12 and 63, 31 in tile 1.
        Assert.Equal(MYGDI.GetColorPalette(4).ToArgb, BitMapIconKomplett.GetPixel(63, 63).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapIconKomplett.GetPixel(64, 63).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapIconKomplett.GetPixel(63, 31).ToArgb)
        ClearIcon(P, PO)
        Assert.Equal(Color.Black.ToArgb, BitMapIconKomplett.GetPixel(63, 63).ToArgb)
        Assert.Equal(Color.Black.ToArgb, BitMapIconShow.GetPixel(31, 31).ToArgb)
    End Sub

    <Fact>
    Public Sub SavesTheSetAsABmpAndLoadsItBack()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        IconFarbWahl = 10
        IconNummerWahl = 39
        FloodIcon(P, PO)
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Datei)
            SaveIcon(Dialog)
        End Using
        Using Saved As New Bitmap(Datei)
            ' The saved set is 10 by 4 tiles of 32 pixels.
            Assert.Equal(New Size(320, 128), Saved.Size)
        End Using
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Path.Combine(NewFile(""), "Satz.bmp"))
            SaveIcon(Dialog)
        End Using
        ' Saving into a folder the test never creates fails with this single message.
        Assert.Equal({"Datei wurde NICHT gesichert !!!"}, Modal.Messages)
        ClearIcon(P, PO)
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Datei)
            LoadIcon(Dialog, P, PO)
        End Using
        File.Delete(Datei)
        ' After ClearIcon, the flooded colour can only come back from the loaded file.
        Assert.Equal(MYGDI.GetColorPalette(10).ToArgb, BitMapIconKomplett.GetPixel(319, 127).ToArgb)
        Assert.Equal(MYGDI.GetColorPalette(10).ToArgb, BitMapIconShow.GetPixel(0, 0).ToArgb)
    End Sub

End Class
