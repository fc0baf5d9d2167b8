Imports System.Text

Public Class CryptoControlTests

    ''' <summary>
    ''' MemoryStream.ToArray still works after the stream is closed, so the result does not depend
    ''' on DecryptFile leaving it open.
    ''' </summary>
    Private Shared Function Decrypt(file As String, key As String) As String
        Dim output As New MemoryStream()
        CCryptoControl.DecryptFile(output, file, key)
        Return Encoding.UTF8.GetString(output.ToArray())
    End Function

    <Fact>
    Public Sub EncryptedFileDecryptsOnlyWithItsKey()
        ' GetTempFileName creates an empty file, which EncryptData then writes over.
        Dim file As String = Path.GetTempFileName()
        Try
            Dim text As String = "<SettingList>機器の設定</SettingList>"
            Dim input As New MemoryStream(Encoding.UTF8.GetBytes(text))
            CCryptoControl.EncryptData(input, file, "0123456789abcdefghijklmn")

            ' The file must not hold the plain text.
            Assert.NotEqual(text, Encoding.UTF8.GetString(IO.File.ReadAllBytes(file)))
            Assert.Equal(text, Decrypt(file, "0123456789abcdefghijklmn"))
            ' A different key must fail with CryptographicException rather than give other text.
            Assert.Throws(Of Security.Cryptography.CryptographicException)(Function() Decrypt(file, "another key"))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub BytesComeBackUnchangedAndAFailedWriteReachesTheCaller()
        Dim file As String = Path.GetTempFileName()
        Try
            ' Arbitrary bytes, compared as bytes, so the round trip is checked without any text
            ' decoding.
            Dim bytes As Byte() = {&HFF, &HFE, 0, &H80, &HC3, &H28}
            CCryptoControl.EncryptData(New MemoryStream(bytes), file, "0123456789abcdefghijklmn")
            Dim output As New MemoryStream()
            CCryptoControl.DecryptFile(output, file, "0123456789abcdefghijklmn")
            Assert.Equal(bytes, output.ToArray())

            ' The GUID folder is never created, so the write fails; ThrowsAny also accepts
            ' subclasses such as DirectoryNotFoundException.
            Dim missingFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "out.bin")
            Assert.ThrowsAny(Of IOException)(Sub() CCryptoControl.EncryptData(New MemoryStream(bytes), missingFolder, "0123456789abcdefghijklmn"))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub
End Class
