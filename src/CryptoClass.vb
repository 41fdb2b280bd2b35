Imports System.IO
Imports System.Security.Cryptography

' Encrypts and decrypts files with a key and IV derived from the password (Rfc2898DeriveBytes).
' An encrypted file holds the salt, then the encrypted content; that content begins with the salt
' again, which decryption checks to tell a wrong password, algorithm or level.
Public Class CryptoClass
    ''' <summary>
    ''' Raised inside Transform, which runs on a Task.Run thread-pool thread, so UI handlers receive
    ''' it off the UI thread; it fires once per copied buffer with the percent of the source file
    ''' read so far.
    ''' </summary>
    Public Shared Event ProgressChanged(percent As Integer)

    ''' <summary>
    ''' Runs Transform on a thread-pool thread; every failure comes back as a False result instead
    ''' of an exception.
    ''' </summary>
    Public Shared Function EncryptFile(file As String, destFile As String, password As String, algorithm As SymmetricAlgorithm, keySize As Integer, saltSize As Integer, iterations As Integer) As Task(Of Boolean)
        Return Task.Run(Function() Transform(file, destFile, password, algorithm, keySize, saltSize, iterations, True))
    End Function

    Public Shared Function DecryptFile(file As String, destFile As String, password As String, algorithm As SymmetricAlgorithm, keySize As Integer, saltSize As Integer, iterations As Integer) As Task(Of Boolean)
        Return Task.Run(Function() Transform(file, destFile, password, algorithm, keySize, saltSize, iterations, False))
    End Function

    ''' <summary>
    ''' Both directions derive key and IV from the same salt, so decryption rebuilds the same key
    ''' only with the same password, salt size, iterations, algorithm and key size used to encrypt.
    ''' </summary>
    Private Shared Function Transform(file As String, destFile As String, password As String, algorithm As SymmetricAlgorithm, keySize As Integer, saltSize As Integer, iterations As Integer, encrypt As Boolean) As Boolean
        Try
            Using source As New FileStream(file, FileMode.Open, FileAccess.Read), dest As New FileStream(destFile, FileMode.Create, FileAccess.Write)
                ' Salt(saltSize - 1) holds saltSize bytes, for example 16 bytes when saltSize is
                ' 16.
                Dim salt(saltSize - 1) As Byte
                If encrypt Then
                    Using rng As New RNGCryptoServiceProvider
                        rng.GetBytes(salt)
                    End Using
                    dest.Write(salt, 0, saltSize)
                ElseIf source.Read(salt, 0, saltSize) <> saltSize Then
                    Return False
                End If

                Using keyBytes As New Rfc2898DeriveBytes(password, salt, iterations)
                    ' KeySize must be set before Key and must be legal for the algorithm;
                    ' otherwise the setter throws and the catch below returns False.
                    algorithm.KeySize = keySize
                    ' Key and IV are read in sequence from one derivation: for AES-256 with
                    ' 128-bit blocks, the first 32 bytes become the key and the next 16 the IV.
                    algorithm.Key = keyBytes.GetBytes(keySize \ 8)
                    algorithm.IV = keyBytes.GetBytes(algorithm.BlockSize \ 8)
                End Using

                If encrypt Then
                    Using crypto As New CryptoStream(dest, algorithm.CreateEncryptor(), CryptoStreamMode.Write)
                        ' The salt is encrypted again as a known prefix, which decryption compares
                        ' to detect a wrong key.
                        crypto.Write(salt, 0, saltSize)
                        Copy(source, crypto, source)
                    End Using
                Else
                    Using crypto As New CryptoStream(source, algorithm.CreateDecryptor(), CryptoStreamMode.Read)
                        Dim check(saltSize - 1) As Byte
                        ' With any mismatched setting the derived key differs, so the decrypted
                        ' prefix does not match the salt, or a padding error is thrown and caught
                        ' below.
                        If crypto.Read(check, 0, saltSize) <> saltSize OrElse Not check.SequenceEqual(salt) Then
                            Return False
                        End If
                        ' Progress is measured on the raw file stream, because only it has a known
                        ' length and position.
                        Copy(crypto, dest, source)
                    End Using
                End If
            End Using
            ' Ending the Using blocks disposes the CryptoStream, which writes the final padded
            ' block, so True is returned only after the output is complete.
            Return True
        Catch
            ' A missing file, an invalid key size and bad padding all end here alike; callers
            ' cannot tell them apart.
            Return False
        End Try
    End Function

    ' Copies input to output, reporting how much of the source file has been read.
    Private Shared Sub Copy(input As Stream, output As Stream, source As Stream)
        ' Holds 81,920 bytes per read.
        Dim buffer(81919) As Byte
        Dim count As Integer = input.Read(buffer, 0, buffer.Length)
        While count > 0
            output.Write(buffer, 0, count)
            ' Position is a Long, so multiplying by 100 does not overflow before CInt; for
            ' example, after 81,920 of 200,000 bytes, 81920 * 100 \ 200000 = 40.
            RaiseEvent ProgressChanged(CInt(source.Position * 100 \ source.Length))
            count = input.Read(buffer, 0, buffer.Length)
        End While
    End Sub
End Class
