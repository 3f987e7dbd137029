''' <summary>
''' Implements a pixel editor for a sheet of 40 icons, each 32 by 32, laid out as 10 columns by 4
''' rows in one 320 by 128 bitmap. InitIcons creates the bitmaps and InitIcon fills the
''' slot-position tables, and both must run before any paint or mouse handler. The selected slot is
''' copied from the sheet into a 32 by 32 working bitmap, which is shown enlarged for editing. Each
''' pixel edit is written back into the sheet, so the sheet is what gets saved and loaded as a BMP
''' file. Flood, clear, and a one-slot copy buffer act on the sheet and then refresh the working
''' bitmap.
''' </summary>
Module mIconEditor
    ' Temp Datenfelder
    Public BitMapIconKomplett As Bitmap
    Public BitMapIconKomplettG As Graphics
    ''' <summary>
    ''' BitMapIconShow is the working copy of the selected icon, and the editor and preview both
    ''' draw from it.
    ''' </summary>
    Public BitMapIconShow As Bitmap
    Public BitMapIconShowG As Graphics
    '  Potenz Felder X Y
    Public IconPotX(40) As Integer
    ''' <summary>
    ''' Index n maps to x = (n Mod 10) * 32 and y = (n \ 10) * 32 in the sheet; only indices 0 to 39
    ''' are filled.
    ''' </summary>
    Public IconPotY(40) As Integer

    ''' <summary>
    ''' Palette index of the current drawing colour, in the range 0 to 15 as picked from the colour
    ''' strip.
    ''' </summary>
    Public IconFarbWahl As Byte
    Public IconPicWahl As Byte
    ''' <summary>
    ''' Selected icon slot, used as the index into IconPotX and IconPotY.
    ''' </summary>
    Public IconNummerWahl As Byte

    ''' <summary>
    ''' Creates both bitmaps with Graphics objects that stay alive until DeInitIcon, and clears them
    ''' to black.
    ''' </summary>
    Sub InitIcons()
        BitMapIconShow = New Bitmap(32, 32)
        ' 320 by 128 holds 10 by 4 icons of 32 pixels each.
        BitMapIconKomplett = New Bitmap(320, 128)
        BitMapIconShowG = Graphics.FromImage(BitMapIconShow)
        BitMapIconKomplettG = Graphics.FromImage(BitMapIconKomplett)
        BitMapIconShowG.Clear(Color.Black)
        BitMapIconKomplettG.Clear(Color.Black)
    End Sub

    ''' <summary>
    ''' Disposes each Graphics before its bitmap and sets all four fields to Nothing, so InitIcons
    ''' must run again before further use.
    ''' </summary>
    Sub DeInitIcon()
        BitMapIconShowG.Dispose() : BitMapIconShowG = Nothing
        BitMapIconKomplettG.Dispose() : BitMapIconKomplettG = Nothing
        BitMapIconShow.Dispose() : BitMapIconShow = Nothing
        BitMapIconKomplett.Dispose() : BitMapIconKomplett = Nothing
    End Sub

    ''' <summary>
    ''' Fills the slot tables row by row; for example, slot 13 is the fourth cell of the second row
    ''' and gets X = 96, Y = 32.
    ''' </summary>
    Sub InitIcon()
        Dim y As Integer
        Dim BlockCount As Integer
        Dim a, b, c As Integer
        ' Y Pos
        y = 0 : BlockCount = 0
        ' Icon-Potenz Zeilen
        For a = 1 To 4
            ' Icon-Potenz Spalten
            b = 0
            For c = 1 To 10
                ' Potenz Ablegen
                IconPotX(BlockCount) = b
                IconPotY(BlockCount) = y
                b = b + 32
                BlockCount = BlockCount + 1
            Next c
            y = y + 32
        Next a
    End Sub

    ''' <summary>
    ''' Fills a 16 by 16 square with the selected palette colour as a preview swatch.
    ''' </summary>
    Sub MyOnPaintICONCOLORWAHL(ByVal G As Graphics)
        Dim aBRUSH As SolidBrush
        aBRUSH = New SolidBrush(MYGDI.GetColorPalette(IconFarbWahl))
        G.FillRectangle(aBRUSH, 0, 0, 16, 16)
        aBRUSH.Dispose() : aBRUSH = Nothing
    End Sub

    ''' <summary>
    ''' Draws 16 swatches 10 pixels wide (160 pixels in all) for palette entries 0 to 15, then
    ''' crosses out the selected one.
    ''' </summary>
    Sub MyOnPaintICONCOLORPIC(ByVal G As Graphics)
        Dim a, x As Integer
        Dim Pen2, Pen1 As Pen
        Dim count As Integer
        Dim aBRUSH As SolidBrush

        ' Color Schleife
        For a = 1 To 16
            Pen1 = New Pen(MYGDI.GetColorPalette(12))
            Pen2 = New Pen(MYGDI.GetColorPalette(13))

            ' count and x start at 0 as Integer locals, so swatch k shows palette entry k at x = k
            ' * 10.
            aBRUSH = New SolidBrush(MYGDI.GetColorPalette(count))
            G.FillRectangle(aBRUSH, x, 0, 10, 12)
            G.DrawRectangle(Pen2, x, 0, 10, 12)
            ' The two lines in palette entry 12 overdraw the top and left edges of the entry 13
            ' frame, giving each swatch a two-tone border.
            G.DrawLine(Pen1, x, 0, x + 9, 0)
            G.DrawLine(Pen1, x, 0, x, 11)

            aBRUSH.Dispose() : aBRUSH = Nothing
            Pen2.Dispose() : Pen2 = Nothing
            Pen1.Dispose() : Pen1 = Nothing
            count = count + 1

            x = x + 10
        Next a
        Pen2 = New Pen(MYGDI.GetColorPalette(4))
        ' The selected swatch starts at IconFarbWahl * 10, matching the strip layout, so colour 3
        ' is crossed out at x = 30.
        x = (IconFarbWahl * 10)
        G.DrawLine(Pen2, x, 0, x + 10, 12)
        G.DrawLine(Pen2, x + 10, 0, x, 12)
        Pen2.Dispose() : Pen2 = Nothing
        Pen1 = New Pen(MYGDI.GetColorPalette(3))
        x = (IconFarbWahl * 10)
        ' The same cross is drawn again one pixel to the left in palette entry 3, so it reads as a
        ' doubled line.
        G.DrawLine(Pen1, x - 1, 0, x + 10 - 1, 12)
        G.DrawLine(Pen1, x + 10 - 1, 0, x - 1, 12)
        Pen1.Dispose() : Pen1 = Nothing
    End Sub

    ''' <summary>
    ''' A left click picks a colour from the strip; clicks at x 0 or 160 and beyond are ignored.
    ''' </summary>
    Sub MyOnMausICONCOLORPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As Windows.Forms.PictureBox, ByVal PO As Windows.Forms.PictureBox)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.X <= 0 Then Exit Sub
            If e.X >= 160 Then Exit Sub
            ' Swatch width is P.Width \ 16; with a 160-pixel box that is 10, so a click at x = 57
            ' selects colour 5.
            IconFarbWahl = e.X \ (P.Width \ 16)
            P.Refresh()

            ' PO shows the chosen colour as its background.
            PO.BackColor = MYGDI.GetColorPalette(IconFarbWahl)
            PO.Refresh()
            Beep()
        End If
    End Sub

    Sub MyOnPaintVIEWICONPIC(ByVal G As Graphics)
        G.Clear(Color.Black)
        G.DrawImage(BitMapIconShow, 0, 0, 32, 32)
    End Sub

    ''' <summary>
    ''' Loads the selected slot from the sheet into the working bitmap and repaints both boxes; call
    ''' it after IconNummerWahl changes.
    ''' </summary>
    Sub MyOnScrollICONSCROLLER(ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        CopyPixel(BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), BitMapIconShow, 0, 0, 32, 32, False)
        P.Refresh() : PP.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the working icon enlarged 10 times, so 320 by 320 pixels, and then draws a grid over
    ''' it.
    ''' </summary>
    Sub MyOnPaintEDITICONPIC(ByVal G As Graphics, ByVal P As Windows.Forms.PictureBox)
        Dim aNewColor As Color
        Dim CountX, CountY As Integer
        Dim b, c As Integer
        Dim IconCount As Integer
        Dim PosY As Integer
        Dim aBRUSH As SolidBrush
        Dim Pen1 As New Pen(Color.DarkGray)
        G.Clear(Color.Black)
        ' y Position
        PosY = 0
        CountY = 0
        ' das Bild durchwandern
        For c = 1 To 32
            ' x Position auf linke Seite,
            '    zurücksetzen nach Line-Change
            CountX = 0
            ' Icon x Pos auf 0 zurücksetzen
            '    nach Line-Change
            b = 0
            For IconCount = 1 To 32
                ' Source pixel (b, CountY) becomes the 10 by 10 cell at (b * 10, CountY * 10).
                aNewColor = BitMapIconShow.GetPixel(b, CountY)
                aBRUSH = New SolidBrush(aNewColor)
                G.FillRectangle(aBRUSH, CountX, PosY, 10, 10)
                aBRUSH.Dispose() : aBRUSH = Nothing
                CountX = CountX + 10
                b = b + 1
            Next IconCount
            PosY = PosY + 10
            CountY = CountY + 1
        Next c
        CountX = 0 : b = 0
        ' 33 lines in each direction put a grid line every 10 pixels from 0 to 320, bordering all
        ' 32 cells.
        For IconCount = 1 To 33
            G.DrawLine(Pen1, CountX, b, CountX, b + 360)
            CountX = CountX + 10
        Next IconCount
        CountX = 0 : b = 0
        For IconCount = 1 To 33
            G.DrawLine(Pen1, CountX, b, CountX + 360, b)
            b = b + 10
        Next IconCount
        Pen1.Dispose() : Pen1 = Nothing
        P.Refresh()
    End Sub

    ''' <summary>
    ''' Coordinates are limited to 1 to 319, so each pixel index below falls in 0 to 31.
    ''' </summary>
    Sub MyOnMausDownEDITICONPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As Windows.Forms.PictureBox)
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 320 Then Exit Sub
        If e.Y >= 320 Then Exit Sub
        Dim X, Y As Integer
        If e.Button = MouseButtons.Left Then
            ' Integer division maps a screen point to an icon pixel; for example, (125, 48) paints
            ' pixel (12, 4).
            X = e.X \ 10
            Y = e.Y \ 10
            BitMapIconShow.SetPixel(X, Y, MYGDI.GetColorPalette(IconFarbWahl))
            ' Writes the whole working icon back into its slot, so the sheet always matches what
            ' is on screen.
            CopyPixel(BitMapIconShow, 0, 0, BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), 32, 32, False)
            P.Refresh()
        End If
        ' A right click erases to palette entry 0, the colour that ClearIcon also uses.
        If e.Button = MouseButtons.Right Then
            X = e.X \ 10
            Y = e.Y \ 10
            BitMapIconShow.SetPixel(X, Y, MYGDI.GetColorPalette(0))
            CopyPixel(BitMapIconShow, 0, 0, BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), 32, 32, False)
            P.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the mouse-down logic on every move while a button is held, so dragging paints or
    ''' erases a stroke.
    ''' </summary>
    Sub MyOnMausMoveEDITICONPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As Windows.Forms.PictureBox)
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 320 Then Exit Sub
        If e.Y >= 320 Then Exit Sub

        Dim X, Y As Integer
        If e.Button = MouseButtons.Left Then
            X = e.X \ 10
            Y = e.Y \ 10
            BitMapIconShow.SetPixel(X, Y, MYGDI.GetColorPalette(IconFarbWahl))
            CopyPixel(BitMapIconShow, 0, 0, BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), 32, 32, False)
            P.Refresh()
        End If
        If e.Button = MouseButtons.Right Then
            X = e.X \ 10
            Y = e.Y \ 10
            BitMapIconShow.SetPixel(X, Y, MYGDI.GetColorPalette(0))
            CopyPixel(BitMapIconShow, 0, 0, BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), 32, 32, False)
            P.Refresh()
        End If
    End Sub

    Sub LoadIcon(ByVal TheDialog As Windows.Forms.FileDialog, ByVal P As Windows.Forms.PictureBox, _
                 ByVal PP As Windows.Forms.PictureBox)
        ' The name is cleared first, so an empty name after the dialog means no file was chosen.
        TheDialog.FileName = "" : TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        LoadIcons(TheDialog.FileName, P, PP)
        Beep()
    End Sub

    Sub SaveIcon(ByVal TheDialog As Windows.Forms.FileDialog)
        TheDialog.FileName = "" : TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        Try
            SaveIcons(TheDialog.FileName)
            Beep()
        Catch ex As Exception
            MsgBox("Datei wurde NICHT gesichert !!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Programm-Meldung")
        End Try
    End Sub

    Sub LoadIcons(ByVal DateiName As String, ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        ' Any failing statement is skipped, so an unreadable file leaves the sheet unchanged or
        ' partly updated without an error.
        On Error Resume Next
        Dim DummyBild As Image = Image.FromFile(DateiName)
        Dim DummyDateiLoad As New Bitmap(DummyBild)
        ' The image is copied into a new Bitmap and then disposed, which releases the file handle
        ' that Image.FromFile holds.
        DummyBild.Dispose()
        CopyPixel(DummyDateiLoad, 0, 0, BitMapIconKomplett, 0, 0, 320, 128, False)
        ' Refreshes the working bitmap from the newly loaded sheet for the slot that is still
        ' selected.
        CopyPixel(BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), BitMapIconShow, 0, 0, 32, 32, False)
        DummyDateiLoad.Dispose() : DummyDateiLoad = Nothing
        P.Refresh() : PP.Refresh()
    End Sub

    Sub SaveIcons(ByVal DateiName As String)
        Dim newImage As Bitmap
        Dim g As Graphics
        ' A fresh 320 by 128 bitmap receives a copy of the sheet and is saved as BMP; any
        ' exception is reported by SaveIcon.
        newImage = New Bitmap(320, 128)
        g = Graphics.FromImage(newImage)
        g.Clear(Color.Black)
        CopyPixel(BitMapIconKomplett, 0, 0, newImage, 0, 0, 320, 128, False)
        With newImage
            .Save(DateiName, System.Drawing.Imaging.ImageFormat.Bmp)
        End With
        g.Dispose() : g = Nothing
        newImage.Dispose() : newImage = Nothing
    End Sub

    ''' <summary>
    ''' Sets every pixel of the selected slot's 32 by 32 area in the sheet to the current colour,
    ''' then reloads the working bitmap.
    ''' </summary>
    Sub FloodIcon(ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        Dim I, N, Z, D As Integer
        Z = IconPotY(IconNummerWahl)
        For I = 1 To 32
            D = IconPotX(IconNummerWahl)
            For N = 1 To 32
                ' Strich-Kästchen
                ' Zeichnen Allgemeines Kästchen
                BitMapIconKomplett.SetPixel(D, Z, MYGDI.GetColorPalette(IconFarbWahl))
                D = D + 1
            Next N
            Z = Z + 1
        Next I
        CopyPixel(BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), BitMapIconShow, 0, 0, 32, 32, False)
        P.Refresh() : PP.Refresh()
        Beep()
    End Sub

    ''' <summary>
    ''' Resets the whole sheet, all 40 slots, to palette entry 0, not just the selected icon.
    ''' </summary>
    Sub ClearIcon(ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        Dim I, N, Z, D As Integer
        Z = 0
        For I = 1 To 128
            D = 0
            For N = 1 To 320
                ' Strich-Kästchen
                ' Zeichnen Allgemeines Kästchen
                BitMapIconKomplett.SetPixel(D, Z, MYGDI.GetColorPalette(0))
                D = D + 1
            Next N
            Z = Z + 1
        Next I
        CopyPixel(BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), BitMapIconShow, 0, 0, 32, 32, False)
        P.Refresh() : PP.Refresh()
        Beep()
    End Sub

    ''' <summary>
    ''' The DummySperr flag makes this a single-slot buffer, so a new copy is refused until the last
    ''' one has been pasted.
    ''' </summary>
    Sub CopyIcon(ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        On Error Resume Next
        If DummySperr = True Then
            MsgBox(" Copy-Buffer ist noch voll !!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Programm-Meldung")
            Exit Sub
        End If
        DummyCopy = New Bitmap(32, 32)
        DummyCopyG = Graphics.FromImage(DummyCopy)
        DummyCopyG.Clear(Color.Black)
        ' Takes a snapshot of the selected slot from the sheet, not from the working bitmap; the
        ' two are kept equal by the mouse handlers.
        CopyPixel(BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), DummyCopy, 0, 0, 32, 32, False)
        DummySperr = True
        Beep()
    End Sub

    ''' <summary>
    ''' Writes the buffered icon into the selected slot and then into the working bitmap.
    ''' </summary>
    Sub PasteIcon(ByVal P As Windows.Forms.PictureBox, ByVal PP As Windows.Forms.PictureBox)
        On Error Resume Next
        If DummySperr = False Then
            MsgBox("Copy-Buffer ist noch lehr !!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Programm-Meldung")
            Exit Sub
        End If
        CopyPixel(DummyCopy, 0, 0, BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), 32, 32, False)
        CopyPixel(BitMapIconKomplett, IconPotX(IconNummerWahl), IconPotY(IconNummerWahl), BitMapIconShow, 0, 0, 32, 32, False)
        ' The buffer is disposed and the flag cleared, so each copy can be pasted only once.
        DummyCopyG.Dispose() : DummyCopyG = Nothing
        DummyCopy.Dispose() : DummyCopy = Nothing
        P.Refresh() : PP.Refresh()
        DummySperr = False
        Beep()
    End Sub
End Module
