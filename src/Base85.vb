' Converts byte arrays to and from Ascii85 text. Encode packs bytes big-endian into 32-bit groups
' in dblCurValue, writes five characters per group or "z" for a zero group, breaks lines at
' intWidth and flushes a short last group before "~>". Decode either decodes the whole string or,
' with bolHeader set, passes each "<~" region to decode85 and copies other characters only if
' bolPreserve is set. Decoded groups reach bBuffer through wput and putbyte.
Option Explicit
Public Class Base85
    ''' <summary>
    ''' When True, Encode prefixes the output with "&lt;~" and Decode only decodes text inside
    ''' "&lt;~" regions.
    ''' </summary>
    Public bolHeader As Boolean
    ''' <summary>
    ''' In header mode, makes Decode copy the character codes found outside "&lt;~" regions into the
    ''' output as bytes.
    ''' </summary>
    Public bolPreserve As Boolean
    Private intCount As Integer
    ''' <summary>
    ''' Column at which encoded output is broken with vbCrLf; intPosition counts characters written
    ''' since the last break.
    ''' </summary>
    Private intWidth As Integer
    Private intPosition As Integer
    Private dblCurValue As Double
    Private strBuffer As String
    Private bBuffer() As Byte
    Private dblBufferPos As Double

    Public Function Encode(ByRef bArray As Byte()) As String

        Dim i As Double

        strBuffer = Nothing
        dblCurValue = 0
        intCount = 0
        intPosition = 0

        If bolHeader = True Then init85()

        For i = 0 To UBound(bArray)
            put85(bArray(i))
        Next i

        ' Flushes any 1 to 3 pending bytes and always appends "~>", even when bolHeader is False.
        cleanup85()

        Encode = strBuffer

    End Function

    ''' <summary>
    ''' The returned array has one element per input character, more where "z" groups need them;
    ''' positions not written stay 0.
    ''' </summary>
    Public Function Decode(ByVal strIn As String) As Byte()
        Dim i As Double
        Dim intTemp As Integer
        Dim dblPos As Double

        dblPos = Len(strIn)
        dblBufferPos = 0
        ReDim bBuffer(dblPos - 1)

        If bolHeader = True Then
            For i = 0 To dblPos - 1
                intTemp = Asc(Mid(strIn, i + 1, 1))

                If intTemp = 60 Then
                    If i <> dblPos - 1 Then
                        If Asc(Mid(strIn, i + 2, 1)) = 126 And i <> dblPos - 2 Then

                            ' Resumes scanning after the region: decode85 returns the index of the
                            ' last character it consumed, and Next then steps past it.
                            i = decode85(strIn, i + 2, dblPos)
                        Else
                            If bolPreserve Then putbyte(intTemp)
                        End If

                    Else
                        If bolPreserve Then putbyte(intTemp)
                    End If
                Else
                    If bolPreserve Then putbyte(intTemp)
                End If

            Next i
        Else
            i = decode85(strIn, 0, dblPos)
        End If

        Decode = bBuffer

    End Function

    Public Sub New()

        bolHeader = True
        bolPreserve = True
        intCount = 0
        intWidth = 72
        strBuffer = Nothing
        intPosition = 0
        dblCurValue = 0
        dblBufferPos = 0

    End Sub

    Private Function decode85(ByVal strIn As String, ByVal x As Double, ByVal l As Double) As Double
        Dim intTemp As Integer
        Dim dblCurValue As Double
        Dim intCount As Integer
        Dim i As Double

        For i = x To l - 1
            intTemp = Asc(Mid(strIn, i + 1, 1))

            Select Case intTemp
                ' NUL, tab, LF, FF, CR and space are skipped without affecting the group.
                Case 0, 9, 10, 12, 13, 32: GoTo conti
                Case 122
                    ' A "z" stands for four zero bytes only at a group boundary; inside a partial
                    ' group it is ignored.
                    If intCount = 0 Then
                        putbyte(0)
                        putbyte(0)
                        putbyte(0)
                        putbyte(0)
                    End If

                    GoTo conti
                Case 126

                    If Asc(Mid(strIn, i + 2, 1)) = 62 Then
                        i = i + 1
                    Else
                        i = i + 1
                    End If

                    ' Pads a short final group: with 3 digits read, intCount becomes 2, 85^2 (one
                    ' unit of the last digit read) is added and wput writes 2 bytes, one fewer
                    ' than the digits.
                    If intCount > 0 Then
                        intCount = intCount - 1

                        dblCurValue = dblCurValue + (85 ^ (4 - intCount))
                        wput(dblCurValue, intCount)
                    End If

                    GoTo done
            End Select

            If intTemp < 33 Then

                Err.Raise(-2147221503, , "Bad character in ascii85 region")
            End If

            ' Digit value is the code minus 33, and the first digit of a group is most
            ' significant, e.g. "A" (65) as first digit adds 32 × 85^4.
            dblCurValue = dblCurValue + (intTemp - 33) * (85 ^ (4 - intCount))
            intCount = intCount + 1

            If intCount = 5 Then
                wput(dblCurValue, 4)
                intCount = 0
                dblCurValue = 0
            End If
