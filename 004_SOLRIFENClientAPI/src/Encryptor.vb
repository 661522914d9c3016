Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Convert

''' <summary>
''' Encruptor
''' </summary>
Public Class Encryptor
    ''' <summary>
    ''' Only the first 16 letters are ever indexed, because ByteToString looks up nibble values from
    ''' 0 to 15.
    ''' </summary>
    Const _mapString As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"

    ''' <summary>
    ''' GenerateHash from SourceText
    ''' </summary>
    Public Shared Function GenerateHash(ByVal SourceText As String) As String
        Dim Ue As UnicodeEncoding = New UnicodeEncoding
        ' UnicodeEncoding yields UTF-16 little-endian bytes, two per character, so the same text
        ' hashed as UTF-8 elsewhere gives a different digest; the 16-byte MD5 result becomes a
        ' 24-character Base64 string.
        Dim ByteSourceText() As Byte = Ue.GetBytes(SourceText)
        Dim Md5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider
        Dim ByteHash() As Byte = Md5.ComputeHash(ByteSourceText)
        Return System.Convert.ToBase64String(ByteHash)
    End Function

    ''' <summary>
    ''' Writes two letters per byte, low nibble first and then high nibble, each mapping 0..15 to
    ''' A..P; for example, byte 60 gives i = 12 ('M') and j = 3 ('D'), so the pair is "MD".
    ''' </summary>
    Private Shared Function ByteToString(ByRef data() As Byte) As String
        Dim result As String = ""
        For Each b As Byte In data
            Dim i As Byte = b Mod 16
            Dim j As Byte = (b - i) / 16
            result &= _mapString(i) & _mapString(j)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Plaintext goes to UTF-8, then through Rijndael with a 32-byte key and the IV below, which
    ''' must match the IV array in DecryptString; the output is Base64 by default or the letter form
    ''' when b64 is False, and DecryptString reads only Base64.
    ''' </summary>
    Public Shared Function EncryptString(ByVal vstrTextToBeEncrypted As String _
       , ByVal vstrEncryptionKey As String, Optional b64 As Boolean = True) As String

        Dim byKey() As Byte
        Dim IV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}

        Dim inputByteArray() As Byte
        Dim mstream As New MemoryStream
        ' Null characters are removed before encoding, so they cannot survive a round trip.
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        inputByteArray = Encoding.UTF8.GetBytes(vstrTextToBeEncrypted.ToCharArray)

        Dim leng, lp As Integer
        leng = Len(vstrEncryptionKey)
        ' The key is normalized to exactly 32 characters: a longer key is truncated and a shorter
        ' one is padded with "X", so "secret" (6 characters) gets 26 X's; DecryptString does the
        ' same, so both sides derive the same bytes.
        If leng >= 32 Then
            vstrEncryptionKey = Left(vstrEncryptionKey, 32)
        Else
            leng = Len(vstrEncryptionKey)
            lp = 32 - leng
            vstrEncryptionKey = vstrEncryptionKey & StrDup(lp, "X")
        End If

        ' ASCII encoding gives one byte per character, so the key is 32 bytes long, which is an
        ' AES-256-sized key; any non-ASCII character becomes '?'.
        byKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)
        Dim rijndael As New RijndaelManaged
        Dim cs As New CryptoStream(mstream, rijndael.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)

        cs.Write(inputByteArray, 0, inputByteArray.Length)
        ' FlushFinalBlock writes the padded last block, so ToArray must come after it or the tail
        ' of the ciphertext is missing.
        cs.FlushFinalBlock()
        Dim data() As Byte = mstream.ToArray
        Dim rs As String
        mstream.Close()
        cs.Close()
        If b64 Then
            rs = ToBase64String(data)
        Else
            rs = ByteToString(data)
        End If

        Return (rs)
    End Function

    Public Shared Function DecryptString(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String

        Dim byKey() As Byte
        Dim IV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}

        Dim rijndael As New RijndaelManaged
        Dim tmpStr As String = String.Empty
        ' Input must be Base64; the letter form produced by EncryptString with b64 False throws
        ' FormatException here.
        Dim inputByteArray() As Byte = Convert.FromBase64String(vstrStringToBeDecrypted)

        Dim leng, lp As Integer
        leng = Len(vstrDecryptionKey)
        If leng >= 32 Then
            vstrDecryptionKey = Left(vstrDecryptionKey, 32)
        Else
            leng = Len(vstrDecryptionKey)
            lp = 32 - leng
            vstrDecryptionKey = vstrDecryptionKey & StrDup(lp, "X")
        End If

        byKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)
        DecryptString = Nothing
        ' A VB array bound makes this Length + 1 bytes, and the padded ciphertext is never shorter
        ' than the plaintext, so the buffer fits; the unused trailing zeros are removed by
        ' StripNullCharacters at the end.
        Dim returnByteArray(inputByteArray.Length) As Byte
        Dim ms As New MemoryStream(inputByteArray)
        ' A wrong key or damaged ciphertext can raise CryptographicException while reading; the
        ' Catch closes the memory stream and rethrows, so the caller sees the original exception.
        Try
            Dim cs1 As New CryptoStream(ms, rijndael.CreateDecryptor(byKey, IV), CryptoStreamMode.Read)

            cs1.Read(returnByteArray, 0, returnByteArray.Length)
            If Not cs1.HasFlushedFinalBlock Then cs1.FlushFinalBlock()
            ms.Close()
            cs1.Close()
        Catch
            ms.Close()
            Throw
        End Try
        ' Decoding the whole buffer leaves trailing "\0" characters from the unused bytes, and
        ' stripping them yields the plaintext.
        Dim rs As String = StripNullCharacters(System.Text.Encoding.UTF8.GetString(returnByteArray))
        Return rs
    End Function

    ''' <summary>
    ''' Removes every null character using 1-based InStr positions; for "a\0\0b", a match at 2 gives
    ''' "a\0b", the search resumes at 2 and finds the next one, giving "ab", and then a result of 0
    ''' ends the loop.
    ''' </summary>
    Public Shared Function StripNullCharacters( _
        ByVal vstrStringWithNulls As String) As String
        Dim intPosition As Integer
        Dim str As String
        intPosition = 1

        str = vstrStringWithNulls

        Do While intPosition > 0
            intPosition = InStr(intPosition, str, _
                vbNullChar)

            If intPosition > 0 Then
                str = Left$(str, intPosition - 1) _
                    & Right$(str, Len(str) - intPosition)
            End If

            ' After a trailing null is removed, the position points past the shortened string, so
            ' the loop stops instead of searching beyond the end.
            If intPosition > str.Length Then
                Exit Do
            End If
        Loop

        Return str
    End Function

End Class
