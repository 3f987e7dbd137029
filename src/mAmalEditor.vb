''' <summary>
''' Keeps a 20 by 12 grid of 32-pixel cells in two byte buffers. One buffer picks a background tile
''' from a 10 by 4 icon sheet, and the other picks a tile from a 10 by 6 sprite sheet, where 0 means
''' no sprite. InitAmals must run before any loading or painting because it creates the bitmaps and
''' Graphics objects they draw into; DeInitAmal releases them, and InitAmal fills the tables that
''' turn cell and tile numbers into pixel positions. Dialog wrappers load the sheets and both
''' buffers and save the sprite buffer, mouse handlers write into the sprite buffer, and the paint
''' routine composes every cell and shows a 320 by 192 window with a grid.
''' </summary>
Module mAmalEditor

    ''' <summary>
    ''' The complete bitmap is the whole 640 by 384 composed grid, and the show bitmap is the 32 by
    ''' 32 preview of the selected sprite.
    ''' </summary>
    Public BitMapAmalKomplett, BitMapAmalShow As Bitmap
    Public BitMapAmalKomplettG, BitMapAmalShowG As Graphics
    ''' <summary>
    ''' The sprite number the left mouse button paints and the preview shows; it indexes the
    ''' 60-entry sprite tables, so only 0 to 59 address a tile.
    ''' </summary>
    Public AmalNummerWahl As Byte


    Public AmalShowX As Integer
    Public AmalShowY As Integer

    Public BitMapAmalKomplettIcon As Bitmap
    Public BitMapAmalKomplettGIcon As Graphics
    Public BitMapAmalKomplettSprite As Bitmap
    Public BitMapAmalKomplettGSprite As Graphics

    ''' <summary>
    ''' Top-left pixel of each grid cell, indexed by row * 20 + column; InitAmal fills entries 0 to
    ''' 239.
    ''' </summary>
    Public AmalPotX(240) As Integer
    Public AmalPotY(240) As Integer

    ''' <summary>
    ''' Top-left pixel of each tile in the icon sheet (40 tiles) and the sprite sheet (60 tiles),
    ''' ten tiles per row.
    ''' </summary>
    Public AmalIPotX(40) As Integer
    Public AmalIPotY(40) As Integer
    Public AmalIPotXSprite(59) As Integer
    Public AmalIPotYSprite(59) As Integer


    ''' <summary>
    ''' Cell offsets added to the clicked column and row before the buffer index is built.
    ''' </summary>
    Public AmalOffX As Integer
    Public AmalOffY As Integer


    ''' <summary>
    ''' Sprite number and icon number for each cell; both 241-byte arrays are read and written whole
    ''' by the file routines.
    ''' </summary>
    Public AmalBuffer(240) As Byte
    Public AmalMapBuffer(240) As Byte

    Public AmalCheckeri As Boolean

    ''' <summary>
    ''' The four bitmaps match the table layouts: 20x12, 10x4 and 10x6 tiles of 32 pixels, plus one
    ''' 32-pixel preview.
    ''' </summary>
    Public Sub InitAmals()

        BitMapAmalShow = New Bitmap(32, 32)
        BitMapAmalKomplett = New Bitmap(640, 384)

        BitMapAmalKomplettIcon = New Bitmap(320, 128)
        BitMapAmalKomplettSprite = New Bitmap(320, 192)

        BitMapAmalShowG = Graphics.FromImage(BitMapAmalShow)
        BitMapAmalKomplettG = Graphics.FromImage(BitMapAmalKomplett)

        BitMapAmalKomplettGIcon = Graphics.FromImage(BitMapAmalKomplettIcon)
        BitMapAmalKomplettGSprite = Graphics.FromImage(BitMapAmalKomplettSprite)

        BitMapAmalShowG.Clear(Color.Black)
        BitMapAmalKomplettG.Clear(Color.Black)

        BitMapAmalKomplettGIcon.Clear(Color.Black)
        BitMapAmalKomplettGSprite.Clear(Color.Black)

    End Sub

    ''' <summary>
    ''' Each Graphics object is disposed before the bitmap it draws on. Because the fields are left
    ''' as Nothing, a second call without another InitAmals fails.
    ''' </summary>
    Public Sub DeInitAmal()


        BitMapAmalShowG.Dispose()
        BitMapAmalShowG = Nothing
        BitMapAmalKomplettG.Dispose()
        BitMapAmalKomplettG = Nothing

        BitMapAmalKomplettGIcon.Dispose()
        BitMapAmalKomplettGIcon = Nothing
        BitMapAmalKomplettGSprite.Dispose()
        BitMapAmalKomplettGSprite = Nothing

        BitMapAmalShow.Dispose()
        BitMapAmalShow = Nothing
        BitMapAmalKomplett.Dispose()
        BitMapAmalKomplett = Nothing


        BitMapAmalKomplettIcon.Dispose()
        BitMapAmalKomplettIcon = Nothing
        BitMapAmalKomplettSprite.Dispose()
        BitMapAmalKomplettSprite = Nothing

    End Sub

    ''' <summary>
    ''' Cell Jk is at column Jk Mod 20 and row Jk \ 20; for example, Jk = 43 gives column 3, row 2
    ''' and pixel (96, 64).
    ''' </summary>
    Public Sub InitAmal()

        Dim Jk As Integer
        Dim MX, MY As Integer
        Dim I, J As Integer

        MY = 0
        Jk = 0
        For J = 1 To 12
            MX = 0
            For I = 1 To 20
                AmalPotX(Jk) = MX
                AmalPotY(Jk) = MY
                MX = MX + 32
                Jk = Jk + 1
            Next
            MY = MY + 32
        Next
        MY = 0
        Jk = 0
        ' Same layout with ten tiles per row, so icon 13 sits at (96, 32).
        For J = 1 To 4
            MX = 0
            For I = 1 To 10
                AmalIPotX(Jk) = MX
                AmalIPotY(Jk) = MY
                MX = MX + 32
                Jk = Jk + 1
            Next
            MY = MY + 32
        Next

        MY = 0
        Jk = 0
        ' Sprite tiles follow the same ten-per-row layout over six rows, so indices run from 0 to
        ' 59.
        For J = 1 To 6
            MX = 0
            For I = 1 To 10
                AmalIPotXSprite(Jk) = MX
                AmalIPotYSprite(Jk) = MY
                MX = MX + 32
                Jk = Jk + 1
            Next
            MY = MY + 32
        Next

    End Sub
    Public Sub LoadAmalIcon(ByVal TheDialog As FileDialog)

        ' Cleared first so that a cancelled dialog leaves the name empty and the load is skipped.
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then
            Exit Sub
        End If

        LoadAmalIcons(TheDialog.FileName)

        ' The beep is the only feedback, and it sounds even when the file could not be read,
        ' because the loader hides errors.
        Beep()

    End Sub
    Public Sub LoadAmalIcons(ByVal DateiName As String)
        Dim DummyDateiLoad As Bitmap
        ' A missing or unreadable file raises no error here; the remaining statements just run on.
        On Error Resume Next

        Dim DummyBild As Image = Image.FromFile(DateiName)
        DummyDateiLoad = New Bitmap(DummyBild)
        DummyBild.Dispose()

        ' The region passed is exactly the size of the icon sheet, so only the top-left 320 by 128
        ' pixels of the image are involved.
        CopyPixel(DummyDateiLoad, 0, 0, BitMapAmalKomplettIcon, 0, 0, 320, 128, False)

        DummyDateiLoad.Dispose()
        DummyDateiLoad = Nothing


    End Sub
    Public Sub LoadAmalSprite(ByVal TheDialog As FileDialog)

        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then
            Exit Sub
        End If

        LoadAmalSprites(TheDialog.FileName)

        Beep()

    End Sub

    Public Sub LoadAmalSprites(ByVal DateiName As String)
        Dim DummyDateiLoad As Bitmap
        On Error Resume Next
        Dim DummyBild As Image = Image.FromFile(DateiName)
        DummyDateiLoad = New Bitmap(DummyBild)
        DummyBild.Dispose()

        CopyPixel(DummyDateiLoad, 0, 0, BitMapAmalKomplettSprite, 0, 0, 320, 192, False)
        ' Refreshes the preview so it shows the selected sprite from the newly loaded sheet.
        CopyPixel(BitMapAmalKomplettSprite, AmalIPotXSprite(AmalNummerWahl), AmalIPotYSprite(AmalNummerWahl), BitMapAmalShow, 0, 0, 32, 32, False)

        DummyDateiLoad.Dispose()
        DummyDateiLoad = Nothing

    End Sub
    Public Sub LoadAmalMaps(ByVal TheDialog As FileDialog)

        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then
            Exit Sub
        End If

        LoadAmalMap(TheDialog.FileName)

        Beep()


    End Sub


    Public Sub LoadAmalMap(ByVal DateiName As String)

        Dim I As Integer

        On Error Resume Next

        ' In binary mode each FileGet into a Byte reads the next byte, so the 241 bytes fill the
        ' buffer in file order. This is the same layout SaveAmal writes.
        FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Read, OpenShare.Default)

        For I = 0 To 240
            FileGet(1, AmalMapBuffer(I))
        Next
        FileClose(1)

    End Sub

    Public Sub LoadAmals(ByVal TheDialog As FileDialog)

        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then
            Exit Sub
        End If

        LoadAmal(TheDialog.FileName)

        Beep()


    End Sub

    Public Sub LoadAmal(ByVal DateiName As String)

        Dim I As Integer

        On Error Resume Next

        FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Read, OpenShare.Default)

        For I = 0 To 240
            FileGet(1, AmalBuffer(I))
        Next
        FileClose(1)

    End Sub

    Public Sub SaveAmals(ByVal TheDialog As FileDialog)

        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then
            Exit Sub
        End If

        ' SaveAmal has no error handler, so an open or write failure reaches the Catch; the beep
        ' sounds only on success.
        Try
            SaveAmal(TheDialog.FileName)
            Beep()
        Catch ex As Exception
            MsgBox("Datei wurde NICHT gesichert !!!", MsgBoxStyle.Information, "Programm-Meldung")
        End Try

    End Sub

    Public Sub SaveAmal(ByVal DateiName As String)

        Dim I As Integer

        FileOpen(1, DateiName, OpenMode.Binary, OpenAccess.Write, OpenShare.Default)

        For I = 0 To 240
            FilePut(1, AmalBuffer(I))
        Next
        FileClose(1)

    End Sub

    Public Sub FillAmal(ByVal TheFill As Byte)

        Dim I As Integer

        For I = 0 To 240
            AmalBuffer(I) = TheFill
        Next

    End Sub


    ''' <summary>
    ''' No range check is done; an offset outside 0 to 240 throws an IndexOutOfRangeException.
    ''' </summary>
    Public Sub PutAmal(ByVal TheWert As Byte, ByVal TheOffset As Integer)

        AmalBuffer(TheOffset) = TheWert

    End Sub

    Public Function GetAmal(ByVal TheOffset As Integer) As Byte

        GetAmal = AmalBuffer(TheOffset)

    End Function

    Public Sub FloodAmal()

        FillAmal(0)
        Beep()

    End Sub

    Public Sub MyOnPaintEDITAmalPIC(ByVal G As Graphics, ByVal OX As Integer, ByVal OY As Integer)

        Dim I As Integer
        Dim Jk As Integer
        Dim ViewRect As Rectangle
        Dim GridPen As New Pen(Color.DarkGray)

        Dim MX, MY As Integer
        G.Clear(Color.Black)

        ViewRect.X = OX
        ViewRect.Y = OY
        ViewRect.Width = 320
        ViewRect.Height = 192

        ' The icon is drawn first and the sprite on top of it, so a cell with sprite 0 shows only
        ' its background tile.
        For Jk = 0 To 239

            MYGDI.CopyBlockBitMap(BitMapAmalKomplettIcon, AmalIPotX(AmalMapBuffer(Jk)), AmalIPotY(AmalMapBuffer(Jk)), BitMapAmalKomplett, AmalPotX(Jk), AmalPotY(Jk), 32, 32)
            If AmalBuffer(Jk) <> 0 Then
                MYGDI.CopyBlockBitMap(BitMapAmalKomplettSprite, AmalIPotXSprite(AmalBuffer(Jk)), AmalIPotYSprite(AmalBuffer(Jk)), BitMapAmalKomplett, AmalPotX(Jk), AmalPotY(Jk), 32, 32)
            End If

        Next

        ' Copies the 320 by 192 area that starts at pixel (OX, OY) of the composed grid to the
        ' top-left of the target.
        G.DrawImage(BitMapAmalKomplett, 0, 0, ViewRect, GraphicsUnit.Pixel)
        MX = 0
        MY = 0

        ' Eleven vertical lines at x = 0, 32, …, 320 frame ten visible columns.
        For I = 1 To 11
            G.DrawLine(GridPen, MX, MY, MX, MY + 192)
            MX = MX + 32
        Next
        MX = 0
        MY = 0

        ' Seven horizontal lines at y = 0 to 192 frame six visible rows.
        For I = 1 To 7
            G.DrawLine(GridPen, MX, MY, MX + 320, MY)
            MY = MY + 32
        Next
        GridPen.Dispose()
        GridPen = Nothing


    End Sub

    Public Sub MyOnPaintVIEWamalPIC(ByVal G As Graphics)


        G.Clear(Color.Black)

        G.DrawImage(BitMapAmalShow, 0, 0, 32, 32)

    End Sub

    Public Sub MyOnScrollAMALSCROLLER()

        CopyPixel(BitMapAmalKomplettSprite, AmalIPotXSprite(AmalNummerWahl), AmalIPotYSprite(AmalNummerWahl), BitMapAmalShow, 0, 0, 32, 32, False)


    End Sub

    Public Sub MyOnMausDownEDITAmalPIC(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim NX, NY As Integer
        Dim GF As Integer


        ' Only points from 1 to 319 across and 1 to 191 down are handled, which keeps the column
        ' at 0 to 9 and the row at 0 to 5 before the offsets are added.
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub

        If e.X >= 320 Then Exit Sub
        If e.Y >= 192 Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' For example, e.X = 100 and e.Y = 70 with zero offsets give column 3 and row 2, so GF
            ' = 3 + 2 * 20 = 43.
            NX = AmalOffX + e.X \ 32
            NY = AmalOffY + e.Y \ 32

            GF = NX + (NY * 20)

            PutAmal(AmalNummerWahl, GF)

        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then

            NX = AmalOffX + e.X \ 32
            NY = AmalOffY + e.Y \ 32

            GF = NX + (NY * 20)

            PutAmal(0, GF)
        End If


    End Sub

    ''' <summary>
    ''' Uses the same mapping as the mouse-down handler, so dragging with a button held paints or
    ''' erases every cell the pointer crosses.
    ''' </summary>
    Public Sub MyOnMausMoveEDITAmalPIC(ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim NX, NY As Integer
        Dim GF As Integer

        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub

        If e.X >= 320 Then Exit Sub
        If e.Y >= 192 Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            NX = AmalOffX + e.X \ 32
            NY = AmalOffY + e.Y \ 32

            GF = NX + (NY * 20)

            PutAmal(AmalNummerWahl, GF)

        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then

            NX = AmalOffX + e.X \ 32
            NY = AmalOffY + e.Y \ 32

            GF = NX + (NY * 20)

            PutAmal(0, GF)

        End If

    End Sub

End Module
