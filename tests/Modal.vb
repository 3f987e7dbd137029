Imports System.Reflection

''' <summary>
''' Answers the modal windows that a test's call opens on this thread: a file dialog gets the given
''' name and its button pressed; a message box or another window is closed, and its text (the
''' first text box's) kept in Messages.
''' </summary>
Module Modal

    Public Messages As New List(Of String)

    Public Function Answer(ByVal ParamArray FileNames() As String) As Timer
        Dim Names As New Queue(Of String)(FileNames)
        Dim T As New Timer With {.Interval = 100}
        Messages.Clear()
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms.Cast(Of Form)().Reverse()
                                   If Not F.Modal Then Continue For
                                   Dim Text As FieldInfo = F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   If Text IsNot Nothing Then
                                       Messages.Add(CStr(Text.GetValue(F)))
                                       F.Close()
                                   ElseIf TypeOf F.AcceptButton Is Button AndAlso Names.Count > 0 Then
                                       Find(Of ComboBox)(F, Function(C) C.DropDownStyle = ComboBoxStyle.DropDown).Text = Names.Dequeue()
                                       CType(F.AcceptButton, Button).PerformClick()
                                   Else
                                       Messages.Add(Find(Of TextBox)(F, Function(C) True)?.Text)
                                       F.Close()
                                   End If
                                   Exit For
                               Next
                           End Sub
        T.Start()
        Return T
    End Function

    Private Function Find(Of T As Control)(ByVal Parent As Control, ByVal Fits As Func(Of T, Boolean)) As T
        For Each C As Control In Parent.Controls
            If TypeOf C Is T AndAlso Fits(CType(C, T)) Then Return CType(C, T)
            Dim Inner As T = Find(C, Fits)
            If Inner IsNot Nothing Then Return Inner
        Next
        Return Nothing
    End Function

End Module
