Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports Xunit

''' <summary>
''' The grid behaviour that the record list and the master lists rest on: row 0 is the header,
''' selection survives row removal, FindRow reports a miss, and moving RowSel raises SelChange.
''' </summary>
Public Class GridTests

    ' Built the way the designers build gridMain, then filled the way ShowRecords fills it.
    Private Shared Function NewGrid(records As Integer) As C1FlexGrid
        Dim g As New C1FlexGrid()
        CType(g, ISupportInitialize).BeginInit()
        g.ColumnInfo = "3,0,0,0,0,85,Columns:"
        g.Rows.Count = 1
        g.Rows.DefaultSize = 17
        g.SelectionMode = SelectionModeEnum.ListBox
        CType(g, ISupportInitialize).EndInit()
        g.SetData(0, 0, "Item")
        g.Cols(2).Visible = False
        For k As Integer = 1 To records
            g.AddItem("Title " & k)
            g.SetData(g.Rows.Count - 1, 1, DBNull.Value, True)
            g.SetData(g.Rows.Count - 1, 2, "K" & k, True)
        Next
        Return g
    End Function

    Private Shared Function Keys(g As C1FlexGrid) As String
        Dim list As New List(Of String)
        For r As Integer = 1 To g.Rows.Count - 1
            list.Add(CStr(g.GetData(r, 2)))
        Next
        Return String.Join(",", list)
    End Function

    <Fact>
    Public Sub HeaderRowCountsAndCountOneClears()
        Using g As C1FlexGrid = NewGrid(3)
            Assert.Equal(4, g.Rows.Count)
            Assert.Equal("Item", CStr(g.GetData(0, 0)))
            Assert.Equal("Title 1", CStr(g.GetData(1, 0)))
            Assert.Same(DBNull.Value, g.GetData(1, 1))
            g.RowSel = 2
            g.Rows.Count = 1
            Assert.Equal(1, g.Rows.Count)
            Assert.True(g.RowSel < 1)
            Assert.Equal(0, g.Rows.Selected.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteLoopRemovesOnlySelectedRows()
        Using g As C1FlexGrid = NewGrid(8)
            ' The cursor sits on one of the selected rows, as after a click.
            g.RowSel = 3
            g.Rows(2).Selected = True
            g.Rows.Item(6).Selected = True
            Dim selCount As Integer = g.Rows.Selected.Count
            Assert.Equal(3, selCount)
            Dim removed As Integer = 0
            For i As Integer = 1 To g.Rows.Count - 1
                If g.Rows.Item(i).Selected Then
                    g.RemoveItem(i)
                    i -= 1
                    removed += 1
                    If removed = selCount Then Exit For
                End If
            Next
            Assert.Equal("K1,K4,K5,K7,K8", Keys(g))
            Assert.Equal(0, g.Rows.Selected.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FindRowAndRowsRemove()
        Using g As C1FlexGrid = NewGrid(4)
            Assert.Equal(3, g.FindRow("Title 3", 1, 0, True))
            Assert.Equal(-1, g.FindRow("Title 9", 1, 0, True))
            g.Rows.Remove(3)
            Assert.Equal(-1, g.FindRow("Title 3", 1, 0, True))
            Assert.Equal("K1,K2,K4", Keys(g))
        End Using
    End Sub

    <Fact>
    Public Sub SettingRowSelRaisesSelChangeWithTheNewRow()
        Using g As C1FlexGrid = NewGrid(5)
            Dim seen As New List(Of String)
            AddHandler g.SelChange, Sub() seen.Add(CStr(g.GetData(g.RowSel, 2)))
            g.RowSel = 4
            Assert.Equal({"K4"}, seen.ToArray())
            Assert.True(g.Rows(4).Selected)
            Assert.Equal(1, g.Rows.Selected.Count)
        End Using
    End Sub
End Class
