' Event handlers for the sprite and Amal editors on the main form. File and edit buttons first ask
' for confirmation, then show a wait cursor around one helper call. Amal actions then redraw both
' Amal picture boxes. The scroll bars and the dual-playfield check box set the shared fields
' AmalShowX/AmalShowY (pixels, scroll value times 32) and AmalOffX/AmalOffY (scroll units), and
' AMALEDITPIC's paint handler reads the pixel pair. Mouse events on the edit box go straight to
' the editor routines.
Imports System.CodeDom.Compiler
Imports System.Runtime.InteropServices
Partial Public Class COMPILERBASICFORM
    Inherits System.Windows.Forms.Form


#Region " Sprite- und Amal-Ereignisse "

    Private Sub SPRITEFILLBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles SPRITEFILLBUTTON.Click
        ' Only OK goes on; closing the box with Escape also returns Cancel. The same check guards
        ' every destructive or file action below.
        If MsgBox("Soll wirklich der Sprite gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then
            Exit Sub
        End If
        ' The wait cursor is set on the form only after the user has confirmed, so a cancelled
        ' prompt never changes the cursor; it is set back once the call returns.
        Me.Cursor = Cursors.WaitCursor
        ' Both the preview box and the edit box go to the helper, which receives everything it
        ' needs to update the screen; no Refresh follows here.
        FloodSprite(SPRITEEDITSHOWPIC, SPRITEEDITPIC)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SPRITECLEARBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles SPRITECLEARBUTTON.Click
        If MsgBox("Soll wirklich der Spritesatz gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The same pair of picture boxes is passed as for fill, copy and paste, so all four sprite
        ' edits work on the same preview and edit views.
        ClearSprite(SPRITEEDITSHOWPIC, SPRITEEDITPIC)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SPRITEGETBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles SPRITEGETBUTTON.Click
        If MsgBox("Soll wirklich der Sprite kopiert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        CopySprite(SPRITEEDITSHOWPIC, SPRITEEDITPIC)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SPRITEPUTBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles SPRITEPUTBUTTON.Click
        If MsgBox("Soll wirklich der Sprite überschrieben werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        PasteSprite(SPRITEEDITSHOWPIC, SPRITEEDITPIC)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub LOADSPRITEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
          Handles LOADSPRITEBUTTON.Click
        ' The single-line If form exits before the cursor is touched, as in the multi-line guards
        ' above.
        If MsgBox("Soll wirklich der Spritesatz geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' LoadSprite gets the shared open dialog as well as both picture boxes.
        LoadSprite(MYOPENDIALOG, SPRITEEDITSHOWPIC, SPRITEEDITPIC)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SPRITESAVEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
           Handles SPRITESAVEBUTTON.Click
        If MsgBox("Soll wirklich der Spritesatz gespeichert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Only the save dialog is passed, since saving does not change what either picture box
        ' shows.
        SaveSprite(MYSAVEDIALOG)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MYTIMER_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MYTIMER.Tick
    End Sub


    Private Sub IMPORTAMALICONBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
          Handles IMPORTAMALICONBUTTON.Click
        If MsgBox("Soll wirklich der Iconsatz geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        LoadAmalIcon(MYOPENDIALOG)
        ' Refresh invalidates and repaints at once, so both Amal boxes show the imported data
        ' before the cursor returns to normal.
        AMALEDITPIC.Refresh()
        AMALSHOWPIC.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AMALIMPORTSPRITEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles AMALIMPORTSPRITEBUTTON.Click
        If MsgBox("Soll wirklich der Spritesatz geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        LoadAmalSprite(MYOPENDIALOG)
        AMALEDITPIC.Refresh()
        AMALSHOWPIC.Refresh()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub IMPORTAMALMAPBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles IMPORTAMALMAPBUTTON.Click
        If MsgBox("Soll wirklich die Karte geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        LoadAmalMaps(MYOPENDIALOG)
        AMALEDITPIC.Refresh()
        AMALSHOWPIC.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AMALLOADBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles AMALLOADBUTTON.Click
        If MsgBox("Soll wirklich die Amal geladen werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        LoadAmals(MYOPENDIALOG)
        AMALEDITPIC.Refresh()
        AMALSHOWPIC.Refresh()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AMALSAVEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles AMALSAVEBUTTON.Click
        If MsgBox("Soll wirklich die Amal gespeichert werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' No Refresh follows a save because the displayed Amal data is unchanged.
        SaveAmals(MYSAVEDIALOG)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AMALCLEARBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles AMALCLEARBUTTON.Click
        If MsgBox("Soll wirklich die Amal gelöscht werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = vbCancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' After FloodAmal both boxes are redrawn, the same way as after each load.
        FloodAmal()
        AMALEDITPIC.Refresh()
        AMALSHOWPIC.Refresh()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AMALWAHLSCROLL_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) _
        Handles AMALWAHLSCROLL.Scroll
        ' AmalNummerWahl is set before MyOnScrollAMALSCROLLER runs, so that routine and the two
        ' repaints after it see the newly selected number rather than the old one.
        AMALWAHLTEXT.Text = AMALWAHLSCROLL.Value.ToString
        AmalNummerWahl = AMALWAHLSCROLL.Value
        MyOnScrollAMALSCROLLER()
        AMALEDITPIC.Refresh()
        AMALSHOWPIC.Refresh()
    End Sub
    Private Sub AMALSCROLLX_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) _
        Handles AMALSCROLLX.Scroll
        ' One scroll step is 32 pixels: a value of 3 gives AmalShowX = 96 and AmalOffX = 3. Only
        ' AMALEDITPIC is refreshed, as it is the box painted with these offsets.
        AmalShowX = AMALSCROLLX.Value * 32
        AmalOffX = AMALSCROLLX.Value
        AMALEDITPIC.Refresh()
    End Sub
    Private Sub AMALSCROLLY_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) _
        Handles AMALSCROLLY.Scroll
        AmalShowY = AMALSCROLLY.Value * 32
        AmalOffY = AMALSCROLLY.Value
        AMALEDITPIC.Refresh()
    End Sub
    Private Sub AMALEDITPIC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles AMALEDITPIC.Paint
        ' The paint routine gets the pixel offsets, not the step counts kept in AmalOffX/AmalOffY.
        MyOnPaintEDITAmalPIC(e.Graphics, AmalShowX, AmalShowY)
    End Sub

    Private Sub AMALDUALPLAYFIELDCHECK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles AMALDUALPLAYFIELDCHECK.CheckedChanged
        ' Ticken ist TRUE
        AmalCheckeri = AMALDUALPLAYFIELDCHECK.Checked
        ' Unchecked, both scroll bars are put back to 0 and disabled, so the edit view returns to
        ' its origin and cannot be moved.
        If AmalCheckeri = True Then
            AMALSCROLLX.Enabled = True
            AMALSCROLLY.Enabled = True
        Else
            AMALSCROLLX.Value = 0
            AMALSCROLLY.Value = 0
            AMALSCROLLX.Enabled = False
            AMALSCROLLY.Enabled = False
        End If
        ' Setting Value in code does not raise the Scroll event, so the offsets are recomputed
        ' here from the current values; without this they would keep the old scroll position after
        ' unchecking.
        AmalShowY = AMALSCROLLY.Value * 32
        AmalOffY = AMALSCROLLY.Value
        AmalShowX = AMALSCROLLX.Value * 32
        AmalOffX = AMALSCROLLX.Value
        AMALEDITPIC.Refresh()
        ' Every toggle, on or off, gives an audible beep.
        Beep()
    End Sub

    Private Sub AMALSHOWPIC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles AMALSHOWPIC.Paint
        ' Painting the view box also forces the edit box to repaint, so any redraw of AMALSHOWPIC
        ' brings AMALEDITPIC into step with it.
        MyOnPaintVIEWamalPIC(e.Graphics)
        AMALEDITPIC.Refresh()
    End Sub
    Private Sub AMALEDITPIC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
         Handles AMALEDITPIC.MouseDown
        ' The press is handled first and then the edit box is redrawn, so the change shows at
        ' once.
        MyOnMausDownEDITAmalPIC(e)
        AMALEDITPIC.Refresh()
    End Sub
    Private Sub AMALEDITPIC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles AMALEDITPIC.MouseMove
        ' No Refresh follows a move here, so a change made while dragging shows only when the
        ' routine itself or a later event redraws the box.
        MyOnMausMoveEDITAmalPIC(e)
    End Sub

#End Region

End Class
