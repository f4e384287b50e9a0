''' <summary>
''' The bytes of a hash, or of the data to hash.
''' </summary>
Public Class HashResult
    Public Property Bytes As Byte()
End Class
