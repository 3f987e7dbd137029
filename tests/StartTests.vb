''' <summary>
''' Opens the main form and the info dialog and checks what their Load, Close and button handlers
''' leave behind. On the main form these are the client size and seven tabs, each editor's position
''' tables and set bitmaps, the back buffer at the Amal picture's width, and the book list. After
''' closing, the font and Amal bitmaps must be Nothing.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowLoadsEveryEditorAtItsDesignedSize()
        Using F As New COMPILERBASICFORM
            F.Show()
            Assert.Equal(New Size(410, 495), F.ClientSize)
            Assert.Equal(7, F.MYTAP.TabPages.Count)
            ' Load ran every Init and MYGDI.Aktiviere with the Amal picture's size.
            Assert.Equal(256, mIconEditor.IconPotX(38))
            Assert.Equal(160, mSpriteEditor.SpritePotY(59))
            Assert.Equal(608, mMapEditor.MapPotX(239))
            Assert.Equal(F.AMALEDITPIC.Width, MYGDI.BackBufferBreite())
            Assert.Equal(320, mFontEditor.BitMapFontKomplett.Width)
            Assert.Contains("CONTROL.BOK", F.MYFILELIST.Items.Cast(Of String)())
            F.Close()
            ' Close ran the DeInits.
            Assert.Null(mFontEditor.BitMapFontKomplett)
            Assert.Null(mAmalEditor.BitMapAmalKomplett)
        End Using
    End Sub

    <Fact>
    Public Sub InfoDialogOpensWithItsPictureAndCloses()
        Using F As New INFOFORM
            F.Show()
            Assert.NotNull(F.MYPICTURE.Image)
            ' The dialog's button must hide it.
            F.MYBUTTON.PerformClick()
            Assert.False(F.Visible)
        End Using
    End Sub

End Class
