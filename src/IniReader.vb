Imports System.IO

Namespace workIni

    ''' <summary>
    ''' Reads and writes an INI file of [section] lines and key=value lines, as set.ini, CO.ini,
    ''' styles.ini and log.ini are kept. Sections and keys may be given as numbers and are matched
    ''' without regard to case. Write creates the file; the content is read again whenever the file
    ''' has changed on disk, so several readers of one file stay in step.
    ''' </summary>
    Public Class IniReader
        Private ReadOnly cesta As String
        ''' <summary>
        ''' Parallel to hodnoty: the section at index s in sekce owns the key/value list hodnoty(s),
        ''' so each add or remove touches both lists at the same index; order follows the file, with
        ''' new sections appended.
        ''' </summary>
        Private ReadOnly sekce As New List(Of String)
        Private ReadOnly hodnoty As New List(Of List(Of KeyValuePair(Of String, String)))
        ''' <summary>
        ''' Stamp of the file as this instance last read or wrote it. It starts equal to the stamp
        ''' of a missing file, so a first read of an absent file parses nothing and leaves both
        ''' lists empty.
        ''' </summary>
        Private razítko As String = ""

        Public Sub New(ByVal soubor As String)
            cesta = soubor
        End Sub

        Public Function ReadString(ByVal section As Object, ByVal key As Object, ByVal defaultValue As String) As String
            ' SyncLock only orders calls on this one instance; other instances or processes using
            ' the same file are kept in step by the stamp check in Načíst.
            SyncLock Me
                Načíst()
                Dim s As Integer = NajítSekci(CStr(section))
                If s = -1 Then Return defaultValue
                ' If a section read from disk holds a key twice, the first pair wins here, and
                ' Write also replaces only that first one.
                For Each pár In hodnoty(s)
                    If String.Equals(pár.Key, CStr(key), StringComparison.OrdinalIgnoreCase) Then Return pár.Value
                Next
                Return defaultValue
            End SyncLock
        End Function

        ''' <summary>Like GetPrivateProfileInt, a value such as "50.76" gives its whole part, 50.</summary>
        Public Function ReadInteger(ByVal section As Object, ByVal key As Object, ByVal defaultValue As Integer) As Integer
            Dim text As String = ReadString(section, key, Nothing)
            Dim number As Double
            ' Fix cuts toward zero, so "-2.7" gives -2; a value beyond the Integer range, such as
            ' "3e10", makes CInt throw an OverflowException instead of returning the default.
            If text IsNot Nothing AndAlso Double.TryParse(text.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number) Then Return CInt(Fix(number))
            Return defaultValue
        End Function

        Public Function ReadBoolean(ByVal section As Object, ByVal key As Object, ByVal defaultValue As Boolean) As Boolean
            Dim text As String = ReadString(section, key, Nothing)
            If text Is Nothing Then Return defaultValue
            Dim value As Boolean
            If Boolean.TryParse(text.Trim, value) Then Return value
            ' Anything but true/false, in any case, goes through Val, which reads a leading
            ' number: "1" or "2abc" give True, while "0", "no" or "yes" give False.
            Return Val(text) <> 0
        End Function

        Public Sub Write(ByVal section As Object, ByVal key As Object, ByVal value As Object)
            SyncLock Me
                ' Reloading first keeps changes that another reader wrote since this one last
                ' looked, because Uložit rewrites the whole file from these lists.
                Načíst()
                Dim s As Integer = NajítSekci(CStr(section))
                If s = -1 Then
                    sekce.Add(CStr(section)) : hodnoty.Add(New List(Of KeyValuePair(Of String, String)))
                    s = sekce.Count - 1
                End If
                Dim nová As New KeyValuePair(Of String, String)(CStr(key), If(value Is Nothing, "", value.ToString))
                Dim i As Integer = hodnoty(s).FindIndex(Function(p) String.Equals(p.Key, nová.Key, StringComparison.OrdinalIgnoreCase))
                ' An existing key keeps its position but takes the new spelling of the key; a new
                ' key goes at the end of its section.
                If i = -1 Then hodnoty(s).Add(nová) Else hodnoty(s)(i) = nová
                Uložit()
            End SyncLock
        End Sub

        Public Sub DeleteSection(ByVal section As Object)
            SyncLock Me
                Načíst()
                Dim s As Integer = NajítSekci(CStr(section))
                ' Only the first section of that name is removed; a missing section leaves the
                ' file untouched.
                If s = -1 Then Exit Sub
                sekce.RemoveAt(s) : hodnoty.RemoveAt(s)
                Uložit()
            End SyncLock
        End Sub

        Public Function GetSectionNames() As List(Of String)
            SyncLock Me
                Načíst()
                Return New List(Of String)(sekce)
            End SyncLock
        End Function

        Private Function NajítSekci(ByVal section As String) As Integer
            Return sekce.FindIndex(Function(n) String.Equals(n, section, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function RazítkoSouboru() As String
            If Not File.Exists(cesta) Then Return ""
            Dim info As New FileInfo(cesta)
            ' Combines the UTC write time in ticks with the length in bytes; a change that leaves
            ' both the same is not noticed.
            Return info.LastWriteTimeUtc.Ticks & "/" & info.Length
        End Function

        Private Sub Načíst()
            Dim nové As String = RazítkoSouboru()
            ' An unchanged stamp skips parsing; if the file has vanished since the last load, the
            ' stamp differs and both lists are cleared.
            If nové = razítko Then Exit Sub
            sekce.Clear() : hodnoty.Clear()
            If nové <> "" Then
                For Each řádek In File.ReadAllLines(cesta)
                    Dim t As String = řádek.Trim
                    If t.StartsWith("[") And t.EndsWith("]") Then
                        sekce.Add(t.Substring(1, t.Length - 2)) : hodnoty.Add(New List(Of KeyValuePair(Of String, String)))
                    ElseIf t.Contains("=") And sekce.Count > 0 And Not t.StartsWith(";") Then
                        Dim rovná As Integer = t.IndexOf("=")
                        hodnoty(sekce.Count - 1).Add(New KeyValuePair(Of String, String)(t.Substring(0, rovná).Trim, t.Substring(rovná + 1).Trim))
                    End If
                Next
            End If
            razítko = nové
        End Sub

        ''' <summary>
        ''' Writes only sections and pairs, so comments, blank lines and anything else Načíst
        ''' dropped vanish from the file after any Write or DeleteSection.
        ''' </summary>
        Private Sub Uložit()
            Dim text As New Text.StringBuilder
            For s As Integer = 0 To sekce.Count - 1
                text.AppendLine("[" & sekce(s) & "]")
                For Each pár In hodnoty(s)
                    text.AppendLine(pár.Key & "=" & pár.Value)
                Next
            Next
            File.WriteAllText(cesta, text.ToString)
            ' Taking the new stamp at once stops the next Načíst from parsing this instance's own
            ' write again.
            razítko = RazítkoSouboru()
        End Sub
    End Class

End Namespace
