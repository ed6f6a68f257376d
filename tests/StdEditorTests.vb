Imports CLDBCommon

''' <summary>
''' The standard-definition editors through their entries: a definition saved with OK and read
''' back. (Out of the test build until CMControl, which the editors call, is in the library.)
''' </summary>
Public Class StdEditorTests

    <Fact>
    Public Sub ClassEditor_SavesAClassUnderItsParentAndReadsItBack()
        TestSession.SignIn()
        Dim r As New ESStdClassRepo
        r.Connect(SessionContext.ConnState)
        Dim top As New ESStdClassItem With {.Name = "Top" & Guid.NewGuid().ToString("N").Substring(0, 6), .StdType = CESEnum_StdType.StdList}
        top.FullName = top.Name
        Assert.True(r.Save(top), r.ErrDescription)
        Dim frm As New frmAdm_StdClass
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               If Not frm.Visible Then Exit Sub
                               t.Stop()
                               frm.NameBox.Text = "Sub"
                               frm.OkButton.PerformClick()
                               If frm.Visible Then frm.Close()
                           End Sub
        t.Start()
        Dim id As Integer = 0, superId As Integer = top.Id, name As String = ""
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(id, superId, CESEnum_StdType.StdList, name))
        Dim c As ESStdClassItem = r.GetOne(id)
        Assert.Equal({"Sub", top.Name & ",Sub", "." & top.Id & "." & id & "."}, {c.Name, c.FullName, c.Path})
        Assert.Contains(TemplateService.LoadStdClass(CStr(CInt(CESEnum_StdType.StdList))), Function(x) x.Id = id)
    End Sub
End Class
