Imports System.Security.Cryptography
Imports System.IO

Module modEncryption
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        ' Using the Key passed in, encrypt the string.
        ' Rijndael supports key lengths of 128, 192, and 256 bits
        ' The IV is used to increase the strength of the encryption.  If you do not specify an Initialization Vector,
        ' a random IV is automatically created for you.

        ' Note: The Key MUST be same for both encryption and decryption. It can be either hard coded, or
        ' it can passed from one function to another.  It can be derived from a password.

        ' Note: The intialization vector (IV) does not have to be secret, but it must be the same for decryption,
        ' so it is stored in front of the encrypted string.

        Dim btIV() As Byte
        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim encrypted() As Byte = Nothing
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim msEncrypt As MemoryStream
        Dim csEncrypt As CryptoStream
        Dim rijAlg As RijndaelManaged

        btIV = New Byte(15) {}
        RandomNumberGenerator.Create().GetBytes(btIV)


        msEncrypt = New MemoryStream
        ' A new IV for each string, written ahead of the encrypted bytes.
        msEncrypt.Write(btIV, 0, btIV.Length)


        'Convert the string into byte array
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        bytValue = System.Text.Encoding.UTF8.GetBytes(vstrTextToBeEncrypted.ToCharArray)
        ' Set the length of the key
        '
        intLength = Len(vstrEncryptionKey)
        If intLength >= 32 Then
            vstrEncryptionKey = Left(vstrEncryptionKey, 32)
        Else
            ' Need to pad out the key
            intLength = Len(vstrEncryptionKey)
            intRemaining = 32 - intLength
            vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "X")
        End If


        'Convert the string into byte array
        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

        'Create the number object.
        rijAlg = New RijndaelManaged

        Try

            csEncrypt = New CryptoStream(msEncrypt, _
                rijAlg.CreateEncryptor(bytKey, btIV), _
                CryptoStreamMode.Write)

            ' Write the input string to the crypto stream, causing it to encrypt.  Then
            ' Flush this data through to the MemoryStream.
            csEncrypt.Write(bytValue, 0, bytValue.Length)
            csEncrypt.FlushFinalBlock()

            ' Get the byte array from the MemoryStream
            encrypted = msEncrypt.ToArray()

            ' Clean up the CryptoStream and MemoryStream by closing them
            msEncrypt.Close()
            csEncrypt.Close()

        Catch

        End Try

        ' Return the byte array as a string
        '
        Return Convert.ToBase64String(encrypted)


    End Function


    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
       ByVal vstrDecryptionKey As String) As String

        ' Using the Key passed in, decrypt the string.
        ' Rijndael supports key lengths of 128, 192, and 256 bits
        ' The IV is used to increase the strength of the encryption.  If you do not specify an Initialization Vector,
        ' a random IV is automatically created for you.

        '   The Key must be the same as the one used to encrypt. The IV used to encrypt is read
        '       from the first 16 bytes.

        Dim btIV() As Byte
        Dim bytEncrypted() As Byte
        Dim bytKey() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim msDecrypt As System.IO.MemoryStream
        Dim csDecrypt As CryptoStream
        Dim bytTmp() As Byte
        Dim rijAlg As Security.Cryptography.RijndaelManaged

        ' When passed in, the string is a unicode string
        ' convert it back to a byte array.
        '
        bytEncrypted = System.Convert.FromBase64String(vstrStringToBeDecrypted)

        ' Set the length of the key
        '
        intLength = Len(vstrDecryptionKey)
        If intLength >= 32 Then
            vstrDecryptionKey = Left(vstrDecryptionKey, 32)
        Else
            ' Need to pad out the key
            intLength = Len(vstrDecryptionKey)
            intRemaining = 32 - intLength
            vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "X")
        End If
        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)
        btIV = New Byte(15) {}
        Array.Copy(bytEncrypted, btIV, btIV.Length)

        ' Create the byte array to hold the decrypted data.
        ReDim bytTmp(bytEncrypted.Length)

        ' Create a new instance of the Number object.
        rijAlg = New System.Security.Cryptography.RijndaelManaged

        ' Create the stream.
        msDecrypt = New System.IO.MemoryStream(bytEncrypted, btIV.Length, bytEncrypted.Length - btIV.Length)

        Try


            '   Create the decryption stream
            csDecrypt = New CryptoStream(msDecrypt, _
                rijAlg.CreateDecryptor(bytKey, btIV), _
                CryptoStreamMode.Read)

            '   Read the data out of the crypto stream
            csDecrypt.Read(bytTmp, 0, bytTmp.Length)
            If Not csDecrypt.HasFlushedFinalBlock Then csDecrypt.FlushFinalBlock()

            ' Clean up the streams.
            msDecrypt.Close()
            csDecrypt.Close()

        Catch
            Throw
        End Try

        ' Convert the byte array back into a string.
        Return StripNullCharacters(System.Text.Encoding.UTF8.GetString(bytTmp))

    End Function

    Public Function StripNullCharacters(vstrStringWithNulls As String) As String
        ' Routine to find Null Characters or Chr$(0) in a string


        Dim intLocationOfNull As Integer = 1
        Dim strTemp As String = vstrStringWithNulls

        Do While intLocationOfNull > 0
            intLocationOfNull = InStr(intLocationOfNull, strTemp, vbNullChar)
            If intLocationOfNull > 0 Then
                ' Once you find the null, remove it and
                '
                strTemp = Left$(strTemp, intLocationOfNull - 1) & Right$(strTemp, Len(strTemp) - intLocationOfNull)
            End If

            If intLocationOfNull > strTemp.Length Then
                Exit Do
            End If
        Loop

        ' Return the stripped string
        '
        Return strTemp

    End Function

End Module
