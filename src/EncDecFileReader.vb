Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Reads the program's record files. On disk every element is one line of Base64 text, ended by
''' CRLF: a random IV followed by the AES cipher of "RMX:" and the element's UTF-8 text. The key
''' depends on Module1.enc_special, so "Yes" lines read as "" under "", while "Yes" reads both.
''' A record is plain text "key=value&amp;key=value" with %, &amp;, =, CR and LF escaped as %XX.
''' </summary>
Public Class EncDecFileReader

    Private Const Magic As String = "RMX:"

    Friend Shared Function KeyOf(ByVal kind As String) As Byte()
        Using sha As SHA256 = SHA256.Create()
            Return sha.ComputeHash(Encoding.UTF8.GetBytes("ralmelix record store" & kind))
        End Using
    End Function

    ''' <summary>Lets the path use "\" and "/" alike on any system.</summary>
    Friend Shared Function LocalPath(ByVal path As String) As String
        Return path.Replace("\"c, IO.Path.DirectorySeparatorChar).Replace("/"c, IO.Path.DirectorySeparatorChar)
    End Function

    Friend Shared Function Encrypt(ByVal text As String) As String
        Using aes As Aes = Aes.Create()
            aes.Key = KeyOf(If(enc_special, ""))
            aes.GenerateIV()
            Dim plain = Encoding.UTF8.GetBytes(Magic & If(text, ""))
            Dim cipher = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
            Return Convert.ToBase64String(aes.IV.Concat(cipher).ToArray())
        End Using
    End Function

    ''' <summary>"" when the line is not an element of the current variant.</summary>
    Friend Shared Function Decrypt(ByVal line As String) As String
        Dim variants = If(enc_special = "Yes", {"Yes", ""}, {""})
        For Each v In variants
            Try
                Dim data = Convert.FromBase64String(line)
                Using aes As Aes = Aes.Create()
                    aes.Key = KeyOf(v)
                    aes.IV = data.Take(16).ToArray()
                    Dim text = Encoding.UTF8.GetString(aes.CreateDecryptor().TransformFinalBlock(data, 16, data.Length - 16))
                    If text.StartsWith(Magic) Then Return text.Substring(Magic.Length)
                End Using
            Catch ex As Exception
            End Try
        Next
        Return ""
    End Function

    ''' <summary>The file's lines as they stand on disk; an empty array for a missing file.</summary>
    Friend Shared Function RawLines(ByVal path As String) As String()
        path = LocalPath(path)
        If Not IO.File.Exists(path) Then Return New String() {}
        Return IO.File.ReadAllLines(path, Encoding.Default)
    End Function

    Public Function ReadFile(ByVal path As String) As String()
        Return RawLines(path).Select(Function(l) Decrypt(l)).ToArray()
    End Function

    Public Function ReadRecord(ByVal line As String) As Dictionary(Of String, String)
        Dim dic As New Dictionary(Of String, String)
        If String.IsNullOrEmpty(line) Then Return dic
        For Each field In line.Split("&"c)
            Dim pair = field.Split("="c)
            If pair.Length = 2 Then dic(Unescape(pair(0))) = Unescape(pair(1))
        Next
        Return dic
    End Function

    Private Shared Function Unescape(ByVal text As String) As String
        Return Regex.Replace(text, "%([0-9A-F]{2})", Function(m) ChrW(Convert.ToInt32(m.Groups(1).Value, 16)))
    End Function

End Class
