''' <summary>
''' Script-editor helpers drive common file dialogs and send the chosen files to a viewer. A chosen
''' path is stored in TheFileBokReader. TheFileBokReaderCheck then picks Notepad, started through
''' MKRun, or the modal BOKREADERFORM, shown through MyOnSimpleReader. Loading and saving script
''' text hand the file work to MYCOMPILE and report the outcome by setting the status string
''' TheSkriptText. Each dialog routine clears FileName before ShowDialog, so an empty name
''' afterwards means the dialog was cancelled.
''' </summary>
Module mSkriptEditor

    Public TheFileBokReader As String
    Public TheFileBokReaderCheck As Boolean
    Public TheSkriptText As String

    Public Sub MKRun(ByVal MKRunApp As String)
        ' Any error from Shell is swallowed, so a failed start leaves TheId_ap at its default 0,
        ' which equals Nothing for an Integer, and the message is shown.
        On Error Resume Next
        Dim TheId_ap As Integer
        TheId_ap = Shell(MKRunApp, AppWinStyle.NormalFocus)
        If TheId_ap = Nothing Then
            MsgBox("App kann NICHT, gestarted werden !!!", MsgBoxStyle.Information, "Programm-Meldung")
        End If
    End Sub

    Public Sub MyOnSimpleReader()
        Dim TheForm As BOKREADERFORM
        TheForm = New BOKREADERFORM
        Beep()
        TheForm.ShowDialog()
        TheForm.Dispose()
        TheForm = Nothing
    End Sub

    Public Sub MyOnFILELIST(ByVal FileName As String)
        If FileName = "" Then Exit Sub
        ' Names are taken relative to the BOK subfolder of APIPath, and the full path is stored
        ' even when Notepad is used.
        TheFileBokReader = APIPath + "BOK\" + FileName
        If TheFileBokReaderCheck Then
            MKRun("notepad.exe " + APIPath + "BOK\" + FileName)
        Else
            MyOnSimpleReader()
        End If
        Beep()
    End Sub

    Public Sub MyLoadSkript(ByVal TheDialog As FileDialog, ByRef TheText As String)
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub

        ' TheText is ByRef, so the caller's text is replaced only when a file was chosen and keeps
        ' its old value on cancel.
        TheText = MYCOMPILE.SpecialFileLoader(TheDialog.FileName)
        TheSkriptText = "Status: Quellcode geladen"
        Beep()
    End Sub

    Public Sub MySaveSkript(ByVal TheDialog As FileDialog, ByVal TheText As String)
        TheDialog.FileName = ""
        If TheText = "" Then
            MsgBox("Quellcode wurde NICHT angegeben !!! ", MsgBoxStyle.Information, "Programm-Meldung")
            Exit Sub
        End If
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub

        Try
            MYCOMPILE.SpecialFileSaver(TheDialog.FileName, TheText)
            TheSkriptText = "Status: Quellcode gesichert"
            Beep()
        Catch ex As Exception
            MsgBox("Quellcode wurde NICHT gesichert !!!", MsgBoxStyle.Information, "Programm-Meldung")
        End Try
    End Sub

    Public Sub MyVorlageSkript(ByVal TheDialog As FileDialog)
        TheDialog.FileName = ""

        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub
        TheFileBokReader = TheDialog.FileName
        If TheFileBokReaderCheck Then
            MKRun("notepad.exe " + TheDialog.FileName)
        Else
            MyOnSimpleReader()
        End If
        TheSkriptText = "Status: Vorlage geladen"
        Beep()
    End Sub

End Module
