Imports System.IO
Namespace TelmeTo
Public Module BackgroundController
    Public Sub RemoveBackGround(_Path As String)
        Dim p As String = _Path + "\desktop.ini"
        ' Nothing happens when the folder has no desktop.ini.
        If FileIO.FileSystem.FileExists(_Path & "\desktop.ini") Then
            'I keep the attributes of the file and reset them to avoid access denied errors.
            Dim _Attr As IO.FileAttributes = FileIO.FileSystem.GetFileInfo(p).Attributes
            FileIO.FileSystem.GetFileInfo(p).Attributes = IO.FileAttributes.Normal

            Dim _File As String() = File.ReadAllLines(p)
            Dim _Total As Integer = _File.Count - 1
            For _i = 0 To _Total
                ' Matching ignores case. Matching lines are blanked rather than removed, and a key
                ' with one of these prefixes is cleared in any section, not only [AveFolder].
                If _File(_i).ToLower = "[AveFolder]".ToLower Then
                    _File(_i) = ""
                ElseIf _File(_i).ToLower.StartsWith("IconArea_Image".ToLower) Then
                    _File(_i) = ""
                ElseIf _File(_i).ToLower.StartsWith("Recursive".ToLower) Then
                    _File(_i) = ""
                ElseIf _File(_i).ToLower.StartsWith("ShadowedText".ToLower) Then
                    _File(_i) = ""
                End If
            Next
            ' Encoding.Default is the system ANSI code page, so characters outside it are lost.
            File.WriteAllLines(p, _File, System.Text.Encoding.Default)
            'I add the attributes back to the file
            FileIO.FileSystem.GetFileInfo(p).Attributes = _Attr
        End If
    End Sub

    Public Sub SetBackground(_Path As String, img As String, Recursive As String, ShadowedText As String)
        Dim p As String = _Path + "\desktop.ini"
        Dim _Attributes As IO.FileAttributes = FileIO.FileSystem.GetFileInfo(p).Attributes
        Dim _Content As New Text.StringBuilder
        ' The old content is kept as it is, so every call adds another [AveFolder] section unless
        ' RemoveBackGround ran first.
        If FileIO.FileSystem.FileExists(_Path & "\desktop.ini") Then
            'I reset all attributes of the file to avoid access denied errors.
            FileIO.FileSystem.GetFileInfo(p).Attributes = IO.FileAttributes.Normal
            'I add the original content to the string
            _Content.AppendLine(File.ReadAllText(p))
            _Content.AppendLine()
        End If
        'I add the changes to the string
        _Content.AppendLine("[AveFolder]")
        ' The values are written exactly as passed, with nothing escaped.
        _Content.AppendLine("IconArea_Image=" & img)
        _Content.AppendLine("Recursive=" & Recursive)
        _Content.AppendLine("ShadowedText=" & ShadowedText)
        'The file is rewritten
        File.WriteAllText(p, _Content.ToString, System.Text.Encoding.Default)
        'The attributes of a desktop.ini that was there are put back (-1 when there was none)
        If _Attributes <> -1 Then FileIO.FileSystem.GetFileInfo(p).Attributes = _Attributes
    End Sub
End Module
End Namespace
