''' <summary>
''' Converts hex and base64 text to byte arrays and back, and fills StringStore template strings to
''' build single text lines. Both decoders return Nothing for null or empty input and rethrow parse
''' failures as a FormatException whose message includes the rejected input, with the original error
''' kept as the inner exception. Each formatting helper appends Environment.NewLine to its template
''' before substituting values.
''' </summary>
Friend Class EncodingHelper

#Region "hex and base64 encoding"
    ''' <summary>
    ''' Each pair of characters is parsed as one base-16 byte; for example "0AFF" gives octets = 2
    ''' and the bytes 0x0A and 0xFF.
    ''' </summary>
    Friend Shared Function FromHex(ByVal hexEncoded As String) As Byte()

        ' Null and empty input both give Nothing rather than an empty array, so callers must check
        ' the result.
        If String.IsNullOrEmpty(hexEncoded) Then Return Nothing

        Dim octets As Integer

        ' Every exception type is caught here, so a bad character and an odd-length input both
        ' surface as a FormatException.
        Try
            ' Length / 2 is rounded up, so an odd length ends in a lone character whose pair can't
            ' be read, and the input is refused like any other bad hex.
            octets = Convert.ToInt32(Math.Ceiling(hexEncoded.Length / 2))
            Dim result(octets - 1) As Byte
            For i As Integer = 0 To octets - 1
                result(i) = Convert.ToByte(hexEncoded.Substring(i * 2, 2), 16)
            Next
            Return result
        Catch ex As Exception
            ' informative message
            Throw New FormatException(
              StringStore.bww & Environment.NewLine & hexEncoded & Environment.NewLine,
              ex)
        End Try

    End Function

    ' convert base64 to octets
    '
    Friend Shared Function FromBase64(ByVal base64Encoded As String) As Byte()

        If String.IsNullOrEmpty(base64Encoded) Then Return Nothing

        ' Only a FormatException is wrapped; any other exception passes through unchanged.
        Try
            Return Convert.FromBase64String(base64Encoded)

        Catch ex As FormatException
            ' informative message
            Throw New FormatException(
                StringStore.bwy & Environment.NewLine & base64Encoded & Environment.NewLine,
              ex)
        End Try

    End Function

    'convert octets to base64
    '
    Friend Shared Function ToBase64(ByVal b() As Byte) As String

        ' An empty array encodes to "", which FromBase64 turns back into Nothing rather than an
        ' empty array.
        If b Is Nothing OrElse b.Length = 0 Then Return ""

        Return Convert.ToBase64String(b)

    End Function

#End Region

#Region "xml element processing"
    ''' <summary>
    ''' The key fills placeholder 0 of the template and the value fills placeholder 1.
    ''' </summary>
    Friend Shared Function FormatKeyValue(ByVal key As String, ByVal value As String) As String
        Dim s As String = StringStore.bxa & Environment.NewLine
        Return String.Format(s, key, value)
    End Function

    Friend Shared Function FormatElement(ByVal element As String, ByVal value As String) As String
        Dim s As String = StringStore.bxc & Environment.NewLine
        Return String.Format(s, element, value)
    End Function

    ''' <summary>
    ''' isClosing selects which of two templates is used; the element fills placeholder 0.
    ''' </summary>
    Friend Shared Function FormatTag(ByVal element As String, ByVal Optional isClosing As Boolean = False) As String
        Dim s As String
        If isClosing Then
            s = StringStore.bxe & Environment.NewLine
        Else
            s = StringStore.B41AA & Environment.NewLine
        End If
        Return String.Format(s, element)
    End Function
#End Region


End Class
