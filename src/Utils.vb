' Converts between byte arrays, text and hex strings, using Encoding.Default for text and two hex
' digits per byte. The hex parsers drop spaces and colons and pad odd-length input with a leading
' zero. hex2str and str2hex go through byte2str and str2byte.
Imports System.Text

Public Class Utils

    ''' <summary>
    ''' With outputInHex, each byte becomes two uppercase hex digits, with no separator.
    ''' </summary>
    Public Function byte2str(ByVal byteArray() As Byte, Optional ByVal outputInHex As Boolean = False) As String
        Dim output As String = Nothing
        If outputInHex Then
            output = BitConverter.ToString(byteArray).Replace("-", "")
        Else
            output = Encoding.Default.GetString(byteArray)
        End If
        Return output
    End Function

    Public Function str2byte(ByVal str As String, Optional ByVal inputIsHex As Boolean = False) As Byte()
        Dim output As Byte()
        If inputIsHex Then
            ' Parsed as hex2str parses, but straight to bytes, so no text encoding can change them.
            str = str.Replace(" ", "").Replace(":", "")
            ' Pads odd-length input, so "ABC" reads as "0ABC" and gives bytes 0A and BC.
            If str.Length Mod 2 = 1 Then str = "0" & str
            output = Enumerable.Range(0, str.Length \ 2).Select(Function(i) Convert.ToByte(str.Substring(i * 2, 2), 16)).ToArray()
        Else
            output = Encoding.Default.GetBytes(str)
        End If
        Return output
    End Function

    Public Function hex2str(ByVal hex As String) As String
        hex = hex.Replace(" ", "").Replace(":", "")
        Dim length = hex.Length
        Dim half = length \ 2
        ' VB array bounds are inclusive, so half becomes the last index. Four digits give half 1
        ' and two bytes; five digits give half 2 after padding and three bytes.
        If length Mod 2 = 0 Then
            half = half - 1
        Else
            hex = "0" & hex
        End If
        Dim byteArray(half) As Byte
        For i = 0 To half
            byteArray(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
        Next
        Return byte2str(byteArray)
    End Function

    Public Function str2hex(ByVal text As String, Optional ByVal delimiter As String = "") As String
        Dim bytes As Byte() = str2byte(text)
        ' Dashes become the delimiter, so ":" turns "AB" into "41:42".
        Return BitConverter.ToString(bytes).Replace("-", delimiter)
    End Function

End Class
