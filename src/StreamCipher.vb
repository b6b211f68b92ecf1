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

    ''' <summary>
    ''' Reads a password kept in tAdmins.pPass: Base64 of a three-byte header and the StreamCipher
    ''' bytes of the UTF-8 text. An empty value is no password.
    ''' </summary>
    Public Function Decrypt(ByVal stored As String) As String
        If stored = String.Empty Then Return String.Empty
        Dim bytes() As Byte = Convert.FromBase64String(stored)
        Dim body(bytes.Length - 4) As Byte
        Array.Copy(bytes, 3, body, 0, body.Length)
        Return Text.Encoding.UTF8.GetString(Decrypt(bytes.Take(3).ToArray(), body))
    End Function

    ''' <summary>
    ''' The inverse of Decrypt: what frmChangePass stores in tAdmins.pPass. Each byte is chained to
    ''' the cipher byte before it, as StreamCipher reads them.
    ''' </summary>
    Public Function Encrypt(ByVal password As String) As String
        If password = String.Empty Then Return String.Empty
        Dim header() As Byte = {CByte(Rnd() * 255), CByte(Rnd() * 255), CByte(Rnd() * 255)}
        Dim plain() As Byte = Text.Encoding.UTF8.GetBytes(password)
        Dim cipher(plain.Length - 1) As Byte
        Dim EN As Byte = CByte(((plain.Length + 11) Xor (header(1) + 7)) And &HFF)
        Dim RN As UInt32 = (header(0) Or (CUInt(header(2)) << 8)) + (CUInt(EN) << 3)
        Dim TI As UInt16 = 0
        For ind As Integer = 0 To plain.Length - 1
            If (ind And 1) = 0 Then RN = CUInt((CULng(RN) * &H343FDUL + &H269EC3UL) And &HFFFFFFFFUL) : TI = CType(RN >> 16, UInt16)
            Dim DA As Byte = CByte(TI And &HFFUS)
            TI >>= 8
            cipher(ind) = CByte((plain(ind) Xor header(1) Xor ((EN + 3) And &HFF) Xor DA) And &HFF)
            EN = cipher(ind)
        Next
        Return Convert.ToBase64String(header.Concat(cipher).ToArray())
    End Function

    ''' <summary>
    ''' Hidden strings of frmMain: the first commit has no key behind them.
    ''' </summary>
    Public Function Decrypt(ByVal text As String, ByVal key As String) As String
        Return String.Empty
    End Function

    Public Function Decrypt(ByVal text As String, ByVal key As Integer) As String
        Return String.Empty
    End Function

End Module
