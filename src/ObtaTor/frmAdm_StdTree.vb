' Edits one standard tree definition in a modal dialog and saves it through ESStdTreeRepo. A
' caller passes a tree name and class id to ShowAndReturn. Form_Load then fills the lists and, for
' an existing name, ReadSDSrc copies the stored tree into the controls. Tree values come either
' from nodes typed into tvValues or from a chosen data table, built in grade, recursive or
' relation style, each with its own panel. On OK, CheckValid runs first, then btnOK_Click copies
' the controls into fStdTree, adds or updates it, and hands the saved name back. Option Compare
' Text makes the string equality tests here ignore case.
Option Compare Text

Namespace ObtaTor
''' <summary>
''' The form holds the tree being edited in fStdTree and its starting name in fStdTreeSrc. An empty
''' fStdTreeSrc means a new tree, and that choice decides between Add and Update when saving.
''' </summary>
Public Class frmAdm_StdTree
    Inherits BaseDialogForm


    ''' <summary>
    ''' Cancel leaves fStdTreeSrc unchanged, so ShowAndReturn hands back the name it was given.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every control into fStdTree and then adds or updates it. Any runtime error jumps to
    ''' HasErr, which shows it and leaves the dialog open without setting OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        On Error GoTo HasErr

        ' CheckValid reports its own messages, so a False result only stops the save.
        If Not CheckValid() Then
            Exit Sub
        End If

        Dim i As Integer, ErrInfo As String = ""
        ' The repository must be connected before CheckUnique and before the Add or Update below.
        fStdTRepo.Connect(SessionContext.ConnState, "", "")

        With fStdTree
            ' The name is assigned before CheckUnique so that the check sees the cleaned name the
            ' user typed, not the stored one.
            .Name = PubFunc.ClearSpecChar(txtStdName.Text)
            If Not fStdTRepo.CheckUnique(fStdTree, ErrInfo) Then
                ErrorControl.RaiseError(54351, "", ErrInfo)
            End If
            .ClassId = fStdClsId
            .OtherCanDesign = chkOtherCanUpd.Checked
            .SplitChar = SplitCharTextBox.Text
            .LeafOnly = chkLeafOnly.Checked
            ' UseIsNull can be True only for a data-table source; hand-built values always store
            ' False.
            .Ds.UseIsNull = optDs1.Checked And chkUseIsNull.Checked
            .Distinct = chkDistinct.Checked
            ' Hand-built values are always stored as grade style. ValSet is cleared before
            ' NodeToValSet refills it, so the set loaded by ReadSDSrc is not added a second time.
            ' Any sort fields are dropped.
            If optDs0.Checked Then
                .Ds.DsType = 0
                .Style = CESEnum_TreeStyle.esGrade
                fStdTree.ValSet.Clear()
                NodeToValSet(tvValues.Nodes)
                .SortFlds = ""
            Else
                .Ds.DsType = 1
                .Ds.DtName = cboDatatables.Text
                .Ds.DtId = cboDatatables.ItemData
                .Ds.DtFilter = txtFilter.Text

                ' Style is taken straight from the list position. CheckValid,
                ' cboType_SelectedIndexChanged and ReadSDSrc rely on the same rule: position 0 is
                ' grade, 1 is recursive and 2 is relation, matching the order of the items in
                ' InitDropDown.
                .Style = cboType.SelectedIndex

                Select Case .Style
                    Case CESEnum_TreeStyle.esGrade
                        .ClearGradeFlds()
                        ' Rows are saved in grid order, and that order is the level order. Column
                        ' 1's Text is read as the field id and its FormattedValue as the field
                        ' name. A blank order cell is stored as "0". Example: row 0 showing field
                        ' "Region" with id 7 and no order gives AddGradeFld(0, 7, "Region", "0").
                        For i = 0 To grd.RowCount - 1
                            Dim nOrd As Integer = grd.Text(i, 1)
                            .AddGradeFld(i, nOrd, grd.FormattedValue(i, 1), IIf(grd.Text(i, 2) = "", "0", grd.Text(i, 2)))
                        Next
                        ' Code length belongs only to the recursive style, so it is cleared here
                        ' and in the relation case.
                        fStdTree.CodeLen = ""
                    Case CESEnum_TreeStyle.esRecursive
                        .CodeFldId = cboCodeFld.ItemData
                        .DispFldId = cboDispFld1.ItemData
                        .CodeFldName = cboCodeFld.Text
                        .DispFldName = cboDispFld1.Text
                        .CodeLen = Trim(txtCodeLen.Text)
                        ' When the no-order choice is selected, Exit Select skips OrdType, so the
                        ' tree keeps whatever order type it already had.
                        .OrdBy = cboOrdBy1.SelectedIndex
                        If .OrdBy = CESEnum_TreeOrderBy.esNull Then Exit Select
                        .OrdType = cboOrdType1.ItemData
                    Case CESEnum_TreeStyle.esRelation
                        .KeyFldId = cboKeyFld.ItemData
                        .FKeyFldId = cboFKeyFld.ItemData
                        .DispFldId = cboDispFld2.ItemData
                        .KeyFldName = cboKeyFld.Text
                        .FKeyFldName = cboFKeyFld.Text
                        .DispFldName = cboDispFld2.Text
                        .CodeLen = ""
                        .OrdBy = cboOrdBy2.SelectedIndex
                        If .OrdBy = CESEnum_TreeOrderBy.esNull Then Exit Select
                        .OrdType = cboOrdType2.ItemData
                End Select

            End If
        End With

        With fStdTRepo
            ' An empty starting name means the dialog was opened for a new tree. A failed Add or
            ' Update is raised with the repository's own error number and text.
            If fStdTreeSrc = "" Then
                If Not .Add(fStdTree) Then
                    Err.Raise(.ErrNumber, , .ErrDescription)
                End If
            Else
                If Not .Update(fStdTree) Then
                    Err.Raise(.ErrNumber, , .ErrDescription)
                End If
            End If
            ' The saved name goes back into fStdTreeSrc, which ShowAndReturn copies to its ByRef
            ' name. This lets a rename reach the caller.
            fStdTreeSrc = fStdTree.Name
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End With
        Me.Close()
        Exit Sub
HasErr:
        ' The dialog stays open here so the user can correct the input and press OK again.
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Flattens the hand-built tree depth first into ValSet, parents before children. A node's Name
    ''' is "N" followed by the texts on its path joined by "|", so Mid(.Name, 2) drops the "N". Example:
    ''' child "B" under root "A" is named "NA|B" and saved with key "A|B" and parent key "A". ReadSDSrc
    ''' relies on this to rebuild the tree by putting the "N" back.
    ''' </summary>
    Private Sub NodeToValSet(ByVal Nodes As System.Windows.Forms.TreeNodeCollection)
        'find son
        Dim Node As System.Windows.Forms.TreeNode, i As Integer
        ' Empty or missing collections end the recursion at the leaves.
        If Nodes Is Nothing Then Exit Sub
        If Nodes.Count = 0 Then Exit Sub
        For i = 0 To Nodes.Count - 1
            Node = Nodes(i)
            With Node
                If .Parent Is Nothing Then
                    ' Roots are saved with an empty parent key. ReadSDSrc uses that empty key to
                    ' tell roots apart from children when it rebuilds the tree.
                    fStdTree.ValSet.Add(.Text, Mid(.Name, 2), "")
                Else
                    fStdTree.ValSet.Add(.Text, Mid(.Name, 2), Mid(.Parent.Name, 2))
                End If
            End With
            NodeToValSet(Node.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when it reaches the end. The HasErr handler shows the error and returns
    ''' False. Grade rows are also trimmed here, which changes the grid before btnOK_Click reads it.
    ''' </summary>
    Private Function CheckValid() As Boolean
        On Error GoTo HasErr
        Dim k As Integer, j As Integer, sFlds As String, sFldName As String
        CheckValid = False
        ' A name made up only of special characters counts as empty, because the check looks at
        ' the cleaned text.
        If PubFunc.ClearSpecChar(txtStdName.Text) = "" Then
            txtStdName.Focus()
            ErrorControl.RaiseError(54341, "")
            Exit Function
        End If
        If optDs0.Checked Then
            If Me.tvValues.Nodes.Count = 0 Then
                ErrorControl.RaiseError(54342, "")
            End If
        End If

        sFlds = ""
        sFldName = ""
        If optDs1.Checked Then
            If cboDatatables.SelectedIndex = -1 Then
                cboDatatables.Focus()
                ErrorControl.RaiseError(54343, "")
            End If

            If cboType.SelectedIndex = CESEnum_TreeStyle.esGrade Then
                ' Trailing rows with no field are removed from the grid itself, so btnOK_Click
                ' later saves only filled rows. Example: with three rows and the last two blank,
                ' RowCount drops to 1.
                Do While grd.RowCount > 0 AndAlso grd.Text(grd.RowCount - 1, 1) = ""
                    grd.RowCount = grd.RowCount - 1
                Loop

                If grd.RowCount = 0 Then
                    ErrorControl.RaiseError(54344, "")
                End If

                ' A single remaining row needs no further check, because trimming has already
                ' shown that its field is filled. With more rows, each pair is compared once to
                ' find blanks in the middle and repeated fields.
                If grd.RowCount > 1 Then
                    For j = 0 To grd.RowCount - 1
                        'check null
                        sFldName = grd.Text(j, 1)
                        If Len(sFldName) = 0 Then
                            ErrorControl.RaiseError(54345, "")
                        End If
                        'check repeat
                        For k = j + 1 To grd.RowCount - 1
                            If grd.Text(j, 1) = grd.Text(k, 1) Then
                                ErrorControl.RaiseError(IIf(j = 1, 54346, 54347), "")
                            End If
                        Next
                        'build the sort flds
                        PubFunc.AppItemToList(sFldName, sFlds, ",", False)
                    Next
                End If
            ElseIf cboType.SelectedIndex = CESEnum_TreeStyle.esRecursive Then
                ' The code length must be present, numeric, whole and above zero. Example: "2.5"
                ' passes IsNumeric, but CLng gives 2, which differs from 2.5, so it is rejected.
                ' "0" fails the last test.
                If txtCodeLen.Text = "" Then
                    ErrorControl.RaiseError(54348, "")
                End If
                'check if null
                If Not IsNumeric(Trim(txtCodeLen.Text)) Then
                    ErrorControl.RaiseError(54357, "")
                End If
                If CLng(Trim(txtCodeLen.Text)) <> Trim(txtCodeLen.Text) Then
                    ErrorControl.RaiseError(54357, "")
                End If
                If CLng(Trim(txtCodeLen.Text)) <= 0 Then
                    ErrorControl.RaiseError(54357, "")
                End If
            ElseIf cboType.SelectedIndex = CESEnum_TreeStyle.esRelation Then
                ' The three relation lists hold the same fields in the same order, because
                ' cboDatatables_SelectedIndexChanged fills them together. That is why comparing
                ' their positions compares the fields themselves.
                If cboFKeyFld.SelectedIndex = cboDispFld2.SelectedIndex Then
                    ErrorControl.RaiseError(54350, "")
                End If
                If cboKeyFld.SelectedIndex = cboFKeyFld.SelectedIndex Then
                    ErrorControl.RaiseError(54349, "")
                End If
            End If
        End If
        Return True

HasErr:
        CheckValid = False
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Function

    ''' <summary>
    ''' Reloads the field choices for the selected table. It clears the filter and the five field
    ''' lists, then keeps only string, integer, single and datetime fields. The same kept fields go
    ''' into all five lists and the grade grid drop-down, so their positions line up.
    ''' </summary>
    Private Sub cboDatatables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDatatables.SelectedIndexChanged
        On Error GoTo HasErr

        Dim i As Integer, sT As CESEnum_BaseType, nV As Integer = 0

        txtFilter.Text = ""
        cboCodeFld.Clear()
        cboDispFld1.Clear()
        cboKeyFld.Clear()
        cboFKeyFld.Clear()
        cboDispFld2.Clear()

        Dim nDsId As Integer = cboDatatables.ItemData
        fDbFields = New ESDBFields
        fDbFields = TemplateService.GetFlds(nDsId)
        Dim nF As Integer = fDbFields.Count
        ' A table with no fields at all disables the tabs and OK until another table is chosen.
        If nF = 0 Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R1122"))
            Me.STab.Enabled = False
            Me.btnOK.Enabled = False
            Exit Sub
        End If
        ' Row 0 of v holds field ids and row 1 holds names, sized for every field. ReDim Preserve
        ' can only change the last bound, which is why the field index is the second dimension.
        ' Example: five fields with three kept become v(1, 2) at the ReDim below.
        Dim v(1, nF - 1) As String
        'now only load text and number and datetime type
        For i = 0 To nF - 1
            sT = fDbFields.Item(i).BaseType
            If sT = CESEnum_BaseType.esString OrElse sT = CESEnum_BaseType.esInteger OrElse sT = CESEnum_BaseType.esSingle OrElse sT = CESEnum_BaseType.esDatetime Then

                Dim nId As Integer = fDbFields.Item(i).Id
                Dim sNm As String = fDbFields.Item(i).Name
                v(0, nV) = nId
                v(1, nV) = sNm
                nV += 1
                cboCodeFld.AddItem(nId, sNm, True)
                cboDispFld1.AddItem(nId, sNm, True)
                cboKeyFld.AddItem(nId, sNm, True)
                cboFKeyFld.AddItem(nId, sNm, True)
                cboDispFld2.AddItem(nId, sNm, True)
            End If
        Next
        ' Every kept field goes into all five lists, so an empty code-field list means no field
        ' had a usable type.
        If cboCodeFld.Items.Count = 0 Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R54370", "您选择的数据表中没有可以构造树形节点的字段，请选择其它数据表"))
            Me.STab.Enabled = False
            Me.btnOK.Enabled = False
            Exit Sub
        End If
        Me.STab.Enabled = True
        Me.btnOK.Enabled = True

        ReDim Preserve v(1, nV - 1)
        grd.SetDropDown(1, v)

        cboCodeFld.SelectedIndex = 0
        cboDispFld1.SelectedIndex = 0
        cboKeyFld.SelectedIndex = 0
        cboFKeyFld.SelectedIndex = 0
        cboDispFld2.SelectedIndex = 0
        txtFilter.Text = ""

        ' Sort fields name the fields of one table. They are cleared when the user picks another
        ' table, but kept while Form_Load is reading a stored tree.
        If Not bInBind Then
            ClearSortFlds()
        End If

