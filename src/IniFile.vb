Imports System.IO

''' <summary>
''' Reads and writes a plain INI file of [Section] lines and key=value lines. Section and key
''' names are compared without regard to case.
''' </summary>
Public Class IniFile
    Private fileName As String

    Public Sub New(ByVal fileName As String)
        Me.fileName = fileName
    End Sub

    ''' <summary>
    ''' The value of key in [section], or defaultValue when the file, the section or the key is
    ''' missing.
    ''' </summary>
    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim idx As Integer = FindKey(lines, section, key, Nothing)

        If idx < 0 Then Return defaultValue
        Return Trim(Mid(lines(idx), InStr(lines(idx), "=") + 1))
    End Function

    ''' <summary>
    ''' As GetString; Val gives 0 for a value that is not a number.
    ''' </summary>
    Public Function GetInteger(ByVal section As String, ByVal key As String, ByVal defaultValue As Integer) As Integer
        Return CInt(Val(GetString(section, key, CStr(defaultValue))))
    End Function

    ''' <summary>
    ''' Replaces the value of key where it stands, else adds the key at the end of its section,
    ''' else adds the section with it at the end of the file. The other lines stay as they are.
    ''' </summary>
    Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim sectionEnd As Integer
        Dim idx As Integer = FindKey(lines, section, key, sectionEnd)

        If idx >= 0 Then
            lines(idx) = key & "=" & value
        ElseIf sectionEnd >= 0 Then
            lines.Insert(sectionEnd, key & "=" & value)
        Else
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        End If
        File.WriteAllLines(fileName, lines)
    End Sub

    Public Sub WriteInteger(ByVal section As String, ByVal key As String, ByVal value As Integer)
        WriteString(section, key, CStr(value))
    End Sub

    Private Function ReadLines() As List(Of String)
        If Not File.Exists(fileName) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(fileName))
    End Function

    ''' <summary>
    ''' Returns the index of the line of key in [section], or -1. sectionEnd gets the index after
    ''' the section's header or last key line, or -1 when the section is missing.
    ''' </summary>
    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef sectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        Dim line As String
        Dim idx As Integer

        sectionEnd = -1
        For idx = 0 To lines.Count - 1
            line = Trim(lines(idx))
            If line.StartsWith("[") Then
                inSection = (StrComp(line, "[" & section & "]", CompareMethod.Text) = 0)
                If inSection Then sectionEnd = idx + 1
            ElseIf inSection And InStr(line, "=") > 0 Then
                sectionEnd = idx + 1
                If StrComp(Trim(Left(line, InStr(line, "=") - 1)), key, CompareMethod.Text) = 0 Then Return idx
            End If
        Next
        Return -1
    End Function
End Class
