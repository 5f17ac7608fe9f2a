Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Builds the Win32 resource file that holds a precompiled page's literal text.
'''
''' Usage: PageResource SOURCE.txt OUTPUT.res [PAGECLASSDIR]
'''
''' SOURCE is plain text cut into pieces by marker lines:
'''   @@piece OFFSET LENGTH note...   starts a piece; its text is every line up to the next marker
'''   @@pad                           (optional, one per piece) where the padding spaces go;
'''                                   without it the spaces go at the end of the piece
'''   @@# note...                     a comment, left out of the output
''' Lines before the first piece are comments. Lines are joined with CR LF; the line break just
''' before a marker is not part of the piece. Each piece is padded with spaces to exactly LENGTH
''' bytes; the tool fails if a piece is longer, if it holds anything but ASCII, if the pieces do
''' not follow each other from offset 0, or (given PAGECLASSDIR) if they differ from the
''' (offset, length) pairs that the page class passes to WriteUTF8ResourceString and
''' CreateResourceBasedLiteralControl.
'''
''' The output holds one resource: type 0xEBB, name 101, the UTF-8 (here ASCII) text, which is
''' what TemplateControl.ReadStringResource looks for.
''' </summary>
Module Program

    Private Const ResourceType As Integer = &HEBB
    Private Const ResourceName As Integer = 101

    Private NotInheritable Class Piece
        Public Offset As Integer
        Public Length As Integer
        Public Line As Integer
        Public Lines As New List(Of String)
        Public PadAt As Integer = -1
    End Class

    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: PageResource SOURCE.txt OUTPUT.res [PAGECLASSDIR]")
            Return 2
        End If
        Dim source As String = args(0)
        Dim output As String = args(1)
        Dim errors As New List(Of String)

        Dim pieces As List(Of Piece) = ReadPieces(source, errors)
        Dim text As New StringBuilder()
        Dim expectedOffset As Integer = 0
        For Each p As Piece In pieces
            Dim where As String = source & "(" & p.Line & ")"
            If p.Offset <> expectedOffset Then
                errors.Add(where & ": error PR0001: piece starts at " & p.Offset & " but the previous one ends at " & expectedOffset)
            End If
            Dim body As String = Build(p)
            For i As Integer = 0 To body.Length - 1
                If AscW(body(i)) > 127 Then
                    errors.Add(where & ": error PR0001: non-ASCII character U+" & AscW(body(i)).ToString("X4") & " in piece " & p.Offset)
                    Exit For
                End If
            Next
            If body.Length > p.Length Then
                errors.Add(where & ": error PR0001: piece " & p.Offset & " holds " & body.Length & " bytes, its slot only " & p.Length)
            Else
                body = Pad(p, body)
            End If
            text.Append(body)
            expectedOffset = p.Offset + p.Length
        Next

        If args.Length > 2 Then CheckAgainstPage(args(2), pieces, errors)

        If errors.Count > 0 Then
            For Each e As String In errors
                Console.Error.WriteLine(e)
            Next
            Return 1
        End If

        Dim data As Byte() = Encoding.ASCII.GetBytes(text.ToString())
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(output)))
        Using stream As New FileStream(output, FileMode.Create, FileAccess.Write)
            Using w As New BinaryWriter(stream)
                ' A .res file starts with an empty entry.
                WriteEntry(w, New Byte() {}, 0, 0, 0)
                WriteEntry(w, data, ResourceType, ResourceName, &H30)
            End Using
        End Using
        Console.WriteLine("PageResource: " & pieces.Count & " pieces, " & data.Length & " bytes -> " & output)
        Return 0
    End Function

    Private Function ReadPieces(source As String, errors As List(Of String)) As List(Of Piece)
        Dim result As New List(Of Piece)
        Dim current As Piece = Nothing
        Dim all As String = File.ReadAllText(source, Encoding.UTF8).Replace(vbCrLf, vbLf)
        Dim lines As String() = all.Split(ChrW(10))
        ' The file's own last line break does not belong to the last piece.
        Dim count As Integer = lines.Length
        If count > 0 AndAlso lines(count - 1) = "" Then count -= 1
        Dim marker As New Regex("^@@piece\s+(\d+)\s+(\d+)(\s.*)?$")
        For n As Integer = 0 To count - 1
            Dim line As String = lines(n)
            If line.StartsWith("@@#", StringComparison.Ordinal) Then Continue For
            If line.StartsWith("@@piece", StringComparison.Ordinal) Then
                Dim m As Match = marker.Match(line)
                If Not m.Success Then
                    errors.Add(source & "(" & (n + 1) & "): error PR0001: bad marker line")
                    Continue For
                End If
                current = New Piece With {
                    .Offset = Integer.Parse(m.Groups(1).Value),
                    .Length = Integer.Parse(m.Groups(2).Value),
                    .Line = n + 1}
                result.Add(current)
            ElseIf line = "@@pad" Then
                If current Is Nothing OrElse current.PadAt >= 0 Then
                    errors.Add(source & "(" & (n + 1) & "): error PR0001: @@pad outside a piece or twice in one")
                Else
                    current.PadAt = current.Lines.Count
                    current.Lines.Add("")
                End If
            ElseIf line.StartsWith("@@", StringComparison.Ordinal) Then
                errors.Add(source & "(" & (n + 1) & "): error PR0001: unknown marker")
            ElseIf current IsNot Nothing Then
                current.Lines.Add(line)
            End If
        Next
        Return result
    End Function

    ''' <summary>The piece's text without padding (the @@pad line is empty here).</summary>
    Private Function Build(p As Piece) As String
        Return String.Join(vbCrLf, p.Lines)
    End Function

    Private Function Pad(p As Piece, body As String) As String
        Dim spaces As New String(" "c, p.Length - body.Length)
        If p.PadAt < 0 Then Return body & spaces
        Dim copy As New List(Of String)(p.Lines)
        copy(p.PadAt) = spaces
        Return String.Join(vbCrLf, copy)
    End Function

    ''' <summary>
    ''' Compares the pieces with the (offset, length) pairs found in the page class's sources.
    ''' </summary>
    Private Sub CheckAgainstPage(dir As String, pieces As List(Of Piece), errors As List(Of String))
        Dim pattern As New Regex("(?:WriteUTF8ResourceString\s*\(\s*\w+\s*,|CreateResourceBasedLiteralControl\s*\()\s*(\d+)\s*,\s*(\d+)\s*,")
        Dim used As New SortedDictionary(Of Integer, Integer)
        For Each file As String In Directory.GetFiles(dir, "*.vb")
            For Each m As Match In pattern.Matches(IO.File.ReadAllText(file))
                used(Integer.Parse(m.Groups(1).Value)) = Integer.Parse(m.Groups(2).Value)
            Next
        Next
        Dim declared As New SortedDictionary(Of Integer, Integer)
        For Each p As Piece In pieces
            declared(p.Offset) = p.Length
        Next
        For Each kv As KeyValuePair(Of Integer, Integer) In used
            Dim length As Integer
            If Not declared.TryGetValue(kv.Key, length) Then
                errors.Add(dir & ": error PR0001: the page class uses the piece at " & kv.Key & " (" & kv.Value & " bytes); the source has none")
            ElseIf length <> kv.Value Then
                errors.Add(dir & ": error PR0001: the page class uses " & kv.Value & " bytes at " & kv.Key & "; the source says " & length)
            End If
        Next
        For Each kv As KeyValuePair(Of Integer, Integer) In declared
            If Not used.ContainsKey(kv.Key) Then
                errors.Add(dir & ": error PR0001: the source has a piece at " & kv.Key & " that the page class does not use")
            End If
        Next
    End Sub

    ''' <summary>One RESOURCEHEADER with numeric type and name, then the data padded to 4 bytes.</summary>
    Private Sub WriteEntry(w As BinaryWriter, data As Byte(), type As Integer, name As Integer, flags As Integer)
        w.Write(CUInt(data.Length))      ' DataSize
        w.Write(CUInt(32))               ' HeaderSize
        w.Write(&HFFFFUS) : w.Write(CUShort(type))
        w.Write(&HFFFFUS) : w.Write(CUShort(name))
        w.Write(CUInt(0))                ' DataVersion
        w.Write(CUShort(flags))          ' MemoryFlags
        w.Write(CUShort(0))              ' LanguageId
        w.Write(CUInt(0))                ' Version
        w.Write(CUInt(0))                ' Characteristics
        w.Write(data)
        Dim rest As Integer = (4 - data.Length Mod 4) Mod 4
        For i As Integer = 1 To rest
            w.Write(CByte(0))
        Next
    End Sub

End Module
