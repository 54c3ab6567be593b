Imports System.IO
Imports System.Text

''' <summary>
''' Builds the Win32 resource (type 101) that the generated page reads its static text from.
''' Arguments: the view source, the .res file to write, the resource's size. In the view source a
''' line "@@ OFFSET" starts the fragment placed at OFFSET, and "@@ OFFSET end" places it so that it
''' ends where the next region begins. Fragment lines are joined with CRLF; the rest is spaces.
''' </summary>
Module Program
    Function Main(args As String()) As Integer
        Dim size As Integer = Integer.Parse(args(2))
        Dim offsets As New List(Of Integer)
        Dim atEnd As New List(Of Boolean)
        Dim texts As New List(Of List(Of String))
        For Each line As String In File.ReadAllText(args(0)).Replace(vbCr, "").Split(CChar(vbLf))
            If line.StartsWith("@@ ") Then
                Dim parts As String() = line.Substring(3).Trim().Split(" "c)
                offsets.Add(Integer.Parse(parts(0)))
                atEnd.Add(parts.Length > 1 AndAlso parts(1) = "end")
                texts.Add(New List(Of String))
            ElseIf texts.Count > 0 Then
                texts(texts.Count - 1).Add(line)
            End If
        Next
        Dim data(size - 1) As Byte
        For i As Integer = 0 To size - 1
            data(i) = 32
        Next
        For n As Integer = 0 To offsets.Count - 1
            Dim text As String = String.Join(vbCrLf, texts(n)).TrimEnd()
            Dim room As Integer = If(n + 1 < offsets.Count, offsets(n + 1), size) - offsets(n)
            Dim bytes As Byte() = Encoding.ASCII.GetBytes(text)
            If bytes.Length > room OrElse Encoding.ASCII.GetString(bytes) <> text Then
                Console.Error.WriteLine($"{args(0)}: region {offsets(n)} holds {bytes.Length} bytes, ASCII, at most {room}")
                Return 1
            End If
            Array.Copy(bytes, 0, data, offsets(n) + If(atEnd(n), room - bytes.Length, 0), bytes.Length)
        Next
        Using res As New BinaryWriter(File.Create(args(1)))
            ' The usual empty first entry, then the entry of type 101 and id 101 (Mono looks the
            ' page's strings up by the id, Windows by the type).
            For Each entry As Integer() In {New Integer() {0, 0, 0}, New Integer() {size, 101, 101}}
                res.Write(entry(0))
                res.Write(32)
                res.Write(CShort(-1)) : res.Write(CShort(entry(1)))
                res.Write(CShort(-1)) : res.Write(CShort(entry(2)))
                res.Write(0) : res.Write(0S) : res.Write(0S) : res.Write(0) : res.Write(0)
            Next
            res.Write(data)
        End Using
        Return 0
    End Function
End Module
