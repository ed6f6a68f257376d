Imports ControlLibrary

''' <summary>
''' The grid's column numbering (0 = check column, AddCol columns from 1), FindRow, the tree's keys
''' and the combo's ItemData.
''' </summary>
Public Class ControlLibraryTests
    Private Shared Function NewGrid(ByVal withCheck As Boolean) As MyGrid
        Dim g As New MyGrid()
        g.AddCol("name", 80, MyGrid.CESEnum_GridColEditStyle.TextBox)
        g.AddCol("id", 0)
        g.ChkMultiSelect = withCheck
        g.RowCount = 2
        Return g
    End Function

    <Fact>
    Public Sub GridNumbersAddColColumnsFromOneWithoutCheckColumn()
        Using g As MyGrid = NewGrid(False)
            g.SetRow(0, "a", 7)
            Assert.Equal("a", g.Text(0, 1))
            Assert.Equal("7", g.Text(0, 2))
            Assert.Equal("7", g.Rows(0).Cells(1).Value)
            Assert.Equal(1, g.ColumnIndex(2))
            Assert.Equal(2, g.RealColumnIndex(1))
            Assert.False(g.Checked(0))
        End Using
    End Sub

    <Fact>
    Public Sub GridPutsCheckColumnAtZero()
        Using g As MyGrid = NewGrid(True)
            g.SetRow(1, True, "b", 9)
            Assert.True(g.Checked(1))
            Assert.False(g.Checked(0))
            Assert.Equal("b", g.Text(1, 1))
            Assert.Equal("9", g.Rows(1).Cells(2).Value)
            Assert.Equal(1, g.FindRow(2, 9))
            Assert.Equal(1, g.CheckedRowsCount)
            g.Checked(0) = True
            Assert.Equal("True", g.Text(0, 0))
        End Using
    End Sub

    <Fact>
    Public Sub FindRowStartsAtStartAndMissesWithMinusOne()
        Using g As MyGrid = NewGrid(False)
            g.SetRow(0, "x", 1)
            g.SetRow(1, "x", 2)
            Assert.Equal(0, g.FindRow(1, "x"))
            Assert.Equal(1, g.FindRow(1, "x", 1))
            Assert.Equal(-1, g.FindRow(1, "y"))
            Assert.Equal(-1, g.FindRow(2, 1, 1))
        End Using
    End Sub

    <Fact>
    Public Sub TreeAddsNodeUnderParentKey()
        Using t As New MyTree()
            t.AddNode("R1", "root")
            t.AddNode("C1", "child", "R1", "", "", False, False, False, System.Drawing.Color.Empty, -1)
            t.AddNode("C0", "first", "R1", "", "", False, False, False, 0)
            Assert.Same(t.Nodes("R1"), t.GetNode("C1").Parent)
            Assert.Equal("first", t.GetNode("R1").Nodes(0).Text)
            Assert.Null(t.GetNode("nope"))
            t.Remove("C1")
            Assert.Null(t.GetNode("C1"))
        End Using
    End Sub

    <Fact>
    Public Sub ComboItemDataFollowsAddItem()
        Using c As New MyNoEditCbo()
            c.AddItem(10, "ten", True)
            c.AddItem(20, "twenty", True)
            c.AddItem(20, "again", True)
            Assert.Equal(2, c.Items.Count)
            Assert.Null(c.ItemData)
            c.ItemData = 20
            Assert.Equal("twenty", c.Text)
            Assert.Equal(20, c.ItemData)
            c.ItemData = 99
            Assert.Equal(-1, c.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub GridSetRowOnDropDownWhileADropDownIsBeingEdited()
        Using f As New Form(), g As New MyGrid()
            f.Controls.Add(g)
            g.EditMode = DataGridViewEditMode.EditOnEnter
            g.AddCol("type", 80, MyGrid.CESEnum_GridColEditStyle.ComboBox)
            g.SetDropDown(1, New ArrayList From {New CboItem("", 0), New CboItem("text", 1)})
            g.RowCount = 1
            g.Rows(0).Cells(0).Value = "5"
            f.Show()
            Application.DoEvents()
            g.CurrentCell = g.Rows(0).Cells(0)
            g.BeginEdit(True)
            Application.DoEvents()
            g.RowCount = 2
            g.SetRow(1, 0)
            g.SetDropDown(1, "a,b")
            Assert.Equal("0", g.Text(1, 1))
        End Using
    End Sub

    <Fact>
    Public Sub GridDropDownHoldsTheItemAndShowsItsText()
        Using f As New Form(), g As New MyGrid()
            f.Controls.Add(g)
            g.AddCol("field", 80, MyGrid.CESEnum_GridColEditStyle.ComboBox)
            g.SetDropDown(1, New ArrayList From {New CboItem("", 0), New CboItem("name", 7)})
            g.RowCount = 1
            g.EditMode = DataGridViewEditMode.EditOnEnter
            f.Show()
            Application.DoEvents()
            g.CurrentCell = g.Rows(0).Cells(0)
            g.BeginEdit(True)
            CType(g.EditingControl, ComboBox).SelectedIndex = 1
            g.EndEdit()
            Assert.Equal("7", g.Text(0, 1))
            Assert.Equal("name", g.FormattedValue(0, 1))
        End Using
    End Sub

    <Fact>
    Public Sub GridColumnTakesWidthZeroAndHides()
        Using g As MyGrid = NewGrid(False)
            g.Columns(0).Width = 0
            Assert.False(g.Columns(0).Visible)
            g.Columns(0).Visible = True
            g.Columns(0).Width = 60
            Assert.Equal(60, g.Columns(0).Width)
        End Using
    End Sub

    <Fact>
    Public Sub GridCheckBoxStyleColumnHoldsTextBesideTheRowCheck()
        Using g As New MyGrid()
            g.ChkMultiSelect = True
            g.AddCol("value", 300, MyGrid.CESEnum_GridColEditStyle.esgCheckBox)
            g.RowCount = 1
            g.SetRow(0, True, "red")
            Assert.Equal("red", g.Text(0, 1))
            Assert.True(g.Checked(0))
        End Using
    End Sub
End Class
