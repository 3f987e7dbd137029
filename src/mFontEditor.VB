Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Imaging
Imports System
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

Module mFontEditor

    ' die Farbe-Auswahl
    Public FontFarbWahl As Byte

    Public FontPicWahl As Byte
    ' die Font-Nummer-Auswahl
    Public FontNummerWahl As Byte

    ' die komplette Font-Datei
    Public BitMapFontKomplett As Bitmap
    ' GDI-Device der kompletten Font-Datei
    Public BitMapFontKomplettG As Graphics
    ' ein Pic von Font-Datei welchs bearbeitet werden kann
    Public BitMapFontShow As Bitmap
    Public BitMapFontShowG As Graphics

    '  max 40 Pics gehen in das Tile (EgaPicTile) (16*16)
    Public FontPotX(40) As Integer
    '  ab wo wird der Pic aus der PicDatei entnommen (EgaPicTile)
    Public FontPotY(40) As Integer

    Public Sub InitFonts()
        '   Ram-Pic reservieren (16*16 Pixel )fürs arbeiten
        BitMapFontShow = New Bitmap(16, 16)
        '   Ram-Pic reservieren (40pic*16*16 Pixel )fürs arbeiten
        BitMapFontKomplett = New Bitmap(320, 32)

        '   GDI-Device zuordnen
        BitMapFontShowG = Graphics.FromImage(BitMapFontShow)
        '   GDI-Device zuordnen
        BitMapFontKomplettG = Graphics.FromImage(BitMapFontKomplett)

        BitMapFontShowG.Clear(Color.Black)
        BitMapFontKomplettG.Clear(Color.Black)
    End Sub
    Public Sub DeInitFont()
        '   das GDI-Device wieder freigeben
        BitMapFontShowG.Dispose()
        BitMapFontShowG = Nothing
        '   das GDI-Device wieder freigeben
        BitMapFontKomplettG.Dispose()
        BitMapFontKomplettG = Nothing
        '   den Ram-Pic wieder freigeben
        BitMapFontShow.Dispose()
        BitMapFontShow = Nothing
        '   den Ram-Pic wieder freigeben
        BitMapFontKomplett.Dispose()
        BitMapFontKomplett = Nothing
    End Sub

    Public Sub MyOnPaintFONTCOLORPIC(ByVal G As Graphics)
        Dim PenN As Pen
        Dim SolidN As SolidBrush
        Dim PenW As Pen
        Dim M As Byte
        Dim L As Integer
        Dim PenR As Pen

        For M = 1 To 16
            PenR = New Pen(MYGDI.GetColorPalette(12))
            PenW = New Pen(MYGDI.GetColorPalette(13))
            SolidN = New SolidBrush(MYGDI.GetColorPalette(M - 1))

            G.FillRectangle(SolidN, L, 0, 10, 12)
            G.DrawRectangle(PenW, L, 0, 10, 12)

            G.DrawLine(PenR, L, 0, L + 9, 0)
            G.DrawLine(PenR, L, 0, L, 12 - 1)

            SolidN.Dispose()
            SolidN = Nothing
            PenW.Dispose()
            PenW = Nothing
            PenR.Dispose()
            PenR = Nothing

            L = L + 10
        Next

        PenN = New Pen(MYGDI.GetColorPalette(4))
        L = FontFarbWahl * 10
        G.DrawLine(PenN, L, 0, L + 10, 12)
        G.DrawLine(PenN, L + 10, 0, L, 12)
        PenN.Dispose()
        PenN = Nothing

        PenN = New Pen(MYGDI.GetColorPalette(3))
        L = FontFarbWahl * 10
        G.DrawLine(PenN, L - 1, 0, L + 10 - 1, 12)
        G.DrawLine(PenN, L + 10 - 1, 0, L - 1, 12)
        PenN.Dispose()
        PenN = Nothing


    End Sub
    Public Sub MyOnPaintFONTCOLORWAHL(ByVal G As Graphics)
        Dim SolidN As SolidBrush
        SolidN = New SolidBrush(MYGDI.GetColorPalette(FontFarbWahl))
        G.FillRectangle(SolidN, 0, 0, 16, 16)
        SolidN.Dispose()
        SolidN = Nothing
    End Sub
    Public Sub MyOnMausFONTCOLORPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As PictureBox, ByVal PO As PictureBox)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.X <= 0 Then Exit Sub
            If e.X >= 16 * 10 Then Exit Sub

            FontFarbWahl = e.X \ (P.Width \ 16)

            P.Refresh()
            PO.BackColor = MYGDI.GetColorPalette(FontFarbWahl)
            PO.Refresh()
            Beep()
        End If

    End Sub
    Public Sub MyOnPaintVIEWFONTPIC(ByVal G As Graphics)
        G.Clear(Color.Black)
        G.DrawImage(BitMapFontShow, 0, 0, 16, 16)
    End Sub
    Public Sub MyOnPaintEDITFONTPIC(ByVal G As Graphics, ByVal P As PictureBox)
        G.Clear(Color.Black)

        Dim FarbWerte As Color
        Dim SolidN As SolidBrush
        Dim PenN As New Pen(Color.DarkGray)
        Dim L1 As Integer
        Dim L2 As Integer
        Dim X As Integer
        Dim Y As Integer
        Dim I As Integer
        Dim J As Integer
        Dim Z1 As Integer
        Dim Z2 As Integer

        Z2 = 0
        Y = 0
        For L2 = 1 To 16
            Z1 = 0
            X = 0
            For L1 = 1 To 16
                FarbWerte = BitMapFontShow.GetPixel(X, Y)
                SolidN = New SolidBrush(FarbWerte)
                G.FillRectangle(SolidN, Z1, Z2, 10, 10)
                SolidN.Dispose()
                Z1 = Z1 + 10
                X = X + 1
            Next
            Z2 = Z2 + 10
            Y = Y + 1
        Next

        Z1 = 0
        Z2 = 0
        For I = 1 To 17
            G.DrawLine(PenN, Z1, Z2, Z1, Z2 + 10 * 16)
            Z1 = Z1 + 10
        Next I

        Z1 = 0
        Z2 = 0
        For J = 1 To 17
            G.DrawLine(PenN, Z1, Z2, Z1 + 10 * 16, Z2)
            Z2 = Z2 + 10
        Next J
        PenN.Dispose()

        P.Refresh()
    End Sub
    Public Sub MyOnMausDownEDITFONTPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As PictureBox)
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 16 * 10 Then Exit Sub
        If e.Y >= 16 * 10 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer

        If e.Button = Windows.Forms.MouseButtons.Left Then
            X = e.X \ 10
            Y = e.Y \ 10

            BitMapFontShow.SetPixel(X, Y, MYGDI.GetColorPalette(FontFarbWahl))
            CopyPixel(BitMapFontShow, 0, 0, BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), 16, 16, False)
            P.Refresh()
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            X = e.X \ 10
            Y = e.Y \ 10

            BitMapFontShow.SetPixel(X, Y, MYGDI.GetColorPalette(0))
            CopyPixel(BitMapFontShow, 0, 0, BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), 16, 16, False)
            P.Refresh()
        End If

    End Sub
    Public Sub MyOnMausMoveEDITFONTPIC(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal P As PictureBox)
        If e.X <= 0 Then Exit Sub
        If e.Y <= 0 Then Exit Sub
        If e.X >= 16 * 10 Then Exit Sub
        If e.Y >= 16 * 10 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer

        If e.Button = Windows.Forms.MouseButtons.Left Then
            X = e.X \ 10
            Y = e.Y \ 10

            BitMapFontShow.SetPixel(X, Y, MYGDI.GetColorPalette(FontFarbWahl))
            CopyPixel(BitMapFontShow, 0, 0, BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), 16, 16, False)
            P.Refresh()
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            X = e.X \ 10
            Y = e.Y \ 10

            BitMapFontShow.SetPixel(X, Y, MYGDI.GetColorPalette(0))
            CopyPixel(BitMapFontShow, 0, 0, BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), 16, 16, False)
            P.Refresh()
        End If
    End Sub

    Public Sub MyOnScrollFONTSCROLLER(ByVal P As PictureBox, ByVal PP As PictureBox)

        CopyPixel(BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), BitMapFontShow, 0, 0, 16, 16, False)
        P.Refresh()
        PP.Refresh()
    End Sub

    ' init des( Tile) --------------------------------
    Public Sub InitFont()
        Dim L As Integer
        Dim M As Integer
        Dim L1 As Integer
        Dim M1 As Integer
        Dim N As Integer

        N = 0
        M1 = 0
        For M = 1 To 2
            L1 = 0
            For L = 1 To 20
                FontPotX(N) = L1
                FontPotY(N) = M1
                L1 = L1 + 16
                N = N + 1
            Next

            M1 = M1 + 16
        Next

    End Sub
    Public Sub LoadFont(ByVal TheDialog As System.Windows.Forms.FileDialog, ByVal P As PictureBox, ByVal PP As PictureBox)
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        LoadFonts(TheDialog.FileName, P, PP)
        Beep()
    End Sub
    Public Sub SaveFont(ByVal TheDialog As System.Windows.Forms.FileDialog)
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        Try
            SaveFonts(TheDialog.FileName)
            Beep()
        Catch ex As Exception
            MsgBox("Datei wurde NICHT gesichert !!!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Programm-Meldung")
        End Try
    End Sub

    Public Sub CopyFont(ByVal P As PictureBox, ByVal PP As PictureBox)

        On Error Resume Next

        If DummySperr Then
            MsgBox(" Copy-Buffer ist noch voll !!!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Programm-Meldung")
            Exit Sub
        End If

        DummyCopy = New Bitmap(16, 16)
        DummyCopyG = Graphics.FromImage(DummyCopy)

        DummyCopyG.Clear(Color.Black)

        CopyPixel(BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), DummyCopy, 0, 0, 16, 16, False)


        DummySperr = True

        Beep()
    End Sub
    Public Sub PasteFont(ByVal P As PictureBox, ByVal PP As PictureBox)

        On Error Resume Next

        If DummySperr = False Then
            MsgBox("Copy-Buffer ist noch lehr !!!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Programm-Meldung")
            Exit Sub
        End If

        CopyPixel(DummyCopy, 0, 0, BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), 16, 16, False)
        CopyPixel(BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), BitMapFontShow, 0, 0, 16, 16, False)

        DummyCopyG.Dispose()
        DummyCopyG = Nothing

        DummyCopy.Dispose()
        DummyCopy = Nothing

        P.Refresh()
        PP.Refresh()
        DummySperr = False
        Beep()
    End Sub
    Public Sub LoadFonts(ByVal DateiName As String, ByVal P As PictureBox, ByVal PP As PictureBox)

        On Error Resume Next

        Dim DummyBild As Image = Image.FromFile(DateiName)
        Dim DummyDateiLoad As New Bitmap(DummyBild)
        '   die Datei wieder freigeben
        DummyBild.Dispose()

        CopyPixel(DummyDateiLoad, 0, 0, BitMapFontKomplett, 0, 0, 320, 32, False)
        'RePaint
        CopyPixel(BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), BitMapFontShow, 0, 0, 16, 16, False)
        '   den Ram-Pic wieder freigeben
        DummyDateiLoad.Dispose()
        DummyDateiLoad = Nothing
        P.Refresh()
        PP.Refresh()

    End Sub
    Public Sub SaveFonts(ByVal DateiName As String)

        Dim DummyDateiSave As New Bitmap(320, 32)
        Dim DummyDateiSaveG As Graphics = Graphics.FromImage(DummyDateiSave)

        DummyDateiSaveG.Clear(Color.Black)

        CopyPixel(BitMapFontKomplett, 0, 0, DummyDateiSave, 0, 0, 320, 32, False)
        DummyDateiSave.Save(DateiName, ImageFormat.Bmp)
        '   den Ram-Pic wieder freigeben
        DummyDateiSaveG.Dispose()
        DummyDateiSave.Dispose()
        DummyDateiSave = Nothing

    End Sub
    Public Sub FloodFont(ByVal P As PictureBox, ByVal PP As PictureBox)
        Dim Z As Integer
        Dim S As Integer
        Dim X As Integer
        Dim Y As Integer

        Y = FontPotY(FontNummerWahl)
        For S = 1 To 16
            X = FontPotX(FontNummerWahl)
            For Z = 1 To 16
                BitMapFontKomplett.SetPixel(X, Y, MYGDI.GetColorPalette(FontFarbWahl))
                X = X + 1
            Next
            Y = Y + 1
        Next

        CopyPixel(BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), BitMapFontShow, 0, 0, 16, 16, False)
        P.Refresh()
        PP.Refresh()
        Beep()
    End Sub
    Public Sub ClearFont(ByVal P As PictureBox, ByVal PP As PictureBox)
        Dim Z As Integer
        Dim S As Integer
        Dim X As Integer
        Dim Y As Integer

        Y = 0
        For S = 1 To 8 * 4
            X = 0
            For Z = 1 To 8 * 2 * 20
                BitMapFontKomplett.SetPixel(X, Y, MYGDI.GetColorPalette(0))
                X = X + 1
            Next
            Y = Y + 1
        Next

        CopyPixel(BitMapFontKomplett, FontPotX(FontNummerWahl), FontPotY(FontNummerWahl), BitMapFontShow, 0, 0, 16, 16, False)
        P.Refresh()
        PP.Refresh()
        Beep()
    End Sub


End Module