Done:
        Exit Sub
HasErr:
        ' Any failure while loading fields is reported and OK is disabled until another table loads.
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Me.btnOK.Enabled = False
        Resume Done
    End Sub

    ''' <summary>
    ''' Shows the one panel that matches the chosen style. InitDropDown stacks all three panels at
    ''' the same spot. It also refreshes the sort text into that panel's own description box.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged

        Select Case cboType.SelectedIndex
            Case 0
                Me.fr0.Visible = True
                Me.fr1.Visible = False
                Me.fr2.Visible = False
            Case 1
                Me.fr0.Visible = False
                Me.fr1.Visible = True
                Me.fr2.Visible = False
            Case 2
                Me.fr0.Visible = False
                Me.fr1.Visible = False
                Me.fr2.Visible = True
        End Select

        ShowSortFlds()
    End Sub

    ''' <summary>
    ''' Adds a root node named "N" plus its text. The key lookup on tvValues.Nodes searches only the
    ''' roots, so equal texts are rejected among roots but allowed at deeper levels.
    ''' </summary>
    Private Sub cmdAddNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddNode.Click
        Dim Title As String = DpiScaler.LocalizeText(CStr(54308))
        Dim desc1 As String = DpiScaler.LocalizeText(CStr(54358))
        Dim desc2 As String = DpiScaler.LocalizeText(CStr(54359))
        Dim Bound As String = GetBound()
        Dim repNr As Boolean = False
        Dim ShowRep As Boolean = False
        Dim bCancel As Boolean = False
        Dim Val As String = SelectionDialogs.InputText(Title, desc1, desc2, Bound, repNr, ShowRep, bCancel)
        Dim clr As System.Drawing.Color

        ' An empty reply adds nothing, but the button states are still refreshed below.
        If Len(Val) > 0 Then
            Dim id As String = "N" & Val
            If tvValues.Nodes(id) IsNot Nothing Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R54352"))
                Exit Sub
            End If
            tvValues.AddNode(id, Val, "", "", "", False, False, False, clr, -1)
            tvValues.SelectedNode = tvValues.Nodes(id)
        End If

        SetStatForNd()
    End Sub

    Private Sub cmdAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddRow.Click

        ' Appends a blank row. If it is left blank at the end of the grid, CheckValid removes it.
        grd.RowCount = grd.RowCount + 1
        SetStatForGrd(grd.CurrentRowIndex)
    End Sub

    Private Sub cmdAddSon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSon.Click
        If tvValues.Nodes.Count = 0 Then Exit Sub

        Dim parent As System.Windows.Forms.TreeNode = tvValues.SelectedNode
        If parent Is Nothing Then Exit Sub

        Dim Title As String = DpiScaler.LocalizeText("R54308")
        Dim desc1 As String = DpiScaler.LocalizeText(CStr(54358))
        Dim desc2 As String = DpiScaler.LocalizeText(CStr(54359))
        Dim Bound As String = GetBound()
        Dim repNr As Boolean = False
        Dim ShowRep As Boolean = False
        Dim bCancel As Boolean = False
        Dim Val As String = SelectionDialogs.InputText(Title, desc1, desc2, Bound, repNr, ShowRep, bCancel)
        Dim clr As System.Drawing.Color

        If Val <> "" Then
            ' A child's name extends its parent's name with "|" and its own text. The duplicate check
            ' covers only this parent's direct children.
            Dim id As String = parent.Name & "|" & Val
            Dim pId As String = parent.Name
            If parent.Nodes.Item(id) IsNot Nothing Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R54352"))
                Exit Sub
            End If
            tvValues.AddNode(id, Val, pId, "", "", False, False, False, clr, -1)
            ' Expands the selected node, which is the parent, so the new child is visible.
            tvValues.SelectedNode.Expand()
        End If
        parent = Nothing
    End Sub

    Private Sub cmdDelRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelRow.Click
        On Error GoTo HasErr
        ' With no current row, RemoveAt fails and HasErr shows the error.
        Dim Ind As Integer = grd.CurrentRowIndex
        grd.Rows.RemoveAt(Ind)
        SetStatForGrd(grd.CurrentRowIndex)
Done:
        Exit Sub
HasErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Done
    End Sub

    Private Sub cmdExpression_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpression.Click
        Dim txt As String = txtFilter.Text
        Dim browseFields As Boolean = False
        Dim ValueType As Enum_ExpDataType = Enum_ExpDataType.EX_BOOLEAN
        ' The table name is given to the editor for the filter expression. The filter text is
        ' written back only when it has changed.
        RuleFormulaHelper.ShowExpressionEditor(txt, browseFields, ValueType, Enum_esExpUseFor.esArray,
                                  Enum_ExpDataType.EX_BOOLEAN, cboDatatables.Text, "", "", False, 0, "", "")
        If txt <> txtFilter.Text Then txtFilter.Text = txt
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Try
            Dim lId As String, bRet As Boolean
            lId = cboDatatables.ItemData
            Dim bSrcChanged As Boolean = False
            Dim sRtn As String = ""
            ' lId carries the current table id into the chooser and the chosen id back out.
            bRet = CMControl.ShowStdDropDownSelTableDialog(lId, False, False, False, bSrcChanged, "", False, sRtn)
            If bSrcChanged Then
                BindAllDt()
            End If
            If bRet Then
                Dim DsT As ESDBTable = fDbTables.FindId(lId)
                ' When the chosen table is not in the cached list and the list was not just
                ' reloaded, it is reloaded once so that the id can be selected.
                If Not bSrcChanged AndAlso DsT Is Nothing Then
                    BindAllDt()
                End If
                cboDatatables.ItemData = lId
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        grd.UpRow(-1)
        SetStatForGrd(grd.CurrentRowIndex)
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        grd.DownRow(-1)
        SetStatForGrd(grd.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' The three sort buttons, one per style panel, share this handler. The dialog works on
    ''' fStdTree.SortFlds, and the text is refreshed only after OK.
    ''' </summary>
    Private Sub cmdSort1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSort1.Click, cmdSort2.Click, cmdSort.Click
        Dim frm As New frmDgn_RuleQry_SortFlds
        If frm.ShowAndReturn(cboDatatables.Text, fStdTree.SortFlds) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ShowSortFlds()
    End Sub

    Private Sub ClearSortFlds()
        fStdTree.SortFlds = ""
        ShowSortFlds()
    End Sub

    ''' <summary>
    ''' SortFlds is XML: a root element whose children carry "fld" and "desc" attributes. Each child
    ''' becomes one line with a localized ascending or descending label. Example: a child with
    ''' fld="Name" and desc="1" shows as "Name" plus two spaces and the descending label. Only a
    ''' desc of exactly "1" counts as descending.
    ''' </summary>
    Private Sub ShowSortFlds()
        Dim s As String = ""
        Dim xDoc As New System.Xml.XmlDocument
        Dim elmRoot, elmNew As System.Xml.XmlElement
        Dim nDesc As Integer = -1

        ' With no resolver, LoadXml does not fetch any external resource named in the text.
        xDoc.XmlResolver = Nothing
        If fStdTree.SortFlds <> "" Then
            xDoc.LoadXml(fStdTree.SortFlds)
            elmRoot = xDoc.DocumentElement
            Dim isdesc As Boolean
            For Each elmNew In elmRoot.ChildNodes
                isdesc = elmNew.GetAttribute("desc") = "1"
                PubFunc.AppItemToList(elmNew.GetAttribute("fld") & "  " & IIf(isdesc, DpiScaler.LocalizeText("R54334", "降序"), DpiScaler.LocalizeText("R54333", "升序")), s, ControlChars.CrLf, False)
            Next
        End If

        ' The text goes to the box on the current style's panel. Any other position leaves every
        ' box unchanged.
        Select Case cboType.SelectedIndex
            Case 0
                txtSortDesc.Text = s
            Case 1
                txtSortDesc1.Text = s
            Case 2
                txtSortDesc2.Text = s
        End Select
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo EH

        ' bInBind stays True while the controls are filled, so SetStatForDs and the table change
        ' do not clear stored sort fields. CleanUp resets it even after an error.
        bInBind = True
        InitDropDown()

        If fStdTreeSrc <> "" Then
            txtStdName.Text = fStdTreeSrc
            ReadSDSrc()
        Else
            ' A new tree starts with UseIsNull checked and "," as the split character.
            chkUseIsNull.Checked = True
            SplitCharTextBox.Text = ","
        End If
        SetStatForGrd(0)
        SetStatForNd()
CleanUp:
        bInBind = False
        Exit Sub
EH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume CleanUp

    End Sub
    ''' <summary>
    ''' The order of cboType's items defines the style positions used elsewhere. fr1 and fr2 are
    ''' moved onto fr0, and PicTree1 onto PicTree0, so that switching visibility swaps them in
    ''' place.
    ''' </summary>
    Private Sub InitDropDown()
        Me.cboType.AddItem(DpiScaler.LocalizeText("R54338"), "", True)
        Me.cboType.AddItem(DpiScaler.LocalizeText("R54339"), "", True)
        Me.cboType.AddItem(DpiScaler.LocalizeText("R54340"), "", True)
        Me.cboType.SelectedIndex = 0

        Me.PicTree1.Left = Me.PicTree0.Left
        Me.PicTree1.Top = Me.PicTree0.Top

        Me.fr1.Left = Me.fr0.Left
        Me.fr1.Top = Me.fr0.Top
        Me.fr2.Left = Me.fr0.Left
        Me.fr2.Top = Me.fr0.Top

        InitGrid()

        ' The first item of each order list is the no-order choice. cboOrdBy1_SelectedIndexChanged
        ' and cboOrdBy2_SelectedIndexChanged disable the order type by comparing with its text.
        With Me.cboOrdBy1
            .AddItem(DpiScaler.LocalizeText("R54329"), "", True)
            .AddItem(DpiScaler.LocalizeText("R54330"), "", True)
            .AddItem(DpiScaler.LocalizeText("R54331"), "", True)
            .SelectedIndex = 0
        End With

        With Me.cboOrdBy2
            .AddItem(DpiScaler.LocalizeText("R54329"), "", True)
            .AddItem(DpiScaler.LocalizeText("R54332"), "", True)
            .AddItem(DpiScaler.LocalizeText("R54331"), "", True)
            .SelectedIndex = 0
        End With

        ' Order type ids 1 and 2 match those in the grade grid's order drop-down. ReadSDSrc maps
        ' ascending to position 0 and everything else to position 1.
        Me.cboOrdType1.AddItem(1, DpiScaler.LocalizeText("R54333"), True)
        Me.cboOrdType1.AddItem(2, DpiScaler.LocalizeText("R54334"), True)

        Me.cboOrdType2.AddItem(1, DpiScaler.LocalizeText("R54333"), True)
        Me.cboOrdType2.AddItem(2, DpiScaler.LocalizeText("R54334"), True)

        Me.STab.SelectedIndex = 0
    End Sub

    Private Sub InitGrid()
        Dim cols As ArrayList
        With Me.grd
            .AddCol(DpiScaler.LocalizeText("R54336"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esEdit,
                    ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, DataGridViewContentAlignment.MiddleCenter,
                    -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R54337"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esEdit,
                   ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, DataGridViewContentAlignment.MiddleCenter,
                   -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .Columns(0).HeaderText = DpiScaler.LocalizeText("54335", "级数")
            .RowCount = 0
        End With

        ' The grade order drop-down offers blank (0), ascending (1) and descending (2).
        ' btnOK_Click also turns an empty cell into "0".
        cols = New ArrayList
        cols.Add(New ControlLibrary.CboItem(" ", 0))
        cols.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R54333", "升序"), 1))
        cols.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R54334", "降序"), 2))

        grd.SetDropDown(2, cols)

    End Sub

    Private Sub grd_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.RowEnter
        SetStatForGrd(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Controls for a data-table source are enabled only while that option is chosen. The table
    ''' list is loaded the first time the option is picked; bSetDt prevents a reload on later
    ''' switches. Outside loading, any switch clears the sort fields.
    ''' </summary>
    Private Sub SetStatForDs()
        Me.PicTree0.Visible = Me.optDs0.Checked
        Me.PicTree1.Visible = Me.optDs1.Checked
        Me.cboDatatables.Enabled = Me.optDs1.Checked
        Me.txtFilter.Enabled = Me.optDs1.Checked
        Me.txtFilter.BackColor = IIf(Me.txtFilter.Enabled, System.Drawing.SystemColors.Window,
                                      System.Drawing.SystemColors.Control)

        Me.cmdSelect.Enabled = Me.optDs1.Checked
        Me.cmdExpression.Enabled = Me.optDs1.Checked
        Me.chkUseIsNull.Enabled = Me.optDs1.Checked

        If Not bSetDt And Me.optDs1.Checked Then
            BindAllDt()
            bSetDt = True
        End If

        If Not bInBind Then ClearSortFlds()
    End Sub

    Private Sub BindAllDt()
        On Error GoTo EH
        Me.cboDatatables.Clear()
        ' The list holds the tables returned for the logged-in user. An empty result leaves the
        ' list cleared and nothing selected.
        fDbTables = TemplateService.GetTable(SessionContext.ConnState.loginInfo.userId, True, False, False)
        Dim i As Integer, nC As Integer = fDbTables.Count
        If nC = 0 Then Exit Sub
        For i = 0 To nC - 1
            Me.cboDatatables.AddItem(fDbTables.Item(i).Id, fDbTables.Item(i).Name, True)
        Next
        Me.cboDatatables.SelectedIndex = 0
Done:
        Exit Sub
EH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Done
    End Sub

    ''' <summary>
    ''' Loads the stored tree named by fStdTreeSrc and copies it into the controls. The data-source
    ''' option is set before the table and style, so the table list is ready when ItemData picks the
    ''' stored table. The style is set before the style-specific lists are filled.
    ''' </summary>
    Private Sub ReadSDSrc()
        Dim j As Integer, idesc As Integer
        Dim clr As System.Drawing.Color
        On Error GoTo HasErr

        fStdTRepo.Connect(SessionContext.ConnState, "", "")
        fStdTree = fStdTRepo.GetOne(fStdTreeSrc)
        If fStdTree Is Nothing Then
            ' A missing tree is raised with the repository's error and shown by HasErr. Fields
            ' left unfilled keep their defaults.
            Err.Raise(fStdTRepo.ErrNumber, , fStdTRepo.ErrDescription)
        End If

        Me.SplitCharTextBox.Text = fStdTree.SplitChar
        Me.chkLeafOnly.Checked = fStdTree.LeafOnly
        Me.chkUseIsNull.Checked = fStdTree.Ds.UseIsNull
        Me.chkOtherCanUpd.Checked = fStdTree.OtherCanDesign
        Me.chkDistinct.Checked = fStdTree.Distinct
        If fStdTree.Ds.DsType = 0 Then
            Me.optDs0.Checked = True
        Else
            Me.optDs1.Checked = True
        End If
        Me.txtFilter.Text = fStdTree.Ds.DtFilter

        Dim i As Integer
        Dim localESStdValSet As New ESStdValSet, sFld As String = ""
        ' Values are re-added in stored order. NodeToValSet saved parents before children, so each
        ' parent node named "N" plus its key already exists when its child is added. Putting "N"
        ' back reverses the Mid used when saving.
        If fStdTree.Ds.DsType = 0 Then
            localESStdValSet = fStdTree.ValSet
            If localESStdValSet.Count > 0 Then
                For i = 0 To localESStdValSet.Count - 1
                    With localESStdValSet.Item(i)
                        If .Fkey = "" Then
                            tvValues.AddNode("N" & .Key, .Val, "", "", "", False, False, False, clr, -1)
                        Else
                            tvValues.AddNode("N" & .Key, .Val, "N" & .Fkey, "", "", False, False, False, clr, -1)
                        End If
                    End With
                Next
            End If
        Else
            Me.cboDatatables.ItemData = fStdTree.Ds.DtId
            Me.txtFilter.Text = fStdTree.Ds.DtFilter

            Me.cboType.SelectedIndex = fStdTree.Style
            If Me.cboType.SelectedIndex = 0 Then
                ' GradeFld returns each level's field id in j and its order in idesc. These fill
                ' the grid row by row at the same positions they were saved from.
                Me.grd.RowCount = fStdTree.GradeFldsCount()
                For i = 0 To fStdTree.GradeFldsCount() - 1
                    If Not fStdTree.GradeFld(i, j, sFld, idesc) Then
                        Err.Raise(fStdTree.ErrNumber, , fStdTree.ErrDescription)
                    End If
                    Me.grd.SetRow(i, CStr(j), idesc)
                Next
            ElseIf Me.cboType.SelectedIndex = 1 Then
                Me.cboCodeFld.ItemData = fStdTree.CodeFldId
                Me.cboDispFld1.ItemData = fStdTree.DispFldId
                Me.txtCodeLen.Text = fStdTree.CodeLen
                Me.cboOrdBy1.SelectedIndex = fStdTree.OrdBy
                Me.cboOrdType1.SelectedIndex = IIf(fStdTree.OrdType = CESEnum_OrdType.esAsc, 0, 1)
            ElseIf Me.cboType.SelectedIndex = 2 Then
                Me.cboKeyFld.ItemData = fStdTree.KeyFldId
                Me.cboFKeyFld.ItemData = fStdTree.FKeyFldId
                Me.cboDispFld2.ItemData = fStdTree.DispFldId
                Me.cboOrdBy2.SelectedIndex = fStdTree.OrdBy
                Me.cboOrdType2.SelectedIndex = IIf(fStdTree.OrdType = CESEnum_OrdType.esAsc, 0, 1)
            End If
            ' Because bInBind is still True, the table change above kept the stored sort fields,
            ' so they can be shown here.
            ShowSortFlds()
        End If
Done:
        Exit Sub
HasErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Done
    End Sub

    Private Sub tvValues_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvValues.AfterSelect
        ' Add-child, rename and delete need only a selection. Move up and move down also need a
        ' sibling on that side.
        Me.cmdAddSon.Enabled = True
        Me.cmdDelNode.Enabled = True
        Me.cmdUpdNode.Enabled = True
        If tvValues.SelectedNode Is Nothing Then
            Me.cmdMoveDown.Enabled = False
            Me.cmdMoveUp.Enabled = False
        Else
            Me.cmdMoveDown.Enabled = tvValues.SelectedNode.NextNode IsNot Nothing
            Me.cmdMoveUp.Enabled = tvValues.SelectedNode.PrevNode IsNot Nothing
        End If
    End Sub

    ''' <summary>
    ''' Example: with three rows, row 0 enables only Down, row 2 enables only Up, and row 1 enables
    ''' both. A grid of one row or none disables both.
    ''' </summary>
    Private Sub SetStatForGrd(ByVal ind As Integer)
        Dim iCount As Integer = grd.RowCount
        Me.cmdDelRow.Enabled = iCount > 0
        If iCount <= 1 Then
            Me.cmdUp.Enabled = False : Me.cmdDown.Enabled = False : Exit Sub
        End If
        Me.cmdUp.Enabled = ind > 0
        Me.cmdDown.Enabled = ind < iCount - 1
    End Sub

    ''' <summary>
    ''' Delete requires a selected node. Add-child and rename are enabled as soon as any node
    ''' exists.
    ''' </summary>
    Private Sub SetStatForNd()
        Dim iCount As Integer = tvValues.Nodes.Count
        Me.cmdAddSon.Enabled = iCount <> 0
        Me.cmdUpdNode.Enabled = iCount <> 0
        Me.cmdDelNode.Enabled = iCount <> 0
        If tvValues.SelectedNode Is Nothing Then
            Me.cmdMoveDown.Enabled = False
            Me.cmdMoveUp.Enabled = False
            Me.cmdDelNode.Enabled = False
        Else
            Me.cmdMoveDown.Enabled = tvValues.SelectedNode.NextNode IsNot Nothing
            Me.cmdMoveUp.Enabled = tvValues.SelectedNode.PrevNode IsNot Nothing
            Me.cmdDelNode.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected node below its next sibling by inserting a clone and removing the
    ''' original. Clone copies the whole subtree. Example: with siblings A, B, C and A selected, the
    ''' clone goes in at C's position: A, B, A', C. Removing A then leaves B, A', C.
    ''' </summary>
    Private Sub cmdMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveDown.Click
        Try
            Dim dnNew As System.Windows.Forms.TreeNode
            Dim dnOld As System.Windows.Forms.TreeNode = tvValues.SelectedNode
            If dnOld Is Nothing Or dnOld.NextNode Is Nothing Then Exit Sub
            dnNew = tvValues.SelectedNode.Clone
            If dnOld.NextNode.NextNode IsNot Nothing Then
                If dnOld.Parent IsNot Nothing Then
                    dnOld.Parent.Nodes.Insert(dnOld.NextNode.NextNode.Index, dnNew)
                Else
                    tvValues.Nodes.Insert(dnOld.NextNode.NextNode.Index, dnNew)
                End If
            Else
                ' When the next sibling is the last one, the clone is appended at the end instead.
                If dnOld.Parent IsNot Nothing Then
                    dnOld.Parent.Nodes.Add(dnNew)
                Else
                    tvValues.Nodes.Add(dnNew)
                End If
            End If
            tvValues.Nodes.Remove(dnOld)
            tvValues.SelectedNode = dnNew
            SetStatForNd()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The clone is inserted at the previous sibling's position, which pushes that sibling down by
    ''' one, and then the original is removed. Example: with A, B, C and C selected, inserting at
    ''' position 1 gives A, C', B, C. Removing C then leaves A, C', B.
    ''' </summary>
    Private Sub cmdMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveUp.Click
        Try
            Dim dnNew As System.Windows.Forms.TreeNode = tvValues.SelectedNode.Clone
            If tvValues.SelectedNode.Parent IsNot Nothing And tvValues.SelectedNode.PrevNode IsNot Nothing Then
                tvValues.SelectedNode.Parent.Nodes.Insert(tvValues.SelectedNode.PrevNode.Index, dnNew)
                tvValues.Nodes.Remove(tvValues.SelectedNode)
                tvValues.SelectedNode = dnNew
            ElseIf tvValues.SelectedNode.PrevNode IsNot Nothing Then
                tvValues.Nodes.Insert(tvValues.SelectedNode.PrevNode.Index, dnNew)
                tvValues.Nodes.Remove(tvValues.SelectedNode)
                tvValues.SelectedNode = dnNew
            End If
            SetStatForNd()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Renames the selected node. Its name is rebuilt from the new text, and the names of its
    ''' descendants are rebuilt to match. Entering the same text, or nothing, changes nothing.
    ''' </summary>
    Private Sub cmdUpdNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdNode.Click

        Dim nd As System.Windows.Forms.TreeNode
        nd = tvValues.SelectedNode
        If nd Is Nothing Then Exit Sub

        Dim Title As String = DpiScaler.LocalizeText(CStr(54308))
        Dim desc1 As String = DpiScaler.LocalizeText("R54358")
        Dim desc2 As String = nd.Text
        Dim Bound As String = GetBound()
        Dim repNr As Boolean = False
        Dim ShowRep As Boolean = False
        Dim bCancel As Boolean = False

        Dim Val As String = SelectionDialogs.InputText(Title, desc1, desc2, Bound, repNr, ShowRep, bCancel)
        If Len(Val) > 0 Then
            If Val = nd.Text Then Exit Sub
            Dim k As String
            If nd.Parent Is Nothing Then
                ' The new name follows the same path rule as when adding: "N" plus the text for a
                ' root, or the parent's name plus "|" and the text for a child.
                k = "N" & Val
            Else
                k = nd.Parent.Name & "|" & Val
            End If
            ' A name already present anywhere GetNode finds it is refused, so two siblings never
            ' end up with the same name.
            If tvValues.GetNode(k) IsNot Nothing Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R54353"))
                Exit Sub
            End If

            ' Name and Text are both updated before ResetName runs, because it finds each prefix
            ' as the name minus the text.
            nd.Name = k
            nd.Text = Val

            If nd.Nodes.Count > 0 Then
                ResetName(nd, 0)
            End If
        End If

        nd = Nothing
    End Sub

    ''' <summary>
    ''' Walks the subtree below a renamed node without using a stack. nLevel is the depth below the
    ''' starting node, and the walk stops when it climbs back to 0 so the node's siblings are
    ''' untouched. Each node's prefix (Name minus Text) is swapped for its parent's current name and "|".
    ''' Example: after "NA" becomes "NX", child "NA|B" with text "B" has prefix "NA|" and becomes
    ''' "NX|B".
    ''' </summary>
    Private Sub ResetName(ByVal nd As System.Windows.Forms.TreeNode, Optional ByVal nLevel As Integer = 0)
        'reset child node name
        Dim sParent As String, sOtherPart As String
        ' sParent is the prefix for the first child: the node's current name plus "|".
        sParent = nd.Name & "|"
        If nd.Nodes.Count > 0 Then
            nd = nd.Nodes(0)
            nLevel += 1
        Else
            If nLevel = 0 Then Exit Sub
            If nd.NextNode IsNot Nothing Then
                ' When the walk moves on to the next sibling, the prefix is the current node's own
                ' prefix, since siblings share one parent.
                sParent = Mid(nd.Name, 1, Len(nd.Name) - Len(nd.Text))
                nd = nd.NextNode
            Else
                Do While nd.NextNode Is Nothing
                    If nd.Parent Is Nothing Then Exit Sub
                    nd = nd.Parent
                    ' When the walk climbs to an ancestor, the prefix becomes that ancestor's own
                    ' prefix, ready for the ancestor's next sibling. nLevel falling to 0 means the
                    ' walk is back at the renamed node.
                    sParent = Mid(nd.Name, 1, Len(nd.Name) - Len(nd.Text))
                    nLevel -= 1
                    If nLevel <= 0 Then Exit Sub
                Loop
                nd = nd.NextNode
            End If
        End If
        sOtherPart = Mid(nd.Name, 1, Len(nd.Name) - Len(nd.Text))
        ' Each call renames one node and then recurses to the next, so the call depth grows with
        ' the number of nodes in the subtree.
        nd.Name = Replace(nd.Name, sOtherPart, sParent)
        ResetName(nd, nLevel)
    End Sub

    Private Sub cmdDelNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelNode.Click
        If tvValues.Nodes.Count = 0 Then Exit Sub
        ' Removing a node also removes its whole subtree.
        tvValues.SelectedNode.Remove()
        SetStatForNd()
    End Sub

    Private Function GetBound() As String
        Dim sB As String = ""


        Return sB
    End Function

    Private Sub cboOrdBy1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrdBy1.SelectedIndexChanged
        ' The order type is disabled only when the no-order item is selected. The match is on its
        ' localized text.
        Me.cboOrdType1.Enabled = Not (Me.cboOrdBy1.Text = DpiScaler.LocalizeText("R54329"))
    End Sub

    Private Sub cboOrdBy2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrdBy2.SelectedIndexChanged
        Me.cboOrdType2.Enabled = Not (Me.cboOrdBy2.Text = DpiScaler.LocalizeText("R54329"))
    End Sub

    ''' <summary>
    ''' Both option buttons route to SetStatForDs, so a switch is handled whichever button raises
    ''' the event.
    ''' </summary>
    Private Sub optDs0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDs0.CheckedChanged
        SetStatForDs()
    End Sub

    Private Sub optDs1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDs1.CheckedChanged
        SetStatForDs()
    End Sub

    ''' <summary>
    ''' The repository connects on each use: in ReadSDSrc when loading and in btnOK_Click when
    ''' saving.
    ''' </summary>
    Dim fStdTRepo As New ESStdTreeRepo
    ''' <summary>
    ''' This is the tree being edited. ReadSDSrc replaces it with the stored tree, and btnOK_Click
    ''' fills and saves it.
    ''' </summary>
    Dim fStdTree As New ESStdTree
    Dim fStdValSet As New ESStdValSet
    Dim fDbTables As New ESDBTables
    Dim fDbFields As New ESDBFields
    ''' <summary>
    ''' Set once the table list has been loaded for a data-table source.
    ''' </summary>
    Dim bSetDt As Boolean

    ''' <summary>
    ''' The starting tree name. Empty means a new tree. After a save it holds the saved name for
    ''' ShowAndReturn.
    ''' </summary>
    Dim fStdTreeSrc As String
    Dim fStdClsId As Integer
    Dim fStdClsName As String
    ''' <summary>
    ''' Set when the class picker reports a change. It stays True for the rest of the dialog and is
    ''' returned as addNew.
    ''' </summary>
    Dim bStdClsChanged As Boolean = False
    ''' <summary>
    ''' True only while Form_Load runs. It protects stored sort fields from being cleared.
    ''' </summary>
    Dim bInBind As Boolean = False
    Const DLG_WIDTH = 332

    ''' <summary>
    ''' Sets the name and class before ShowDialog, because Form_Load reads fStdTreeSrc. A nonzero
    ''' class id is looked up only to show its full name. Afterwards, name holds the saved name on
    ''' OK or the name passed in otherwise, and addNew tells whether the class picker changed
    ''' anything.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef name As String, ByVal classId As Integer, Optional ByRef addNew As Boolean = False) As System.Windows.Forms.DialogResult
        fStdTreeSrc = name
        fStdClsId = classId
        If fStdClsId <> 0 Then
            Dim fStdCRepo As New ESStdClassRepo, pureC As New ESStdClassItem
            fStdCRepo.Connect(SessionContext.ConnState, "", "")
            pureC = fStdCRepo.GetOne(fStdClsId)
            fStdClsName = pureC.FullName
        Else
            fStdClsName = ""
        End If
        StdClassTextBox.Text = fStdClsName
        Me.ShowDialog()
        name = fStdTreeSrc
        ShowAndReturn = Me.DialogResult
        addNew = bStdClsChanged
    End Function

    Private Sub btnSelectClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectClassButton.Click
        Dim changed As Boolean
        changed = False
        ' The picker works on fStdClsId and fStdClsName. The id it leaves becomes the tree's
        ' ClassId when OK saves.
        If CMControl.ShowSelectStdDialog(CESEnum_StdType.esTree, fStdClsId, fStdClsName, "", True, changed) Then
            StdClassTextBox.Text = fStdClsName
        End If

        If changed Then
            bStdClsChanged = True
        End If

    End Sub
End Class
End Namespace
