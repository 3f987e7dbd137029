Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports System
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal

Module mCompilerEditor

    Public Sub MyLoadCompile(ByVal TheDialog As System.Windows.Forms.FileDialog, ByRef TheText As String)
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub

        TheText = MYCOMPILE.SpecialFileLoader(APIPath + "Default.ass")

        TheText = TheText + MYCOMPILE.SpecialFileLoader(TheDialog.FileName)

        TheText = TheText + MYCOMPILE.SpecialFileLoader(APIPath + "Default.ssa")

        TheSkriptText = "Status: Compilecode geladen"

        Beep()
    End Sub

    Public Sub MySaveCompile(ByVal TheDialog As System.Windows.Forms.FileDialog, ByVal TheText As String)

        TheDialog.FileName = ""

        If TheText = "" Then
            MsgBox("Compilercode wurde NICHT angegeben !!! ", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Programm-Meldung")
            Exit Sub
        End If

        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub

        MYCOMPILE.NetCompilerWählen(False)
        MYCOMPILE.NetCompilerEinstellen(TheDialog.FileName, "MyMain", "UserDefault.DLL", False)
        MYCOMPILE.NetCompilerCompilen(TheText)

        TheSkriptText = "Status: Compilercode erstellt"

        Beep()
    End Sub

    Public Sub MyRunCompile(ByVal TheDialog As System.Windows.Forms.FileDialog)
        TheDialog.FileName = ""
        TheDialog.ShowDialog()
        If TheDialog.FileName = "" Then Exit Sub

        MYCOMPILE.NetCompilerRun(TheDialog.FileName)
        TheSkriptText = "Status: Compilecode getested"
        Beep()
    End Sub


End Module
