Namespace Lzss

    ''' <summary>
    ''' The LZSS coding of the archive's compressed embedded files (.cmp, .obj, .obd, .uni): a
    ''' 4096-byte ring window, matches of 3 to 18 bytes, and a flag byte before each group of eight
    ''' items, read from its lowest bit: 1 = one literal byte, 0 = a match of two bytes, the low 8
    ''' bits of the window position in the first byte, its high 4 bits in the high half of the
    ''' second, and the length - 3 in its low half. The window starts filled with spaces and the
    ''' first byte goes to window position 4096 - 18. The compressed data ends with the last group.
    ''' </summary>
    Public Class Codec
        Private Const N As Integer = 4096
        Private Const F As Integer = 18
        Private Const THRESHOLD As Integer = 2
        Private Const MAX_CHAIN As Integer = 256
        Private Const HASH_SIZE As Integer = 65536

        ''' <summary>
        ''' The compressed form of data.
        ''' </summary>
        Public Shared Function Compress(ByVal data As Byte()) As Byte()
            Dim output As New MemoryStream()
            Dim len As Integer = data.Length
            Dim head(HASH_SIZE - 1) As Integer
            For i As Integer = 0 To HASH_SIZE - 1
                head(i) = -1
            Next
            Dim prev(Math.Max(len - 1, 0)) As Integer

            Dim group(16) As Byte
            Dim groupLen As Integer = 1
            Dim mask As Integer = 1
            Dim pos As Integer = 0

            While pos < len
                Dim bestLen As Integer = 0
                Dim bestPos As Integer = 0
                Dim maxLen As Integer = Math.Min(F, len - pos)
                If maxLen > THRESHOLD Then
                    Dim cand As Integer = head(HashAt(data, pos))
                    Dim chain As Integer = 0
                    While cand >= 0 AndAlso pos - cand <= N - F AndAlso chain < MAX_CHAIN
                        Dim k As Integer = 0
                        While k < maxLen AndAlso data(cand + k) = data(pos + k)
                            k += 1
                        End While
                        If k > bestLen Then
                            bestLen = k
                            bestPos = cand
                            If k = maxLen Then Exit While
                        End If
                        cand = prev(cand)
                        chain += 1
                    End While
                End If

                Dim stepLen As Integer
                If bestLen > THRESHOLD Then
                    Dim ringPos As Integer = (N - F + bestPos) And (N - 1)
                    group(groupLen) = CByte(ringPos And &HFF)
                    group(groupLen + 1) = CByte(((ringPos >> 4) And &HF0) Or (bestLen - THRESHOLD - 1))
                    groupLen += 2
                    stepLen = bestLen
                Else
                    group(0) = CByte(group(0) Or mask)
                    group(groupLen) = data(pos)
                    groupLen += 1
                    stepLen = 1
                End If

                For s As Integer = 0 To stepLen - 1
                    If pos + 2 < len Then
                        Dim h As Integer = HashAt(data, pos)
                        prev(pos) = head(h)
                        head(h) = pos
                    End If
                    pos += 1
                Next

                mask <<= 1
                If mask = 256 Then
                    output.Write(group, 0, groupLen)
                    group(0) = 0
                    groupLen = 1
                    mask = 1
                End If
            End While

            If groupLen > 1 Then output.Write(group, 0, groupLen)
            Return output.ToArray()
        End Function

        ''' <summary>
        ''' The data coded in data. It stops after outLength bytes (the unpacked size the archive
        ''' stores beside the data); with no outLength it decodes up to the end of data.
        ''' </summary>
        Public Shared Function Decompress(ByVal data As Byte(), Optional ByVal outLength As Integer = -1) As Byte()
            Dim output As New MemoryStream(If(outLength > 0, outLength, data.Length * 2))
            Dim ring(N - 1) As Byte
            For i As Integer = 0 To N - F - 1
                ring(i) = 32
            Next
            Dim r As Integer = N - F
            Dim pos As Integer = 0
            Dim flags As Integer = 0
            Dim done As Boolean = (outLength = 0)

            While Not done
                flags >>= 1
                If (flags And 256) = 0 Then
                    If pos >= data.Length Then Exit While
                    flags = data(pos) Or &HFF00
                    pos += 1
                End If
                If (flags And 1) <> 0 Then
                    If pos >= data.Length Then Exit While
                    Dim c As Byte = data(pos)
                    pos += 1
                    output.WriteByte(c)
                    ring(r) = c
                    r = (r + 1) And (N - 1)
                    If outLength >= 0 AndAlso output.Length >= outLength Then done = True
                Else
                    If pos + 1 >= data.Length Then Exit While
                    Dim i As Integer = data(pos)
                    Dim j As Integer = data(pos + 1)
                    pos += 2
                    i = i Or ((j And &HF0) << 4)
                    j = (j And &HF) + THRESHOLD
                    For k As Integer = 0 To j
                        Dim c As Byte = ring((i + k) And (N - 1))
                        output.WriteByte(c)
                        ring(r) = c
                        r = (r + 1) And (N - 1)
                        If outLength >= 0 AndAlso output.Length >= outLength Then
                            done = True
                            Exit For
                        End If
                    Next
                End If
            End While
            Return output.ToArray()
        End Function

        Private Shared Function HashAt(ByVal data As Byte(), ByVal pos As Integer) As Integer
            Return ((CInt(data(pos)) << 8) Xor (CInt(data(pos + 1)) << 4) Xor CInt(data(pos + 2))) And (HASH_SIZE - 1)
        End Function
    End Class

End Namespace