conti:
        Next
done:

        decode85 = i

    End Function

    ''' <summary>
    ''' Writes the top intBytes bytes of the 32-bit value, most significant first; e.g. 2 writes
    ''' bits 31 to 24, then 23 to 16.
    ''' </summary>
    Private Sub wput(ByVal dblValue As Double, ByVal intBytes As Integer)

        Select Case intBytes
            Case 4
                putbyte(CByte(rShift(dblValue, 24) Mod 256))
                putbyte(CByte(rShift(dblValue, 16) Mod 256))
                putbyte(CByte(rShift(dblValue, 8) Mod 256))
                putbyte(CByte(dblValue Mod 256))
            Case 3
                putbyte(CByte(rShift(dblValue, 24) Mod 256))
                putbyte(CByte(rShift(dblValue, 16) Mod 256))
                putbyte(CByte(rShift(dblValue, 8) Mod 256))
            Case 2
                putbyte(CByte(rShift(dblValue, 24) Mod 256))
                putbyte(CByte(rShift(dblValue, 16) Mod 256))
            Case 1
                putbyte(CByte(rShift(dblValue, 24) Mod 256))
        End Select

    End Sub

    Private Sub encode85()
        Dim i As Integer
        Dim j As Integer
        Dim d(5) As Byte

        For i = 5 To 1 Step -1
            d(j) = CByte(dblCurValue Mod 85)
            j = j + 1
            dblCurValue = dblCurValue \ 85
        Next

        ' Writes intCount + 1 digits from the most significant down: 5 for a full group, 3 for a
        ' final group of 2 bytes.
        For i = intCount To 0 Step -1
            j = j - 1
            putchar(Chr(d(j) + 33))
            intPosition = intPosition + 1
            If intPosition >= intWidth Then
                intPosition = 0
                putchar(vbCrLf)
            End If
        Next
    End Sub

    Private Sub put85(ByVal c As Double)

        intCount = intCount + 1

        ' Byte k of a group is shifted left by 24 − 8k, so bytes 01 02 03 04 form 0x01020304.
        Select Case intCount - 1
            Case 0
                dblCurValue = dblCurValue Or CLng(lShift(c, 24))

            Case 1
                dblCurValue = dblCurValue Or CLng(lShift(c, 16))

            Case 2
                dblCurValue = dblCurValue Or CLng(lShift(c, 8))

            Case 3
                dblCurValue = dblCurValue Or c

                ' An all-zero full group is written as a single "z" instead of "!!!!!".
                If dblCurValue = 0 Then
                    putchar("z")
                    intPosition = intPosition + 1

                    If intPosition >= intWidth Then
                        intPosition = 0
                        putchar(vbCrLf)
                    End If
                Else
                    encode85()
                End If

                dblCurValue = 0
                intCount = 0
        End Select

    End Sub

    Private Sub init85()

        putchar("<~")

    End Sub

    Private Sub cleanup85()
        If intCount > 0 Then encode85()

        ' Breaks the line first when "~>" would not fit within intWidth.
        If intPosition + 2 > intWidth Then putchar(vbCrLf)

        putchar("~>")

    End Sub

    Private Sub putchar(ByVal strIn As String)

        strBuffer = strBuffer + strIn

    End Sub

    Private Sub putbyte(ByVal bIn As Byte)

        If dblBufferPos > UBound(bBuffer) Then ReDim Preserve bBuffer(dblBufferPos)
        bBuffer(dblBufferPos) = bIn
        dblBufferPos = dblBufferPos + 1


    End Sub

    Private Function LShift(ByVal pnValue As Double, ByVal pnShift As Double) As Double

        LShift = pnValue * (2 ^ pnShift)

    End Function

    Private Function RShift(ByVal pnValue As Double, ByVal pnShift As Double) As Double

        RShift = CLng(pnValue) \ CLng(2 ^ pnShift)

    End Function

End Class
