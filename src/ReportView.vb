''' <summary>
''' Shows the inventory report on the main window, scrolling when the image is larger than the
''' view, and holds what the renderer reads: the field, the filter, the groups and their colours.
''' </summary>
Public Class ReportView
    Inherits Panel

    Public SelectedField As ReportField = ReportField.Category
    Public Filter As New ItemFilter
    Public GroupedStats As New GroupedStatistics
    Public ColorMap As New ColorMap
    Private picture As New PictureBox With {.SizeMode = PictureBoxSizeMode.AutoSize}

    Public Sub New()
        AutoScroll = True
        Controls.Add(picture)
    End Sub

    ''' <summary>
    ''' Draws the report again, grouped by SelectedField.
    ''' </summary>
    Public Sub RenderReport()
        Dim renderer As New InventoryReportRenderer(SelectedField, Filter, SortOrder2.AscendingByKey, GroupedStats)
        If picture.Image IsNot Nothing Then picture.Image.Dispose()
        picture.Image = renderer.Render(ClientSize.Width, ClientSize.Height)
    End Sub

    ''' <summary>
    ''' A report already shown is drawn again to fill the new size.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        If picture.Image IsNot Nothing Then RenderReport()
    End Sub
End Class

''' <summary>
''' The groups of each field among the session's records: their distinct values, in ascending
''' order.
''' </summary>
Public Class GroupedStatistics
    Public ReadOnly Property Item(ByVal field As ReportField) As List(Of StatisticsGroup)
        Get
            Return My.Forms.FormState.Session.Storage.InventoryData.ItemRecords _
                .Select(Function(record) record.GetField(field.ToString())).Distinct() _
                .OrderBy(Function(name) name, StringComparer.Ordinal) _
                .Select(Function(name) New StatisticsGroup With {.GroupName = name}).ToList()
        End Get
    End Property
End Class

Public Class StatisticsGroup
    Public GroupName As String
End Class

''' <summary>
''' The groups chosen for each field. A field with no criteria lets every group through.
''' </summary>
Public Class ItemFilter
    Friend Criteria As New Dictionary(Of ReportField, List(Of String))

    Public Function Matches(ByVal groupName As String, ByVal field As ReportField) As Boolean
        Return Not Criteria.ContainsKey(field) OrElse Criteria(field).Contains(groupName)
    End Function

    ''' <summary>
    ''' Whether the record belongs to a chosen group of every field that has criteria.
    ''' </summary>
    Public Function Matches(ByVal record As ItemRecordType) As Boolean
        Return Criteria.Keys.All(Function(field) Matches(record.GetField(field.ToString()), field))
    End Function

    Public Function GetCriteriaText(ByVal field As ReportField) As String
        If Not Criteria.ContainsKey(field) Then Return ""
        Return String.Join(", ", Criteria(field))
    End Function
End Class

''' <summary>
''' Gives each group of a field its own colour, kept for the run.
''' </summary>
Public Class ColorMap
    Private palette As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.Crimson, Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.HotPink}
    Private colors As New Dictionary(Of String, Color)

    Public Function getColor(ByVal field As ReportField, ByVal groupName As String) As Color
        Dim key As String = field.ToString() & "|" & groupName
        If Not colors.ContainsKey(key) Then colors(key) = palette(colors.Count Mod palette.Length)
        Return colors(key)
    End Function
End Class
