''' <summary>
''' The public forms the host creates itself: frmPub_InputMultiline, frmPub_DataGrid and the role
''' and user pickers.
''' </summary>
Public Class PublicFormTests

    <Fact>
    Public Sub InputMultilineGivesBackTheTextOnOkOnly()
        Dim content As String = "before"
        Dim frm As New frmPub_InputMultiline
        AddHandler frm.Shown, Sub()
                                  frm.Controls.Find("txtContent", True)(0).Text = "line1" & vbCrLf & "line2"
                                  frm.cmdOk.PerformClick()
                              End Sub
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn("Note", content))
        Assert.Equal("line1" & vbCrLf & "line2", content)
        Assert.Equal("Note", frm.Text)
    End Sub

    <Fact>
    Public Sub DataGridKeepsItsColumnNamesAndCountWhenShown()
        Dim dt As New DataTable
        dt.Columns.Add("a") : dt.Columns.Add("b")
        dt.Rows.Add("1", "2") : dt.Rows.Add("3", "4")
        Using frm As New frmPub_DataGrid
            frm.SetDataSource(dt)
            frm.SetColNames("Name")
            frm.Show()
            Application.DoEvents()
            Assert.Equal("Name", frm.Grid.Columns(0).HeaderText)
            Assert.False(frm.Grid.Columns(1).Visible)
            Assert.Contains("2", frm.CountLabel.Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SelectUserPicksAUserWithTheDefaultRoleArgument()
        Dim s As ESCore3.ESLogin = TestSession.SignIn()
        Dim ids As String = "", users As ESCore3.UserSimples = Nothing
        Dim frm As New FrmPub_SelectUser
        AddHandler frm.Shown, Sub()
                                  Dim g As ControlLibrary.MyGrid = CType(frm.Controls.Find("grdUser", True)(0), ControlLibrary.MyGrid)
                                  TestSession.ClickCell(g, g.FindRow(4, CStr(s.User.Id), 0), g.ColumnIndex(1))
                                  CType(frm.Controls.Find("btnOk", True)(0), Button).PerformClick()
                              End Sub
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(ids, users, CStr(s.User.DeptId), multiSelect:=False))
        Assert.Equal(CStr(s.User.Id), ids)
    End Sub

    <Fact>
    Public Sub SelectRoleReturnsEveryRowMovedRight()
        TestSession.SignIn()
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        TestSession.Exec("insert into es_role (RoleName) values (?), (?)", "A" & k, "B" & k)
        Dim a As Long = TestSession.Dba.LastInsertId, b As Long = a + 1
        Dim ids As String = "", roles As ESCore3.UserSimples = Nothing
        Dim frm As New frmPub_SelectRole
        AddHandler frm.Shown, Sub()
                                  Dim g As ControlLibrary.MyGrid = CType(frm.Controls.Find("grdLeft", True)(0), ControlLibrary.MyGrid)
                                  Dim ra As Integer = g.FindRow(1, "A" & k, 0), rb As Integer = g.FindRow(1, "B" & k, 0)
                                  g.CurrentCell = g.Rows(rb).Cells(0)
                                  g.Rows(ra).Selected = True
                                  CType(frm.Controls.Find("btnAddOne", True)(0), Button).PerformClick()
                                  CType(frm.Controls.Find("btnOk", True)(0), Button).PerformClick()
                              End Sub
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(ids, roles))
        Assert.Equal(a & "," & b, ids)
        Assert.Equal(2, roles.Count)
    End Sub
End Class
