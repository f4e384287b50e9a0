Imports System.Security.Cryptography

''' <summary>
''' Represents a one-way hash
''' </summary>
Partial Public Class Crc32Utilities

    ''' <summary>
    ''' Selects the algorithm; the constructor maps each value to one HashAlgorithm instance.
    ''' </summary>
    Public Enum HashAlgorithmKind
        CRC32
        SHA1
        SHA256
        SHA384
        SHA512
        MD5
    End Enum

    Private _hashAlgorithm As HashAlgorithm
    ''' <summary>
    ''' One result object is shared by every call. Each ComputeHash overwrites its Bytes and returns
    ''' the same instance, so earlier returned results change too.
    ''' </summary>
    Private _result As HashResult = New HashResult()

    ''' <summary>
    ''' Private, so callers must choose an algorithm.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Create a new hash object
    ''' </summary>
    ''' <param name="algorithm">Hash algorithm to use</param>
    Public Sub New(ByVal algorithm As HashAlgorithmKind)
        'Choose hashing algorithm
        Select Case algorithm
            Case HashAlgorithmKind.CRC32
                Me._hashAlgorithm = New Crc32Algorithm()
            Case HashAlgorithmKind.SHA1
                Me._hashAlgorithm = New SHA1Managed()
            Case HashAlgorithmKind.SHA256
                Me._hashAlgorithm = New SHA256Managed()
            Case HashAlgorithmKind.SHA384
                Me._hashAlgorithm = New SHA384Managed()
            Case HashAlgorithmKind.SHA512
                Me._hashAlgorithm = New SHA512Managed()
            Case HashAlgorithmKind.MD5
                Me._hashAlgorithm = New MD5CryptoServiceProvider()
        End Select

    End Sub

    ''' <summary>
    ''' Get the last computed hash
    ''' </summary>
    Public ReadOnly Property Result As HashResult
        Get
            Return Me._result
        End Get
    End Property

    ''' <summary>
    ''' Create an updated hash of input Stream (e.g., FileStream)
    ''' </summary>
    ''' <remarks>Create a new hash object first</remarks>
    Public Function ComputeHash(ByRef s As System.IO.Stream) As HashResult

        ' Reads the stream from its current position to the end.
        Me._result.Bytes = Me._hashAlgorithm.ComputeHash(s)
        Return Me._result

    End Function

    ''' <summary>
    ''' Create an updated hash of array
    ''' </summary>
    ''' <param name="data">Data to hash</param>
    ''' <remarks>Create a new hash object first</remarks>
    Public Function ComputeHash(ByVal data As HashResult) As HashResult
        Return Me.HashBytes(data.Bytes)

    End Function

    ''' <summary>
    ''' Create an updated hash of data with salt prepended
    ''' </summary>
    ''' <param name="data">Data to hash</param>
    ''' <param name="salt">Salt to use in this hash</param>
    ''' <remarks>Create a new hash object first</remarks>
    Public Function ComputeSaltedHash(ByVal data As HashResult, ByVal salt As HashResult) As HashResult

        ' The buffer holds the salt followed by the data. A 4-byte salt and 10-byte data give 14
        ' bytes, with the data at offset 4. An empty salt gives the plain hash.
        Dim buf() As Byte = New Byte(data.Bytes.Length + salt.Bytes.Length - 1) {}
        salt.Bytes.CopyTo(buf, 0)
        data.Bytes.CopyTo(buf, salt.Bytes.Length)

        Return Me.HashBytes(buf)

    End Function

    Private Function HashBytes(ByVal data() As Byte) As HashResult
        Me._result.Bytes = Me._hashAlgorithm.ComputeHash(data)
        Return Me._result

    End Function

End Class
