' Off-screen drawing helper built on System.Drawing. Aktiviere must run first: it creates a back
' buffer of the given size and a Z buffer twice as wide and high, each with its own Graphics.
' Images are loaded or created into 256 numbered slots and drawn from there into either buffer.
' SchaueZBuffer copies a back-buffer-sized window of the Z buffer onto the back buffer, and
' SchaueBackBuffer paints the back buffer onto a caller's Graphics. The constructor seeds Rnd and
' fills a fixed 16-colour palette.
Option Strict On
Imports System.Drawing.Imaging
Public Class cGDI
    Private MyHelpGraph As Graphics
    ''' <summary>
    ''' Indices 0 to 15, filled by SetColorPalette in the constructor.
    ''' </summary>
    Private MyPalette(15) As Color
    ''' <summary>
    ''' Indexed by a Byte, so every Nummer from 0 to 255 is in range, but a slot stays Nothing until
    ''' NeueBitMap or LeseBitMap fills it, and reading an empty slot throws NullReferenceException.
    ''' </summary>
    Private BitmapBuffer(255) As Bitmap
    Private MyBackBuffer As Bitmap
    Private MyGraphic As Graphics
    Private MyBreite, MyHöhe As Integer
    Private MyZBuffer As Bitmap
    Private MyZBreite, MyZHöhe As Integer
    Private MyZGraph As Graphics
    Private MyFont As System.Drawing.Font
    Private MyBrush As System.Drawing.SolidBrush
    ''' <summary>
    ''' For example, 320 by 200 gives a 320x200 back buffer and a 640x400 Z buffer. Drawing into
    ''' either buffer before this call throws, because the Graphics fields are still Nothing.
    ''' </summary>
    Public Sub Aktiviere(ByVal TheBreite As Integer, ByVal TheHöhe As Integer)
        MyBreite = TheBreite
        MyHöhe = TheHöhe
        MyBackBuffer = New Bitmap(MyBreite, MyHöhe)
        MyGraphic = Graphics.FromImage(MyBackBuffer)
        ' Doubling lets SchaueZBuffer pick any window offset from 0 up to the back-buffer size and
        ' stay inside the Z buffer.
        MyZBreite = MyBreite * 2
        MyZHöhe = MyHöhe * 2
        MyZBuffer = New Bitmap(MyZBreite, MyZHöhe)
        MyZGraph = Graphics.FromImage(MyZBuffer)
    End Sub
    ''' <summary>
    ''' Each Graphics is disposed before the bitmap it draws on. Afterwards, buffer methods throw
    ''' until Aktiviere runs again.
    ''' </summary>
    Public Sub DeAktiviere()
        MyZGraph.Dispose()
        MyZGraph = Nothing
        MyZBuffer.Dispose()
        MyZBuffer = Nothing
        MyGraphic.Dispose()
        MyGraphic = Nothing
        MyBackBuffer.Dispose()
        MyBackBuffer = Nothing
    End Sub
    Public Sub NeueBitMap(ByVal Nummer As Byte, ByVal Breite As Integer, ByVal Höhe As Integer, ByVal Maske As Boolean)
        BitmapBuffer(Nummer) = New Bitmap(Breite, Höhe)
        ' With Maske, black pixels become transparent, so drawing this slot leaves the target
        ' visible where it was black.
        If Maske = True Then BitmapBuffer(Nummer).MakeTransparent(Color.Black)
    End Sub
    Public Sub LeseBitMap(ByVal Nummer As Byte, ByVal DateiName As String, ByVal Maske As Boolean)
        ' Image.FromFile keeps the file locked while the image lives. Copying into a new Bitmap
        ' and disposing the original releases the file.
        Dim DummyBild As Image = Image.FromFile(DateiName)
        BitmapBuffer(Nummer) = New Bitmap(DummyBild)
        DummyBild.Dispose()
        If Maske = True Then BitmapBuffer(Nummer).MakeTransparent(Color.Black)
    End Sub
    Public Sub SichereBitMap(ByVal Nummer As Byte, ByVal DateiName As String)
        ' Always written as BMP, whatever extension DateiName has.
        BitmapBuffer(Nummer).Save(DateiName, System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub
    Public Sub LöscheBitMap(ByVal Nummer As Byte)
        ' After this, the slot is Nothing again, and any method that reads it throws.
        BitmapBuffer(Nummer).Dispose()
        BitmapBuffer(Nummer) = Nothing
    End Sub
    Public Function BitMapBreite(ByVal Nummer As Byte) As Integer
        BitMapBreite = BitmapBuffer(Nummer).Width
    End Function
    Public Function BitMapHöhe(ByVal Nummer As Byte) As Integer
        BitMapHöhe = BitmapBuffer(Nummer).Height
    End Function
    Public Function GetGrafikBitMap(ByVal Nummer As Byte) As Bitmap
        GetGrafikBitMap = BitmapBuffer(Nummer)
    End Function
    Public Sub SetGrafikBitMapPixel(ByVal Nummer As Byte, ByVal X As Integer, ByVal Y As Integer, ByVal C As Color)
        BitmapBuffer(Nummer).SetPixel(X, Y, C)
    End Sub
    Public Function GetGrafikBitMapPixel(ByVal Nummer As Byte, ByVal X As Integer, ByVal Y As Integer) As Color
        GetGrafikBitMapPixel = BitmapBuffer(Nummer).GetPixel(X, Y)
    End Function
    Public Sub LöscheBackBuffer(ByVal Farbe As Color)
        MyGraphic.Clear(Farbe)
    End Sub
    Public Sub SchaueBackBuffer(ByRef G As Graphics)
        G.DrawImage(MyBackBuffer, 0, 0)
    End Sub
    ''' <summary>
    ''' Copies the source rectangle at 1:1 size to AnX, AnY on the back buffer. For example, source
    ''' 32,0,16,16 draws the third 16-pixel-wide tile of a strip.
    ''' </summary>
    Public Sub KopiereBitMap(ByVal Nummer As Byte, ByVal AnX As Integer, ByVal AnY As Integer, ByVal VonX As Integer, ByVal VonY As Integer, ByVal Breite As Integer, ByVal Höhe As Integer)
        Dim DummyRect As New Rectangle
        DummyRect.X = VonX
        DummyRect.Y = VonY
        DummyRect.Width = Breite
        DummyRect.Height = Höhe
        MyGraphic.DrawImage(BitmapBuffer(Nummer), AnX, AnY, DummyRect, GraphicsUnit.Pixel)
        DummyRect = Nothing
    End Sub
    ''' <summary>
    ''' Scales by the ratio of the two sizes. A 16x16 source into a 32x32 destination draws at
    ''' double size.
    ''' </summary>
    Public Sub KopiereBitMapStretch(ByVal Nummer As Byte, ByVal AnX As Integer, ByVal AnY As Integer, ByVal AnBreite As Integer, ByVal AnHöhe As Integer, ByVal VonX As Integer, ByVal VonY As Integer, ByVal VonBreite As Integer, ByVal VonHöhe As Integer)
        Dim DummyRect As New Rectangle
        DummyRect.X = AnX
        DummyRect.Y = AnY
        DummyRect.Width = AnBreite
        DummyRect.Height = AnHöhe
        MyGraphic.DrawImage(BitmapBuffer(Nummer), DummyRect, VonX, VonY, VonBreite, VonHöhe, GraphicsUnit.Pixel)
        DummyRect = Nothing
    End Sub
    Public Function BackBufferBreite() As Integer
        BackBufferBreite = MyBreite
    End Function
    Public Function BackBufferHöhe() As Integer
        BackBufferHöhe = MyHöhe
    End Function
    Public Function GetBackBufferGrafikBitMap() As Bitmap
        GetBackBufferGrafikBitMap = MyBackBuffer
    End Function
    Public Sub LöscheZBuffer(ByVal Farbe As Color)
        MyZGraph.Clear(Farbe)
    End Sub
    ''' <summary>
    ''' The window always covers the whole back buffer. With a 320x200 back buffer, X=320 and Y=200
    ''' show the bottom-right quarter of the 640x400 Z buffer.
    ''' </summary>
    Public Sub SchaueZBuffer(ByVal X As Integer, ByVal Y As Integer)
        Dim DummyDestinationRect, DummySourceRect As New Rectangle
        DummyDestinationRect.X = 0
        DummyDestinationRect.Y = 0
        DummyDestinationRect.Width = MyBreite
        DummyDestinationRect.Height = MyHöhe
        DummySourceRect.X = X
        DummySourceRect.Y = Y
        DummySourceRect.Width = MyBreite
        DummySourceRect.Height = MyHöhe
        MyGraphic.DrawImage(MyZBuffer, DummyDestinationRect, DummySourceRect, GraphicsUnit.Pixel)
        DummyDestinationRect = Nothing
        DummySourceRect = Nothing
    End Sub
    ''' <summary>
    ''' Same as KopiereBitMap, but the target is the Z buffer.
    ''' </summary>
    Public Sub KopiereZBitMap(ByVal Nummer As Byte, ByVal AnX As Integer, ByVal AnY As Integer, ByVal VonX As Integer, ByVal VonY As Integer, ByVal VonBreite As Integer, ByVal VonHöhe As Integer)
        Dim DummyRect As New Rectangle
        DummyRect.X = VonX
        DummyRect.Y = VonY
        DummyRect.Width = VonBreite
        DummyRect.Height = VonHöhe
        MyZGraph.DrawImage(BitmapBuffer(Nummer), AnX, AnY, DummyRect, GraphicsUnit.Pixel)
        DummyRect = Nothing
    End Sub
    ''' <summary>
    ''' Scaled counterpart of KopiereZBitMap, with the same size ratio rule as KopiereBitMapStretch.
    ''' </summary>
    Public Sub KopiereZBitMapStretch(ByVal Nummer As Byte, ByVal AnX As Integer, ByVal AnY As Integer, ByVal AnBreite As Integer, ByVal AnHöhe As Integer, ByVal VonX As Integer, ByVal VonY As Integer, ByVal VonBreite As Integer, ByVal VonHöhe As Integer)
        Dim DummyRect As New Rectangle
        DummyRect.X = AnX
        DummyRect.Y = AnY
        DummyRect.Width = AnBreite
        DummyRect.Height = AnHöhe
        MyZGraph.DrawImage(BitmapBuffer(Nummer), DummyRect, VonX, VonY, VonBreite, VonHöhe, GraphicsUnit.Pixel)
        DummyRect = Nothing
    End Sub
    Public Function ZBufferBreite() As Integer
        ZBufferBreite = MyZBreite
    End Function
    Public Function ZBufferHöhe() As Integer
        ZBufferHöhe = MyZHöhe
    End Function
    Public Function GetZBufferGrafikBitMap() As Bitmap
        GetZBufferGrafikBitMap = MyZBuffer
    End Function
    Public Sub LeseSystemFont(ByVal FontName As String, ByVal FontGröße As Integer, ByVal FontStyle As System.Drawing.FontStyle)
        ' GraphicsUnit.Pixel makes FontGröße a pixel height, independent of screen DPI.
        MyFont = New System.Drawing.Font(FontName, FontGröße, FontStyle, GraphicsUnit.Pixel)
    End Sub
    Public Sub LöscheSystemFont()
        MyFont.Dispose()
        MyFont = Nothing
    End Sub
    ''' <summary>
    ''' Needs LeseSystemFont first, or MyFont is Nothing. With Shadow, black text is drawn one pixel
    ''' right and down before the coloured text, so the shadow shows only at the lower-right edges.
    ''' </summary>
    Public Sub SchreibeSystemFont(ByVal X As Integer, ByVal Y As Integer, ByVal MyText As String, ByVal Farbe As Color, ByVal Shadow As Boolean)
        ' A new brush is made per call and disposed at the end, so MyBrush holds nothing between
        ' calls.
        MyBrush = New System.Drawing.SolidBrush(Farbe)
        If Shadow = True Then
            Dim ShadowBrush As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(Color.Black)
            MyGraphic.DrawString(MyText, MyFont, ShadowBrush, X + 1, Y + 1)
            ShadowBrush.Dispose()
            ShadowBrush = Nothing
        End If
        MyGraphic.DrawString(MyText, MyFont, MyBrush, X, Y)
        MyBrush.Dispose()
        MyBrush = Nothing
    End Sub
    Public Sub SetzeBackBufferPixel(ByVal X As Integer, ByVal Y As Integer, ByVal C As Color)
        ' X and Y must lie within the back buffer, or Bitmap.SetPixel throws
        ' ArgumentOutOfRangeException.
        MyBackBuffer.SetPixel(X, Y, C)
    End Sub
    Public Function LeseBackBufferPixel(ByVal X As Integer, ByVal Y As Integer) As Color
        LeseBackBufferPixel = MyBackBuffer.GetPixel(X, Y)
    End Function
    Public Sub SetzeZBufferPixel(ByVal X As Integer, ByVal Y As Integer, ByVal C As Color)
        MyZBuffer.SetPixel(X, Y, C)
    End Sub
    Public Function LeseZBufferPixel(ByVal X As Integer, ByVal Y As Integer) As Color
        LeseZBufferPixel = MyZBuffer.GetPixel(X, Y)
    End Function
    Public Function Random(ByVal TheRandom As Integer) As Integer
        ' Rnd is in [0,1), so the result runs from 1 to TheRandom. For TheRandom=6, Rnd 0.999
        ' gives Int(6.994)=6 and Rnd 0 gives 1. TheRandom=0 always gives 1.
        Random = CInt(Int((TheRandom * Rnd()) + 1))
    End Function
    Public Function MakeRGBColor(ByVal R As Byte, ByVal G As Byte, ByVal B As Byte) As Color
        ' Byte parameters keep each component in 0..255, and the alpha is fully opaque.
        MakeRGBColor = Color.FromArgb(R, G, B)
    End Function
    Public Function MakeARGBColor(ByVal A As Byte, ByVal R As Byte, ByVal G As Byte, ByVal B As Byte) As Color
        MakeARGBColor = Color.FromArgb(A, R, G, B)
    End Function
    Private Sub SetColorPalette()
        MyPalette(0) = Color.FromArgb(0, 0, 0)
        MyPalette(1) = Color.FromArgb(255, 255, 255)
        MyPalette(2) = Color.FromArgb(255, 255, 0)
        MyPalette(3) = Color.FromArgb(255, 200, 0)
        MyPalette(4) = Color.FromArgb(255, 0, 0)
        MyPalette(5) = Color.FromArgb(155, 0, 0)
        MyPalette(6) = Color.FromArgb(125, 0, 0)
        MyPalette(7) = Color.FromArgb(0, 255, 255)
        MyPalette(8) = Color.FromArgb(0, 0, 255)
        MyPalette(9) = Color.FromArgb(0, 0, 175)
        MyPalette(10) = Color.FromArgb(0, 255, 0)
        MyPalette(11) = Color.FromArgb(0, 175, 0)
        MyPalette(12) = Color.FromArgb(200, 200, 200)
        MyPalette(13) = Color.FromArgb(155, 155, 155)
        MyPalette(14) = Color.FromArgb(255, 160, 195)
        MyPalette(15) = Color.FromArgb(255, 0, 255)
    End Sub
    ''' <summary>
    ''' Nummer above 15 throws IndexOutOfRangeException.
    ''' </summary>
    Public Function GetColorPalette(ByVal Nummer As Byte) As Color
        GetColorPalette = MyPalette(Nummer)
    End Function
    ''' <summary>
    ''' Copies a B by H block pixel by pixel from S at X1,Y1 to D at X2,Y2. A B or H below 1 copies
    ''' nothing.
    ''' </summary>
    Public Sub CopyPixelBitsMaps(ByVal S As Bitmap, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal D As Bitmap, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal B As Integer, ByVal H As Integer, ByVal M As Boolean)
        Dim MyC As Color
        Dim X, Y As Integer
        Dim PosX1, PosY1 As Integer
        Dim PosX2, PosY2 As Integer
        PosY1 = Y1
        PosY2 = Y2
        For Y = 1 To H
            PosX1 = X1
            PosX2 = X2
            For X = 1 To B
                MyC = S.GetPixel(PosX1, PosY1)
                If M = True Then
                    ' With M, only pixels whose ARGB is 0 are skipped, meaning fully transparent
                    ' black, such as those left by MakeTransparent. Opaque black has ARGB FF000000
                    ' and is still copied.
                    If MyC.ToArgb <> 0 Then
                        D.SetPixel(PosX2, PosY2, MyC)
                    End If
                Else
                    D.SetPixel(PosX2, PosY2, MyC)
                End If
                PosX1 += 1
                PosX2 += 1
            Next
            PosY1 += 1
            PosY2 += 1
        Next
    End Sub
    ''' <summary>
    ''' Fills a B by H block of S starting at X,Y with C.
    ''' </summary>
    Public Sub FillPixelBitsMaps(ByVal S As Bitmap, ByVal C As Color, ByVal X As Integer, ByVal Y As Integer, ByVal B As Integer, ByVal H As Integer, ByVal M As Boolean)
        Dim MyC As Color
        Dim I, J As Integer
        Dim PosX, PosY As Integer
        PosY = Y
        For J = 1 To H
            PosX = X
            For I = 1 To B
                If M = True Then
                    MyC = S.GetPixel(PosX, PosY)
                    ' With M, a pixel is recoloured unless it equals opaque black, so black
                    ' outlines stay. A transparent pixel has ARGB 0, which differs from opaque
                    ' black, so it is recoloured too.
                    If MyC.ToArgb <> Color.Black.ToArgb Then
                        S.SetPixel(PosX, PosY, C)
                    Else
                        S.SetPixel(PosX, PosY, MyC)
                    End If
                Else
                    S.SetPixel(PosX, PosY, C)
                End If
                PosX += 1
            Next
            PosY += 1
        Next
    End Sub
    Public Sub CopyBlockBitMap(ByVal S As Bitmap, ByVal VonX As Integer, ByVal VonY As Integer, ByVal D As Bitmap, ByVal ZuX As Integer, ByVal ZuY As Integer, ByVal B As Integer, ByVal H As Integer)
        ' A temporary Graphics on D is disposed after the copy. Unlike CopyPixelBitsMaps,
        ' DrawImage blends by alpha instead of writing pixels directly.
        Dim GraphicD As Graphics = Graphics.FromImage(D)
        Dim DummyRect As New Rectangle
        DummyRect.X = VonX
        DummyRect.Y = VonY
        DummyRect.Width = B
        DummyRect.Height = H
        GraphicD.DrawImage(S, ZuX, ZuY, DummyRect, GraphicsUnit.Pixel)
        DummyRect = Nothing
        GraphicD.Dispose()
        GraphicD = Nothing
    End Sub
    ''' <summary>
    ''' Scaled copy, where the ratio of ZuB,ZuH to VonB,VonH sets the zoom.
    ''' </summary>
    Public Sub CopyBlockSBitMap(ByVal S As Bitmap, ByVal VonX As Integer, ByVal VonY As Integer, ByVal VonB As Integer, ByVal VonH As Integer, ByVal D As Bitmap, ByVal ZuX As Integer, ByVal ZuY As Integer, ByVal ZuB As Integer, ByVal ZuH As Integer)
        Dim GraphicD As Graphics = Graphics.FromImage(D)
        Dim DummyRect, DummyZuRect As New Rectangle
        DummyRect.X = VonX
        DummyRect.Y = VonY
        DummyRect.Width = VonB
        DummyRect.Height = VonH
        DummyZuRect.X = ZuX
        DummyZuRect.Y = ZuY
        DummyZuRect.Width = ZuB
        DummyZuRect.Height = ZuH
        GraphicD.DrawImage(S, DummyZuRect, DummyRect, GraphicsUnit.Pixel)
        DummyRect = Nothing
        GraphicD.Dispose()
        GraphicD = Nothing
    End Sub


    Public Sub New()
        ' Seeds Rnd from the system timer, so Random gives a different sequence on each run.
        Randomize()
        SetColorPalette()
    End Sub
End Class
