Friend Module StreamCipher

    ''' <summary>
    ''' Bájt tömb visszafejtésére használatos függvény
    ''' </summary>
    ''' <param name="encheader">A visszafejtést vezérlő tömb</param>
    ''' <param name="e">A visszafejtendő tömb</param>
    ''' <returns>A Byte tömb visszafejtett változata</returns>
    Public Function Decrypt(ByVal encheader() As Byte, ByVal e() As Byte) As Byte()
        ' The header needs at least three bytes: index 1 is XORed into every byte, indexes 0 and 2
        ' seed the generator.
        Dim PR As Byte = encheader(1)
        Dim LH As Integer = e.Length
        Dim EN As Byte = CByte(((LH + 11) Xor (PR + 7)) And &HFF)
        Dim RN As UInt32 = (encheader(0) Or (CUInt(encheader(2)) << 8)) + (CUInt(EN) << 3)
        Dim TI As UInt16 = 0

        For ind As Integer = 0 To LH - 1
            ' The state advances every second byte; bits 16-23 key the even byte, bits 24-31 the
            ' odd one.
            If (ind And 1) = 0 Then RN = CUInt((CULng(RN) * &H343FDUL + &H269EC3UL) And &HFFFFFFFFUL) : TI = CType(RN >> 16, UInt16)
            Dim DA As Byte = CByte(TI And &HFFUS)
            TI >>= 8
            Dim TA As Byte = e(ind)
            e(ind) = CByte((TA Xor PR Xor (EN + 3) Xor DA) And &HFF)
            ' Chaining uses the input byte saved before overwrite, so bytes must be processed in
            ' order.
            EN = TA
        Next ind
        Return e
    End Function

End Module
