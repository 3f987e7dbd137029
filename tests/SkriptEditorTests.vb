Imports System.IO

Public Class SkriptEditorTests

    <Fact>
    Public Sub SavesAScriptAndLoadsItBackWithItsLinesAndUmlauts()
        Dim Datei As String = NewFile(".txt")
        Dim Text As String = "Größe = 1" & vbCrLf & "Übung: äöü ß" & vbCrLf & "Ende"
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Datei)
            ' An empty source brings up only a message box, so the queued file name is still there
            ' for the second call.
            MySaveSkript(Dialog, "")
            Assert.Equal({"Quellcode wurde NICHT angegeben !!! "}, Modal.Messages)
            MySaveSkript(Dialog, Text)
        End Using
        Assert.Equal("Status: Quellcode gesichert", TheSkriptText)
        ' The file name sits in a directory that does not exist, so this save fails.
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Path.Combine(NewFile(""), "Satz.txt"))
            MySaveSkript(Dialog, "Neu")
        End Using
        Assert.Equal({"Quellcode wurde NICHT gesichert !!!"}, Modal.Messages)
        Dim Geladen As String = ""
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Datei)
            MyLoadSkript(Dialog, Geladen)
        End Using
        File.Delete(Datei)
        ' Line breaks and umlauts must survive the round trip unchanged.
        Assert.Equal(Text, Geladen)
        Assert.Equal("Status: Quellcode geladen", TheSkriptText)
    End Sub

    <Fact>
    Public Sub StatusLineShowsFreeBytesAndTheLastStatus()
        Using F As New COMPILERBASICFORM
            F.Show()
            F.SKRIPTEINGABETEXT.Text = "abc"
            TheSkriptText = "Status: Test"
            ' Pumps the message loop for half a second so that pending updates to the status line
            ' can run before it is read.
            Dim Bis As Date = Now.AddMilliseconds(500)
            While Now < Bis
                Application.DoEvents()
            End While
            Assert.Equal(" Free: 65533 Byte  Status: Test", F.SKRIPTLINETEXT.Text)
            F.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ABookChosenInTheListShowsInTheReader()
        APIPath = Application.StartupPath & "\"
        TheFileBokReaderCheck = False
        ' With no names queued, the reader window is closed and its first text box is kept. Single
        ' also checks that just one window opened.
        Using Closer As Timer = Modal.Answer()
            MyOnFILELIST("CONTROL.BOK")
        End Using
        Assert.StartsWith("Compiler-Basic - Das Control-Buch", Modal.Messages.Single())
        Assert.Contains("schreibgeschützt", Modal.Messages.Single())
    End Sub

End Class
