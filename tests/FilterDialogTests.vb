Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The saved data queries through frmDat_ManageFilters and the save dialog, and CMControl's
''' waiting box (they reach CMControl, so this file builds once CMControl is in).
''' </summary>
Public Class FilterDialogTests

    ''' <summary>Runs act on the first shown form that matches (opened by the code under test).</summary>
    Friend Shared Sub OnForm(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                               If f Is Nothing Then Exit Sub
                               t.Stop()
                               act(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Saves df through the save dialog under name.</summary>
    Private Shared Function Save(ByVal df As CESType_DataFilter, ByVal name As String) As Boolean
        OnForm(Function(f) TypeOf f Is frmDat_SaveFilter, Sub(f)
                                                             CType(FilterTests.Ctl(f, "txtName"), TextBox).Text = name
                                                             CType(FilterTests.Ctl(f, "btnOk"), Button).PerformClick()
                                                         End Sub)
        Return CMControl.ShowSaveFilterDialog(df)
    End Function

    <Fact>
    Public Sub ManageFilters_SavesListsRenamesAndDeletes()
        TestSession.SignIn()
        Application.DoEvents()
        Dim df As New CESType_DataFilter With {.RtId = "7", .DataFilter = "<filter op=""and""/>"}
        Assert.True(Save(df, "Mine"))
        Dim id As Integer = df.DfId
        Assert.True(Save(df, "Renamed"))
        Assert.Equal(id, df.DfId)
        Dim frm As New frmDat_ManageFilters, got As CESType_DataFilter = Nothing, names As New List(Of String)
        OnForm(Function(f) f Is frm, Sub(f)
                                         Dim g As ControlLibrary.MyGrid = CType(FilterTests.Ctl(f, "grd"), ControlLibrary.MyGrid)
                                         ' Save as a copy, then tick the copy and delete it (answering Yes).
                                         g.CurrentCell = g.Rows(0).Cells(1)
                                         OnForm(Function(x) TypeOf x Is frmDat_SaveFilter, Sub(x)
                                                                                               CType(FilterTests.Ctl(x, "txtName"), TextBox).Text = "Copy"
                                                                                               CType(FilterTests.Ctl(x, "btnOk"), Button).PerformClick()
                                                                                           End Sub)
                                         CType(FilterTests.Ctl(f, "btnSaveAs"), Button).PerformClick()
                                         names.Add(String.Join(",", Enumerable.Range(0, g.RowCount).Select(Function(r) g.Text(r, 1))))
                                         g.Checked(g.FindRow(1, "Copy")) = True
                                         OnForm(Function(x) x.GetType().Name.Contains("MessageBox"), Sub(x) x.DialogResult = DialogResult.Yes)
                                         CType(FilterTests.Ctl(f, "btnDel"), Button).PerformClick()
                                         names.Add(String.Join(",", Enumerable.Range(0, g.RowCount).Select(Function(r) g.Text(r, 1))))
                                         g.CurrentCell = g.Rows(0).Cells(1)
                                         CType(FilterTests.Ctl(f, "btnEdit"), Button).PerformClick()
                                     End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn("7", CesEnum_FilterType.CesTmp, 0, got))
        Assert.Equal({"Copy,Renamed", "Renamed"}, names.ToArray())
        Assert.Equal({id.ToString(), "Renamed", "<filter op=""and""/>"}, {got.DfId.ToString(), got.FilterName, got.DataFilter})
    End Sub

    <Fact>
    Public Sub ManageFilters_EditAfterACancelledSaveAsReturnsTheFilter()
        TestSession.SignIn()
        Application.DoEvents()
        Dim df As New CESType_DataFilter With {.RtId = "8", .DataFilter = "<filter op=""or""/>"}
        Assert.True(Save(df, "Kept"))
        Dim frm As New frmDat_ManageFilters, got As CESType_DataFilter = Nothing
        OnForm(Function(f) f Is frm, Sub(f)
                                         CType(FilterTests.Ctl(f, "grd"), ControlLibrary.MyGrid).CurrentCell = CType(FilterTests.Ctl(f, "grd"), ControlLibrary.MyGrid).Rows(0).Cells(1)
                                         OnForm(Function(x) TypeOf x Is frmDat_SaveFilter, Sub(x) CType(FilterTests.Ctl(x, "btnCancel"), Button).PerformClick())
                                         CType(FilterTests.Ctl(f, "btnSaveAs"), Button).PerformClick()
                                         CType(FilterTests.Ctl(f, "btnEdit"), Button).PerformClick()
                                     End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn("8", CesEnum_FilterType.CesTmp, 0, got))
        Assert.Equal({df.DfId.ToString(), "Kept"}, {got?.DfId.ToString(), got?.FilterName})
    End Sub

    <Fact>
    Public Sub WaitingBox_ShownAndHidden()
        Dim asked As New List(Of Boolean)
        Dim h As ObtaTorEvent.EnableExcelEventHandler = Sub(enable As Boolean, ByRef ans As Boolean) asked.Add(enable)
        AddHandler ObtaTorEvent.EnableExcel, h
        CMControl.BeginShowMsg("Working")
        Dim w = CType(GetType(CMControl).GetField("frmDbg", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), frmPub_WaitingMessage)
        Assert.True(w.Visible)
        Assert.Equal("Working", GetType(frmPub_WaitingMessage).GetField("_message", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w))
        CMControl.EndShowMsg()
        RemoveHandler ObtaTorEvent.EnableExcel, h
        Assert.False(w.Visible)
        Assert.Equal({True}, asked.ToArray())
    End Sub

    ''' <summary>
    ''' CesControl's waiting box runs on a thread of its own: a message shown meanwhile on the caller's
    ''' thread opens and closes as without it, and EndWaiting then closes the box.
    ''' </summary>
    <Fact>
    Public Sub WaitingBox_OnItsOwnThreadLetsAMessageShowAndEnds()
        CesControl.ShowWaiting("Working", 0, True, 3000)
        Dim w = CType(GetType(CesControl).GetField("frmWaiting", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), frmPub_WaitingMessage)
        Try
            OnForm(Function(f) f.GetType().Name.Contains("MessageBox"), Sub(f) f.DialogResult = DialogResult.OK)
            Assert.Equal(DialogResult.OK, ErrorControl.EchoMsg("Saved"))
        Finally
            CesControl.EndWaiting()
        End Try
        For i As Integer = 1 To 50
            If w.IsDisposed Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.True(w.IsDisposed)
    End Sub
End Class
