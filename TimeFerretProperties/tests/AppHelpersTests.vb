''' <summary>
''' Checks the AppHelpers conversions and grid readers. Day bounds cover a whole day whatever the
''' time, seconds become hours or a d h m s text, and ids are read from a DataGridView.
''' </summary>
Public Class AppHelpersTests

    <Fact>
    Public Sub DateBoundsCoverTheWholeDayAsTheRowsStoreTimes()
        Dim day As New Date(2026, 3, 4, 15, 16, 17)
        Assert.Equal("2026-03-04 00:00:00", AppHelpers.FormatStartDate(day))
        Assert.Equal("2026-03-04 23:59:59", AppHelpers.FormatEndDate(day))
    End Sub

    <Fact>
    Public Sub TimeTextsCountHoursAndDaysHoursMinutesSeconds()
        Assert.Equal(1.5, AppHelpers.GetHoursFromSeconds(5400))
        ' 93784 is 86400 + 7200 + 180 + 4, giving one day, two hours, three minutes and four
        ' seconds. Zero units are still printed.
        Assert.Equal("1d 2h 3m 4s", AppHelpers.ConvertToDHMS(93784))
        Assert.Equal("0d 0h 0m 59s", AppHelpers.ConvertToDHMS(59))
    End Sub

    <Fact>
    Public Sub IdsComeFromTheProgIdColumnOfEveryRowOrAColumnOfTheSelectedRows()
        Using form As New Form()
            Dim grid As New DataGridView With {.AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            form.Controls.Add(grid)
            form.Show()
            grid.Columns.Add("ID", "ID")
            grid.Columns.Add("ProgID", "ProgID")
            grid.Rows.Add(1, 3)
            grid.Rows.Add(2, 5)
            grid.Rows.Add(4, 8)
            grid.ClearSelection()
            grid.Rows(0).Selected = True
            grid.Rows(2).Selected = True

            ' GetIDsFromGrid reads ProgID from every row, while GetSelectedValueUsage reads the
            ' named column from the two selected rows only.
            Assert.Equal({3, 5, 8}, AppHelpers.GetIDsFromGrid(grid))
            Assert.Equal({1, 4}, AppHelpers.GetSelectedValueUsage(grid, "ID").OrderBy(Function(id) id).ToArray())
        End Using
    End Sub

End Class
