Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' Each test works in its own temporary folder, created before it runs and deleted after.
''' </summary>
Public Class CryptoClassTests
    Private dir As String

    <SetUp>
    Public Sub CreateFolder()
        ' GetRandomFileName gives a fresh name each time, so tests never share files.
        dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
    End Sub

    <TearDown>
    Public Sub DeleteFolder()
        Directory.Delete(dir, True)
    End Sub

    Private Function NewFile(name As String, size As Integer) As String
        Dim data(size - 1) As Byte
        ' Seeding Random with the size makes the same size always produce the same content.
        Call New Random(size).NextBytes(data)
        Dim file As String = Path.Combine(dir, name)
        IO.File.WriteAllBytes(file, data)
        Return file
    End Function

    <Test>
    Public Sub EachAlgorithmRoundTripsAFile()
        ' AES appears twice to cover both 256- and 128-bit keys; each entry lines up with the key
        ' size at the same index below.
        Dim algorithms As Func(Of SymmetricAlgorithm)() = {Function() New AesManaged, Function() New AesManaged, Function() New TripleDESCryptoServiceProvider, Function() New RC2CryptoServiceProvider}
        Dim keySizes As Integer() = {256, 128, 192, 128}
        Dim file As String = NewFile("plain.txt", 200000)
        For i As Integer = 0 To 3
            ' Reusing the same output names each pass works because FileMode.Create overwrites the
            ' previous pass's files.
            Assert.IsTrue(CryptoClass.EncryptFile(file, file & ".easycrypt", "secret", algorithms(i)(), keySizes(i), 16, 4096).Result)
            Assert.IsTrue(CryptoClass.DecryptFile(file & ".easycrypt", file & ".out", "secret", algorithms(i)(), keySizes(i), 16, 4096).Result)
            ' The index in the message shows which algorithm broke the round trip.
            CollectionAssert.AreEqual(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(file & ".out"), "algorithm " & i)
        Next
    End Sub

    <Test>
    Public Sub DecryptionFailsWithoutThrowing()
        Dim file As String = NewFile("plain.txt", 1000)
        Assert.IsTrue(CryptoClass.EncryptFile(file, file & ".easycrypt", "secret", New AesManaged, 256, 32, 8192).Result)
        ' wrong password, wrong level, wrong algorithm, a file shorter than the salt, a missing file
        Assert.IsFalse(CryptoClass.DecryptFile(file & ".easycrypt", file & ".out", "Secret", New AesManaged, 256, 32, 8192).Result)
        ' Salt size 16 and 4096 iterations differ from the 32 and 8192 used to encrypt, so only 16
        ' salt bytes are read and the derived key differs.
        Assert.IsFalse(CryptoClass.DecryptFile(file & ".easycrypt", file & ".out", "secret", New AesManaged, 256, 16, 4096).Result)
        ' A 128-bit AES key gives a different key from the 256-bit one used to encrypt.
        Assert.IsFalse(CryptoClass.DecryptFile(file & ".easycrypt", file & ".out", "secret", New AesManaged, 128, 32, 8192).Result)
        ' A 10-byte file cannot supply a 32-byte salt.
        Assert.IsFalse(CryptoClass.DecryptFile(NewFile("short", 10), file & ".out", "secret", New AesManaged, 256, 32, 8192).Result)
        ' Opening the missing file throws inside Transform, and the catch turns that into False.
        Assert.IsFalse(CryptoClass.DecryptFile(Path.Combine(dir, "missing"), file & ".out", "secret", New AesManaged, 256, 32, 8192).Result)
    End Sub

    <Test>
    Public Sub ProgressReaches100()
        Dim percents As New List(Of Integer)
        ' The event is Shared, so the handler is a plain delegate of the event's generated type.
        Dim handler As CryptoClass.ProgressChangedEventHandler = Sub(percent) percents.Add(percent)
        AddHandler CryptoClass.ProgressChanged, handler
        Try
            Dim file As String = NewFile("plain.txt", 500000)
            Assert.IsTrue(CryptoClass.EncryptFile(file, file & ".easycrypt", "secret", New AesManaged, 256, 16, 4096).Result)
        Finally
            ' The handler is removed even on failure, so it does not collect events from later
            ' tests.
            RemoveHandler CryptoClass.ProgressChanged, handler
        End Try
        ' 500,000 bytes need seven 81,920-byte reads, so several events are expected.
        Assert.Greater(percents.Count, 1)
        CollectionAssert.IsOrdered(percents)
        ' The last read leaves the source at its end, so the final value is exactly 100.
        Assert.AreEqual(100, percents.Last())
    End Sub
End Class
