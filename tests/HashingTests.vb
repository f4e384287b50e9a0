''' <summary>
''' Checks Crc32Utilities against fixed expected digests for each algorithm kind it names, and
''' checks EncodingHelper's hex and Base64 conversions. Two shared helpers turn ASCII text into a
''' HashResult and a digest into lowercase hex, so every assertion compares plain strings. The tests
''' also require that one hasher instance can be reused, that a salted hash equals the plain hash of
''' salt then data, that a stream hashes like its bytes, and that empty and malformed encoder input
''' behaves as shown.
''' </summary>
Public Class HashingTests

    ''' <summary>
    ''' Hashes the ASCII bytes of message with a new hasher of the given kind and returns the digest
    ''' in the helper Hex's form.
    ''' </summary>
    Private Shared Function Hash(ByVal kind As Crc32Utilities.HashAlgorithmKind, ByVal message As String) As String
        Return Hex(New Crc32Utilities(kind).ComputeHash(New HashResult With {.Bytes = Text.Encoding.ASCII.GetBytes(message)}).Bytes)
    End Function

    ''' <summary>
    ''' BitConverter writes {171, 205} as "AB-CD"; dropping the dashes and lowering the case gives
    ''' "abcd", the form of the expected strings.
    ''' </summary>
    Private Shared Function Hex(ByVal bytes As Byte()) As String
        Return BitConverter.ToString(bytes).Replace("-", "").ToLowerInvariant()
    End Function

    <Fact>
    Public Sub Crc32GivesTheCheckValueAndStartsEachMessageAfresh()
        Dim crc As New Crc32Utilities(Crc32Utilities.HashAlgorithmKind.CRC32)
        Dim check As New HashResult With {.Bytes = Text.Encoding.ASCII.GetBytes("123456789")}

        Assert.Equal("cbf43926", Hex(crc.ComputeHash(check).Bytes))
        ' Hashing other data between two checks of the same input on one instance makes the third
        ' assertion fail if any state carries over between calls.
        Assert.Equal("352441c2", Hex(crc.ComputeHash(New HashResult With {.Bytes = Text.Encoding.ASCII.GetBytes("abc")}).Bytes))
        Assert.Equal("cbf43926", Hex(crc.ComputeHash(check).Bytes))
    End Sub

    <Theory>
    <InlineData(Crc32Utilities.HashAlgorithmKind.SHA1, "a9993e364706816aba3e25717850c26c9cd0d89d")>
    <InlineData(Crc32Utilities.HashAlgorithmKind.SHA256, "ba7816bf8f01cfea414140de5dae2223b00361a396177a9cb410ff61f20015ad")>
    <InlineData(Crc32Utilities.HashAlgorithmKind.MD5, "900150983cd24fb0d6963f7d28e17f72")>
    Public Sub HashOfAbcIsThePublishedTestVector(ByVal kind As Crc32Utilities.HashAlgorithmKind, ByVal expected As String)
        Assert.Equal(expected, Hash(kind, "abc"))
    End Sub

    <Fact>
    Public Sub SaltedHashIsTheHashOfSaltFollowedByData()
        Dim sha1 As New Crc32Utilities(Crc32Utilities.HashAlgorithmKind.SHA1)
        ' Read with the test's name, "ab" in the second argument is the salt; the expected SHA-1
        ' of "abc" holds only if the salt bytes come before the data "c".
        Dim result As HashResult = sha1.ComputeSaltedHash(New HashResult With {.Bytes = Text.Encoding.ASCII.GetBytes("c")},
                                                          New HashResult With {.Bytes = Text.Encoding.ASCII.GetBytes("ab")})
        Assert.Equal(Hash(Crc32Utilities.HashAlgorithmKind.SHA1, "abc"), Hex(result.Bytes))
    End Sub

    <Fact>
    Public Sub HashOfAStreamEqualsHashOfItsBytes()
        ' Because 7 and 256 share no factor, each run of 256 indices gives every byte value once;
        ' for example, i = 37 gives 259 mod 256 = 3.
        Dim data As Byte() = Enumerable.Range(0, 10000).Select(Function(i) CByte(i * 7 Mod 256)).ToArray()
        For Each kind In {Crc32Utilities.HashAlgorithmKind.CRC32, Crc32Utilities.HashAlgorithmKind.SHA256}
            Dim hasher As New Crc32Utilities(kind)
            Dim s As IO.Stream = New IO.MemoryStream(data)
            Dim fromStream As String = Hex(hasher.ComputeHash(s).Bytes)
            Assert.Equal(Hex(hasher.ComputeHash(New HashResult With {.Bytes = data}).Bytes), fromStream)
        Next
    End Sub

    <Fact>
    Public Sub EncodingHelperRoundTripsAndGivesNothingForEmptyInput()
        Dim bytes As Byte() = {0, 31, 171, 255, 16}
        ' The mixed-case "Fab" shows that FromHex reads both cases: 0x1F is 31 and 0xab is 171.
        Assert.Equal(bytes, EncodingHelper.FromHex("001FabFF10"))
        Assert.Equal(bytes, EncodingHelper.FromBase64(EncodingHelper.ToBase64(bytes)))
        Assert.Equal("AB+r/xA=", EncodingHelper.ToBase64(bytes))
        ' Empty or Nothing input decodes to Nothing but encodes to "".
        Assert.Null(EncodingHelper.FromHex(""))
        Assert.Null(EncodingHelper.FromHex(Nothing))
        Assert.Null(EncodingHelper.FromBase64(""))
        Assert.Equal("", EncodingHelper.ToBase64(Nothing))
        Assert.Equal("", EncodingHelper.ToBase64({}))
    End Sub

    <Theory>
    <InlineData("zz", True)>
    <InlineData("abcde", True)>
    <InlineData("@@@@", False)>
    Public Sub BadHexOrBase64ThrowsFormatExceptionCarryingTheInput(ByVal text As String, ByVal isHex As Boolean)
        ' "zz" has no hex digits, "abcde" has an odd length, and "@@@@" lies outside the Base64
        ' alphabet; each must throw a FormatException whose message quotes the input.
        Dim ex As FormatException = Assert.Throws(Of FormatException)(
            Sub()
                If isHex Then EncodingHelper.FromHex(text) Else EncodingHelper.FromBase64(text)
            End Sub)
        Assert.Contains(text, ex.Message)
    End Sub
End Class
