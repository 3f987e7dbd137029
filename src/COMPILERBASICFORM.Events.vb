' Connects the main form's controls to editor objects for fonts, icons, maps, sprites, AMAL,
' scripts and compiler code, and keeps no drawing or file logic of its own. Load resets each
' editor's selection and scroll fields, runs each editor's two Init calls, points the script file
' list at the BOK folder and activates MYGDI. Closed de-initializes the same editors. Paint
' handlers forward the control's Graphics, mouse handlers forward the event arguments and picture
' boxes, and scrollbars store the chosen number before asking the editor to redraw. A timer
' rebuilds the free-space and status lines of the script and compiler pages.
Partial Public Class COMPILERBASICFORM
    Inherits System.Windows.Forms.Form
#Region " Ereignisse "
    '------------------------------------------------------------------------------
    ' _Form_Load(instanzierung)
    '------------------------------------------------------------------------------
    Private Sub COMPILERBASICFORM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' APIPath keeps a trailing backslash so that subfolder names can be appended directly, as
        ' happens when the BOK path is built below. It must be assigned before that assignment
        ' runs.
        APIPath = Application.StartupPath & "\"
        ' The color and picture selections of the font, icon and sprite editors all start at index
        ' 0 before their Init calls run.
        mFontEditor.FontFarbWahl = 0
        mFontEditor.FontPicWahl = 0
        mIconEditor.IconFarbWahl = 0
        mIconEditor.IconPicWahl = 0
        mSpriteEditor.SpriteFarbWahl = 0
        mSpriteEditor.SpritePicWahl = 0
        ' The map and AMAL views start with pixel origin 0 and step offset 0. These are the same
        ' kinds of values the map scroll handlers below keep in step, so the map view begins
        ' unscrolled.
        mMapEditor.MapShowX = 0
        mMapEditor.MapShowY = 0
        mMapEditor.MapOffX = 0
        mMapEditor.MapOffY = 0
        mAmalEditor.AmalShowX = 0
        mAmalEditor.AmalShowY = 0
        mAmalEditor.AmalOffX = 0
        mAmalEditor.AmalOffY = 0
        ' Both check flags start True. For the map, MAPCHECKER_CheckedChanged later decides from
        ' this flag whether the scrollbars are enabled.
        mMapEditor.MapCheckeri = True
        mAmalEditor.AmalCheckeri = True
        ' This seeds the status text that MYTIMERSKRIPTINFO_Tick appends to both info lines. The
        ' clear handlers below replace it.
        mSkriptEditor.TheSkriptText = "Status: Normal"
        ' Each editor gets two calls, the singular Init first and then the plural one. The editors
        ' are initialized in the order font, icon, map, sprite, AMAL, and Closed de-initializes
        ' them in that same order.
        Call mFontEditor.InitFont()
        Call mFontEditor.InitFonts()
        Call mIconEditor.InitIcon()
        Call mIconEditor.InitIcons()
        Call mMapEditor.InitMap()
        Call mMapEditor.InitMaps()
        Call mSpriteEditor.InitSprite()
        Call mSpriteEditor.InitSprites()
        Call mAmalEditor.InitAmal()
        Call mAmalEditor.InitAmals()
        ' The script file list shows the BOK subfolder of the startup directory and starts with an
        ' empty FileName. What it holds is what a double-click later passes to the script editor.
        MYFILELIST.Path = APIPath & "BOK\"
        MYFILELIST.FileName = ""
        ' MYGDI is activated once, using the AMAL edit picture's width and height as they are when
        ' Load runs.
        Call MYGDI.Aktiviere(AMALEDITPIC.Width, AMALEDITPIC.Height)
    End Sub
    '------------------------------------------------------------------------------
    ' Unload(deinstanzierung)
    '------------------------------------------------------------------------------
    Private Sub COMPILERBASICFORM_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Five DeInit calls match the editors set up in Load. MYGDI is deactivated only after all
        ' of them have run. The script and compiler editors receive no call here.
        Call mFontEditor.DeInitFont()
        Call mIconEditor.DeInitIcon()
        Call mMapEditor.DeInitMap()
        Call mSpriteEditor.DeInitSprite()
        Call mAmalEditor.DeInitAmal()
        Call MYGDI.DeAktiviere()
    End Sub
    ''' <summary>
    ''' This handler only forwards the Graphics of the paint event. Whatever it draws comes from the
    ''' state held in mFontEditor, so any Refresh of the control redraws the editor's current data.
    ''' </summary>
    Private Sub FONTCOLORPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FONTCOLORPIC.Paint
        Call mFontEditor.MyOnPaintFONTCOLORPIC(e.Graphics)
    End Sub
    Private Sub FONTCOLORWAHL_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FONTCOLORWAHL.Paint
        Call mFontEditor.MyOnPaintFONTCOLORWAHL(e.Graphics)
    End Sub
    Private Sub FONTCOLORPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FONTCOLORPIC.MouseDown
        ' Only MouseDown is handled on the palette, so dragging across it triggers nothing more.
        ' The editor receives the mouse arguments together with both the palette picture and the
        ' selected-color picture.
        Call mFontEditor.MyOnMausFONTCOLORPIC(e, FONTCOLORPIC, FONTCOLORWAHL)
    End Sub
    Private Sub VIEWFONTPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles VIEWFONTPIC.Paint
        Call mFontEditor.MyOnPaintVIEWFONTPIC(e.Graphics)
    End Sub
    Private Sub EDITFONTPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EDITFONTPIC.Paint
        ' The edit-view painter also receives VIEWFONTPIC, giving the editor access to the preview
        ' control while it draws the enlarged character.
        Call mFontEditor.MyOnPaintEDITFONTPIC(e.Graphics, VIEWFONTPIC)
    End Sub
    Private Sub EDITFONTPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EDITFONTPIC.MouseDown
        ' MouseDown and MouseMove both go to the editor with the edit picture and the full
        ' MouseEventArgs. How a move is treated, with or without a pressed button, is decided
        ' there.
        Call mFontEditor.MyOnMausDownEDITFONTPIC(e, EDITFONTPIC)
    End Sub
    Private Sub EDITFONTPIC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EDITFONTPIC.MouseMove
        Call mFontEditor.MyOnMausMoveEDITFONTPIC(e, EDITFONTPIC)
    End Sub
    Private Sub FONTSCROLLER_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles FONTSCROLLER.Scroll
        ' The value is echoed as text and stored in FontNummerWahl before the editor call, so the
        ' call runs after the new number is in place. For example, dragging to 65 shows "65" and
        ' sets FontNummerWahl to 65.
        FONTNUBERTEXT.Text = FONTSCROLLER.Value.ToString
        FontNummerWahl = FONTSCROLLER.Value
        Call mFontEditor.MyOnScrollFONTSCROLLER(VIEWFONTPIC, EDITFONTPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ FONTCOPYBUTTON_Click (FontÜbernahme)
    '------------------------------------------------------------------------------
    Private Sub FONTCOPYBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FONTCOPYBUTTON.Click
        ' Only a Cancel result aborts, and pressing Esc or closing the box also returns Cancel. The
        ' same guard precedes every copy, paste, load, save, clear, compile and run handler below.
        If MsgBox("Soll wirklich das Zeichen kopiert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        ' The wait cursor covers only the editor call. It is set back to Default once the call
        ' returns normally.
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call mFontEditor.CopyFont(VIEWFONTPIC, EDITFONTPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ FONTPASTEBUTTON_Click (FontEinfügen)
    '------------------------------------------------------------------------------
    Private Sub FONTPASTEBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FONTPASTEBUTTON.Click
        If MsgBox("Soll wirklich das Zeichen überschrieben werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call mFontEditor.PasteFont(VIEWFONTPIC, EDITFONTPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ FONTLOADBUTTON_Click (FontLoader)
    '------------------------------------------------------------------------------
    Private Sub FONTLOADBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FONTLOADBUTTON.Click
        If MsgBox("Soll wirklich der Zeichensatz geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' LoadFont receives the shared open dialog and both font pictures. The same MYOPENDIALOG
        ' instance serves every loader on this form, so any property one loader sets on it is
        ' still set when the next loader uses it.
        Call mFontEditor.LoadFont(MYOPENDIALOG, VIEWFONTPIC, EDITFONTPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ SAVEFONTBUTTON_Click (FontSaver)
    '------------------------------------------------------------------------------
    Private Sub SAVEFONTBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SAVEFONTBUTTON.Click
        If MsgBox("Soll wirklich der Zeichensatz gespeichert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Unlike loading, saving passes no picture box, only the shared save dialog.
        Call mFontEditor.SaveFont(MYSAVEDIALOG)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ FLOODFONTBUTTON_Click (FONTEditierenFlooder)
    '------------------------------------------------------------------------------
    Private Sub FLOODFONTBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FLOODFONTBUTTON.Click
        If MsgBox("Soll wirklich das Zeichen gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' According to its prompt, FloodFont erases the current character, while ClearFont below
        ' erases the whole character set. Both receive the preview and edit pictures.
        Call mFontEditor.FloodFont(VIEWFONTPIC, EDITFONTPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ CLEARFONTBUTTON_Click (FONTEditierenClear)
    '------------------------------------------------------------------------------
    Private Sub CLEARFONTBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLEARFONTBUTTON.Click
        If MsgBox("Soll wirklich der Zeichensatz gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call mFontEditor.ClearFont(VIEWFONTPIC, EDITFONTPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DES_SKRIPTLADERS
    '------------------------------------------------------------------------------
    Private Sub MYFILELIST_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYFILELIST.DoubleClick
        ' A double-click hands the file list's current FileName to the script editor, whose path
        ' comes from the setting made in Load.
        Call mSkriptEditor.MyOnFILELIST(MYFILELIST.FileName)
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DER_SKRIPT_ÜBERPRÜFUNG
    '------------------------------------------------------------------------------
    Private Sub MYCHECKERSKRIPT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYCHECKERSKRIPT.CheckedChanged
        ' The checkbox state is copied into TheFileBokReaderCheck on every change, whether made by
        ' the user or by code, and each change beeps.
        mSkriptEditor.TheFileBokReaderCheck = MYCHECKERSKRIPT.Checked
        Beep()
    End Sub
    '------------------------------------------------------------------------------
    '_ EVENTS_DES_SKRIPTS_INFO
    '------------------------------------------------------------------------------
    Private Sub MYTIMERSKRIPTINFO_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYTIMERSKRIPTINFO.Tick
        ' Len returns 0 for an empty text, so the free count then equals MaxLength.
        Dim mySkriptInfoInt As Integer = Len(SKRIPTEINGABETEXT.Text())
        ' Str puts a leading space before a non-negative number. For example, with MaxLength 32767
        ' and 100 characters typed, Str gives " 32667" and the line reads " Free: 32667 Byte
        ' Status: Normal". The figure counts characters even though it is labelled Byte.
        Dim mySkriptInfoStr As String = Str(SKRIPTEINGABETEXT.MaxLength() - mySkriptInfoInt)
        SKRIPTLINETEXT.Text = " Free:" & mySkriptInfoStr & " Byte  "
        ' Appending TheSkriptText on every tick is how status messages set by the clear handlers
        ' become visible, at the latest one timer interval after they are set.
        SKRIPTLINETEXT.Text = SKRIPTLINETEXT.Text & mSkriptEditor.TheSkriptText
        ' The compiler page uses the same calculation on MYQUELLCODETEXT. It also shows
        ' mSkriptEditor.TheSkriptText, so both pages display one shared status text.
        Dim myCompileInfoInt As Integer = Len(MYQUELLCODETEXT.Text())
        Dim myCompileInfoStr As String = Str(MYQUELLCODETEXT.MaxLength() - myCompileInfoInt)
        COMPILELINETEXT.Text = " Free:" & myCompileInfoStr & " Byte  "
        COMPILELINETEXT.Text = COMPILELINETEXT.Text & mSkriptEditor.TheSkriptText
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DES_SKRIPT_CLEAR_BUTTONS
    '------------------------------------------------------------------------------
    Private Sub SKRIPTCLERBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SKRIPTCLERBUTTON.Click
        If MsgBox("Soll wirklich der Quellcode gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Only the script text box is emptied. The new status replaces the previous one and shows
        ' on the next timer tick, followed by a beep.
        SKRIPTEINGABETEXT.Text = ""
        mSkriptEditor.TheSkriptText = "Status: Speicher gelöscht"
        Cursor = System.Windows.Forms.Cursors.Default
        Beep()
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DES_SKRIPTLADERS
    '------------------------------------------------------------------------------
    Private Sub SKRIPTLOADERBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SKRIPTLOADERBUTTON.Click
        If MsgBox("Soll wirklich der Quellcode geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The text box's Text is passed as an argument. If MyLoadSkript declares that parameter
        ' ByRef, Visual Basic copies the value back into SKRIPTEINGABETEXT.Text after the call
        ' returns.
        Call mSkriptEditor.MyLoadSkript(MYOPENDIALOG, SKRIPTEINGABETEXT.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DES_SKRIPTSAVERS
    '------------------------------------------------------------------------------
    Private Sub SKRIPTSAVERBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SKRIPTSAVERBUTTON.Click
        If MsgBox("Soll wirklich der Quellcode gesichert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The save call receives the script text as it stands at the moment of the click, along
        ' with the shared save dialog.
        Call mSkriptEditor.MySaveSkript(MYSAVEDIALOG, SKRIPTEINGABETEXT.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _EVENTS_DER_SKRIPTVORLAGEN
    '------------------------------------------------------------------------------
    Private Sub SKRIPTVORLAGEBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SKRIPTVORLAGEBUTTON.Click
        If MsgBox("Soll wirklich eine Vorlage geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Loading a template passes only the open dialog. The script text box is not an argument
        ' here.
        Call mSkriptEditor.MyVorlageSkript(MYOPENDIALOG)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DES_COMPILER_LADERS
    '------------------------------------------------------------------------------
    Private Sub MYLOADBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYLOADBUTTON.Click
        If MsgBox("Soll wirklich der Compiler-Code geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' As with the script loader, MYQUELLCODETEXT.Text is passed as an argument. It is written
        ' back into the box only if MyLoadCompile declares the parameter ByRef.
        Call mCompilerEditor.MyLoadCompile(MYOPENDIALOG, MYQUELLCODETEXT.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DES_COMPILER_CLEAR_BUTTONS
    '------------------------------------------------------------------------------
    Private Sub MYCLEARBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYCLEARBUTTON.Click
        If MsgBox("Soll der Compilercode wirklich gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        MYQUELLCODETEXT.Text = ""
        ' Although compiler code is being cleared, the status goes through
        ' mSkriptEditor.TheSkriptText, because that single field feeds both info lines.
        mSkriptEditor.TheSkriptText = "Status: Compilercode gelöscht"
        Cursor = System.Windows.Forms.Cursors.Default
        Beep()
    End Sub
    '------------------------------------------------------------------------------
    ' EVENTS_DES_COMPILER_UMWANDLER_UND_LADERS
    '------------------------------------------------------------------------------
    Private Sub MYCOMPILEBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYCOMPILEBUTTON.Click
        If MsgBox("Soll wirklich der Compilercode umgewandelt werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The conversion button hands the compiler text and the save dialog to MySaveCompile.
        ' Conversion and writing both happen in that one call.
        Call mCompilerEditor.MySaveCompile(MYSAVEDIALOG, MYQUELLCODETEXT.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ EVENTS_DES_COMPILER_TESTEN
    '------------------------------------------------------------------------------
    Private Sub MYRUNBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYRUNBUTTON.Click
        If MsgBox("Soll wirklich der Compiler-Code getested werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Running passes only the open dialog. MYQUELLCODETEXT is not an argument to MyRunCompile.
        Call mCompilerEditor.MyRunCompile(MYOPENDIALOG)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _EVENTS_DER_INFO_ÖFFNER
    '------------------------------------------------------------------------------
    Private Sub MYINFOBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MYINFOBUTTON.Click
        ' A new INFOFORM is created on each click. ShowDialog blocks until it closes, Dispose then
        ' releases it, and the beep sounds before the dialog appears.
        Dim frmINFO As New INFOFORM
        Beep()
        frmINFO.ShowDialog()
        frmINFO.Dispose()
        frmINFO = Nothing
    End Sub
    '------------------------------------------------------------------------------
    ' _ ICONCOLWAHLPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub ICONCOLWAHLPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ICONCOLWAHLPIC.Paint
        ' The icon handlers mirror the font ones: palette paint and click, preview paint,
        ' scroller, and edit-view paint and mouse handling, all delegating to mIconEditor.
        Call mIconEditor.MyOnPaintICONCOLORWAHL(e.Graphics)
    End Sub
    '------------------------------------------------------------------------------
    ' _ ICONCOLORPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub ICONCOLORPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ICONCOLORPIC.Paint
        Call mIconEditor.MyOnPaintICONCOLORPIC(e.Graphics)
    End Sub
    '------------------------------------------------------------------------------
    ' _ ICONCOLORPIC_MouseDown
    '------------------------------------------------------------------------------
    Private Sub ICONCOLORPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ICONCOLORPIC.MouseDown
        ' As on the font page, the palette handles only MouseDown and passes both the palette and
        ' the selected-color picture.
        Call mIconEditor.MyOnMausICONCOLORPIC(e, ICONCOLORPIC, ICONCOLWAHLPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ VORSCHAUICONPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub VORSCHAUICONPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles VORSCHAUICONPIC.Paint
        Call mIconEditor.MyOnPaintVIEWICONPIC(e.Graphics)
    End Sub
    '------------------------------------------------------------------------------
    '_ICONSCROLLER_SCROLL
    '------------------------------------------------------------------------------
    Private Sub ICONSCROLLER_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ICONSCROLLER.Scroll
        ICONSCROLLTEXT.Text = ICONSCROLLER.Value.ToString
        ' IconNummerWahl is set before the redraw call so that the call runs with the new index.
        ' For example, a scroll to 3 shows "3" and sets IconNummerWahl to 3.
        IconNummerWahl = ICONSCROLLER.Value
        Call mIconEditor.MyOnScrollICONSCROLLER(VORSCHAUICONPIC, ICONSHOWPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ ICONSHOWPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub ICONSHOWPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ICONSHOWPIC.Paint
        ' The edit picture's painter receives VORSCHAUICONPIC, as the font edit view receives its
        ' preview.
        Call mIconEditor.MyOnPaintEDITICONPIC(e.Graphics, VORSCHAUICONPIC)
    End Sub
    '------------------------------------------------------------------------------
    '_ ICONSHOWPIC_MouseDown
    '------------------------------------------------------------------------------
    Private Sub ICONSHOWPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ICONSHOWPIC.MouseDown
        ' Clicks and moves on ICONSHOWPIC both reach the editor with the full mouse arguments.
        Call mIconEditor.MyOnMausDownEDITICONPIC(e, ICONSHOWPIC)
    End Sub
    '------------------------------------------------------------------------------
    '_ ICONSHOWPIC_MouseMove
    '------------------------------------------------------------------------------
    Private Sub ICONSHOWPIC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ICONSHOWPIC.MouseMove
        Call mIconEditor.MyOnMausMoveEDITICONPIC(e, ICONSHOWPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ ICONLOADBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub ICONLOADBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ICONLOADBUTTON.Click
        If MsgBox("Soll wirklich der Iconsatz geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' LoadIcon receives the shared open dialog plus the preview and edit pictures.
        Call mIconEditor.LoadIcon(MYOPENDIALOG, VORSCHAUICONPIC, ICONSHOWPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    '_ ICONSAVEBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub ICONSAVEBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ICONSAVEBUTTON.Click
        If MsgBox("Soll wirklich der Iconsatz gespeichert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' As with fonts, saving the icon set passes only the save dialog.
        Call mIconEditor.SaveIcon(MYSAVEDIALOG)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    '    _ ICONCLEARBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub ICONCLEARBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ICONCLEARBUTTON.Click
        If MsgBox("Soll wirklich das Icon gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' ICONCLEARBUTTON calls FloodIcon, which its prompt says erases the single icon.
        ' ICONKILLBUTTON below calls ClearIcon for the whole set, the same split as FloodFont and
        ' ClearFont.
        Call mIconEditor.FloodIcon(VORSCHAUICONPIC, ICONSHOWPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    '_ ICONKILLBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub ICONKILLBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ICONKILLBUTTON.Click
        If MsgBox("Soll wirklich der Iconsatz gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call mIconEditor.ClearIcon(VORSCHAUICONPIC, ICONSHOWPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    '_ ICONGETBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub ICONGETBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ICONGETBUTTON.Click
        If MsgBox("Soll wirklich das Icon kopiert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The GET button copies the current icon and the PUT button below pastes over it. Both
        ' pass the preview and edit pictures.
        Call mIconEditor.CopyIcon(VORSCHAUICONPIC, ICONSHOWPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    '_ ICONPUTBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub ICONPUTBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ICONPUTBUTTON.Click
        If MsgBox("Soll wirklich das Icon überschrieben werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call mIconEditor.PasteIcon(VORSCHAUICONPIC, ICONSHOWPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ MAPEDITPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub MAPEDITPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MAPEDITPIC.Paint
        ' Map drawing receives MapShowX and MapShowY, the pixel offsets set by the scrollbar
        ' handlers below, so the drawn section follows the bars.
        Call mMapEditor.MyOnPaintEDITMAPPIC(e.Graphics, MapShowX, MapShowY)
    End Sub
    '------------------------------------------------------------------------------
    ' _ ICONLOADEDITMAPBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub ICONLOADEDITMAPBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ICONLOADEDITMAPBUTTON.Click
        If MsgBox("Soll wirklich der Iconsatz geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' This loads an icon set into the map editor rather than the icon editor. The map's
        ' preview and edit pictures are passed along.
        Call mMapEditor.LoadMapIcon(MYOPENDIALOG, MAPEDITSHOWPIC, MAPEDITPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ MAPEDITSHOWPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub MAPEDITSHOWPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MAPEDITSHOWPIC.Paint
        Call mMapEditor.MyOnPaintVIEWMAPPIC(e.Graphics)
    End Sub
    '------------------------------------------------------------------------------
    '_ MAPBAUTEILSCROLL_Scroll
    '------------------------------------------------------------------------------
    Private Sub MAPBAUTEILSCROLL_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles MAPBAUTEILSCROLL.Scroll
        BAUTEILMAPTEXT.Text = MAPBAUTEILSCROLL.Value.ToString
        ' The number is displayed and stored in MapNummerWahl before the editor call, the same
        ' order the font, icon and sprite scrollers use.
        MapNummerWahl = MAPBAUTEILSCROLL.Value
        Call mMapEditor.MyOnScrollMAPSCROLLER(MAPEDITSHOWPIC, MAPEDITPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ MAPEDITPIC_MouseDown
    '------------------------------------------------------------------------------
    Private Sub MAPEDITPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MAPEDITPIC.MouseDown
        ' Map clicks and moves are forwarded with MAPEDITPIC, which is the same picture the paint
        ' handler draws with the current offsets.
        Call mMapEditor.MyOnMausDownEDITMAPPIC(e, MAPEDITPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ MAPEDITPIC_MouseMove
    '------------------------------------------------------------------------------
    Private Sub MAPEDITPIC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MAPEDITPIC.MouseMove
        Call mMapEditor.MyOnMausMoveEDITMAPPIC(e, MAPEDITPIC)
    End Sub
    '------------------------------------------------------------------------------
    '_ YSCROLLPIC_Scroll
    '------------------------------------------------------------------------------
    Private Sub YSCROLLPIC_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles YSCROLLPIC.Scroll
        ' Each scroll step is 32 pixels. A value of 3 gives MapShowY 96 and MapOffY 3, keeping the
        ' pixel and step forms in step. Refresh repaints at once with the new offset.
        MapShowY = YSCROLLPIC.Value * 32
        MapOffY = YSCROLLPIC.Value
        MAPEDITPIC.Refresh()
    End Sub
    '------------------------------------------------------------------------------
    ' _ XSCROLLPIC_Scroll
    '------------------------------------------------------------------------------
    Private Sub XSCROLLPIC_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles XSCROLLPIC.Scroll
        ' The horizontal bar follows the same rule. A value of 2 gives MapShowX 64 and MapOffX 2.
        MapShowX = XSCROLLPIC.Value * 32
        MapOffX = XSCROLLPIC.Value
        MAPEDITPIC.Refresh()
    End Sub
    '------------------------------------------------------------------------------
    '_ MAPCHECKER_CheckedChanged
    '------------------------------------------------------------------------------
    Private Sub MAPCHECKER_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAPCHECKER.CheckedChanged
        ' When unchecked, both bars are set back to 0 before being disabled, returning the view to
        ' the origin. Setting Value from code does not raise the Scroll event, so the offsets are
        ' recomputed here rather than through the scroll handlers.
        MapCheckeri = MAPCHECKER.Checked
        If MapCheckeri Then
            XSCROLLPIC.Enabled = True
            YSCROLLPIC.Enabled = True
        Else
            XSCROLLPIC.Value = 0
            YSCROLLPIC.Value = 0
            XSCROLLPIC.Enabled = False
            YSCROLLPIC.Enabled = False
        End If
        ' This recomputation runs in both branches. When checked, it keeps the bars' current
        ' positions; for example, X at 2 and Y at 5 give MapShowX 64 and MapShowY 160. When
        ' unchecked, it gives all four values 0.
        MapShowY = YSCROLLPIC.Value * 32
        MapOffY = YSCROLLPIC.Value
        MapShowX = XSCROLLPIC.Value * 32
        MapOffX = XSCROLLPIC.Value
        MAPEDITPIC.Refresh()
        Beep()
    End Sub
    '------------------------------------------------------------------------------
    '_ MAPCLEARBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub MAPCLEARBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAPCLEARBUTTON.Click
        If MsgBox("Soll wirklich die Karte gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' According to its prompt, FloodMap clears the map. It receives the map's preview and edit
        ' pictures.
        Call mMapEditor.FloodMap(MAPEDITSHOWPIC, MAPEDITPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    '_ MAPLOADBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub MAPLOADBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAPLOADBUTTON.Click
        If MsgBox("Soll wirklich die Karte geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' LoadMaps receives the shared open dialog and both map pictures. The scroll offsets are
        ' not reset here.
        Call mMapEditor.LoadMaps(MYOPENDIALOG, MAPEDITSHOWPIC, MAPEDITPIC)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    '_ MAPSAVEBUTTON_Click
    '------------------------------------------------------------------------------
    Private Sub MAPSAVEBUTTON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAPSAVEBUTTON.Click
        If MsgBox("Soll wirklich die Karte gespeichert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' As for fonts and icons, saving the map passes only the save dialog.
        Call mMapEditor.SaveMaps(MYSAVEDIALOG)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '------------------------------------------------------------------------------
    ' _ SPRITECOLORWAHLPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub SPRITECOLORWAHLPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SPRITECOLORWAHLPIC.Paint
        ' The sprite handlers follow the font and icon pattern, delegating everything to
        ' mSpriteEditor.
        Call mSpriteEditor.MyOnPaintSPRITECOLORWAHL(e.Graphics)
    End Sub
    '------------------------------------------------------------------------------
    ' _ SPRITEDITCOLORPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub SPRITEDITCOLORPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SPRITEDITCOLORPIC.Paint
        Call mSpriteEditor.MyOnPaintSPRITECOLORPIC(e.Graphics)
    End Sub
    '------------------------------------------------------------------------------
    '_ SPRITEDITCOLORPIC_MouseDown
    '------------------------------------------------------------------------------
    Private Sub SPRITEDITCOLORPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SPRITEDITCOLORPIC.MouseDown
        ' The sprite palette handles only MouseDown and passes both the palette and the
        ' selected-color picture.
        Call mSpriteEditor.MyOnMausSPRITECOLORPIC(e, SPRITEDITCOLORPIC, SPRITECOLORWAHLPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ SPRITEEDITSHOWPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub SPRITEEDITSHOWPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SPRITEEDITSHOWPIC.Paint
        Call mSpriteEditor.MyOnPaintVIEWSPRITEPIC(e.Graphics)
    End Sub
    '------------------------------------------------------------------------------
    ' _ SPRITEEDITPIC_Paint
    '------------------------------------------------------------------------------
    Private Sub SPRITEEDITPIC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SPRITEEDITPIC.Paint
        ' The sprite edit view's painter receives SPRITEEDITSHOWPIC, matching the font and icon
        ' edit views.
        Call mSpriteEditor.MyOnPaintEDITSPRITEPIC(e.Graphics, SPRITEEDITSHOWPIC)
    End Sub
    '------------------------------------------------------------------------------
    '_ SPRITEEDITPIC_MouseDown
    '------------------------------------------------------------------------------
    Private Sub SPRITEEDITPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SPRITEEDITPIC.MouseDown
        ' Clicks and moves on SPRITEEDITPIC both reach the editor with the full MouseEventArgs.
        Call mSpriteEditor.MyOnMausDownEDITSPRITEPIC(e, SPRITEEDITPIC)
    End Sub
    '------------------------------------------------------------------------------
    ' _ SPRITEEDITPIC_MouseMove
    '------------------------------------------------------------------------------
    Private Sub SPRITEEDITPIC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SPRITEEDITPIC.MouseMove
        Call mSpriteEditor.MyOnMausMoveEDITSPRITEPIC(e, SPRITEEDITPIC)
    End Sub
    '------------------------------------------------------------------------------
    '_ SPRITESCROLLER_Scroll
    '------------------------------------------------------------------------------
    Private Sub SPRITESCROLLER_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SPRITESCROLLER.Scroll
        SPRITEDITNUMTEXT.Text = SPRITESCROLLER.Value.ToString
        ' SpriteNummerWahl is set before MyOnScrollSPRITESCROLLER runs. For example, a scroll to 7
        ' shows "7" and sets SpriteNummerWahl to 7 ahead of the redraw.
        SpriteNummerWahl = SPRITESCROLLER.Value
        Call mSpriteEditor.MyOnScrollSPRITESCROLLER(SPRITEEDITSHOWPIC, SPRITEEDITPIC)
    End Sub
#End Region
End Class
