Imports System.IO

''' <summary>
''' Editor state lives outside this class, so each test starts scrolled to the origin, with tile 0
''' chosen and every cell set to 0.
''' </summary>
Public Class MapEditorTests

    Private ReadOnly P As New PictureBox
    Private ReadOnly PP As New PictureBox

    Public Sub New()
        mMapEditor.InitMap()
        mMapEditor.InitMaps()
        MapOffX = 0
        MapOffY = 0
        MapNummerWahl = 0
        FillMap(0)
    End Sub

    <Fact>
    Public Sub ImportsAnIconSetAndPlacesAndClearsPartsWithTheViewScrolled()
        ' Four rows of ten tiles give tiles 0 to 39, each filled with TileColour of its number, so
        ' 39 is the sheet's last tile.
        Dim Datei As String = SheetFile(4)
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Datei)
            LoadMapIcon(Dialog, P, PP)
        End Using
        File.Delete(Datei)
        MapNummerWahl = 39
        MyOnScrollMAPSCROLLER(P, PP)
        Assert.Equal(TileColour(39).ToArgb, BitMapMapShow.GetPixel(31, 31).ToArgb)

        MapOffX = 10
        MapOffY = 6
        ' Cells are 32 pixels and rows hold 20 cells: x 100, y 40 is screen cell 3, 1, which is
        ' index 13 + 7 * 20 = 153. The drag to x 140 reaches screen cell 4, index 154.
        MyOnMausDownEDITMAPPIC(Mouse(MouseButtons.Left, 100, 40), P)
        MyOnMausMoveEDITMAPPIC(Mouse(MouseButtons.Left, 140, 40), P)
        ' Column 10 + 3, row 6 + 1.
        Assert.Equal(39, GetMap(13 + 7 * 20))
        Assert.Equal(39, GetMap(14 + 7 * 20))
        ' A 320 by 192 bitmap holds 10 by 6 cells, painted scrolled by 320, 192 pixels. x 200
        ' falls in column 16, which was never drawn on and keeps tile 0.
        Using Shown As New Bitmap(320, 192), G As Graphics = Graphics.FromImage(Shown)
            MyOnPaintEDITMAPPIC(G, MapOffX * 32, MapOffY * 32)
            Assert.Equal(TileColour(39).ToArgb, Shown.GetPixel(100, 40).ToArgb)
            Assert.Equal(TileColour(0).ToArgb, Shown.GetPixel(200, 40).ToArgb)
        End Using
        ' A right-button move over a cell sets it back to 0.
        MyOnMausMoveEDITMAPPIC(Mouse(MouseButtons.Right, 100, 40), P)
        Assert.Equal(0, GetMap(13 + 7 * 20))
    End Sub

    <Fact>
    Public Sub FloodsTheMapThenSavesAndLoadsIt()
        Dim Datei As String = NewFile(".map")
        MapNummerWahl = 7
        ' Every cell gets tile 7, then cell 239 gets 3, so the load can be checked for a value
        ' that differs from the flood.
        FloodMap(P, PP)
        PutMap(3, 239)
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Datei)
            SaveMaps(Dialog)
        End Using
        Assert.Equal(241, New FileInfo(Datei).Length)
        ' NewFile("") names a directory that does not exist, so this save fails and its message
        ' box is caught.
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Path.Combine(NewFile(""), "Satz.map"))
            SaveMaps(Dialog)
        End Using
        Assert.Equal({"Datei wurde NICHT gesichert !!!"}, Modal.Messages)
        ' Clearing first means the 7s and the 3 can only come back from the file.
        FillMap(0)
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Datei)
            LoadMaps(Dialog, P, PP)
        End Using
        File.Delete(Datei)
        Assert.Equal(7, GetMap(0))
        Assert.Equal(3, GetMap(239))
        Assert.Equal(7, GetMap(240))
    End Sub

    <Fact>
    Public Sub UntickingDualPlayfieldPinsBothViewsToTheOrigin()
        Using F As New COMPILERBASICFORM
            F.Show()
            F.XSCROLLPIC.Value = 4
            F.AMALSCROLLY.Value = 3
            F.MAPCHECKER.Checked = False
            F.AMALDUALPLAYFIELDCHECK.Checked = False
            Assert.Equal(0, MapOffX)
            Assert.Equal(0, MapShowX)
            Assert.Equal(0, AmalOffY)
            Assert.False(F.XSCROLLPIC.Enabled)
            Assert.False(F.AMALSCROLLY.Enabled)
            F.MAPCHECKER.Checked = True
            Assert.True(F.YSCROLLPIC.Enabled)
            F.Close()
        End Using
    End Sub

End Class
