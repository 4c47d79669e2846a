''' <summary>
''' Transforms a byte array in place and returns that same array. Key bytes 0 and 2, mixed with the
''' array length, seed a linear congruential generator. Each generator step, taken on even indexes,
''' supplies two mask bytes, low byte first. Every output byte XORs key byte 1, the previous input
''' byte plus 3, and the mask. The key must have at least three bytes.
''' </summary>
Friend Module PayloadDecoder

    Public Function DecodeBytes(ByVal key As Byte(), ByVal data As Byte()) As Byte()
        Dim salt As Byte = key(1)
        Dim length As Integer = data.Length
        Dim previous As Byte = CByte(((length + 11) Xor (salt + 7)) And &HFF)
        Dim state As UInteger = (CUInt(key(0)) Or (CUInt(key(2)) << 8)) + (CUInt(previous) << 3)
        Dim mixer As UShort = 0
        For index As Integer = 0 To length - 1
            If (index And 1) = 0 Then
                state = CUInt((CULng(state) * 214013UL + 2531011UL) And &HFFFFFFFFUL)
                mixer = CUShort(state >> 16)
            End If
            Dim mixByte As Byte = CByte(mixer And &HFFUS)
            mixer >>= 8
            Dim current As Byte = data(index)
            data(index) = CByte((current Xor salt Xor (previous + 3) Xor mixByte) And &HFF)
            previous = current
        Next
        Return data
    End Function

End Module
