''' <summary>
''' Implements a tile-map editor: a 20 by 12 map stores one byte per cell, and each byte picks a 32
''' by 32 tile from a 10 by 4 icon sheet with the same layout as the icon editor's sheet. InitMaps
''' creates the bitmaps and InitMap fills the position tables, and both must run first. On each
''' paint the whole map is rebuilt into a 640 by 384 bitmap from MapBuffer, and a 320 by 192 window
''' of it is shown with a grid. Mouse clicks and drags write tile numbers into MapBuffer through
''' PutMap, and the buffer is saved and loaded as 241 raw bytes.
''' </summary>
Module mMapEditor
    ''' <summary>
    ''' Pixel origin of each map cell in the 640 by 384 map bitmap, indexed by cell number = column
    ''' + row * 20.
    ''' </summary>
    Public MapPotX(240) As Integer
    Public MapPotY(240) As Integer

    ''' <summary>
    ''' Pixel origin of each tile in the icon sheet, indexed by tile number.
    ''' </summary>
    Public MapIPotX(40) As Integer
    Public MapIPotY(40) As Integer

    ''' <summary>
    ''' One tile number per map cell; cells 0 to 239 are drawn, and all 241 entries are filled,
    ''' saved and loaded.
    ''' </summary>
    Public MapBuffer(240) As Byte
    Public MapNummerWahl As Byte
    Public BitMapMapKomplett As Bitmap
    Public BitMapMapKomplettG As Graphics
    Public BitMapMapShow As Bitmap
    Public BitMapMapShowG As Graphics
    Public BitMapMapKomplettIcon As Bitmap
    Public BitMapMapKomplettGIcon As Graphics
    Public MapShowX, MapShowY As Integer

    ''' <summary>
    ''' Cell offsets added to the clicked cell when a tile is placed.
    ''' </summary>
    Public MapOffX, MapOffY As Integer
    Public MapCheckeri As Boolean

    Sub InitMaps()
        BitMapMapShow = New Bitmap(32, 32)
        ' 640 by 384 is 20 by 12 cells of 32 pixels.
        BitMapMapKomplett = New Bitmap(640, 384)
        BitMapMapKomplettIcon = New Bitmap(320, 128)
        BitMapMapShowG = Graphics.FromImage(BitMapMapShow)
        BitMapMapKomplettG = Graphics.FromImage(BitMapMapKomplett)
        BitMapMapKomplettGIcon = Graphics.FromImage(BitMapMapKomplettIcon)
        BitMapMapShowG.Clear(Color.Black)
        BitMapMapKomplettG.Clear(Color.Black)
        BitMapMapKomplettGIcon.Clear(Color.Black)
    End Sub

    Sub DeInitMap()
        BitMapMapShowG.Dispose() : BitMapMapShowG = Nothing
        BitMapMapKomplettG.Dispose() : BitMapMapKomplettG = Nothing
        BitMapMapKomplettGIcon.Dispose() : BitMapMapKomplettGIcon = Nothing

        BitMapMapShow.Dispose() : BitMapMapShow = Nothing
        BitMapMapKomplett.Dispose() : BitMapMapKomplett = Nothing
        BitMapMapKomplettIcon.Dispose() : BitMapMapKomplettIcon = Nothing
    End Sub

    ''' <summary>
    ''' Cell 43, for example, is column 3 of row 2, so MapPotX = 96 and MapPotY = 64; the tile
    ''' tables use the 10-column layout.
    ''' </summary>
    Sub InitMap()
        Dim y As Integer
        Dim a, b, c, x As Integer
        ' Y Pos
        y = 0 : b = 0
        ' Map-Potenz Zeilen
        For a = 1 To 12
            ' Map-Potenz Spalten
            x = 0
            For c = 1 To 20
                ' Potenz Ablegen
                MapPotX(b) = x
                MapPotY(b) = y
                x = x + 32
                b = b + 1
            Next c
            y = y + 32
        Next a

        y = 0 : b = 0
        ' Map-Potenz Zeilen
        For a = 1 To 4
            ' Map-Potenz Spalten
            x = 0
            For c = 1 To 10
                ' Potenz Ablegen
                MapIPotX(b) = x
                MapIPotY(b) = y
                x = x + 32
                b = b + 1
            Next c
            y = y + 32
        Next a
    End Sub

    Sub MyOnPaintVIEWMAPPIC(ByVal G As Graphics)
        G.Clear(Color.Black)
        G.DrawImage(BitMapMapShow, 0, 0, 32, 32)
    End Sub

    ''' <summary>
    ''' OX and OY are the pixel origin of the 320 by 192 window, which is 10 by 6 cells, taken from
    ''' the full map.
    ''' </summary>
    Sub MyOnPaintEDITMAPPIC(ByVal G As Graphics, ByVal OX As Integer, ByVal OY As Integer)
        G.Clear(Color.Black)
        Dim NN As Integer
        Dim Z As Integer
        Dim X, Y As Integer
        Dim ViewRect As Rectangle
        Dim GridPen As New Pen(Color.DarkGray)

        ViewRect.X = OX
        ViewRect.Y = OY
        ViewRect.Width = 320
        ViewRect.Height = 192

        ' Y Pos
        Y = 0

        For Z = 0 To 239
            ' Each cell's byte selects a tile in the sheet, which is copied to that cell's
            ' position, so map edits appear on the next paint.
            MYGDI.CopyBlockBitMap(BitMapMapKomplettIcon, MapIPotX(MapBuffer(Z)), MapIPotY(MapBuffer(Z)), BitMapMapKomplett, MapPotX(Z), MapPotY(Z), 32, 32)
        Next Z

        ' Only ViewRect of the map bitmap is drawn at the box origin.
        G.DrawImage(BitMapMapKomplett, 0, 0, ViewRect, GraphicsUnit.Pixel)

        NN = 0 : Y = 0
        ' 11 vertical lines from 0 to 320 and 7 horizontal lines from 0 to 192 outline the 10 by 6
        ' visible cells.
        For X = 1 To 11
            G.DrawLine(GridPen, NN, Y, NN, Y + 192)
            NN = NN + 32
        Next X
        NN = 0 : Y = 0
        For X = 1 To 7
            G.DrawLine(GridPen, NN, Y, NN + 320, Y)
            Y = Y + 32
        Next X
        GridPen.Dispose() : GridPen = Nothing
    End Sub

    Sub LoadMapIcon(ByVal TheDialog As Windows.Forms.FileDialog, ByVal P As Windows.Forms.PictureBox, _
                    ByVal PP As Windows.Forms.PictureBox)
        TheDialog.FileName = "" : TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        LoadMapIcons(TheDialog.FileName, P, PP)
        Beep()
    End Sub

    ''' <summary>
    ''' Loads the tile sheet and shows the selected tile; as in LoadIcons, errors are skipped
    ''' instead of raised.
    ''' </summary>
    Sub LoadMapIcons(ByVal DateiName As String, ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        On Error Resume Next
        Dim DummyBild As Image = Image.FromFile(DateiName)
        Dim DummyDateiLoad As New Bitmap(DummyBild)
        DummyBild.Dispose()
        CopyPixel(DummyDateiLoad, 0, 0, BitMapMapKomplettIcon, 0, 0, 320, 128, False)
        CopyPixel(BitMapMapKomplettIcon, MapIPotX(MapNummerWahl), MapIPotY(MapNummerWahl), BitMapMapShow, 0, 0, 32, 32, False)
        DummyDateiLoad.Dispose() : DummyDateiLoad = Nothing
        P.Refresh() : PP.Refresh()
    End Sub

    Sub MyOnScrollMAPSCROLLER(ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        CopyPixel(BitMapMapKomplettIcon, MapIPotX(MapNummerWahl), MapIPotY(MapNummerWahl), BitMapMapShow, 0, 0, 32, 32, False)
        P.Refresh() : PP.Refresh()
    End Sub

    ''' <summary>
    ''' Click position (100, 70) with zero offsets gives column 3, row 2, cell 43; a left click
    ''' stores the selected tile there.
    ''' </summary>
    Sub MyOnMausDownEDITMAPPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As Windows.Forms.PictureBox)
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 320 Then Exit Sub
        If e.Y >= 192 Then Exit Sub

        Dim X, Y, count As Integer
        If e.Button = Windows.Forms.MouseButtons.Left Then

            X = MapOffX + (e.X \ 32)
            Y = MapOffY + (e.Y \ 32)
            count = X + (Y * 20)

            PutMap(MapNummerWahl, count)
            P.Refresh()
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            X = MapOffX + (e.X \ 32)
            Y = MapOffY + (e.Y \ 32)
            count = X + (Y * 20)

            ' A right click stores tile 0.
            PutMap(0, count)
            P.Refresh()
        End If
    End Sub

    Sub MyOnMausMoveEDITMAPPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As Windows.Forms.PictureBox)
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 320 Then Exit Sub
        If e.Y >= 192 Then Exit Sub

        Dim X, Y, count As Integer

        If e.Button = Windows.Forms.MouseButtons.Left Then
            X = MapOffX + (e.X \ 32)
            Y = MapOffY + (e.Y \ 32)
            count = X + (Y * 20)

            PutMap(MapNummerWahl, count)
            P.Refresh()
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            X = MapOffX + (e.X \ 32)
            Y = MapOffY + (e.Y \ 32)
            count = X + (Y * 20)

            PutMap(0, count)
            P.Refresh()
        End If
    End Sub

    Sub FloodMap(ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        FillMap(MapNummerWahl) : P.Refresh() : PP.Refresh()
        Beep()
    End Sub

    Sub LoadMaps(ByVal TheDialog As Windows.Forms.FileDialog, ByVal P As Windows.Forms.PictureBox, _
                 ByVal PP As Windows.Forms.PictureBox)
        TheDialog.FileName = "" : TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        LoadMap(TheDialog.FileName)
        P.Refresh() : PP.Refresh()
        Beep()
    End Sub

    Sub SaveMaps(ByVal TheDialog As Windows.Forms.FileDialog)
        TheDialog.FileName = "" : TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        Try
            SaveMap(TheDialog.FileName)
            Beep()
        Catch ex As Exception
            MsgBox("Datei wurde NICHT gesichert !!!", MsgBoxStyle.Information, "Programm-Meldung")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the same tile number into all 241 buffer entries.
    ''' </summary>
    Sub FillMap(ByVal TheFill As Byte)
        Dim Z As Integer
        For Z = 0 To 240
            MapBuffer(Z) = TheFill
        Next
    End Sub

    Sub PutMap(ByVal TheWert As Byte, ByVal TheOffset As Integer)
        MapBuffer(TheOffset) = TheWert
    End Sub

    Function GetMap(ByVal TheOffset As Integer) As Byte
        GetMap = MapBuffer(TheOffset)
    End Function

    ''' <summary>
    ''' Reads 241 single bytes through file number 1; with On Error Resume Next, a missing or short
    ''' file leaves the remaining entries as they were.
    ''' </summary>
    Sub LoadMap(ByVal DateiName As String)
        On Error Resume Next
        FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Read)
        Dim Z As Integer
        For Z = 0 To 240
            FileGet(1, MapBuffer(Z))
        Next Z
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Writes the 241 bytes in cell order through file number 1; errors are raised here and
    ''' reported by SaveMaps.
    ''' </summary>
    Sub SaveMap(ByVal DateiName As String)
        FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Write)
        Dim Z As Integer
        For Z = 0 To 240
            FilePut(1, MapBuffer(Z))
        Next Z
        FileClose(1)
    End Sub
End Module
