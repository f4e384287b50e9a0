''' <summary>
''' The data of one run of the program.
''' </summary>
Public Class Session
    Public Storage As New Storage
End Class

''' <summary>
''' Holds the inventory and applies the location manager's changes to it as they happen.
''' </summary>
Public Class Storage
    Public InventoryData As New InventoryData

    ''' <summary>
    ''' Adds a location.
    ''' </summary>
    Public Sub AddLocation(ByVal name As String)
        InventoryData.Location.Add(name)
    End Sub

    ''' <summary>
    ''' Renames a location; its records move with it.
    ''' </summary>
    Public Sub RenameLocation(ByVal oldName As String, ByVal newName As String)
        InventoryData.Location(InventoryData.Location.IndexOf(oldName)) = newName
        For Each record As ItemRecordType In InventoryData.ItemRecords
            If record.Location = oldName Then record.Location = newName
        Next
    End Sub

    ''' <summary>
    ''' Removes a location together with its records.
    ''' </summary>
    Public Sub RemoveLocation(ByVal name As String)
        InventoryData.Location.Remove(name)
        InventoryData.ItemRecords.RemoveAll(Function(record) record.Location = name)
    End Sub
End Class
