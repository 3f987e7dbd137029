''' <summary>
''' Pixel editor for a sheet of 60 sprites of 32×32 pixels, kept in BitMapSpriteKomplett as a
''' 320×192 image of 10 columns by 6 rows. InitSprites must create the bitmaps before any drawing,
''' and InitSprite fills the cell-origin tables SpritePotX/SpritePotY, which every routine indexes
''' with SpriteNummerWahl. Editing works on the working copy BitMapSpriteShow, shown magnified ten
''' times, and each stroke is copied back into the selected cell. Fill, clear, paste and load change
''' the sheet first, then refresh the working copy from it. SpriteFarbWahl holds the chosen palette
''' index, and palette index 0 serves as the erase color.
''' </summary>
Module mSpriteEditor
    Public BitMapSpriteShow As Bitmap
    Public BitMapSpriteShowG As Graphics
    Public BitMapSpriteKomplett As Bitmap
    Public BitMapSpriteKomplettG As Graphics
    ''' <summary>
    ''' Cell origins in the sheet for sprites 0 to 59; the arrays hold 61 entries, and InitSprite
    ''' fills the first 60.
    ''' </summary>
    Public SpritePotX(60) As Integer
    Public SpritePotY(60) As Integer
    Public SpriteFarbWahl As Byte
    Public SpritePicWahl As Byte
    Public SpriteNummerWahl As Byte

    ''' <summary>
    ''' Creates the sheet and working bitmaps with their Graphics objects and clears both to black;
    ''' this must run before any paint or mouse handler here.
    ''' </summary>
    Public Sub InitSprites()

        BitMapSpriteShow = New Bitmap(32, 32)
        BitMapSpriteKomplett = New Bitmap(320, 192)
        BitMapSpriteShowG = Graphics.FromImage(BitMapSpriteShow)
        BitMapSpriteKomplettG = Graphics.FromImage(BitMapSpriteKomplett)
        BitMapSpriteShowG.Clear(Color.Black)
        BitMapSpriteKomplettG.Clear(Color.Black)
    End Sub

    ''' <summary>
    ''' Disposes each Graphics before the bitmap it was made from and sets all four fields to
    ''' Nothing, so InitSprites must run again before further use.
    ''' </summary>
    Public Sub DeInitSprite()

        BitMapSpriteShowG.Dispose()
        BitMapSpriteShowG = Nothing
        BitMapSpriteKomplettG.Dispose()
        BitMapSpriteKomplettG = Nothing

        BitMapSpriteShow.Dispose()
        BitMapSpriteShow = Nothing
        BitMapSpriteKomplett.Dispose()
        BitMapSpriteKomplett = Nothing
    End Sub
    Public Sub InitSprite()
        ' Cont starts at 0, so sprite n gets column n mod 10 and row n \ 10; sprite 13, for
        ' example, lands at X = 96, Y = 32.
        Dim Y, Cont, XCont, YCont, X As Integer

        Y = 0
        For YCont = 1 To 6
            X = 0
            For XCont = 1 To 10
                SpritePotX(Cont) = X
                SpritePotY(Cont) = Y
                X = X + 32
                Cont = Cont + 1
            Next
            Y = Y + 32
        Next

    End Sub

    Public Sub MyOnPaintSPRITECOLORWAHL(ByVal G As Graphics)
        Dim Mybrush As New SolidBrush(MYGDI.GetColorPalette(SpriteFarbWahl))
        G.FillRectangle(Mybrush, 0, 0, 16, 16)
        Mybrush.Dispose()
        Mybrush = Nothing
    End Sub

    ''' <summary>
    ''' Draws 16 palette swatches side by side, swatch i at X = i*10, 10 wide and 12 high, outlined
    ''' in palette color 13 with top and left edges in palette color 12.
    ''' </summary>
    Public Sub MyOnPaintSPRITECOLORPIC(ByVal G As Graphics)
        Dim X, iPos, Cont As Integer
        Dim Mybrush1 As SolidBrush
        Dim MyPen1, MyPen2, MyPen, MyPen4 As Pen

        For Cont = 1 To 16
            MyPen = New Pen(MYGDI.GetColorPalette(12))
            MyPen4 = New Pen(MYGDI.GetColorPalette(13))
            Mybrush1 = New SolidBrush(MYGDI.GetColorPalette(X))
            G.FillRectangle(Mybrush1, iPos, 0, 10, 12)
            G.DrawRectangle(MyPen4, iPos, 0, 10, 12)
            G.DrawLine(MyPen, iPos, 0, iPos + 9, 0)
            G.DrawLine(MyPen, iPos, 0, iPos, 11)
            Mybrush1.Dispose()
            Mybrush1 = Nothing
            MyPen4.Dispose()
            MyPen4 = Nothing
            MyPen.Dispose()
            MyPen = Nothing

            X = X + 1
            iPos = iPos + 10
        Next
        ' Zuvor/Nacher
        MyPen2 = New Pen(MYGDI.GetColorPalette(4))
        ' The chosen swatch is marked with a cross in palette color 4 and a second cross one pixel
        ' to the left in palette color 3; color 5, for example, gets crosses starting at X = 50
        ' and X = 49.
        iPos = SpriteFarbWahl * 10
        G.DrawLine(MyPen2, iPos, 0, iPos + 10, 12)
        G.DrawLine(MyPen2, iPos + 10, 0, iPos, 12)
        MyPen2.Dispose()
        MyPen2 = Nothing

        MyPen1 = New Pen(MYGDI.GetColorPalette(3))
        iPos = SpriteFarbWahl * 10
        G.DrawLine(MyPen1, iPos - 1, 0, iPos + 10 - 1, 12)
        G.DrawLine(MyPen1, iPos + 10 - 1, 0, iPos - 1, 12)
        MyPen1.Dispose()
        MyPen1 = Nothing

    End Sub

    Public Sub MyOnMausSPRITECOLORPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As PictureBox, ByVal PO As PictureBox)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Clicks at X 0 or at 160 and beyond are ignored, which matches 16 swatches of 10
            ' pixels each.
            If e.X <= 0 Then Exit Sub
            If e.X >= 160 Then Exit Sub
            ' The swatch width comes from the control width; with a 160-pixel box, a click at X =
            ' 35 gives 35 \ 10 = 3.
            SpriteFarbWahl = e.X \ (P.Width \ 16)
            P.Refresh()
            ' PO shows the chosen color as its background.
            PO.BackColor = MYGDI.GetColorPalette(SpriteFarbWahl)
            PO.Refresh()
            Beep()
        End If

    End Sub
    ''' <summary>
    ''' Draws the working sprite at its real 32×32 size.
    ''' </summary>
    Public Sub MyOnPaintVIEWSPRITEPIC(ByVal G As Graphics)
        G.Clear(Color.Black)
        G.DrawImage(BitMapSpriteShow, 0, 0, 32, 32)
    End Sub

    ''' <summary>
    ''' Draws each of the 32×32 working pixels as a 10×10 block, which gives a 320×320 image, then
    ''' overlays dark gray grid lines at every multiple of 10 from 0 to 320.
    ''' </summary>
    Public Sub MyOnPaintEDITSPRITEPIC(ByVal G As Graphics, ByVal P As PictureBox)
        Dim X, Y, XCont, YCont As Integer
        Dim TheColor As Color
        Dim TheBrush As SolidBrush
        Dim ThePen As New Pen(Color.DarkGray)

        G.Clear(Color.Black)
        X = 0
        Y = 0
        For YCont = 1 To 32
            X = 0
            For XCont = 1 To 32
                ' GetPixel takes zero-based coordinates, while the loop counters start at 1.
                TheColor = BitMapSpriteShow.GetPixel(XCont - 1, YCont - 1)
                TheBrush = New SolidBrush(TheColor)
                G.FillRectangle(TheBrush, X, Y, 10, 10)
                TheBrush.Dispose()
                X = X + 10
            Next
            Y = Y + 10
        Next
        X = 0
        Y = 0
        For XCont = 1 To 33
            G.DrawLine(ThePen, X, Y, X, Y + 360)
            X = X + 10
        Next
        X = 0
        Y = 0
        For YCont = 1 To 33
            G.DrawLine(ThePen, X, Y, X + 360, Y)
            Y = Y + 10
        Next
        ThePen.Dispose()
        P.Refresh()
    End Sub

    Public Sub MyOnMausDownEDITSPRITEPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As PictureBox)
        Dim PosX, PosY As Integer

        ' Only points strictly inside the 320×320 edit area pass, so PosX and PosY below stay
        ' within 0 to 31.
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 320 Then Exit Sub
        If e.Y >= 320 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Integer division by the block size maps screen coordinates to sprite pixels; X = 57,
            ' for example, selects pixel column 5.
            PosX = e.X \ 10
            PosY = e.Y \ 10
            BitMapSpriteShow.SetPixel(PosX, PosY, MYGDI.GetColorPalette(SpriteFarbWahl))
            ' After every pixel, the changed working sprite is written back into the selected
            ' sheet cell, so the sheet keeps up with the editor.
            CopyPixel(BitMapSpriteShow, 0, 0, BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), 32, 32, False)
            P.Refresh()
        End If

        ' The right button erases by setting palette color 0.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            PosX = e.X \ 10
            PosY = e.Y \ 10
            BitMapSpriteShow.SetPixel(PosX, PosY, MYGDI.GetColorPalette(0))
            CopyPixel(BitMapSpriteShow, 0, 0, BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), 32, 32, False)
            P.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Applies the mouse-down painting rules while the mouse moves with a button held, so dragging
    ''' paints a continuous stroke.
    ''' </summary>
    Public Sub MyOnMausMoveEDITSPRITEPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As PictureBox)
        Dim PosX, PosY As Integer

        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 320 Then Exit Sub
        If e.Y >= 320 Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then
            PosX = e.X \ 10
            PosY = e.Y \ 10
            BitMapSpriteShow.SetPixel(PosX, PosY, MYGDI.GetColorPalette(SpriteFarbWahl))
            CopyPixel(BitMapSpriteShow, 0, 0, BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), 32, 32, False)
            P.Refresh()
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            PosX = e.X \ 10
            PosY = e.Y \ 10
            BitMapSpriteShow.SetPixel(PosX, PosY, MYGDI.GetColorPalette(0))
            CopyPixel(BitMapSpriteShow, 0, 0, BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), 32, 32, False)
            P.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected sheet cell into the working sprite; SpriteNummerWahl must already hold
    ''' the new sprite number.
    ''' </summary>
    Public Sub MyOnScrollSPRITESCROLLER(ByVal P As PictureBox, ByVal PP As PictureBox)

        CopyPixel(BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), BitMapSpriteShow, 0, 0, 32, 32, False)
        P.Refresh()
        PP.Refresh()
    End Sub

    ''' <summary>
    ''' Fills the selected 32×32 cell in the sheet with the chosen color, starting at its origin
    ''' from SpritePotX/SpritePotY, then reloads the working sprite from that cell.
    ''' </summary>
    Public Sub FloodSprite(ByVal P As PictureBox, ByVal PP As PictureBox)
        Dim XP, YP, Y, X As Integer

        YP = SpritePotY(SpriteNummerWahl)
        For Y = 1 To 32
            XP = SpritePotX(SpriteNummerWahl)
            For X = 1 To 32
                BitMapSpriteKomplett.SetPixel(XP, YP, MYGDI.GetColorPalette(SpriteFarbWahl))
                XP = XP + 1
            Next
            YP = YP + 1
        Next
        CopyPixel(BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), BitMapSpriteShow, 0, 0, 32, 32, False)
        P.Refresh()
        PP.Refresh()
        Beep()
    End Sub

    ''' <summary>
    ''' Erases every cell of the sheet, not only the selected one, by setting all pixels to palette
    ''' color 0, then reloads the working sprite.
    ''' </summary>
    Public Sub ClearSprite(ByVal P As PictureBox, ByVal PP As PictureBox)
        Dim XP, YP, Y, X As Integer

        YP = 0
        For Y = 1 To 192
            XP = 0
            For X = 1 To 320
                BitMapSpriteKomplett.SetPixel(XP, YP, MYGDI.GetColorPalette(0))
                XP = XP + 1
            Next
            YP = YP + 1
        Next
        CopyPixel(BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), BitMapSpriteShow, 0, 0, 32, 32, False)

        P.Refresh()
        PP.Refresh()
        Beep()
    End Sub

    ''' <summary>
    ''' Copies the selected cell into a separate 32×32 buffer; DummySperr marks the buffer as full,
    ''' so a second copy is refused until a paste empties it.
    ''' </summary>
    Public Sub CopySprite(ByVal P As PictureBox, ByVal PP As PictureBox)

        On Error Resume Next

        If DummySperr Then
            MsgBox(" Copy-Buffer ist noch voll !!!", MsgBoxStyle.Information, "Programm-Meldung")
            Exit Sub
        End If
        DummyCopy = New Bitmap(32, 32)
        DummyCopyG = Graphics.FromImage(DummyCopy)
        DummyCopyG.Clear(Color.Black)
        CopyPixel(BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), DummyCopy, 0, 0, 32, 32, False)
        DummySperr = True
        Beep()
    End Sub

    ''' <summary>
    ''' Writes the buffer into the selected cell and reloads the working sprite, then disposes the
    ''' buffer and clears DummySperr, so each copy can be pasted once.
    ''' </summary>
    Public Sub PasteSprite(ByVal P As PictureBox, ByVal PP As PictureBox)

        On Error Resume Next

        If Not DummySperr Then
            MsgBox("Copy-Buffer ist noch lehr !!!", MsgBoxStyle.Information, "Programm-Meldung")
            Exit Sub
        End If
        CopyPixel(DummyCopy, 0, 0, BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), 32, 32, False)
        CopyPixel(BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), BitMapSpriteShow, 0, 0, 32, 32, False)

        DummyCopyG.Dispose()
        DummyCopyG = Nothing
        DummyCopy.Dispose()
        DummyCopy = Nothing

        P.Refresh()
        PP.Refresh()
        DummySperr = False
        Beep()
    End Sub

    ''' <summary>
    ''' A cancelled dialog leaves FileName empty, so nothing is loaded.
    ''' </summary>
    Public Sub LoadSprite(ByVal TheDialog As FileDialog, ByVal P As PictureBox, ByVal PP As PictureBox)
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        LoadSprites(TheDialog.FileName, P, PP)
        Beep()
    End Sub

    Public Sub SaveSprite(ByVal TheDialog As FileDialog)
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        Try
            SaveSprites(TheDialog.FileName)
            Beep()
        Catch ex As Exception
            MsgBox("Datei wurde NICHT gesichert !!!", MsgBoxStyle.Information, "Programm-Meldung")
        End Try
    End Sub

    Public Sub LoadSprites(ByVal DateiName As String, ByVal P As PictureBox, ByVal PP As PictureBox)

        ' Errors are swallowed here, so a failing step produces no message and execution continues
        ' with the next line.
        On Error Resume Next

        Dim DummyDateiLoad As Bitmap
        Dim DummyBild As Image = Image.FromFile(DateiName)
        ' Copying into a new Bitmap and disposing the Image from Image.FromFile releases the lock
        ' that FromFile holds on the file.
        DummyDateiLoad = New Bitmap(DummyBild)
        DummyBild.Dispose()
        ' Only the top-left 320×192 area of the loaded image goes into the sheet.
        CopyPixel(DummyDateiLoad, 0, 0, BitMapSpriteKomplett, 0, 0, 320, 192, False)
        CopyPixel(BitMapSpriteKomplett, SpritePotX(SpriteNummerWahl), SpritePotY(SpriteNummerWahl), BitMapSpriteShow, 0, 0, 32, 32, False)
        DummyDateiLoad.Dispose()
        DummyDateiLoad = Nothing
        P.Refresh()
        PP.Refresh()
    End Sub

    ''' <summary>
    ''' Copies the sheet into a fresh black 320×192 bitmap and saves that as BMP whatever extension
    ''' the name has; exceptions reach the caller, and SaveSprite catches them.
    ''' </summary>
    Public Sub SaveSprites(ByVal DateiName As String)

        Dim DummyDateiSave As Bitmap
        Dim MyG As Graphics
        DummyDateiSave = New Bitmap(320, 192)
        MyG = Graphics.FromImage(DummyDateiSave)
        MyG.Clear(Color.Black)
        CopyPixel(BitMapSpriteKomplett, 0, 0, DummyDateiSave, 0, 0, 320, 192, False)
        With DummyDateiSave
            .Save(DateiName, System.Drawing.Imaging.ImageFormat.Bmp)
        End With
        MyG.Dispose()
        DummyDateiSave.Dispose()
        DummyDateiSave = Nothing
    End Sub

End Module
