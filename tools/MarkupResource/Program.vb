Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Writes the Win32 resource file (.res) that holds a precompiled page's markup as resource 101.
''' Usage: MarkupResource markup.html out.res. Each piece of the markup file stands under a marker
''' line &lt;!--@offset--&gt;, and the last marker gives the end. A piece is padded with spaces to
''' the size of its slot, before its last line break, so the padding never lands inside a tag.
''' </summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        Dim offsets As New List(Of Integer)
        Dim pieces As New List(Of List(Of String))
        For Each line As String In File.ReadAllLines(args(0))
            Dim marker As Match = Regex.Match(line, "^<!--@(\d+)-->$")
            If marker.Success Then
                offsets.Add(CInt(marker.Groups(1).Value))
                pieces.Add(New List(Of String))
            ElseIf pieces.Count > 0 Then
                pieces(pieces.Count - 1).Add(line)
            End If
        Next
        Dim markup As New MemoryStream
        For i As Integer = 0 To pieces.Count - 2
            Dim text As String = String.Join(vbCrLf, pieces(i))
            Dim slot As Integer = offsets(i + 1) - offsets(i)
            Dim size As Integer = Encoding.UTF8.GetByteCount(text)
            If offsets(i) <> markup.Length OrElse size > slot Then
                Console.Error.WriteLine(args(0) & ": the piece at " & offsets(i) & " takes " & size & " bytes of a " & slot & "-byte slot, or does not start where the one before it ends")
                Return 1
            End If
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(text.Insert(Math.Max(text.LastIndexOf(vbCrLf), 0), New String(" "c, slot - size)))
            markup.Write(bytes, 0, bytes.Length)
        Next
        Using res As New BinaryWriter(File.Create(args(1)))
            WriteEntry(res, 0, 0, New Byte() {})
            WriteEntry(res, &HEBB, 101, markup.ToArray())
        End Using
        Return 0
    End Function

    ''' <summary>One resource: its 32-byte header (numeric type and name), then its data padded to 4 bytes.</summary>
    Private Sub WriteEntry(ByVal res As BinaryWriter, ByVal type As UShort, ByVal name As UShort, ByVal data As Byte())
        res.Write(data.Length)
        res.Write(32)
        res.Write(&HFFFFUS) : res.Write(type)
        res.Write(&HFFFFUS) : res.Write(name)
        res.Write(0)
        res.Write(&H30US)
        res.Write(0US)
        res.Write(0)
        res.Write(0)
        res.Write(data)
        res.Write(New Byte((3 - (data.Length + 3) Mod 4) - 1) {})
    End Sub

End Module
