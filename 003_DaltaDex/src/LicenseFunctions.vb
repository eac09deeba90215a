Option Compare Text

Imports System.Security.Cryptography
Imports System.IO
Imports System.Text


''' <summary>
''' License files handled here are Rijndael CBC ciphertext whose plaintext is lines of the form
''' [DOMAIN.SETTING]value. Lines beginning with "#" or "[-" are treated as comments by both the
''' reader and the writer. Methods report status as a Short, 0 for success and -1 for failure, and
''' several of them also rethrow the exception.
''' </summary>
Public Class LicenseFunctions

    ''' <summary>
    ''' One setting for ChangeLicenseKeys to rewrite. DomainShortCode and Setting are uppercased to
    ''' build the "[DOMAIN.SETTING]" prefix, and SettingValue replaces everything after it.
    ''' </summary>
    Public Class SettingValueSet
        Public DomainShortCode As String
        Public Setting As String
        Public SettingValue As String
    End Class


    '**************************************************************************************************************
    'Note: Table should not contain the '-' character!
    '**************************************************************************************************************
    Private Shared ReadOnly EncryptionTable() As Char = {"5"c, "G"c, "W"c, "U"c, "0"c, "4"c, "V"c, "X"c, "7"c, "B"c, "J"c, "Y"c, "9"c, "M"c, "S"c, "3"c, "N"c, "1"c, "R"c, "F"c, "I"c, "Q"c, "P"c, "T"c, "C"c, "8"c, "H"c, "L"c, "2"c, "D"c, "O"c, "6"c, "Z"c, "A"c, "K"c, "E"c}


    ''' <summary>
    ''' Holds A–Z, then 0–9. EncryptDeviceUID draws random padding from it, and also uses an index
    ''' into it as the marker recording how many padding characters were added.
    ''' </summary>
    Private Shared ReadOnly AlphabetWithNumbers() As Char = {"A"c, "B"c, "C"c, "D"c, "E"c, "F"c, "G"c, "H"c, "I"c, "J"c, "K"c, "L"c, "M"c, "N"c, "O"c, "P"c, "Q"c, "R"c, "S"c, "T"c, "U"c, "V"c, "W"c, "X"c, "Y"c, "Z"c, "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c}

    ''' <summary>
    ''' Looks up one setting in an encrypted license file and returns its value through
    ''' pSettingValue. If the file is missing, decryption fails or no line matches, pSettingValue is
    ''' left as passed in. Returns 0 whenever the file decrypted, even if the setting was absent.
    ''' </summary>
    Public Shared Function GetLicenseKeyValue(pIniPath As String, pKey As String, pDomainShortCode As String, pSetting As String, ByRef pSettingValue As String) As Short
        Dim vDencryptedBytes() As Byte = Nothing
        Dim vDecryptedBytes() As Byte = Nothing
        Dim vSplit() As String

        Dim vLine As String
        Dim vStringReader As IO.StreamReader
        Dim vMemoryStream As IO.MemoryStream

        Dim vErrLocation As String = "?.?"
        Dim vErrDscrptn As String = String.Empty
        Dim vReturnValue As Short

        Try

            vErrLocation = "1.0"
            ' A missing file sets -1, and every later step is guarded on vReturnValue = 0, which
            ' starts at the Short default of 0, so nothing else runs.
            If Not File.Exists(pIniPath) Then
                vReturnValue = -1
            End If

            vErrLocation = "2.0"
            If vReturnValue = 0 Then vDencryptedBytes = File.ReadAllBytes(pIniPath)

            If vReturnValue = 0 Then
                ' DecryptBytes catches its own errors and returns -1 instead of throwing, so a
                ' wrong key or a damaged file ends here with -1.
                vReturnValue = DecryptBytes(vDencryptedBytes, pKey, vDecryptedBytes)
            End If

            vErrLocation = "5.0"
            If vReturnValue = 0 Then
                vErrLocation = "5.1"
                vMemoryStream = New MemoryStream(vDecryptedBytes)

                vErrLocation = "5.2"
                vStringReader = New StreamReader(vMemoryStream)

                vErrLocation = "5.3"
                vLine = vStringReader.ReadLine()

                ' Uppercasing both parts and each line makes the match case-insensitive, e.g.
                ' domain "ab" and setting "maxusers" match a line "[AB.MaxUsers]25".
                pDomainShortCode = pDomainShortCode.ToUpper()
                pSetting = pSetting.ToUpper()

                Do While vLine IsNot Nothing
                    If vLine.ToUpper.StartsWith("[-") Or vLine.ToUpper.StartsWith("#") Then
                    Else
                        If vLine.ToUpper.StartsWith("[" & pDomainShortCode & "." & pSetting & "]") Then
                            ' Split with a limit of 2 cuts only at the first "]", so a value
                            ' containing "]" stays whole: "[AB.X]a]b" gives "a]b".
                            vSplit = Split(vLine, "]", 2)
                            pSettingValue = vSplit(1).ToString()
                            ' The first matching line wins, and later lines with the same key are
                            ' ignored.
                            Exit Do
                        End If
                    End If
                    vLine = vStringReader.ReadLine()
                Loop
                vErrLocation = "5.4"
                vMemoryStream.Close()
                vStringReader.Close()
            End If

        Catch ex As Exception
            vReturnValue = -1
            Throw

        End Try

        Return vReturnValue
    End Function

    ''' <summary>
    ''' Rewrites the values of existing settings in an encrypted license file and re-encrypts it in
    ''' place with the same key. Settings in pSettingset that have no line in the file are not
    ''' added, and every other line is kept unchanged.
    ''' </summary>
    Public Function ChangeLicenseKeys(pIniPath As String, pKey As String, pSettingset() As SettingValueSet) As Short
        Dim vReturnValue As Short = 0
        Dim vErrLocation As String = "?.?"
        Dim vFileContents As String = String.Empty
        Dim vNewFileContents As String

        Try
            ' DecryptFileToString appends to its ByRef string, so the string must start empty. It
            ' ends every line with Environment.NewLine, which makes the split below yield a
            ' trailing empty element that the join restores as the final newline.
            vReturnValue = DecryptFileToString(pIniPath, pKey, vFileContents)

            Dim vLines As String() = vFileContents.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
            Dim vNewLines(vLines.Length - 1) As String
            Dim vCount As Integer = 0

            For Each vLine In vLines
                Dim vNewLine As String = vLine
                ' Each line is checked against every setting. A comment line stops the inner loop
                ' at once, and the first setting whose prefix matches replaces the line.
                For Each vSetting In pSettingset
                    If vLine.ToUpper.StartsWith("[-") OrElse vLine.ToUpper.StartsWith("#") Then
                        Exit For
                    ElseIf vLine.ToUpper.StartsWith("[" & vSetting.DomainShortCode.ToUpper & "." & vSetting.Setting.ToUpper & "]") Then
                        ' The rewritten key is uppercased, so a line "[ab.x]1" becomes "[AB.X]"
                        ' followed by the new value.
                        vNewLine = "[" & vSetting.DomainShortCode.ToUpper & "." & vSetting.Setting.ToUpper & "]" & vSetting.SettingValue
                        Exit For
                    End If
                Next
                vNewLines(vCount) = vNewLine
                vCount += 1
            Next

            vNewFileContents = String.Join(Environment.NewLine, vNewLines)
            ' EncryptStringToFile deletes and recreates pIniPath, so the old content is replaced
            ' rather than merged.
            vReturnValue = EncryptStringToFile(vNewFileContents, pKey, pIniPath)

        Catch ex As Exception
            Throw

        End Try

        Return vReturnValue

    End Function

    ''' <summary>
    ''' Takes license data encrypted with the general key scheme, decrypts it, and stores it at
    ''' pOutputPath encrypted with pKey. GetLicenseKeyValue and ChangeLicenseKeys can then read it
    ''' with that key.
    ''' </summary>
    Public Function ImportLicense(pInputData() As Byte, pKey As String, pOutputPath As String) As Short
        Dim vDecryptedBytes() As Byte = Nothing
        Dim vDencryptedBytes() As Byte = Nothing

        Dim vErrLocation As String = "?.?"
        Dim vReturnValue As Short = 0

        Try

            vErrLocation = "1.0"
            If vReturnValue = 0 Then
                vErrLocation = "1.2"
                ' The general license is decrypted with a fixed key string rather than pKey,
                ' through CalculateKeyGeneral's own base key and IV.
                vReturnValue = DecryptGeneralLicense(pInputData, "LyORD00L.LIC", vDecryptedBytes)
            End If
            If vReturnValue = 0 Then
                vErrLocation = "1.2"
                ' The decrypted bytes are read as UTF-16, while EncryptStringToFile re-encodes the
                ' text as ASCII.
                Dim vContent As String = Encoding.Unicode.GetString(vDecryptedBytes)
                vReturnValue = EncryptStringToFile(vContent, pKey, pOutputPath)
            End If

        Catch ex As Exception
            vReturnValue = -1
            Throw
        End Try

        Return vReturnValue
    End Function
    ''' <summary>
    ''' Encrypts a string with the CalculateKey scheme and writes the result to pOutputPath. It
    ''' creates the directory if needed and replaces any existing file.
    ''' </summary>
    Public Shared Function EncryptStringToFile(pInputString As String, pKey As String, pOutputPath As String) As Short
        Dim vDencryptedBytes() As Byte = Nothing
        Dim vEncryptedBytes() As Byte = Nothing
        Dim vOutputStream As FileStream = Nothing
        Dim vKeyIV(255) As Byte
        Dim vDirectoryName As String

        Dim vErrLocation As String = "?.?"
        Dim vErrDscrptn As String = String.Empty
        Dim vReturnValue As Short = 0

        Try

            vErrLocation = "1.0"
            If vReturnValue = 0 Then
                vErrLocation = "1.1a"
                vDirectoryName = Path.GetDirectoryName(pOutputPath)
                If Not Directory.Exists(vDirectoryName) Then
                    Directory.CreateDirectory(vDirectoryName)
                End If

                vErrLocation = "1.1b"
                If File.Exists(pOutputPath) Then File.Delete(pOutputPath)

                vErrLocation = "1.1c"
                vOutputStream = New FileStream(pOutputPath, FileMode.Create, FileAccess.Write)
            End If

            If vReturnValue = 0 Then
                vErrLocation = "1.2"
                ' ASCII encoding turns any non-ASCII character into "?" before encryption.
                vDencryptedBytes = Text.Encoding.ASCII.GetBytes(pInputString)
                vReturnValue = EncryptBytes(vDencryptedBytes, pKey, vEncryptedBytes)
            End If

            If vReturnValue = 0 Then
                vErrLocation = "1.3"
                vOutputStream.Write(vEncryptedBytes, 0, vEncryptedBytes.Length)
                vOutputStream.Close()
            End If


        Catch ex As Exception
            vReturnValue = -1
            Throw

        End Try

        Return vReturnValue

    End Function

    ''' <summary>
    ''' Decrypts with the CalculateKey key and IV and returns the plaintext through pDecryptedBytes.
    ''' Any exception is caught and reported as -1 rather than thrown, so callers must check the
    ''' result.
    ''' </summary>
    Private Shared Function DecryptBytes(pEncryptedBytes() As Byte, pKey As String, ByRef pDecryptedBytes() As Byte) As Short

        Dim vReturnValue As Short = 0
        Dim vErrLocation As String = "?.?"
        Dim vKeyIV(255) As Byte
        Dim vCryptoStreamR2C As CryptoStream
        Dim vDecryptor As ICryptoTransform = Nothing
        Dim vRMKey(31) As Byte
        Dim vRMIV(15) As Byte


        Try

            vErrLocation = "1.0"
            If vReturnValue = 0 Then
                vErrLocation = "1.1"
                Dim vRm As New RijndaelManaged
                vRm.Mode = CipherMode.CBC
                ' CalculateKey fills vRMIV with the IV and vKeyIV with the key, replacing the
                ' arrays declared above. The order of the two ByRef arguments therefore matters.
                CalculateKey(pKey, vRMIV, vKeyIV)

                vDecryptor = vRm.CreateDecryptor(vKeyIV, vRMIV)
            End If

            If vReturnValue = 0 Then
                vErrLocation = "1.2"
                Dim vStreamR2 As MemoryStream = New MemoryStream(pEncryptedBytes)
                vCryptoStreamR2C = New CryptoStream(vStreamR2, vDecryptor, CryptoStreamMode.Read)

                ' CBC padding only adds bytes, so the plaintext is never longer than the
                ' ciphertext and this buffer is large enough. Bytes past the plaintext stay zero.
                ReDim pDecryptedBytes(pEncryptedBytes.Length - 1)
                vCryptoStreamR2C.Read(pDecryptedBytes, 0, pEncryptedBytes.Length - 1)

                vStreamR2.Close()
                vCryptoStreamR2C.Close()
            End If

        Catch ex As Exception
            vReturnValue = -1
        End Try

        Return vReturnValue
    End Function
    ''' <summary>
    ''' Works the same way as DecryptBytes, but is keyed through CalculateKeyGeneral, and exceptions
    ''' are rethrown after setting -1.
    ''' </summary>
    Private Function DecryptGeneralLicense(pEncryptedBytes() As Byte, pKey As String, ByRef pDecryptedBytes() As Byte) As Short

        Dim vReturnValue As Short = 0
        Dim vErrLocation As String = "?.?"
        Dim vKeyIV(255) As Byte
        Dim vCryptoStreamR2C As CryptoStream
        Dim vDecryptor As ICryptoTransform = Nothing
        Dim vRMKey(31) As Byte
        Dim vRMIV(15) As Byte


        Try

            vErrLocation = "1.0"
            If vReturnValue = 0 Then
                vErrLocation = "1.1"
                Dim vRm As New RijndaelManaged
                vRm.Mode = CipherMode.CBC
                CalculateKeyGeneral(pKey, vRMIV, vKeyIV)

                vDecryptor = vRm.CreateDecryptor(vKeyIV, vRMIV)
            End If

            If vReturnValue = 0 Then
                vErrLocation = "1.2"
                Dim vStreamR2 As MemoryStream = New MemoryStream(pEncryptedBytes)
                vCryptoStreamR2C = New CryptoStream(vStreamR2, vDecryptor, CryptoStreamMode.Read)

                ReDim pDecryptedBytes(pEncryptedBytes.Length - 1 - 1)
                vCryptoStreamR2C.Read(pDecryptedBytes, 0, pEncryptedBytes.Length - 1)

                vStreamR2.Close()
                vCryptoStreamR2C.Close()
            End If

        Catch ex As Exception
            vReturnValue = -1
            Throw
        End Try

        Return vReturnValue
    End Function

    ''' <summary>
    ''' Derives the Rijndael key and IV from pKey. The base key is a fixed ASCII constant. The first
    ''' 16 bytes of pKey overwrite it in four groups of four, at positions 4–7, 12–15, 20–23 and
    ''' 28–31, and each group is applied only when pKey has enough bytes. The IV is a fixed constant
    ''' that pKey never changes.
    ''' </summary>
    Private Shared Sub CalculateKey(pKey As String, ByRef pKeyIV() As Byte, ByRef pKeyBytes() As Byte)
        Dim vKeyIV(32) As Byte

        pKeyBytes = Text.Encoding.ASCII.GetBytes(pKey)
        vKeyIV = Text.Encoding.ASCII.GetBytes("PLACEHOLDER_LICENSE_KEY_32_CHARS")
        pKeyIV = Text.Encoding.ASCII.GetBytes("PLACEHOLDER_IV_A")


        ' For example, the 10-byte key "ABCDEFGHIJ" fills positions 4–7 with "ABCD" and 12–15 with
        ' "EFGH". "IJ" is dropped because the third group needs 12 bytes, and bytes beyond the
        ' 16th are always ignored.
        If pKeyBytes.Length >= 4 Then
            vKeyIV(4) = pKeyBytes(0)
            vKeyIV(5) = pKeyBytes(1)
            vKeyIV(6) = pKeyBytes(2)
            vKeyIV(7) = pKeyBytes(3)
        End If

        If pKeyBytes.Length >= 8 Then
            vKeyIV(12) = pKeyBytes(4)
            vKeyIV(13) = pKeyBytes(5)
            vKeyIV(14) = pKeyBytes(6)
            vKeyIV(15) = pKeyBytes(7)
        End If

        If pKeyBytes.Length >= 12 Then
            vKeyIV(20) = pKeyBytes(8)
            vKeyIV(21) = pKeyBytes(9)
            vKeyIV(22) = pKeyBytes(10)
            vKeyIV(23) = pKeyBytes(11)
        End If

        If pKeyBytes.Length >= 16 Then
            vKeyIV(28) = pKeyBytes(12)
            vKeyIV(29) = pKeyBytes(13)
            vKeyIV(30) = pKeyBytes(14)
            vKeyIV(31) = pKeyBytes(15)
        End If

        ReDim pKeyBytes(32)
        ' The caller receives the altered base array, so the key length comes from the constant,
        ' not from pKey.
        pKeyBytes = vKeyIV
    End Sub

    ''' <summary>
    ''' Uses the same derivation as CalculateKey, but with its own base key and IV constants, for
    ''' general licenses only.
    ''' </summary>
    Private Sub CalculateKeyGeneral(pKey As String, ByRef pKeyIV() As Byte, ByRef pKeyBytes() As Byte)
        Dim vKeyIV(31) As Byte
        pKeyBytes = Text.Encoding.ASCII.GetBytes(pKey)
        vKeyIV = Text.Encoding.ASCII.GetBytes("PLACEHOLDER_GENERAL_KEY_32_CHARS")
        pKeyIV = Text.Encoding.ASCII.GetBytes("PLACEHOLDER_IV_B")

        If pKeyBytes.Length >= 4 Then
            vKeyIV(4) = pKeyBytes(0)
            vKeyIV(5) = pKeyBytes(1)
            vKeyIV(6) = pKeyBytes(2)
            vKeyIV(7) = pKeyBytes(3)
        End If

        If pKeyBytes.Length >= 4 Then
            vKeyIV(4) = pKeyBytes(0)
            vKeyIV(5) = pKeyBytes(1)
            vKeyIV(6) = pKeyBytes(2)
            vKeyIV(7) = pKeyBytes(3)
        End If

        If pKeyBytes.Length >= 8 Then
            vKeyIV(12) = pKeyBytes(4)
            vKeyIV(13) = pKeyBytes(5)
            vKeyIV(14) = pKeyBytes(6)
            vKeyIV(15) = pKeyBytes(7)
        End If

        If pKeyBytes.Length >= 12 Then
            vKeyIV(20) = pKeyBytes(8)
            vKeyIV(21) = pKeyBytes(9)
            vKeyIV(22) = pKeyBytes(10)
            vKeyIV(23) = pKeyBytes(11)
        End If

        If pKeyBytes.Length >= 16 Then
            vKeyIV(28) = pKeyBytes(12)
            vKeyIV(29) = pKeyBytes(13)
            vKeyIV(30) = pKeyBytes(14)
            vKeyIV(31) = pKeyBytes(15)
        End If


        Array.Resize(pKeyBytes, 32)
        pKeyBytes = vKeyIV

    End Sub

    ''' <summary>
    ''' Decrypts a file with the CalculateKey scheme and returns its text through pDecryptedString,
    ''' with every line, including the last, followed by Environment.NewLine. On a decryption
    ''' failure it returns -1 and leaves the string as passed in.
    ''' </summary>
    Private Function DecryptFileToString(pEncryptedFilePath As String, pKey As String, ByRef pDecryptedString As String) As Short
        Dim vErrLocation As String = "?.?"
        Dim vErrDscrptn As String = String.Empty
        Dim vReturnValue As Short = 0

        Try

            vErrLocation = "1.0"
            Dim vEncryptedBytes As Byte() = File.ReadAllBytes(pEncryptedFilePath)

            vErrLocation = "1.1"
            Dim vDecryptedBytes(-1) As Byte
            vReturnValue = DecryptBytes(vEncryptedBytes, pKey, vDecryptedBytes)

            If vReturnValue = 0 Then
                vErrLocation = "2.1"
                Dim vMemoryStream As IO.MemoryStream
                vMemoryStream = New MemoryStream(vDecryptedBytes)

                vErrLocation = "2.2"
                Dim vStringReader As StreamReader = New StreamReader(vMemoryStream)

                vErrLocation = "2.3"
                Dim vLine As String = vStringReader.ReadLine()

                ' The loop runs once before testing, so an empty plaintext still yields a single
                ' newline.
                Do
                    pDecryptedString = pDecryptedString + vLine + Environment.NewLine
                    vLine = vStringReader.ReadLine()
                Loop While vLine IsNot Nothing
            End If

        Catch ex As Exception
            vReturnValue = -1
            Throw

        End Try

        Return vReturnValue

    End Function


    ''' <summary>
    ''' Encrypts bytes with the CalculateKey key and IV and returns the ciphertext through
    ''' pEncryptedBytes. Unlike DecryptBytes, it rethrows errors.
    ''' </summary>
    Private Shared Function EncryptBytes(pBytesToEncrypt() As Byte, pKey As String, ByRef pEncryptedBytes() As Byte) As Short

        Dim vKeyIV(255) As Byte
        Dim vCryptoStream As CryptoStream
        Dim vReturnValue As Short = 0
        Dim vErrLocation As String = "?.?"
        Dim vEncryptor As ICryptoTransform
        Dim vRMKey(31) As Byte
        Dim vRMIV(15) As Byte

        Try
            vErrLocation = "1.0"
            Dim vRm As New RijndaelManaged
            vRm.Mode = CipherMode.CBC
            CalculateKey(pKey, vRMIV, vKeyIV)


            vEncryptor = vRm.CreateEncryptor(vKeyIV, vRMIV)

            If vReturnValue = 0 Then
                Dim vStreamR1 As MemoryStream = New MemoryStream()
                vCryptoStream = New CryptoStream(vStreamR1, vEncryptor, CryptoStreamMode.Write)


                vCryptoStream.Write(pBytesToEncrypt, 0, pBytesToEncrypt.Length - 1)

                ' FlushFinalBlock writes the padded last block, so reading the MemoryStream before
                ' this call would lose that block.
                vCryptoStream.FlushFinalBlock()
                pEncryptedBytes = vStreamR1.ToArray()

                vCryptoStream.Close()
                vStreamR1.Close()
            End If

        Catch ex As Exception
            vReturnValue = -1
            Throw

        End Try

        Return vReturnValue

    End Function


    ''' <summary>
    ''' Builds a six-character request code from a MAC address of dash-separated hex parts and an
    ''' identifier with its braces and dashes stripped. Each of the first six MAC parts, read as
    ''' hex, picks the character at value Mod 32 of the identifier: "1A" is 26 and picks index 26,
    ''' while "FF" is 255 and picks index 31. Fewer than six parts leave pCode empty, and parts
    ''' after the sixth are ignored.
    ''' </summary>
    Public Sub GenerateRequestCode(pMacAdres As String, pReLUID As String, ByRef pCode As String)

        pCode = String.Empty

        Dim vMacAParts() As String = pMacAdres.Split("-"c)
        Dim vReLUID As String = pReLUID.Replace("{", "").Replace("}", "").Replace("-", "")

        If vMacAParts.Length > 5 Then
            For vIndex As Integer = 0 To 5
                Dim vMacAVal As Integer = Integer.Parse(vMacAParts(vIndex), Globalization.NumberStyles.HexNumber)

                ' Indices reach 31, so the stripped identifier needs at least 32 characters, as a
                ' GUID's 32 hex digits provide, or Substring throws.
                pCode &= vReLUID.Substring(vMacAVal Mod 32, 1)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the code exactly as GenerateRequestCode does and compares it with pCode. A MAC
    ''' with fewer than six parts gives False.
    ''' </summary>
    Public Function RequestCodeValid(pMACAdres As String, pReLUID As String, pCode As String) As Boolean
        Dim vReturnValue As Boolean = False
        Dim vCode As String = String.Empty

        Dim vMacAParts() As String = pMACAdres.Split("-"c)
        Dim vReLUID As String = pReLUID.Replace("{", "").Replace("}", "").Replace("-", "")

        If vMacAParts.Length > 5 Then
            For vIndex As Integer = 0 To 5
                Dim vMacAVal As Integer = Integer.Parse(vMacAParts(vIndex), Globalization.NumberStyles.HexNumber)

                vCode &= vReLUID.Substring(vMacAVal Mod 32, 1)
            Next

            ' Under Option Compare Text this = comparison ignores case, so "ab12cd" matches
            ' "AB12CD".
            If vCode = pCode Then
                vReturnValue = True
            End If
        End If
        Return vReturnValue


    End Function

    ''' <summary>
    ''' Turns a device ID into a 20-character string. The ID is first brought to exactly 19
    ''' characters, each character is then substituted through EncryptionTable, and a marker
    ''' recording how the length was adjusted is appended at index 19. Returns 0 on success and -1
    ''' on any exception, which is not rethrown.
    ''' </summary>
    Public Shared Function EncryptDeviceUID(pDeviceUID As String, ByRef pEncryptedDeviceUID As String) As Short

        Dim vErrLocation As String = "?.?"
        Dim vReturnValue As Short

        Try
            vErrLocation = "1.0"
            Dim vEncryptedDeviceUID As StringBuilder = Nothing
            Dim vChar As Char
            Dim vtmpDeviceUID As String = String.Empty
            Dim vNumberOfCharsToAdd As Integer

            ' The generator is seeded from the clock, so the padding differs between calls, and
            ' with it the output for a short ID. This is why CompareEncryptedDeviceUID skips the
            ' padding.
            Dim vRNG As New Random(CInt(Now.Ticks Mod 2147483647 - 1))

            vErrLocation = "1.1"
            If pDeviceUID.Length > 19 Then
                vErrLocation = "2.0"
                vEncryptedDeviceUID = New StringBuilder(pDeviceUID)

                vErrLocation = "2.1"
                ' Removes Length - 19 characters from index 19, keeping the first 19, and the
                ' marker "6" records this truncation.
                vEncryptedDeviceUID.Remove(19, pDeviceUID.Length - 20 + 1)

                vErrLocation = "2.2"
                vChar = "6"c

                vtmpDeviceUID = vEncryptedDeviceUID.ToString

                vErrLocation = "2.3"
            ElseIf pDeviceUID.Length < 19 Then
                vErrLocation = "3.0"
                vEncryptedDeviceUID = New StringBuilder(pDeviceUID)
                vNumberOfCharsToAdd = 19 - pDeviceUID.Length

                vErrLocation = "3.1"
                For vIndex As Integer = 0 To vNumberOfCharsToAdd - 1
                    vEncryptedDeviceUID.Insert(0, AlphabetWithNumbers(vRNG.Next(0, 36)))
                Next

                vErrLocation = "3.2"
                ' The marker is the character at the index equal to the padding count, e.g. 4
                ' added characters give "E". Counts run from 1 to 18, giving B to S, so they never
                ' clash with "6" or "V".
                vChar = AlphabetWithNumbers(vNumberOfCharsToAdd)

                vtmpDeviceUID = vEncryptedDeviceUID.ToString

                vErrLocation = "3.3"
            Else
                vErrLocation = "4.0"
                vChar = "V"c
                vtmpDeviceUID = pDeviceUID

                vErrLocation = "4.1"
            End If

            vErrLocation = "1.2"
            vEncryptedDeviceUID = New StringBuilder

            vErrLocation = "1.3"
            For vIndex As Integer = 0 To vtmpDeviceUID.Length - 1
                Dim vOffset As Integer

                ' Input is uppercased first. A character missing from the table gives offset -1,
                ' which throws at index 0 and returns -1; at any other index i it encodes as
                ' table(i - 1).
                vOffset = Array.IndexOf(EncryptionTable, vtmpDeviceUID.ToUpper()(vIndex))
                ' Shifting by the position means one character encodes differently at each index:
                ' "5" sits at offset 0, so it stays "5" at index 0 but becomes table(2), "W", at
                ' index 2.
                vEncryptedDeviceUID.Append(EncryptionTable((vOffset + vIndex) Mod 36))
            Next

            vErrLocation = "1.4"
            vEncryptedDeviceUID.Append(vChar)

            vErrLocation = "1.5"
            pEncryptedDeviceUID = vEncryptedDeviceUID.ToString

            vErrLocation = "1.6"

        Catch ex As Exception
            vReturnValue = -1

        End Try

        Return vReturnValue

    End Function

    ''' <summary>
    ''' Compares two outputs of EncryptDeviceUID and sets pIsEqual. Both strings need at least 20
    ''' characters; a shorter one throws, the exception is caught, and the method returns -1 with
    ''' pIsEqual unchanged.
    ''' </summary>
    Public Shared Function CompareEncryptedDeviceUID(pEncryptedDeviceUID As String, pEncryptedDeviceUID2 As String, ByRef pIsEqual As Boolean) As Short

        Dim vErrLocation As String = "?.?"
        Dim vReturnValue As Short

        Try

            vErrLocation = "1.0"
            ' Different markers mean the IDs were truncated or padded differently, so they are
            ' reported unequal without comparing the rest.
            If pEncryptedDeviceUID(19).Equals(pEncryptedDeviceUID2(19)) Then
                Dim vChar As Char
                Dim vStartPosition As Integer

                vErrLocation = "1.1"
                vChar = pEncryptedDeviceUID(19)

                vErrLocation = "1.1"
                ' "6" marks truncation and "V" marks an exact 19-character ID. Neither has random
                ' padding, so all 19 encoded characters are compared.
                If pEncryptedDeviceUID(19) = "6"c Or pEncryptedDeviceUID(19) = "V"c Then
                    vErrLocation = "2.0"
                    pEncryptedDeviceUID = pEncryptedDeviceUID.Substring(0, 19)
                    pEncryptedDeviceUID2 = pEncryptedDeviceUID2.Substring(0, 19)

                    vErrLocation = "2.1"
                Else
                    vErrLocation = "3.0"
                    ' For any other marker, its index in AlphabetWithNumbers is the padding count.
                    ' "E" gives 4, so characters 4 to 18 are compared and the random prefix is
                    ' skipped. Each encoded character depends only on the original character and
                    ' its index, so equal IDs give equal substrings.
                    vStartPosition = Array.IndexOf(AlphabetWithNumbers, vChar)
                    vErrLocation = "3.1"
                    ' The parameters are ByVal, so shortening them here does not change the
                    ' caller's strings.
                    pEncryptedDeviceUID = pEncryptedDeviceUID.Substring(vStartPosition, 19 - vStartPosition)
                    pEncryptedDeviceUID2 = pEncryptedDeviceUID2.Substring(vStartPosition, 19 - vStartPosition)
                    vErrLocation = "3.2"
                End If


                ' String.Equals is an ordinal, case-sensitive comparison, unlike = under Option
                ' Compare Text.
                If pEncryptedDeviceUID.Equals(pEncryptedDeviceUID2) Then
                    vErrLocation = "1.2"
                    pIsEqual = True
                    vErrLocation = "1.3"

                Else
                    vErrLocation = "4.0"
                    pIsEqual = False
                    vErrLocation = "4.1"
                End If
            Else
                vErrLocation = "5.0"
                pIsEqual = False
            End If

        Catch ex As Exception
            vReturnValue = -1

        End Try

        Return vReturnValue

    End Function

End Class
