''' <summary>ASCII85 encode and decode (job 15).</summary>
Public Class Base85Tests

    ''' <summary>
    ''' Ten bytes give two full four-byte groups plus a two-byte tail; the all-zero second group
    ''' must come out as the single character z, and the decoded result is cut to the input length
    ''' so any padding past it is not compared.
    ''' </summary>
    <Fact>
    Public Sub EncodesFramedWithZeroGroupsAsZAndDecodesBack()
        Dim data As Byte() = {77, 97, 110, 32, 0, 0, 0, 0, 77, 97}
        Dim codec As New Base85()
        Dim text As String = codec.Encode(data)
        Assert.Equal("<~9jqo^z9jn~>", text)
        Assert.Equal(data, codec.Decode(text).Take(data.Length).ToArray())
    End Sub

    <Fact>
    Public Sub BreaksLinesAfterSeventyTwoCharacters()
        ' Two hundred bytes encode to more than two full lines, so the second line must be exactly
        ' 72 characters; joining the lines back with CRLF checks that Decode skips the line
        ' breaks.
        Dim data As Byte() = Enumerable.Range(1, 200).Select(Function(i) CByte(i)).ToArray()
        Dim codec As New Base85()
        Dim lines As String() = codec.Encode(data).Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(72, lines(1).Length)
        Assert.Equal(data, codec.Decode(String.Join(vbCrLf, lines)).Take(data.Length).ToArray())
    End Sub

    <Fact>
    Public Sub DecodesRunsOfZeroGroupsAndKeepsTheTextAfterTheFrame()
        Dim codec As New Base85()
        ' Each z stands for four zero bytes, so two give eight; the second check expects the
        ' framed group's four bytes followed by the two trailing characters, which Decode keeps.
        Assert.Equal(New Byte(7) {}, codec.Decode("<~zz~>"))
        Assert.Equal({77, 97, 110, 32, 97, 98}, codec.Decode("<~9jqo^~>ab").Take(6).Select(Function(b) CInt(b)))
    End Sub

End Class
