Imports System.IO

Public Class AmalEditorTests

    ''' <summary>
    ''' Editor state is shared module state, so each test resets it here: both init calls, no scroll
    ''' offset, selection 0 and the cells filled with Amal 0.
    ''' </summary>
    Public Sub New()
        mAmalEditor.InitAmal()
        mAmalEditor.InitAmals()
        AmalOffX = 0
        AmalOffY = 0
        AmalNummerWahl = 0
        FillAmal(0)
    End Sub

    <Fact>
    Public Sub PlacesAmalsOverTheImportedMapWithTheViewScrolled()
        Dim Icons As String = SheetFile(4), Sprites As String = SheetFile(6), Karte As String = NewFile(".map")
        File.WriteAllBytes(Karte, Enumerable.Repeat(CByte(2), 241).ToArray())
        ' The three paths answer the file dialogs of the three loads below, in the order the loads
        ' run.
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Icons, Sprites, Karte)
            LoadAmalIcon(Dialog)
            LoadAmalSprite(Dialog)
            LoadAmalMaps(Dialog)
        End Using
        File.Delete(Icons) : File.Delete(Sprites) : File.Delete(Karte)
        AmalNummerWahl = 59
        MyOnScrollAMALSCROLLER()
        Assert.Equal(TileColour(59).ToArgb, BitMapAmalShow.GetPixel(0, 0).ToArgb)

        ' With the view 10 tiles right and 6 down, the click at 70, 40 falls in column 70\32 + 10
        ' = 12 and row 40\32 + 6 = 7 of a 20-wide map. The drag end 300, 180 gives column 19 and
        ' row 11.
        AmalOffX = 10
        AmalOffY = 6
        MyOnMausDownEDITAmalPIC(Mouse(MouseButtons.Left, 70, 40))
        MyOnMausMoveEDITAmalPIC(Mouse(MouseButtons.Left, 300, 180))
        Assert.Equal(59, GetAmal(12 + 7 * 20))
        Assert.Equal(59, GetAmal(19 + 11 * 20))
        Using Shown As New Bitmap(320, 192), G As Graphics = Graphics.FromImage(Shown)
            ' Pixel offsets are passed, as the form's Paint handler does, so the drawing matches
            ' the scrolled view.
            MyOnPaintEDITAmalPIC(G, AmalOffX * 32, AmalOffY * 32)
            ' The sprite lies over the map's tile 2; a cell with Amal 0 shows the tile alone.
            Assert.Equal(TileColour(59).ToArgb, Shown.GetPixel(70, 40).ToArgb)
            Assert.Equal(TileColour(2).ToArgb, Shown.GetPixel(100, 40).ToArgb)
        End Using
        MyOnMausDownEDITAmalPIC(Mouse(MouseButtons.Right, 70, 40))
        Assert.Equal(0, GetAmal(12 + 7 * 20))
    End Sub

    <Fact>
    Public Sub ClearsThenSavesAndLoadsAnAma()
        Dim Datei As String = NewFile(".ama")
        FillAmal(9)
        FloodAmal()
        Assert.Equal(0, GetAmal(240))
        PutAmal(33, 0)
        PutAmal(44, 240)
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Datei)
            SaveAmals(Dialog)
        End Using
        ' One byte per cell: cells 0 to 240 give 241 bytes.
        Assert.Equal(241, New FileInfo(Datei).Length)
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Path.Combine(NewFile(""), "Satz.ama"))
            SaveAmals(Dialog)
        End Using
        Assert.Equal({"Datei wurde NICHT gesichert !!!"}, Modal.Messages)
        ' The cells are cleared first, so the values checked after loading can only come from the
        ' file.
        FillAmal(0)
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Datei)
            LoadAmals(Dialog)
        End Using
        File.Delete(Datei)
        Assert.Equal(33, GetAmal(0))
        Assert.Equal(44, GetAmal(240))
    End Sub

End Class
