''' <summary>
''' The settings of an INI file: [Section] headers and Key=Value lines; a line that starts with ;
''' is a comment. Section and key names match whatever their case, as in Windows' INI files.
''' </summary>
Public Class IniFileClass

    Private ReadOnly Sections As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Reads FileName; a file that does not exist adds nothing. Unless Merge is True, the
    ''' settings of an earlier Load are dropped first.
    ''' </summary>
    Public Sub Load(FileName As String, Merge As Boolean)
        If Not Merge Then Sections.Clear()
        If Not System.IO.File.Exists(FileName) Then Return

        Dim Section As Dictionary(Of String, String) = Nothing
        For Each RawLine As String In System.IO.File.ReadAllLines(FileName)
            Dim Line As String = RawLine.Trim()
            Dim At As Integer = Line.IndexOf("="c)
            If Line.StartsWith("[") AndAlso Line.EndsWith("]") Then
                Dim Name As String = Line.Substring(1, Line.Length - 2).Trim()
                If Not Sections.TryGetValue(Name, Section) Then
                    Section = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    Sections(Name) = Section
                End If
            ElseIf Section IsNot Nothing AndAlso At > 0 AndAlso Not Line.StartsWith(";") Then
                Section(Line.Substring(0, At).Trim()) = Line.Substring(At + 1).Trim()
            End If
        Next
    End Sub

    ''' <summary>The value of KeyName in [SectionName], or Nothing where either is absent.</summary>
    Public Function GetKeyValue(SectionName As String, KeyName As String) As String
        Dim Section As Dictionary(Of String, String) = Nothing
        Dim Value As String = Nothing
        If Sections.TryGetValue(SectionName, Section) Then Section.TryGetValue(KeyName, Value)
        Return Value
    End Function

End Class
