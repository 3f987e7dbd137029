' Wraps CodeDom to build an executable from Visual Basic or C# source, given either as a string or
' as a file, and then to start it. The call order is NetCompilerWählen to pick the provider,
' NetCompilerEinstellen to fill the shared CompilerParameters, then NetCompilerCompilen or
' NetCompilerStarten, and finally NetCompilerRun. The sperr flag links these steps: an empty name
' or empty source sets it, and every compile returns early while it is set. Only choosing a
' provider clears it again. Compile errors are shown in a message box and a successful build shows
' nothing.
Imports System.CodeDom.Compiler
' ohne jegliche Verbindung zum übergeordneten Code

Public Class cNetCompiler

    ''' <summary>
    ''' One instance is kept for the life of the object, so the settings and references from the
    ''' last NetCompilerEinstellen call apply to every later compile.
    ''' </summary>
    Private cpParameters As New CompilerParameters()
    Private cdp As CodeDomProvider   ' Compilierung des Provides
    Private sperr As Boolean

    ''' <summary>
    ''' False selects the Visual Basic provider and True selects C#. Clearing sperr here is the only
    ''' way to lift a block left by earlier empty input.
    ''' </summary>
    Public Sub NetCompilerWählen(ByVal wCompiler As Boolean)
        If wCompiler = False Then
            cdp = New Microsoft.VisualBasic.VBCodeProvider
        Else
            cdp = New Microsoft.CSharp.CSharpCodeProvider
        End If
        sperr = False
    End Sub
    Public Sub NetCompilerEinstellen(ByVal ApplicationName As String, _
                      ByVal MainClassName As String, _
                      ByVal UserDLL As String, _
                      ByVal chkIncludeDebugInfo As Boolean)

        ' On an empty name the parameters are left as they were and sperr blocks later compiles
        ' until NetCompilerWählen is called again.
        If ApplicationName = "" Then
            sperr = True
            Exit Sub
        End If
        If MainClassName = "" Then
            sperr = True
            Exit Sub
        End If

        With cpParameters
            .GenerateExecutable = True
            .OutputAssembly = ApplicationName
            .MainClass = MainClassName
            .IncludeDebugInformation = chkIncludeDebugInfo

            ' UserDLL, if given, is one extra reference, quoted so that a path may hold spaces.
            .CompilerOptions = "/optimize"
            If UserDLL <> "" Then .CompilerOptions &= " /reference:""" & UserDLL & """"

            ' Every assembly loaded in the running process is referenced by its file location, so
            ' the built program can use the same libraries as this one.
            For Each asm As System.Reflection.Assembly _
                In AppDomain.CurrentDomain.GetAssemblies()
                .ReferencedAssemblies.Add(asm.Location)
            Next
        End With
    End Sub

    Public Sub NetCompilerCompilen(ByVal SourceCode As String)
        'Kompilierung des Codes überprüfen... 
        'Kompileren des Codes als Quellcode
        Dim codeCompiler As ICodeCompiler = cdp.CreateCompiler()

        ' Empty source also sets sperr, which then blocks NetCompilerStarten as well until a
        ' provider is chosen again.
        If SourceCode = "" Then
            sperr = True
            Exit Sub
        End If

        If sperr Then Exit Sub

        ' The executable is written to the OutputAssembly set in NetCompilerEinstellen.
        Dim results As CompilerResults = codeCompiler.CompileAssemblyFromSource(cpParameters, SourceCode)

        ' Warnings are part of Errors too; only a real error makes the build fail.
        If results.Errors.HasErrors Then
            Dim sErrorText As String = "Kompilierung ist fehlgeschlagen" & vbNewLine
            For Each compError As CompilerError In results.Errors
                sErrorText += vbNewLine & compError.ToString
            Next
            MessageBox.Show(sErrorText, Application.ProductName, _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

    End Sub

    Public Sub NetCompilerStarten(ByVal SourceDatei As String)
        'Kompilierung der Datei überprüfen... 
        'Kompileren der Datei als reiner Source
        Dim codeCompiler As ICodeCompiler = cdp.CreateCompiler()

        If SourceDatei = "" Then
            sperr = True
            Exit Sub
        End If

        If sperr Then Exit Sub

        ' Same flow as NetCompilerCompilen, but the compiler reads the source from the named file.
        Dim results As CompilerResults = codeCompiler.CompileAssemblyFromFile(cpParameters, SourceDatei)

        If results.Errors.HasErrors Then
            Dim sErrorText As String = "Kompilierung ist fehlgeschlagen" & vbNewLine
            For Each compError As CompilerError In results.Errors
                sErrorText += vbNewLine & compError.ToString
            Next
            MessageBox.Show(sErrorText, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

    End Sub

    Public Sub NetCompilerRun(ByVal ApplicationName As String)
        ' Runen der Applikation...
        If ApplicationName = "" Then Exit Sub
        ' NetCompilerRun does not look at sperr or at the compile result; it simply starts
        ' whatever file name it is given.
        Dim psi As New System.Diagnostics.ProcessStartInfo(ApplicationName)
        Try
            System.Diagnostics.Process.Start(psi)
        Catch ex As Exception
            MsgBox("Programm kann nicht gestartet werden !!!", MsgBoxStyle.Information, "Programm-Meldung")
        End Try
    End Sub

    Public Function SpecialFileLoader(ByVal DateiName As String) As String
        On Error Resume Next

        Dim Zeichen, DateiText As String

        ' The file is read one character at a time through file number 1 and appended to the
        ' result. SpecialFileSaver uses the same number, so the two must not have files open at
        ' the same time.
        FileOpen(1, DateiName, OpenMode.Input)
        While Not EOF(1)
            Zeichen = InputString(1, 1)
            DateiText = DateiText + Zeichen
        End While

        SpecialFileLoader = DateiText

        FileClose(1)
    End Function

    Public Sub SpecialFileSaver(ByVal DateiName As String, ByVal SourceCode As String)
        ' Output mode overwrites an existing file. A file that cannot be written throws, so the
        ' caller can tell the user.
        FileOpen(1, DateiName, OpenMode.Output)

        ' Print writes the text without adding a line terminator, so the file holds exactly
        ' SourceCode.
        Print(1, SourceCode)

        FileClose(1)
    End Sub

End Class
