''' <summary>
''' Report helpers: group membership and the currency format. Its fei member is a stand-in for
''' the program's hidden window title and returns its own name, like StringStore.
''' </summary>
Friend Module Messages
    Friend Const fei As String = "fei"

    ''' <summary>
    ''' Whether the record's value of the field is the group's name.
    ''' </summary>
    Friend Function IsInGroup(ByVal field As ReportField, ByVal groupName As String, ByVal record As ItemRecordType) As Boolean
        Return record.GetField(field.ToString()) = groupName
    End Function

    ''' <summary>
    ''' The symbol in front of a currency value; the report strips it before it totals.
    ''' </summary>
    Friend Function CurrencySymbol() As String
        Return "$"
    End Function

    ''' <summary>
    ''' The number part of a currency format: 7.5 becomes 7.50.
    ''' </summary>
    Friend Function CurrencyFormat() As String
        Return "0.00"
    End Function
End Module
