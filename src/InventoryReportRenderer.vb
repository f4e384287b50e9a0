''' <summary>
''' Draws an inventory report, grouped by one field, into a bitmap. The constructor keeps the
''' grouping field, filter and per-field group statistics and reads the current user settings from
''' shared form state. Render makes two passes over the same groups and records: the first sizes the
''' page from the displayed columns and the row counts, and the second draws each group's header,
''' its item rows and a totals row. Column totals are kept on the shared column objects in the
''' settings and are reset before each group. When there are no records, Render returns a white,
''' panel-sized image showing a message.
''' </summary>
Public Class InventoryReportRenderer
    ''' <summary>
    ''' _cut is the grouping field; a column whose ColText equals its name is left out, because that
    ''' value is the same on every row of a group.
    ''' </summary>
    Private _cut As ReportField, _filter As ItemFilter, _sortOrder As SortOrder2, _stats As GroupedStatistics
    ''' <summary>
    ''' Margins are in pixels.
    ''' </summary>
    Private _topMargin As Integer = 40, _leftMargin As Integer = 20, _rightMargin As Integer = 20, _bottomMargin As Integer = 10
    Private _settings As UserSettings

    Sub New(ByVal cut As ReportField, ByVal filter As ItemFilter, ByVal sortOrder As SortOrder2, ByVal stats As GroupedStatistics)
        _cut = cut
        _filter = filter
        _sortOrder = sortOrder
        _stats = stats
        _settings = My.Forms.FormState.Session.Storage.InventoryData.CurrentUserSettings
    End Sub

    Public Function Render(ByVal panelWidth As Integer, ByVal panelHeight As Integer) As Image

        ' This early return skips all layout work; the returned image is not disposed here and
        ' belongs to the caller, as the full report does.
        If My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Count = 0 Then
            Dim emptyImage As Image = New Bitmap(panelWidth, panelHeight)
            Dim emptyGraphics As Graphics = Graphics.FromImage(emptyImage)
            emptyGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            emptyGraphics.Clear(Color.White)
            Dim messageFont As Font = New Font(StringStore.buc, 12, FontStyle.Regular)
            emptyGraphics.DrawString(StringStore.B01AA, messageFont, Brushes.Red, 15, _topMargin)
            messageFont.Dispose()
            emptyGraphics.Dispose()
            Return emptyImage
        End If

        ' The first column holds the group name in headers and the item name in rows; its text is
        ' trimmed until it is 5 px narrower than this width.
        Dim firstColumnWidth As Integer = 150
        ' The extra 17 px is the 10 px colour swatch plus a gap. With margins of 20 the base is 20
        ' + 17 + 150 + 20 = 207, and two displayed columns of 100 px give 407.
        Dim pageWidth As Integer = _leftMargin + 17 + firstColumnWidth + _rightMargin
        Dim pageHeight As Integer = 0

        'Calculate Page Width
        For i = 0 To _settings.DataColumnsView.DataCols.Count - 1
            Dim col As UserReportColumn = _settings.DataColumnsView.DataCols.Item(i)
            ' This visibility test is repeated in every drawing loop and must match it there, or
            ' the columns will not line up with the computed width.
            If Not col.ColText = _cut.ToString() And col.ColDisplay = True Then
                pageWidth = pageWidth + col.ColWidth
            End If
        Next

        ' Each group shown adds 73 px and each matching record adds 18. For example, one group
        ' with 3 records gives 50 + 73 + 54 = 177. The 73 is the 25 px header band plus the 48 px
        ' totals band in the drawing pass.
        pageHeight = _topMargin + _bottomMargin

        For i = 0 To _stats.Item(_cut).Count - 1
            Dim cutType As String = _stats.Item(_cut).Item(i).GroupName
            ' Groups named StringStore.bui are skipped; the drawing pass applies the same test so
            ' that its height matches this estimate.
            If _filter.Matches(cutType, _cut) And Not cutType = StringStore.bui Then
                pageHeight = pageHeight + 73
                For j = 0 To My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Count - 1
                    Dim itemRecord As ItemRecordType = My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Item(j)

                    If _filter.Matches(itemRecord) And Messages.IsInGroup(_cut, cutType, itemRecord) = True Then
                        pageHeight = pageHeight + 18
                    End If
                Next
            End If

        Next


        ' The image is never smaller than the panel in either dimension, so a short or narrow
        ' report still fills the panel.
        If pageHeight < panelHeight Then
            pageHeight = panelHeight
        End If

        Dim img As Image
        If pageWidth < panelWidth Then
            img = New Bitmap(panelWidth, pageHeight)
        Else
            img = New Bitmap(pageWidth, pageHeight)
        End If


        Dim g As Graphics = Graphics.FromImage(img)


        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.Clear(Color.White)


        Dim itemF As Font = New Font(StringStore.bue, 10, FontStyle.Regular)
        Dim fontBold As Font = New Font(StringStore.bug, 10, FontStyle.Bold)
        Dim rjust As StringFormat = New StringFormat
        ' Right-to-left layout, anchored at the column's right edge (xCoord + ColWidth),
        ' right-aligns the numeric text, and the three leading spaces keep a gap at that edge.
        rjust.FormatFlags = StringFormatFlags.DirectionRightToLeft
        Dim b As SolidBrush = New SolidBrush(Color.Red)

        'current height
        Dim yCoord As Integer
        yCoord = _topMargin

        For i = 0 To _stats.Item(_cut).Count - 1
            Dim cutType As String = _stats.Item(_cut).Item(i).GroupName
            If _filter.Matches(cutType, _cut) And Not cutType = StringStore.bui Then

                ' The swatch colour is looked up through ReportView's SelectedField and
                ' GroupedStats at the same index i, not through _cut and _stats, so both lists
                ' must hold their groups in the same order.
                b.Color = My.Forms.FormState.ReportView.ColorMap.getColor(My.Forms.FormState.ReportView.SelectedField, My.Forms.FormState.ReportView.GroupedStats.Item(My.Forms.FormState.ReportView.SelectedField).Item(i).GroupName)


                g.FillRectangle(b, _leftMargin, yCoord + 3, 10, 10)
                g.DrawRectangle(Pens.Black, _leftMargin, yCoord + 3, 10, 10)

                Dim str As String = cutType

                ' One character at a time is dropped from the end until the bold text fits within
                ' the first column less 5 px.
                While g.MeasureString(str, fontBold).Width > firstColumnWidth - 5
                    str = Left(str, Len(str) - 1)
                End While

                g.DrawString(str, fontBold, Brushes.Black, _leftMargin + 17, yCoord)

                Dim xCoord As Integer = _leftMargin + 17 + firstColumnWidth

                For j = 0 To _settings.DataColumnsView.DataCols.Count - 1
                    Dim col As UserReportColumn = _settings.DataColumnsView.DataCols.Item(j)
                    If Not col.ColText = _cut.ToString() And col.ColDisplay = True Then
                        If col.ColFormat = UserReportCellFormat.currencyFormat Or col.ColFormat = UserReportCellFormat.integerFormat Then
                            g.DrawString("   " & col.ColText, fontBold, Brushes.Black, xCoord + col.ColWidth, yCoord, rjust)
                        Else
                            g.DrawString(col.ColText, fontBold, Brushes.Black, xCoord, yCoord)
                        End If
                        xCoord = xCoord + col.ColWidth
                    End If
                Next


                'Print Line
                g.DrawLine(Pens.Gray, _leftMargin + 17, yCoord + 22, pageWidth - _rightMargin, yCoord + 22)
                ' The header band is 18 + 7 = 25 px, and the separator line above is drawn at +22
                ' inside it.
                yCoord = yCoord + 18
                yCoord = yCoord + 7

                Dim lineCoord As Integer = yCoord

                ' Totals are cleared for each group, so every totals row covers only the records
                ' drawn under it.
                _settings.DataColumnsView.resetTotals()

                For j = 0 To My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Count - 1
                    Dim itemRecord As ItemRecordType = My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Item(j)
                    ' This is the same filter and membership test as in the height pass, so the
                    ' row count agrees with the estimate.
                    If _filter.Matches(itemRecord) And Messages.IsInGroup(_cut, cutType, itemRecord) = True Then

                        xCoord = _leftMargin + 17

                        Dim record As String = itemRecord.Item

                        While g.MeasureString(record, itemF).Width > firstColumnWidth - 5
                            record = Left(record, Len(record) - 1)
                        End While

                        g.DrawString(record, itemF, Brushes.Black, xCoord, yCoord)

                        xCoord = _leftMargin + 17 + firstColumnWidth

                        For k = 0 To _settings.DataColumnsView.DataCols.Count - 1
                            Dim col As UserReportColumn = _settings.DataColumnsView.DataCols.Item(k)
                            If Not col.ColText = _cut.ToString() And col.ColDisplay = True Then

                                Dim colText = GetColumnText(itemRecord, col.ColText)

                                Dim parsedText As String
                                parsedText = colText

                                ' Only the first character is checked, so one leading currency or
                                ' sign mark is removed before the value is added into ColTotal.
                                If Left(colText, 1) = StringStore.buk Then parsedText = Right(colText, Len(colText) - 1)
                                If Left(colText, 1) = "$" Then parsedText = Right(colText, Len(colText) - 1)
                                If Left(colText, 1) = StringStore.bum Then parsedText = Right(colText, Len(colText) - 1)
                                If Left(colText, 1) = StringStore.buo Then parsedText = Right(colText, Len(colText) - 1)
                                If col.ColTotalUp = True Then col.ColTotal = col.ColTotal + parsedText

                                ' The text is trimmed for display only after the total is updated,
                                ' so a cut-off cell still adds its full value.
                                While g.MeasureString(colText, itemF).Width > col.ColWidth - 5
                                    colText = Left(colText, Len(colText) - 1)
                                End While
                                If col.ColFormat = UserReportCellFormat.currencyFormat Or col.ColFormat = UserReportCellFormat.integerFormat Then
                                    g.DrawString("   " & colText, itemF, Brushes.Black, xCoord + col.ColWidth, yCoord, rjust)
                                Else
                                    g.DrawString(colText, itemF, Brushes.Black, xCoord, yCoord)
                                End If
                                xCoord = xCoord + col.ColWidth
                            End If
                        Next
                        yCoord = yCoord + 18
                    End If
                Next

                'END OF CUT TOTAL

                'Print Line
                g.DrawLine(Pens.Gray, _leftMargin + 17, yCoord, pageWidth - _rightMargin, yCoord)

                Dim xCoord2 As Integer = _leftMargin + 17
                g.DrawString(StringStore.buq, fontBold, Brushes.Black, xCoord2, yCoord)
                xCoord2 = _leftMargin + 17 + firstColumnWidth

                ' xCoord2 advances for every displayed column, including those without totals, so
                ' each total sits under its own column.
                For k = 0 To _settings.DataColumnsView.DataCols.Count - 1
                    Dim col As UserReportColumn = _settings.DataColumnsView.DataCols.Item(k)
                    If Not col.ColText = _cut.ToString() And col.ColDisplay = True Then
                        If col.ColTotalUp = True Then
                            Select Case col.ColFormat
                                Case UserReportCellFormat.currencyFormat
                                    g.DrawString("   " & Format(col.ColTotal, Messages.CurrencySymbol() + Messages.CurrencyFormat()), fontBold, Brushes.Black, xCoord2 + col.ColWidth, yCoord, rjust)
                                Case UserReportCellFormat.integerFormat
                                    g.DrawString("   " & Format(col.ColTotal, StringStore.bus), fontBold, Brushes.Black, xCoord2 + col.ColWidth, yCoord, rjust)
                                Case Else
                                    ' A totalled column that is neither currency nor integer is
                                    ' still formatted as currency, but drawn left-aligned.
                                    g.DrawString(Format(col.ColTotal, Messages.CurrencySymbol() + Messages.CurrencyFormat()), fontBold, Brushes.Black, xCoord2, yCoord)
                            End Select
                        End If
                        xCoord2 = xCoord2 + col.ColWidth
                    End If
                Next
                ' 18 + 30 px finishes the group's 73 px: the totals row plus the spacing before
                ' the next group.
                yCoord = yCoord + 18
                yCoord = yCoord + 30
            End If

            'END OF CUT TYPE.

        Next

        ' The drawing objects are released here, but img is returned to the caller, who must
        ' dispose it.
        b.Dispose()
        rjust.Dispose()
        fontBold.Dispose()
        itemF.Dispose()
        g.Dispose()
        Return img


    End Function

    ''' <summary>
    ''' Maps a column caption to a record field, returning "" for an unknown caption. The value
    ''' column is Quantity × PricePerItem; for example, 3 × 2.50 gives 7.50 formatted with the
    ''' currency symbol.
    ''' </summary>
    Private Function GetColumnText(ByVal record As ItemRecordType, ByVal columnName As String) As String
        Select Case columnName
            Case StringStore.buu
                Return record.Category
            Case StringStore.buw
                Return record.Location
            Case "Heir"
                Return record.Heir
            Case StringStore.B11AA
                Return record.Owner
            Case StringStore.C11AA
                Return record.Condition
            Case StringStore.buy
                Return Format(record.Quantity, StringStore.bva)
            Case StringStore.bvc
                Return Format(record.Quantity * record.PricePerItem, Messages.CurrencySymbol() & Messages.CurrencyFormat())
        End Select
        Return ""
    End Function


    ''' <summary>
    ''' Draws a filter summary: a bold title, then five label rows 18 px apart, with each
    ''' criterion's text 70 px to the right of its label.
    ''' </summary>
    Private Sub DrawFilterHeader(ByVal g As Graphics)

        Dim yStart As Integer = _topMargin

        Dim titleF As Font = New Font(StringStore.bve, 10, FontStyle.Regular)
        Dim titleBF As Font = New Font(StringStore.bvg, 10, FontStyle.Bold)
        g.DrawString(StringStore.bvi, titleBF, Brushes.Black, 0 + _leftMargin, yStart)

        yStart = yStart + 18
        g.DrawString(StringStore.bvk, titleF, Brushes.Black, 0 + _leftMargin, yStart)
        Dim st As String = My.Forms.FormState.ReportView.Filter.GetCriteriaText(ReportField.Category)
        ' A field with no criteria is shown as ALL.
        If st = "" Then st = "ALL"
        g.DrawString(st, titleF, Brushes.Black, 70 + _leftMargin, yStart)

        yStart = yStart + 18
        g.DrawString(StringStore.bvm, titleF, Brushes.Black, 0 + _leftMargin, yStart)
        st = My.Forms.FormState.ReportView.Filter.GetCriteriaText(ReportField.Condition)
        If st = "" Then st = "ALL"
        g.DrawString(st, titleF, Brushes.Black, 70 + _leftMargin, yStart)


        yStart = yStart + 18
        g.DrawString(StringStore.bvo, titleF, Brushes.Black, 0 + _leftMargin, yStart)
        st = My.Forms.FormState.ReportView.Filter.GetCriteriaText(ReportField.Heir)
        If st = "" Then st = "ALL"
        g.DrawString(st, titleF, Brushes.Black, 70 + _leftMargin, yStart)

        yStart = yStart + 18
        g.DrawString(StringStore.bvq, titleF, Brushes.Black, 0 + _leftMargin, yStart)
        st = My.Forms.FormState.ReportView.Filter.GetCriteriaText(ReportField.Location)
        If st = "" Then st = "ALL"
        g.DrawString(st, titleF, Brushes.Black, 70 + _leftMargin, yStart)


        yStart = yStart + 18
        g.DrawString(StringStore.B21AA, titleF, Brushes.Black, 0 + _leftMargin, yStart)
        st = My.Forms.FormState.ReportView.Filter.GetCriteriaText(ReportField.Owner)
        If st = "" Then st = "ALL"
        g.DrawString(st, titleF, Brushes.Black, 70 + _leftMargin, yStart)

        yStart = yStart + 18
        ' The 108 px box height is six 18 px rows: the title plus the five criteria.
        g.DrawRectangle(Pens.Gray, _leftMargin, _topMargin, 150, 108)
        yStart = yStart + 40

    End Sub

End Class
