''' <summary>
''' The one store that every screen reads and changes: the catalog, the locations and the records.
''' It lives in memory for the run.
''' </summary>
Public Class InventoryData
    ''' <summary>
    ''' Category name to the names of its catalog items. A small starter catalog is there from the
    ''' start, so the inventory screen always has a first category.
    ''' </summary>
    Public CategoryItems As New Dictionary(Of String, List(Of String)) From {
        {"Electronics", New List(Of String) From {"Camera", "Laptop", "Television"}},
        {"Furniture", New List(Of String) From {"Bed", "Chair", "Sofa", "Table"}},
        {"Kitchen", New List(Of String) From {"Blender", "Microwave", "Toaster"}},
        {"Tools", New List(Of String) From {"Drill", "Hammer", "Ladder", "Saw"}}}

    ''' <summary>
    ''' StringStore.clu is the location that the location manager never lists, so this list is never
    ''' empty.
    ''' </summary>
    Public Location As New List(Of String) From {StringStore.clu}

    Public ItemRecords As New List(Of ItemRecordType)

    Public CurrentUserSettings As New UserSettings

    ''' <summary>
    ''' Every location with its number of records, 0 included.
    ''' </summary>
    Public Function itemsPerLocation() As Dictionary(Of String, Integer)
        Dim counts As New Dictionary(Of String, Integer)
        For Each name As String In Location
            counts(name) = ItemRecords.Where(Function(record) record.Location = name).Count()
        Next
        Return counts
    End Function
End Class

''' <summary>
''' One record of an item at a location. A class, so that a record read back from a list is the
''' same instance that ItemRecords holds.
''' </summary>
Public Class ItemRecordType
    Public Item, Category, Location, Heir, Condition, Owner As String
    Public Quantity As Integer
    Public PricePerItem As Decimal
    Private objString As String = "Item"

    ''' <summary>
    ''' Picks, by its name, the field that ToString returns.
    ''' </summary>
    Public Sub setObjString(ByVal name As String)
        objString = name
    End Sub

    ''' <summary>
    ''' The value of the field with this name. The names of ReportField are field names too.
    ''' </summary>
    Friend Function GetField(ByVal name As String) As String
        Select Case name
            Case "Category" : Return Category
            Case "Location" : Return Location
            Case "Heir" : Return Heir
            Case "Condition" : Return Condition
            Case "Owner" : Return Owner
        End Select
        Return Item
    End Function

    Public Overrides Function ToString() As String
        Return GetField(objString)
    End Function
End Class

Public Class ItemBase
End Class
