' Checks SmartGrid bound to a List of Item objects. Each test builds its grid through NewGrid,
' sets DataSource and calls Refresh before reading rows, so row count and selection follow the
' list's current contents. Cell writes go through to the item objects.
Imports Renvaren.Controls.SmartGrid

Public Class SmartGridTests

    Public Class Item
        Public Property Number As Integer
        Public Property Name As String
        Public Property Amount As Decimal
    End Class

    Private Shared Function NewGrid() As SmartGrid
        Dim grid As New SmartGrid With {.Size = New System.Drawing.Size(234, 188), .FullRowSelect = True}
        grid.Columns.Add(New Column With {.DataMember = "Name", .HeaderText = "Názov", .Width = 130})
        grid.Columns.Add(New Column With {.DataMember = "Amount", .HeaderText = "Množstvo", .Width = 70, .Alignment = Alignment.MiddleRight})
        Return grid
    End Function

    <Fact>
    Public Sub SmartGrid_BindsListAndEditsSelectedRow()
        Dim items As New List(Of Item) From {
            New Item With {.Number = 1, .Name = "Chlieb", .Amount = 2D},
            New Item With {.Number = 2, .Name = "Mlieko", .Amount = 5D}}
        Using grid = NewGrid()
            grid.DataSource = items
            grid.Refresh()
            ' Index 1 selects the second item, "Mlieko".
            grid.ActiveRowIndex = 1

            Assert.Equal(2, grid.Rows.Count)
            Assert.Equal(1, grid.SelectedCell.RowIndex)
            Assert.Equal("Mlieko", grid.SelectedCell.Row("Name"))
            ' Number has no column, yet the row still exposes it by property name.
            Assert.Equal(2, CInt(grid.SelectedCell.Row.Item("Number")))

            ' Writing through the row changes the bound item itself.
            grid.SelectedCell.Row("Amount") = 7.5D
            Assert.Equal(7.5D, items(1).Amount)
            grid.SelectedCell.Row("Amount") = 3 ' Integer converted to the Decimal property
            Assert.Equal(3D, items(1).Amount)
        End Using
    End Sub

    <Fact>
    Public Sub SmartGrid_EdgeCases()
        Using grid = NewGrid()
            ' Empty list: no selection.
            Dim items As New List(Of Item)
            grid.DataSource = items
            grid.Refresh()
            ' On an empty list, setting index 0 still leaves no selection.
            grid.ActiveRowIndex = 0
            Assert.Equal(0, grid.Rows.Count)
            Assert.Equal(-1, grid.SelectedCell.RowIndex)
            Assert.Null(grid.SelectedCell.Row)

            ' Items added, same list bound again: rows follow, heights set by the forms survive Refresh.
            For i = 1 To 20
                items.Add(New Item With {.Number = i, .Name = "Item " & i})
            Next
            ' The same list instance is assigned again after it grew from 0 to 20 items.
            grid.DataSource = items
            For i = 0 To grid.Rows.Count - 1
                grid.Rows(i).Height = 30
            Next
            grid.Refresh()
            Assert.Equal(20, grid.Rows.Count)
            Assert.Equal(30, grid.Rows(19).Height)
            ' The columns' 130 + 70 = 200 pixels are within the 234-pixel width, and the
            ' horizontal bar is expected hidden.
            Assert.False(grid.ScrollHVisible)
            grid.ActiveRowIndex = 19
            ' Twenty rows of 30 pixels exceed the 188-pixel height, so selecting the last row must
            ' scroll down.
            Assert.True(grid.ScrollVPos > 0)

            ' Items removed: rows follow and the selection is clamped.
            items.RemoveRange(5, 15)
            grid.DataSource = items
            grid.Refresh()
            Assert.Equal(5, grid.Rows.Count)
            ' Row 19 was selected. Removing 15 items from index 5 leaves 5 rows, so the selection
            ' is clamped to index 4, which is "Item 5".
            Assert.Equal(4, grid.SelectedCell.RowIndex)
            Assert.Equal("Item 5", grid.SelectedCell.Row("Name"))

            ' The list is cleared without assigning DataSource again, so Refresh alone must notice
            ' the change.
            items.Clear()
            grid.Refresh()
            Assert.Equal(0, grid.Rows.Count)
            Assert.Equal(-1, grid.SelectedCell.RowIndex)
            Assert.Null(grid.SelectedCell.Row)
        End Using
    End Sub

End Class
