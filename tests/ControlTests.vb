Imports System.IO

Public Class ControlTests

    ''' <summary>
    ''' Loads the source as MyLoadCompile does, between the shipped Default.ass and Default.ssa, and
    ''' compiles the loaded code with MySaveCompile to Exe.
    ''' </summary>
    Private Shared Sub Compile(ByVal Source As String, ByVal Exe As String)
        Dim Quelle As String = NewFile(".vb")
        File.WriteAllText(Quelle, Source)
        ' APIPath points at the program folder, ending in a backslash, before MyLoadCompile puts
        ' the source between the shipped Default.ass and Default.ssa.
        APIPath = Application.StartupPath & "\"
        ' The load fills Code. If it stayed empty, MySaveCompile would refuse it with the message
        ' the error test asserts.
        Dim Code As String = ""
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Quelle)
            MyLoadCompile(Dialog, Code)
        End Using
        File.Delete(Quelle)
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer(Exe)
            MySaveCompile(Dialog, Code)
        End Using
    End Sub

    ''' <summary>
    ''' Runs Exe as MyRunCompile does and reads what it wrote. The exe stays: the compiler has loaded
    ''' it, and every later compile references it.
    ''' </summary>
    Private Shared Function RunAndRead(ByVal Exe As String, ByVal Ausgabe As String) As String
        Using Dialog As New OpenFileDialog, Closer As Timer = Modal.Answer(Exe)
            MyRunCompile(Dialog)
        End Using
        ' The started program runs on its own, so the test polls every 200 ms for up to 60 seconds
        ' for its output file. It then waits 500 ms more, because the file can appear before
        ' writing has finished.
        Dim Bis As Date = Now.AddSeconds(60)
        While Not File.Exists(Ausgabe) AndAlso Now < Bis
            Threading.Thread.Sleep(200)
        End While
        Threading.Thread.Sleep(500)
        Dim Text As String = File.ReadAllText(Ausgabe)
        File.Delete(Ausgabe)
        Return Text
    End Function

    ''' <summary>
    ''' Wraps one WriteAllText call in a Sub Main; with Ausdruck "CStr(6 * 7)" the program writes
    ''' 42. No Module line is added here, unlike the source handed straight to NetCompilerCompilen
    ''' below.
    ''' </summary>
    Private Shared Function Writes(ByVal Ausgabe As String, ByVal Ausdruck As String) As String
        Return "    Sub Main()" & vbLf & "        IO.File.WriteAllText(""" & Ausgabe & """, " & Ausdruck & ")" & vbLf & "    End Sub" & vbLf
    End Function

    <Fact>
    Public Sub ALoadedSourceCompilesToAnExeThatDoesItsWork()
        Dim Exe As String = NewFile(".exe"), Ausgabe As String = NewFile(".txt")
        Compile(Writes(Ausgabe, "CStr(6 * 7)"), Exe)
        Assert.Empty(Modal.Messages)
        Assert.Equal("Status: Compilercode erstellt", TheSkriptText)
        Assert.Equal("42", RunAndRead(Exe, Ausgabe))
    End Sub

    <Fact>
    Public Sub ASourceThatUsesCGdiCompilesAndRuns()
        ' Beside the program, so that it finds the program's assembly.
        Dim Exe As String = Path.Combine(Application.StartupPath, Guid.NewGuid().ToString() & ".exe")
        Dim Ausgabe As String = NewFile(".txt")
        ' The program makes its own cGDI and writes the G channel of palette entry 2.
        Compile("    Dim G As New cGDI" & vbLf & Writes(Ausgabe, "G.GetColorPalette(2).G.ToString()"), Exe)
        Assert.Empty(Modal.Messages)
        Assert.Equal("255", RunAndRead(Exe, Ausgabe))
    End Sub

    <Fact>
    Public Sub ASourceWithAnErrorMakesNoExeAndEmptyCodeIsRefused()
        Dim Exe As String = NewFile(".exe")
        ' The undeclared name Unbekannt makes the compile fail with BC30451, and Single() also
        ' proves it is the only message.
        Compile(Writes(NewFile(".txt"), "Unbekannt"), Exe)
        Assert.StartsWith("Kompilierung ist fehlgeschlagen", Modal.Messages.Single())
        Assert.Contains("BC30451", Modal.Messages.Single())
        Assert.False(File.Exists(Exe))
        ' No file path is queued; the empty code is refused, and that refusal is the only message.
        Using Dialog As New SaveFileDialog, Closer As Timer = Modal.Answer()
            MySaveCompile(Dialog, "")
        End Using
        Assert.Equal({"Compilercode wurde NICHT angegeben !!! "}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub AUserDllInAFolderWithSpacesIsReferenced()
        Dim Ordner As String = NewFile(" mit Leerzeichen"), Exe As String = NewFile(".exe")
        Directory.CreateDirectory(Ordner)
        File.Copy(Path.Combine(Application.StartupPath, "UserDefault.DLL"), Path.Combine(Ordner, "UserDefault.DLL"))
        ' The calls run in this order: choose the compiler, set output, main type and reference,
        ' then compile. The main type MyMain matches the module in the source.
        MYCOMPILE.NetCompilerWählen(False)
        MYCOMPILE.NetCompilerEinstellen(Exe, "MyMain", Path.Combine(Ordner, "UserDefault.DLL"), False)
        Using Closer As Timer = Modal.Answer()
            MYCOMPILE.NetCompilerCompilen("Module MyMain" & vbLf & "    Sub Main()" & vbLf & "    End Sub" & vbLf & "End Module")
        End Using
        Assert.Empty(Modal.Messages)
        Assert.True(File.Exists(Exe))
    End Sub

    <Fact>
    Public Sub RunningAMissingProgramGivesAMessage()
        Using Closer As Timer = Modal.Answer()
            ' A missing exe gives a message instead of an exception.
            MYCOMPILE.NetCompilerRun(NewFile(".exe"))
        End Using
        Assert.Equal({"Programm kann nicht gestartet werden !!!"}, Modal.Messages)
    End Sub

End Class
