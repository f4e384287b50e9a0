''' <summary>
''' The user's report settings.
''' </summary>
Public Class UserSettings
    Public DataColumnsView As New DataColumnsView
End Class

''' <summary>
''' The report's data columns, in the order they are drawn. The default columns are the ones that
''' the report renderer can fill; only the value column is totalled.
''' </summary>
Public Class DataColumnsView
    Public DataCols As New List(Of UserReportColumn) From {
        New UserReportColumn(StringStore.buu, 110, UserReportCellFormat.textFormat),
        New UserReportColumn(StringStore.buw, 110, UserReportCellFormat.textFormat),
        New UserReportColumn("Heir", 90, UserReportCellFormat.textFormat),
        New UserReportColumn(StringStore.B11AA, 90, UserReportCellFormat.textFormat),
        New UserReportColumn(StringStore.C11AA, 90, UserReportCellFormat.textFormat),
        New UserReportColumn(StringStore.buy, 70, UserReportCellFormat.integerFormat),
        New UserReportColumn(StringStore.bvc, 90, UserReportCellFormat.currencyFormat, True)}

    ''' <summary>
    ''' Sets every column's running total back to 0.
    ''' </summary>
    Public Sub resetTotals()
        For Each col As UserReportColumn In DataCols
            col.ColTotal = 0
        Next
    End Sub
End Class

''' <summary>
''' One report column: its header text, whether it is shown, its width, its cell format, and
''' whether it is totalled, with its running total.
''' </summary>
Public Class UserReportColumn
    Public ColText As String
    Public ColDisplay As Boolean = True
    Public ColWidth As Integer
    Public ColFormat As UserReportCellFormat
    Public ColTotalUp As Boolean
    Public ColTotal As Double

    Public Sub New(ByVal text As String, ByVal width As Integer, ByVal format As UserReportCellFormat, Optional ByVal totalUp As Boolean = False)
        ColText = text
        ColWidth = width
        ColFormat = format
        ColTotalUp = totalUp
    End Sub
End Class
