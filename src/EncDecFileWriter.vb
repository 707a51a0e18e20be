Imports System.Text

''' <summary>
''' Writes and searches the program's record files (format: see EncDecFileReader). Lines that a
''' call does not change are kept byte for byte, whatever variant they were written under.
''' </summary>
Public Class EncDecFileWriter

    ''' <summary>
    ''' % is replaced first, so the escapes added after it are not escaped again: "a=b%" becomes
    ''' "a%3Db%25", while in the other order "=" would end as "%253D". Null becomes "". The hex is
    ''' upper case, as EncDecFileReader.Unescape expects.
    ''' </summary>
    Private Shared Function Escape(ByVal text As String) As String
        Return If(text, "").Replace("%", "%25").Replace("&", "%26").Replace("=", "%3D").Replace(vbCr, "%0D").Replace(vbLf, "%0A")
    End Function

    Public Function WriteRecord(ByVal dic As Dictionary(Of String, String)) As String
        ' The plain text built here is also what ChangeRecord compares lines against, so a
        ' record's key is its whole text, not one field.
        Return String.Join("&", dic.Select(Function(kv) Escape(kv.Key) & "=" & Escape(kv.Value)))
    End Function

    Private Shared Sub WriteRaw(ByVal path As String, ByVal lines As IEnumerable(Of String), ByVal append As Boolean)
        path = EncDecFileReader.LocalPath(path)
        Dim folder = IO.Path.GetDirectoryName(path)
        ' GetDirectoryName gives "" for a bare file name, which has no folder to create.
        If folder <> "" Then IO.Directory.CreateDirectory(folder)
        Using sw As New IO.StreamWriter(path, append, Encoding.Default)
            For Each line In lines
                ' Every line, the last included, ends in CRLF, so ReadAllLines returns no trailing
                ' empty element.
                sw.Write(line & vbCrLf)
            Next
        End Using
    End Sub

    Public Sub WriteFile(ByVal lines As String(), ByVal path As String)
        ' Each line gets a fresh IV under the current enc_special, and the file is replaced.
        WriteRaw(path, lines.Select(Function(l) EncDecFileReader.Encrypt(l)), False)
    End Sub

    Public Sub InsertRecord(ByVal path As String, ByVal dic As Dictionary(Of String, String))
        InsertText(path, WriteRecord(dic))
    End Sub

    Public Sub InsertText(ByVal path As String, ByVal text As String)
        ' Appends one line and creates the file if it is missing; existing lines are not read or
        ' re-encrypted.
        WriteRaw(path, {EncDecFileReader.Encrypt(text)}, True)
    End Sub

    ''' <summary>Replaces (dic) or removes (Nothing) the first line that decrypts to key.</summary>
    Private Sub ChangeRecord(ByVal path As String, ByVal key As String, ByVal dic As Dictionary(Of String, String))
        ' Decrypt yields "" for lines of other variants, so an empty key would match them.
        If String.IsNullOrEmpty(key) Then Exit Sub
        Dim lines = EncDecFileReader.RawLines(path).ToList()
        For i = 0 To lines.Count - 1
            ' Only the matched line is rewritten; the rest keep their raw text, so lines of other
            ' variants survive.
            If EncDecFileReader.Decrypt(lines(i)) = key Then
                If dic Is Nothing Then
                    lines.RemoveAt(i)
                Else
                    lines(i) = EncDecFileReader.Encrypt(WriteRecord(dic))
                End If
                WriteRaw(path, lines, False)
                ' Leaving at once also keeps the loop from running past a removed line.
                Exit Sub
            End If
        Next
    End Sub

    Public Sub UpdateRecord(ByVal path As String, ByVal key As String, ByVal dic As Dictionary(Of String, String))
        ChangeRecord(path, key, dic)
    End Sub

    Public Sub DeleteRecord(ByVal path As String, ByVal key As String)
        ChangeRecord(path, key, Nothing)
    End Sub

    ''' <summary>The first record whose field equals value, as plain text; "" when none.</summary>
    Public Function SeekRecord(ByVal path As String, ByVal field As String, ByVal value As String) As String
        Dim fr As New EncDecFileReader
        For Each line In fr.ReadFile(path)
            Dim dic = fr.ReadRecord(line)
            ' Unreadable lines decrypt to "" and give an empty dictionary, so they never match.
            If dic.ContainsKey(field) AndAlso dic(field) = value Then Return line
        Next
        Return ""
    End Function

    Public Function SeekRecordKey(ByVal path As String, ByVal field As String, ByVal value As String) As String
        Return SeekRecord(path, field, value)
    End Function

    ''' <summary>
    ''' Every record whose field contains value (any case; "" matches all); Nothing for a missing file.
    ''' </summary>
    Public Function FilterRecords(ByVal path As String, ByVal field As String, ByVal value As String) As String()
        If Not IO.File.Exists(EncDecFileReader.LocalPath(path)) Then Return Nothing
        Dim fr As New EncDecFileReader
        Return fr.ReadFile(path).Where(Function(line)
                                           Dim dic = fr.ReadRecord(line)
                                           ' Both sides are upper-cased, so "abc" finds "xABCy";
                                           ' records lacking the field never match.
                                           Return dic.ContainsKey(field) AndAlso dic(field).ToUpper.Contains(If(value, "").ToUpper)
                                       End Function).ToArray()
    End Function

End Class
