Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Namespace Utility
''' <summary>
''' Encrypts a MemoryStream into a file and decrypts a file into a MemoryStream with RijndaelManaged
''' at its defaults: 256-bit key, 128-bit block, CBC mode and PKCS7 padding. Each method builds the
''' IV from the IV constant and fits key and IV through ResizeKey, so any encrypt method's file
''' reads back with either decrypt method given the same key bytes.
''' </summary>
Public Class CCryptoControl

#Region "Variables"

    ''' <summary>
    ''' Every method turns this into ASCII bytes; its 16 characters give exactly the 16 bytes the
    ''' 128-bit block needs, so ResizeKey leaves them unchanged.
    ''' </summary>
    Public Const IV As String = "ABCDEFGH12345678"

#End Region

#Region "Public Shared methods"

    ''' <summary>
    ''' ASCII encoding gives one byte per character, so a 24-character key becomes 24 bytes, which
    ''' ResizeKey pads with zero bytes to the 32 the algorithm uses; non-ASCII characters become '?'
    ''' bytes.
    ''' </summary>
    Public Shared Sub EncryptData(ByRef inStream As MemoryStream, ByVal outName As String, ByVal sKEY As String)
        '24byte文字列を24byte(バイト配列)に変換
        EncryptData(inStream, outName, System.Text.Encoding.ASCII.GetBytes(sKEY))
    End Sub

    ''' <summary>
    ''' Reads the stream from its current position into a buffer sized to its full Length with one
    ''' Read call, then encrypts that buffer in a single write.
    ''' </summary>
    Public Shared Sub EncryptDataOld(ByRef inStream As MemoryStream, ByVal outName As String, ByVal rijnKey() As Byte)
        Dim inB() As Byte
        Dim fout As FileStream
        Dim rijndaelEncrypt As CryptoStream
        Dim rijnIV As Byte() = ASCIIEncoding.ASCII.GetBytes(IV)

        fout = Nothing
        rijndaelEncrypt = Nothing
        inB = New Byte(CInt(inStream.Length) - 1) {}

        Dim mySymmetricAlgorithm As SymmetricAlgorithm = Nothing

        Try
            fout = New FileStream(outName, FileMode.OpenOrCreate, FileAccess.Write)
            ' OpenOrCreate keeps an existing file's bytes, so truncating to zero is needed or a
            ' shorter ciphertext would leave old bytes at the end.
            fout.SetLength(0)

            'Read the contents of the file into the array.
            inStream.Read(inB, 0, inB.Length)

            mySymmetricAlgorithm = New RijndaelManaged()
            ' Keyバリデート
            ResizeKey(rijnKey, mySymmetricAlgorithm.Key.Length)
            ' IVバリデート
            ResizeKey(rijnIV, mySymmetricAlgorithm.IV.Length)
            rijndaelEncrypt = New CryptoStream(fout, mySymmetricAlgorithm.CreateEncryptor(rijnKey, rijnIV), CryptoStreamMode.Write)
            rijndaelEncrypt.Write(inB, 0, inB.Length)

            ' Close adds the PKCS7 padding, so n input bytes give 16 × (n \ 16 + 1) bytes in the
            ' file, e.g. 1000 bytes give 1008 and 1024 give 1040; closing also closes fout.
            rijndaelEncrypt.Close()
            rijndaelEncrypt.Clear()

        Catch ex As Exception
            '暗号化失敗時の処理: 呼び出し元へ通知する
            Throw
        Finally
            ' Each cleanup step has its own Try with an empty Catch, so one failing step neither
            ' skips the others nor replaces the exception rethrown above.
            Try
                Array.Clear(inB, 0, inB.Length)
            Catch exArr As Exception
            Finally
                inB = Nothing
            End Try
            Try
                If mySymmetricAlgorithm IsNot Nothing Then
                    mySymmetricAlgorithm.Clear()
                End If
            Catch exEnc As Exception
            Finally
                mySymmetricAlgorithm = Nothing
            End Try
            Try
                If rijndaelEncrypt IsNot Nothing Then
                    rijndaelEncrypt.Close()
                End If
            Catch exCrypt As Exception
            Finally
                rijndaelEncrypt = Nothing
            End Try
            Try
                If fout IsNot Nothing Then
                    fout.Close()
                End If
            Catch exFout As Exception
            Finally
                fout = Nothing
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Streams the input from its current position in 1024-byte chunks, so memory use does not grow
    ''' with the input; the bytes written match EncryptDataOld's for the same input and key.
    ''' </summary>
    Public Shared Sub EncryptData(ByRef inStream As MemoryStream, ByVal outName As String, ByVal rijnKey() As Byte)
        Dim bin() As Byte
        Dim fout As FileStream = Nothing
        Dim rijndaelEncrypt As CryptoStream = Nothing
        Dim rijnIV As Byte() = ASCIIEncoding.ASCII.GetBytes(IV)
        Dim readLen As Integer
        Dim mySymmetricAlgorithm As SymmetricAlgorithm = Nothing

        bin = New Byte(1023) {}
        Try

            mySymmetricAlgorithm = New RijndaelManaged()
            ' Keyバリデート
            ResizeKey(rijnKey, mySymmetricAlgorithm.Key.Length)
            ' IVバリデート
            ResizeKey(rijnIV, mySymmetricAlgorithm.IV.Length)
            fout = New FileStream(outName, FileMode.Create, FileAccess.Write)
            rijndaelEncrypt = New CryptoStream(fout, mySymmetricAlgorithm.CreateEncryptor(rijnKey, rijnIV), CryptoStreamMode.Write)
            ' Read returns 0 only at the end, which ends the loop; an input already at its end
            ' yields a file of one 16-byte padding block.
            readLen = inStream.Read(bin, 0, 1024)
            Do While readLen > 0
                rijndaelEncrypt.Write(bin, 0, readLen)
                readLen = inStream.Read(bin, 0, 1024)
            Loop
            rijndaelEncrypt.Close()
            rijndaelEncrypt.Clear()
            rijndaelEncrypt = Nothing

        Catch ex As Exception
            '暗号化失敗時の処理: 呼び出し元へ通知する
            Throw
        Finally
            Try
                If bin IsNot Nothing Then
                    Array.Clear(bin, 0, 1024)
                End If
            Catch ex As Exception
            Finally
                bin = Nothing
            End Try
            Try
                If mySymmetricAlgorithm IsNot Nothing Then
                    mySymmetricAlgorithm.Clear()
                End If
            Catch ex As Exception
            Finally
                mySymmetricAlgorithm = Nothing
            End Try
            Try
                If fout IsNot Nothing Then
                    fout.Close()
                End If
            Catch ex As Exception
            Finally
                fout = Nothing
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Opens outName for writing, truncating it, and returns an encrypting CryptoStream over it;
    ''' the caller must Close that stream to flush the last padded block and release the file. Any
    ''' exception returns Nothing instead of throwing.
    ''' </summary>
    Public Shared Function GetEncryptedStream(ByVal outName As String, ByVal rijnKey() As Byte) As Stream
        Dim fstream As FileStream
        Dim rijndaelEncrypt As CryptoStream
        Dim rijnIV As Byte() = ASCIIEncoding.ASCII.GetBytes(IV)
        Dim mySymmetricAlgorithm As SymmetricAlgorithm

        Try
            mySymmetricAlgorithm = New RijndaelManaged()

            'Create a RijndaelManaged object
            ' with the specified key and IV.
            ' Keyバリデート
            ResizeKey(rijnKey, mySymmetricAlgorithm.Key.Length)
            ' IVバリデート
            ResizeKey(rijnIV, mySymmetricAlgorithm.IV.Length)

            fstream = New FileStream(outName, FileMode.Create, FileAccess.Write)

            rijndaelEncrypt = New CryptoStream(fstream, mySymmetricAlgorithm.CreateEncryptor(rijnKey, rijnIV), CryptoStreamMode.Write)

            Return rijndaelEncrypt
        Catch ex As Exception
            Return Nothing
        End Try

    End Function


    Public Shared Sub DecryptFile(ByRef outStream As MemoryStream, ByVal inName As String, ByVal sKEY As String)
        '24byte文字列を24byte(バイト配列)に変換
        DecryptFile(outStream, inName, System.Text.Encoding.ASCII.GetBytes(sKEY))
    End Sub

    Public Shared Sub DecryptFile(ByRef outStream As MemoryStream, ByVal inName As String, ByVal rijnKey() As Byte)
        Dim rijnIV As Byte() = ASCIIEncoding.ASCII.GetBytes(IV)
        ' The file and algorithm are created before the Try, so a missing or locked file throws
        ' straight to the caller without running the Finally cleanup.
        Dim fin As New FileStream(inName, FileMode.Open, FileAccess.Read)
        Dim mySymmetricAlgorithm As SymmetricAlgorithm = New RijndaelManaged()
        Dim rijndaelDecrypt As CryptoStream = Nothing

        Try
            ' Keyバリデート
            ResizeKey(rijnKey, mySymmetricAlgorithm.Key.Length)
            ' IVバリデート
            ResizeKey(rijnIV, mySymmetricAlgorithm.IV.Length)

            ' Padding is checked when the last block is read, so a wrong key or damaged file can
            ' throw CryptographicException during CopyTo, which the Catch rethrows; plaintext is
            ' written at outStream's current position, then rewound below.
            rijndaelDecrypt = New CryptoStream(fin, mySymmetricAlgorithm.CreateDecryptor(rijnKey, rijnIV), CryptoStreamMode.Read)
            ' 復号したバイト列をそのまま書き込む(テキストとして再エンコードしない)
            rijndaelDecrypt.CopyTo(outStream)

            rijndaelDecrypt.Close()
            rijndaelDecrypt.Clear()
            rijndaelDecrypt = Nothing

            outStream.Position = 0
        Catch ex As Exception
            '復号化失敗時の処理: 呼び出し元へ通知する
            Throw
        Finally
            Try
                If mySymmetricAlgorithm IsNot Nothing Then
                    mySymmetricAlgorithm.Clear()
                End If
            Catch ex As Exception
            Finally
                mySymmetricAlgorithm = Nothing
            End Try
            Try
                If rijndaelDecrypt IsNot Nothing Then
                    rijndaelDecrypt.Close()
                End If
            Catch ex As Exception
            Finally
                rijndaelDecrypt = Nothing
            End Try
            Try
                If fin IsNot Nothing Then
                    fin.Close()
                End If
            Catch ex As Exception
            Finally
                fin = Nothing
            End Try
            fin = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns a decrypting CryptoStream over the open file, which the caller must Close to release
    ''' it. Failures inside the Try return Nothing, but a failure opening the file throws, since the
    ''' FileStream is created before the Try.
    ''' </summary>
    Public Shared Function GetDecryptedStream(ByVal inName As String, ByVal rijnKey() As Byte) As CryptoStream
        Dim rijnIV As Byte() = ASCIIEncoding.ASCII.GetBytes(IV)
        Dim fin As FileStream
        Dim rijndaelDecrypt As CryptoStream
        Dim mySymmetricAlgorithm As SymmetricAlgorithm

        fin = New FileStream(inName, FileMode.Open, FileAccess.Read)

        'create a RijndaelManaged object with the specified key and IV.
        mySymmetricAlgorithm = New RijndaelManaged()

        Try
            ' Keyバリデート
            ResizeKey(rijnKey, mySymmetricAlgorithm.Key.Length)
            ' IVバリデート
            ResizeKey(rijnIV, mySymmetricAlgorithm.IV.Length)

            'create a RijndaelManaged decrytor to perform the stream transform.
            rijndaelDecrypt = New CryptoStream(fin, mySymmetricAlgorithm.CreateDecryptor(rijnKey, rijnIV), CryptoStreamMode.Read)

            Return rijndaelDecrypt
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

#End Region

#Region "Private Shared methods"

    ''' <summary>
    ''' ReDim Preserve keeps the leading bytes, truncating a longer array and zero-padding a shorter
    ''' one, e.g. 24 key bytes become 32 with the last 8 zero. For the public methods' ByVal key
    ''' parameters, ByRef only replaces their local copy, so the caller's array is unchanged.
    ''' </summary>
    Private Shared Sub ResizeKey(ByRef sourceArray() As Byte, ByVal keySize As Integer)
        ReDim Preserve sourceArray(keySize - 1)
    End Sub

#End Region



End Class
End Namespace
