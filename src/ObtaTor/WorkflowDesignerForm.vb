Option Compare Text

Imports ESBase
Imports ESColl
Imports CLDBCommon
Imports ESCommonFunc

Namespace ObtaTor
''' <summary>
''' Keeps two views of one workflow in step: canvas shapes and lines keyed "TaskN" and "LinkN", and
''' the model's tasks and routes, which store those same keys as ShapeName.
''' </summary>
Public Class WorkflowDesignerForm
    Inherits BaseDialogForm

    '工作流
    Private _oWFL As New cWorkflow
    ''' <summary>
    ''' Connected in Load; setRtId replaces it with a freshly connected instance before it loads
    ''' another template's workflow.
    ''' </summary>
    Private _oWFLRepo As New cWorkflowRepo
    ''' <summary>
    ''' Template id given to ShowAndReturn; Load refuses to continue when it is empty, and it is
    ''' stamped on every new task and used for the version increment on save.
    ''' </summary>
    Private _rtId As String
    Private _rtName As String
    ''' <summary>
    ''' Copied into PDesc only when a new workflow is set up in Load.
    ''' </summary>
    Private _rtDesc As String
    ''' <summary>
    ''' Load parses the stored graphic into this document, and save and VBI_XML use it both to
    ''' create elements and as a parse buffer for each shape's and line's XML. The elements must all
    ''' come from this one document, or AppendChild would reject them.
    ''' </summary>
    Private _xmlT As New System.Xml.XmlDocument
    ''' <summary>
    ''' Zero means no placement is pending; a nonzero value is the style that the next mouse-down
    ''' gives to a new shape, and it is reset to 0 after the placement or after any error.
    ''' </summary>
    Private _task_style As Integer
    ''' <summary>
    ''' One-based index of the first shape selected since the last ClearFlag; mouse-down sets it
    ''' only while it is 0.
    ''' </summary>
    Private _fisSelect As Integer
    ''' <summary>
    ''' Route-drawing mode: while it is True, the first shape clicked becomes the source and the
    ''' next shape clicked becomes the target of a new route.
    ''' </summary>
    Private _bisLine As Boolean
    ''' <summary>
    ''' True between a Ctrl KeyDown and the next KeyUp; while it is set, mouse-down keeps the
    ''' existing selection instead of clearing it.
    ''' </summary>
    Private _bCtrl As Boolean
    ''' <summary>
    ''' Tells the copy-from handler that a workflow already exists, so the user must confirm the
    ''' overwrite and the old tasks and routes are deleted first.
    ''' </summary>
    Private _bModified As Boolean
    '集合
    Public Shapes As Collection
    ''' <summary>
    ''' The canvas's line collection, bound the same way as Shapes.
    ''' </summary>
    Public Lines As Collection

    ''' <summary>
    ''' Key of the selected line, or empty when no line is selected.
    ''' </summary>
    Private _sLineKey As String
    ''' <summary>
    ''' Key of the selected shape (or the route source while in route mode), or empty when none is
    ''' selected.
    ''' </summary>
    Private _sShapeKey As String
    ''' <summary>
    ''' Counter behind new shape keys and default task names: the next shape gets "Task" &amp;
    ''' (_iNodeNo... see below) — specifically, _iLineNo + 1 becomes the key "TaskN".
    ''' </summary>
    Private _iNodeNo As Integer
    ''' <summary>
    ''' Counter behind route keys: a new route is tried as "Link" &amp; (_iNodeNo + 1), and the
    ''' counter only advances when AddRoute succeeds.
    ''' </summary>
    Private _iLineNo As Integer
    ''' <summary>
    ''' Width and height passed to CShape.Add for shapes of styles 1, 2 and 5.
    ''' </summary>
    Const N_WIDTH = 50
    Const N_HEIGHT = 31
    ''' <summary>
    ''' Width and height passed to CShape.Add for shapes of every other style.
    ''' </summary>
    Const N_INWIDTH = 20
    Const N_JOINHEIGHT = 20
    ''' <summary>
    ''' Scale factor passed to XmlToGraphic and to every Xml call, and written as the zf attribute,
    ''' so a graphic is read back with the same factor it was written with.
    ''' </summary>
    Const fN_ZF As Single = 10


    ''' <summary>
    ''' 创建工作流画板
    ''' </summary>
    ''' <param name="rtId"></param>
    ''' <param name="rtName"></param>
    Public Overloads Function ShowAndReturn(ByVal rtId As String, ByVal rtName As String) As DialogResult

        ' The ids must be stored before the base shows the form, because the Load handler reads
        ' them.
        _rtId = rtId
        _rtName = rtName
        MyBase.ShowAndReturn()
        ' OK is set only by FormClosing after a successful save on close; a save made with the
        ' Save button alone does not change this result.
        Return Me.DialogResult

    End Function
    ''' <summary>
    ''' Cleared by every DrawGraphic call that uses the default argument and set by a successful
    ''' save; FormClosing prompts while it is False.
    ''' </summary>
    Dim _bSaved As Boolean
    Private Sub WorkflowDesignerForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Unsaved: Yes tries to save, a failed save cancels the close so the edits stay on screen,
        ' and No lets the form close without saving.
        If _bSaved Then
        Else
            If MsgBox(DpiScaler.LocalizeText("R34601"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, DpiScaler.LocalizeText("R14")) = MsgBoxResult.Yes Then
                _bSaved = save()
                If _bSaved Then
                    Me.DialogResult = DialogResult.OK
                Else
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub WorkflowDesignerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Title is the template name in brackets followed by the localized caption.
        Me.Text = "[" + _rtName + "]" + DpiScaler.LocalizeText("R34600")

        ' These references must be set before anything else indexes Shapes or Lines, including
        ' ClearFlag and toolStatus.
        Shapes = picGraphic.Shapes
        Lines = picGraphic.Lines


        ' An empty id aborts loading; this handler has no error trap, so the error leaves the Load
        ' event.
        If _rtId = "" Then
            Err.Raise(Err.Number, , Err.Description)
        End If
        ' Processes pending window messages so the form can repaint before the repository calls
        ' block.
        Application.DoEvents()

        '连接数据库
        _oWFLRepo.Connect(SessionContext.ConnState, "", "")
        ' A Nothing result is treated as failure and raises the repository's own error number and
        ' text.
        _oWFL = _oWFLRepo.GetOne(_rtId, True, False, True, False)

        If _oWFL Is Nothing Then
            Err.Raise(_oWFLRepo.ErrNumber, , _oWFLRepo.ErrDescription)
        End If
        ' PId 0 means nothing has been saved for this template yet: the model is given the
        ' template's name and id, both counters start from 0 and nothing is selected.
        If _oWFL.PId = 0 Then
            _oWFL.PName = _rtName
            _oWFL.PDesc = _rtDesc
            _oWFL.RtId = _rtId
            _bModified = False
            _iLineNo = 0
            _iNodeNo = 0
            _sShapeKey = ""
            _sLineKey = ""
        Else
            ' An existing drawing is rebuilt on the canvas from the stored XML, and the counters
            ' and the current selection are taken from what the canvas reports after the rebuild.
            _xmlT.LoadXml(_oWFL.Graphic)
            picGraphic.XmlToGraphic(_oWFL.Graphic, fN_ZF, True)
            _iLineNo = picGraphic.NodesNum
            _iNodeNo = picGraphic.LinesNum
            _sShapeKey = picGraphic.CurrentS
            _sLineKey = picGraphic.CurrentL
            ' Marks that a workflow already exists, which makes copy-from ask before overwriting
            ' it.
            _bModified = True

            Application.DoEvents()
            ' The workflow is fetched again with all options False after the canvas has been
            ' built; a Nothing result raises only when the repository reports a nonzero error
            ' number.
            _oWFL = _oWFLRepo.GetOne(_rtId, False, False, False, False)
            If _oWFL Is Nothing Then
                If _oWFLRepo.ErrNumber <> 0 Then Err.Raise(_oWFLRepo.ErrNumber, , _oWFLRepo.ErrDescription)
            End If
        End If

        ' Disables alignment unless at least two shapes come back selected.
        toolStatus()


    End Sub

#Region " Uo_BaseGraphic事件 "
    Private Sub mTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mTask.Click
        ' Sequence shared by the placement buttons: drop the selection, leave route mode, arm
        ' style 1, and repaint; the shape itself is created by the next canvas mouse-down.
        ClearFlag()
        _bisLine = False
        _task_style = 1
        DrawGraphic()
    End Sub

    Private Sub btnTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTask.Click
        ClearFlag()
        _bisLine = False
        _task_style = 1
        DrawGraphic()
    End Sub
    ''' <summary>
    ''' 清除标记
    ''' </summary>
    Private Sub ClearFlag()
        ' Any failure is shown and the routine exits, so later resets such as clearing the keys
        ' are skipped.
        On Error GoTo ERR_PROC
        _fisSelect = 0
        Dim i As Integer
        ' Both the Checked and Selected flags are reset on every line and then on every shape.
        If Lines.Count > 0 Then
            For i = 1 To Lines.Count
                TryCast(Lines(i), CLine).Checked = False
                TryCast(Lines(i), CLine).Selected = False
            Next
        End If
        If Shapes.Count > 0 Then
            For i = 1 To Shapes.Count
                TryCast(Shapes(i), CShape).Checked = False
                TryCast(Shapes(i), CShape).Selected = False
            Next
        End If
        ' With both keys empty, the property, delete and copy actions have nothing to act on until
        ' the next click.
        _sLineKey = ""
        _sShapeKey = ""
EXIT_PROC:
        Exit Sub
ERR_PROC:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume EXIT_PROC
    End Sub

    Private Sub DrawGraphic(Optional ByVal bSave As Boolean = True)
        ' Repaints the whole canvas; with the default argument it also marks the form unsaved, so
        ' even a click that only changes the selection makes closing ask to save. Every call in
        ' this code uses the default.
        On Error GoTo ERR_PROC
        picGraphic.DrawAll()
        If bSave = True Then
            _bSaved = False
        End If
EXIT_PROC:
        Exit Sub
ERR_PROC:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume EXIT_PROC
    End Sub

    Private Sub picGraphic_EventMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraphic.EventMouseUp
        ' With a line selected, each mouse-up pushes the task names found at the line's current
        ' StartKey and EndKey into the model's route through RedirectRoute, so the route follows
        ' whatever endpoints the canvas now holds.
        If _sLineKey <> "" Then
            _oWFL.RedirectRoute(_sLineKey, _oWFL.FindTask(TryCast(Lines(_sLineKey), CLine).StartKey).TName, _oWFL.FindTask(TryCast(Lines(_sLineKey), CLine).EndKey).TName)

        End If
        ' On a right click with nothing selected, the menu offers only the creation items; with a
        ' shape or line selected, it offers only Delete and Property.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If _sLineKey = "" And _sShapeKey = "" Then
                mTask.Visible = True
                mRoute.Visible = True
                mTranTask.Visible = True
                mJointTask.Visible = True
                mInTask.Visible = True
                mDelete.Visible = False
                mProperty.Visible = False
            Else
                mTask.Visible = False
                mRoute.Visible = False
                mTranTask.Visible = False
                mJointTask.Visible = False
                mInTask.Visible = False
                mDelete.Visible = True
                mProperty.Visible = True
            End If
            ' Copy applies only to a shape, and the delete-expression item only appears when
            ' ShowLineCap finds a selected line that carries an expression.
            CopyNewMenuItem.Visible = Not String.IsNullOrEmpty(_sShapeKey)
            mDeleteLineExp.Visible = Not String.IsNullOrEmpty(Me.ShowLineCap())
        End If
        ' Runs after every mouse-up so the alignment menu follows the current selection count.
        toolStatus()
    End Sub

    Private Sub picGraphic_EventMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraphic.EventMouseDown
        Dim iX As Integer
        Dim iY As Integer
        Dim bOn As Boolean
        Dim bCheck As Boolean
        Dim bCheckJ As Boolean
        Dim iItems As Integer
        Dim i As Integer
        Dim j As Integer
        Dim area As Integer
        Dim oS As CShape
        Dim sKeyTo As String
        Dim sKeyFrom As String
        Dim sFrom As String
        Dim sTo As String

        ' Click position in canvas coordinates, used for every hit test below.
        iX = e.X
        iY = e.Y
        sKeyTo = ""
        sKeyFrom = ""

        ' Any error raised below, including the route rule checks, lands in Err_Proc, which shows
        ' the message, clears the selection and leaves both placement mode and route mode.
        On Error GoTo Err_Proc
        picGraphic.Cursor = Cursors.Default

        ' Only the shape selected before this click is hit-tested here: sKeyFrom is set when the
        ' click lands on it again.
        If _sShapeKey <> "" Then
            Dim ot As CShape = TryCast(Shapes(_sShapeKey), CShape)
            area = 0
            If ot.CheckOnArea(iX, iY, area) = True Then
                sKeyFrom = _sShapeKey
            End If
        End If

        ' Likewise for the selected line; despite its name, sKeyTo holds a line key.
        If _sLineKey <> "" Then
            If TryCast(Lines(_sLineKey), CLine).CheckOnArea(iX, iY) Then
                sKeyTo = _sLineKey
            End If
        End If
        If _bisLine Then
            ' In route mode the already chosen source is kept even when the click misses it.
            sKeyFrom = _sShapeKey
        End If
        ' Without Ctrl, a non-right click clears all flags and both keys; a right click keeps them
        ' so the context menu acts on the current selection.
        If Not _bCtrl Then
            If e.Button <> System.Windows.Forms.MouseButtons.Right Then
                ClearFlag()
            End If

        End If
        If _bisLine Then
            ' Puts back the route source that ClearFlag just wiped.
            _sShapeKey = sKeyFrom
        Else
            If sKeyFrom = "" Then
                If sKeyTo = "" Then
                    iItems = Lines.Count
                    If iItems > 0 Then
                        For i = iItems To 1 Step -1
                            If TryCast(Lines(i), CLine).CheckOnArea(iX, iY) Then
                                TryCast(Lines(i), CLine).Checked = True
                                TryCast(Lines(i), CLine).Selected = True
                                _sLineKey = TryCast(Lines(i), CLine).Key
                                DrawGraphic()
                                Exit Sub
                            End If
                        Next i
                    End If
                Else
                    TryCast(Lines(sKeyTo), CLine).Checked = True
                    TryCast(Lines(sKeyTo), CLine).Selected = True
                    _sLineKey = sKeyTo
                    DrawGraphic()
                    Exit Sub
                End If
            End If
        End If

        ' Placement: the counter is raised first so the key is unique, for example 4 becomes
        ' "Task5"; the shape is added and painted before the task dialog opens.
        If _task_style > 0 Then
            _iLineNo = _iLineNo + 1
            oS = New CShape
            If _task_style = 1 Or _task_style = 2 Or _task_style = 5 Then
                ' A short-lived Graphics from a new PictureBox is passed to Add and disposed as
                ' soon as Add returns.
                Using sg As Graphics = New PictureBox().CreateGraphics
                    oS.Add(iX, iY, picGraphic, sg, N_WIDTH, N_HEIGHT)
                End Using
            Else
                Using sg As Graphics = New PictureBox().CreateGraphics
                    oS.Add(iX, iY, picGraphic, sg, N_INWIDTH, N_JOINHEIGHT)
                End Using
            End If
            oS.Selected = True
            oS.Key = "Task" & _iLineNo
            oS.Style = _task_style
            Shapes.Add(oS, oS.Key, , )
            _sShapeKey = oS.Key
            DrawGraphic()

            ' Default task name is the localized prefix followed by the same number as the key.
            bOn = AddTask(_sShapeKey, DpiScaler.LocalizeText("R34625") & _iLineNo)

            oS = Nothing
            ' A cancelled or failed dialog removes the shape and rolls the counter back, so the
            ' next placement reuses the same number.
            If bOn = False Then
                TryCast(Shapes(_sShapeKey), CShape).Remove()
                _sShapeKey = ""
                _iLineNo = _iLineNo - 1
            End If

            ' Placement is one-shot: the next click selects again unless a button arms another
            ' style.
            _task_style = 0
        Else
            ' Shapes are hit-tested from the last to the first, and only the first hit counts.
            iItems = Shapes.Count
            If iItems > 0 Then
                For i = iItems To 1 Step -1
                    Dim ot As CShape = TryCast(Shapes(i), CShape)
                    area = 0
                    If ot.CheckOnArea(iX, iY, area) = True Then
                        ' A shape is already selected and this is not a right click: in route mode
                        ' the click ends the route on this shape; otherwise (only possible with
                        ' Ctrl held) the loop exits without changing the selection.
                        If _sShapeKey <> "" AndAlso e.Button <> System.Windows.Forms.MouseButtons.Right Then
                            If _bisLine Then
                                ' Style rules by number: a style-4 source may only lead to a
                                ' style-3 target, a style-4 shape can never be a target, and a
                                ' style-3 source may not lead to a style-6 target. Each rule
                                ' rejects with its own message.
                                If TryCast(Shapes(_sShapeKey), CShape).Style = 4 And TryCast(Shapes(i), CShape).Style <> 3 Then
                                    ErrorControl.RaiseError(34627, "")
                                End If
                                If TryCast(Shapes(i), CShape).Style = 4 Then
                                    ErrorControl.RaiseError(34602, "")
                                End If
                                If TryCast(Shapes(_sShapeKey), CShape).Style = 3 And TryCast(Shapes(i), CShape).Style = 6 Then
                                    ErrorControl.RaiseError(34636, "")
                                End If
                                sFrom = _sShapeKey
                                sTo = TryCast(Shapes(i), CShape).Key

                                ' chkLine has already reported the duplicate and reset the modes,
                                ' so this only returns.
                                If chkLine(sFrom, sTo) Then
                                    Exit Sub
                                End If

                                ' For any target not of style 6, the source must not pass
                                ' CheckExistJoint; and when the target is style 3, the source must
                                ' have no outgoing line at all.
                                If TryCast(Shapes(i), CShape).Style <> 6 Then  '如果不是汇合点：
                                    If _oWFL.CheckExistJoint(sFrom) Then    '检查初始节点是否将“作为汇合点的汇入点”，
                                        ErrorControl.RaiseError(34632, "")
                                    End If

                                    If TryCast(Shapes(i), CShape).Style = 3 Then
                                        For j = 1 To Lines.Count
                                            If TryCast(Lines(j), CLine).StartKey = sFrom Then
                                                ErrorControl.RaiseError(34632, "")
                                            End If
                                        Next
                                    End If

                                End If

                                ' The target is checked for eJoint only when the source passes
                                ' CheckTaskBy with eInturn; when both checks pass, the route is
                                ' rejected with a message naming the target.
                                bCheck = _oWFLRepo.CheckTaskBy(_oWFL, sFrom, True, CESEnum_wftaskCoManner.eInturn)
                                If bCheck Then
                                    bCheckJ = _oWFLRepo.CheckTaskBy(_oWFL, sTo, False, , CESEnum_wfTaskType.eJoint)
                                    If bCheckJ Then
                                        ErrorControl.RaiseError(34603, "", TryCast(Shapes(i), CShape).Text)
                                    End If
                                End If

                                ' CheckCycle must return True for this pair, or the route is
                                ' rejected.
                                If Not _oWFL.CheckCycle(sFrom, sTo) Then
                                    ErrorControl.RaiseError(34604, "")
                                End If

                                ' The key is tried as the next number, for example _iNodeNo 2
                                ' gives "Link3"; because the counter moves only on success, a
                                ' cancelled link dialog reuses that number.
                                If AddRoute("Link" & (_iNodeNo + 1), _sShapeKey, TryCast(Shapes(i), CShape).Key) Then _iNodeNo = _iNodeNo + 1

                                ' Each route-mode activation draws one route: both ends are
                                ' deselected, and the canvas's current shape is cleared along with
                                ' _sShapeKey.
                                _bisLine = False

                                TryCast(Shapes(_sShapeKey), CShape).Checked = False
                                TryCast(Shapes(_sShapeKey), CShape).Selected = False
                                With picGraphic.Shapes(TryCast(Shapes(i), CShape).Key)
                                    .Checked = False
                                    .Selected = False
                                    .Moved = False
                                End With
                                picGraphic.CurrentS = ""
                                _sShapeKey = ""

                                Exit For
                            Else
                                Exit For
                            End If
                        End If
                        ' When a shape is picked as route source, styles 5 and 6 are refused as
                        ' sources.
                        If _bisLine Then
                            If TryCast(Shapes(i), CShape).Style = 5 Then
                                ErrorControl.RaiseError(34605, "", TryCast(Shapes(i), CShape).Text)
                            End If
                            If TryCast(Shapes(i), CShape).Style = 6 Then
                                ErrorControl.RaiseError(34635, "")
                            End If
                        End If
                        ' Selecting a shape (as source or plainly) sets both flags and the key;
                        ' _fisSelect keeps only the first index.
                        TryCast(Shapes(i), CShape).Checked = True
                        TryCast(Shapes(i), CShape).Selected = True
                        _sShapeKey = TryCast(Shapes(i), CShape).Key
                        If _fisSelect = 0 Then _fisSelect = i
                        Exit For
                    End If
                Next i
            End If
        End If
        DrawGraphic()
EXIT_PROC:
        Exit Sub

Err_Proc:
        ' Err_Proc cleans up so that a rejected click never leaves a half-armed mode behind.
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        ClearFlag()
        _task_style = 0
        _bisLine = False
        Resume EXIT_PROC
    End Sub

    ''' <summary>
    ''' Builds a task for the new shape, shows the task dialog, and adds the task to the model and
    ''' its name to the shape only on OK. It returns False on cancel or on any error.
    ''' </summary>
    Private Function AddTask(ByVal pShapeName As String, ByVal tName As String) As Boolean
        On Error GoTo ERR_FUNC
        Dim oTask As cWfTask
        oTask = New cWfTask
        With oTask
            .ShapeName = pShapeName
            .TName = tName
            .RtId = _rtId
            .PId = _oWFL.PId
            ' TType starts as the raw style number and is overridden below for styles 1 and 5.
            .TType = _task_style
            If _task_style = 1 Then
                ' The first task of an empty workflow becomes the start task; every later style-1
                ' task is a normal task.
                If _oWFL.TaskCount = 0 Then
                    .TType = CESEnum_wfTaskType.eStart
                Else
                    .TType = CESEnum_wfTaskType.eNormal
                End If
            End If
            If _task_style = 5 Then
                .TType = CESEnum_wfTaskType.eEnd
            End If
            ' For styles 4 and 6 the name is a number one past GetInNo, for example 2 gives "3",
            ' replacing the default name.
            If _task_style = 4 Or _task_style = 6 Then  '接入或汇合，
                Dim iInNo As Integer = _oWFL.GetInNo
                .TName = CStr(iInNo + 1)
            End If
        End With

        ' The other task names are handed to the dialog together with the new task.
        Dim tNames As String = _oWFL.GetTNames(pShapeName)
        If ReportDialogHelpers.ShowTaskDialog(oTask, True, tNames, False) Then
            _oWFL.AddTask(oTask)
            ' The shape text uses the name as the dialog left it, which may differ from the
            ' default.
            TryCast(Shapes(pShapeName), CShape).Text = oTask.TName
            AddTask = True
        End If

EXIT_FUNC:
        ' Errors during cleanup are ignored so the return value set above survives.
        On Error Resume Next
        oTask = Nothing
        Exit Function
ERR_FUNC:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & " -- " & DpiScaler.LocalizeText("R34644", "工作流定义"), True, 0)
        AddTask = False
        Resume EXIT_FUNC
    End Function

    ''' <summary>
    ''' 检查流向是否已存在
    ''' </summary>
    ''' <param name="sFrom"></param>
    ''' <param name="sTo"></param>
    Private Function chkLine(ByVal sFrom As String, ByVal sTo As String) As Boolean
        ' Returns True when a route from sFrom to sTo already exists or when the check itself
        ' fails; in both cases the message is shown and the selection and modes are reset, so
        ' callers only need to stop.
        On Error GoTo ChkJoin
        chkLine = False
        Dim i As Integer
        Dim iItems As Integer
        Dim oL As CLine
        iItems = Lines.Count
        For i = 1 To iItems
            oL = Lines(i)
            ' The key match is case-insensitive under Option Compare Text; on a match the message
            ' names both tasks.
            If oL.StartKey = sFrom And oL.EndKey = sTo Then
                Err.Raise(34630, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText(CStr(34630)), _oWFL.FindTask(sFrom).TName, _oWFL.FindTask(sTo).TName))
            End If
        Next
EXIT_FUNC:
        Exit Function

ChkJoin:
        chkLine = True
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        ClearFlag()
        _task_style = 0
        _bisLine = False
        Resume EXIT_FUNC
    End Function
    ''' <summary>
    ''' Creates a route between two shapes after the link dialog: the model gets a cWfLink and the
    ''' canvas gets a CLine under the same key. It returns False when either task is missing, on
    ''' cancel, or on error.
    ''' </summary>
    Private Function AddRoute(ByVal lName As String, ByVal pFrom As String, ByVal pTo As String) As Boolean
        On Error GoTo ERR_FUNC
        Dim bSpecial As Boolean
        Dim iLinkType As Integer
        Dim syJClr As System.Drawing.Color
        Dim oRoute As cWfLink
        Dim oTask As cWfTask = _oWFL.FindTask(pFrom)
        If oTask Is Nothing Then GoTo EXIT_FUNC

        Dim sFromName As String = oTask.TName
        iLinkType = 0
        ' A source with flag eTogether gives link type 1, otherwise a source of type eJoint gives
        ' type 2, and anything else gives 0; bSpecial is True for types 1 and 2. UpdateRoute
        ' repeats the same rule.
        bSpecial = (oTask.Flag = CESEnum_wftaskCoManner.eTogether)
        If bSpecial Then
            iLinkType = 1
        Else
            bSpecial = (oTask.TType = CESEnum_wfTaskType.eJoint)
            If bSpecial Then
                iLinkType = 2
            End If
        End If
        oTask = _oWFL.FindTask(pTo)
        If oTask Is Nothing Then GoTo EXIT_FUNC
        Dim sToName As String = oTask.TName

        oRoute = New cWfLink
        Dim oL As CLine
        With oRoute
            .ShapeName = lName
            .FromTaskName = sFromName
            .ToTaskName = sToName
        End With
        ' Green is only the starting colour; the dialog may change syJClr, and the line is drawn
        ' in whatever colour comes back.
        syJClr = System.Drawing.Color.Green
        If ReportDialogHelpers.ShowLinkDialog(oRoute, _rtId, bSpecial, iLinkType, syJClr) Then
            _oWFL.AddRoute(oRoute)
            oL = New CLine
            With oL
                .Key = lName
                .LineColor = syJClr
                .LineWidth = 2
                .Style = 1
                .Desc = oRoute.LinkDesc
                ' The line cap shows whether the route has an expression; save and UpdateRoute
                ' keep this in step with HasExp.
                .LineCap = IIf(oRoute.HasExp, CESEnum_LineCap.eWithExpression, CESEnum_LineCap.eNoExp)
                .Add(pFrom, pTo, picGraphic)
            End With
            ' Added under the route key so that Lines(key) lookups elsewhere find it.
            Lines.Add(oL, lName, , )

            ' Each end shape records the line key so DeleteTask can find and remove the shape's
            ' lines; a route from a shape to itself is recorded only once.
            If pFrom = pTo Then
                TryCast(Shapes(pTo), CShape).AddLine(lName)
            Else
                TryCast(Shapes(pFrom), CShape).AddLine(lName)
                TryCast(Shapes(pTo), CShape).AddLine(lName)
            End If

            DrawGraphic()
            AddRoute = True
        End If
EXIT_FUNC:
        On Error Resume Next
        oTask = Nothing
        oRoute = Nothing
        Exit Function
ERR_FUNC:
        AddRoute = False
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & " -- addRoute", True, 0)
        Resume EXIT_FUNC
    End Function
#End Region

#Region " suitably "
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' After a successful save, _bModified follows the workflow's PId, so a workflow that still
        ' has PId 0 does not trigger the overwrite prompt in copy-from.
        If save() Then
            _bSaved = True
            If _oWFL.PId = 0 Then
                _bModified = False
            Else
                _bModified = True
            End If

            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34629"))
        End If
    End Sub
    ''' <summary>
    ''' Order matters: CheckWF must pass before anything is written; then the drawing is serialized
    ''' into Graphic, the workflow is saved, and the template version is incremented. Any failure
    ''' shows the error and returns False.
    ''' </summary>
    Private Function save() As Boolean
        Dim iView As Integer
        Dim xD As New System.Xml.XmlDocument
        Dim xTmp As System.Xml.XmlElement
        Dim gMainStr As String
        Dim nWidth As Single
        Dim nHeight As Single

        ' Read before the error trap is armed, so a failure here is not handled by ERR_FUNC.
        iView = picGraphic.FisSelect
        On Error GoTo ERR_FUNC
        save = False
        If Not _oWFL.CheckWF Then
            Err.Raise(_oWFL.ErrNumber, , _oWFL.ErrDescription)
        End If

        ' The canvas control's current size is written as w and h.
        GetMaximumSize(nWidth, nHeight)
        gMainStr = "<graphic w='" & nWidth & "' h='" & nHeight & "' 'zf='" & fN_ZF & "' FisSelect='" & iView & "'><lines/><shapes/></graphic>"

        ' The root belongs to _xmlT but is never attached to its tree, so the repeated LoadXml
        ' calls below do not touch root or anything appended to it.
        Dim root As System.Xml.XmlElement = _xmlT.CreateElement("graphic")
        With root
            .SetAttribute("w", nWidth)
            .SetAttribute("h", nHeight)
            .SetAttribute("zf", fN_ZF)
            .SetAttribute("FisSelect", iView)
        End With
        ' The shapes element is appended before the lines element.
        Dim xShapes As System.Xml.XmlElement = _xmlT.CreateElement("shapes")
        root.AppendChild(xShapes)
        Dim oS As CShape
        Dim i As Integer
        Dim iItems As Integer
        Dim sShp As String
        iItems = Shapes.Count
        If iItems > 0 Then
            For i = 1 To iItems
                oS = Shapes(i)
                sShp = oS.Xml(fN_ZF)
                ' Each shape's XML is parsed into _xmlT so the resulting element belongs to the
                ' same document as root; AppendChild moves it out of the document before the next
                ' LoadXml replaces the content.
                _xmlT.LoadXml(sShp)
                xTmp = _xmlT.DocumentElement
                xShapes.AppendChild(xTmp)
            Next
        End If
        Dim xLines As System.Xml.XmlElement = _xmlT.CreateElement("lines")
        root.AppendChild(xLines)
        Dim oL As CLine
        Dim oRL As cWfLink
        iItems = Lines.Count
        If iItems > 0 Then
            For i = 1 To iItems
                oL = Lines(i)
                ' Before a line is written, its cap is refreshed from its route's HasExp, so the
                ' stored drawing matches the expression state even if the cap was not updated when
                ' an expression changed.
                oRL = _oWFL.FindRoute(oL.Key)
                If oRL IsNot Nothing Then
                    oL.LineCap = CInt(IIf(oRL.HasExp, CESEnum_LineCap.eWithExpression, CESEnum_LineCap.eNoExp))
                End If
                sShp = oL.Xml(fN_ZF)
                _xmlT.LoadXml(sShp)
                xTmp = _xmlT.DocumentElement
                xLines.AppendChild(xTmp)

            Next
        End If
        ' The whole drawing is stored as one string on the workflow and saved with it.
        _oWFL.Graphic = root.OuterXml

        ' 保存XML-流程图
        If _oWFLRepo.Save(_oWFL) = False Then Err.Raise(_oWFLRepo.ErrNumber, , _oWFLRepo.ErrDescription)
        ' The version increment uses its own repository connection; if it fails, the function
        ' returns False even though the workflow itself has already been saved.
        Dim o As New cTmpRepo
        o.Connect(SessionContext.ConnState, "", "")
        If o.IncrementVer(_rtId) = False Then Err.Raise(o.ErrNumber, , o.ErrDescription)

        save = True
EXIT_FUNC:
        ' Runs on both the success path and the error path.
        xD = Nothing
        xTmp = Nothing
        xShapes = Nothing
        xLines = Nothing
        oS = Nothing
        oL = Nothing
        o = Nothing
        Exit Function

ERR_FUNC:
        save = False
        ErrorControl.EchoError(Err.Number, Err.Description, "", True, 0)
        Resume EXIT_FUNC
    End Function
    ''' <summary>
    ''' Despite its name, this returns the canvas control's current Width and Height rather than the
    ''' extent of the shapes; on error both outputs keep the values they had.
    ''' </summary>
    Private Sub GetMaximumSize(Optional ByRef nWidth As Single = 0, Optional ByRef nHeight As Single = 0)
        Dim nW As Single
        Dim nH As Single
        On Error GoTo ERR_FUNC
        nW = picGraphic.Width
        nH = picGraphic.Height

        nWidth = nW
        nHeight = nH
EXIT_FUNC:
        Exit Sub
ERR_FUNC:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume EXIT_FUNC
    End Sub

    Private Sub mProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mProperty.Click
        ShowTaskProp()
    End Sub

    Private Sub btnProp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProp.Click
        ShowTaskProp()
    End Sub

    Private Sub picGraphic_EventDoubleClick(ByVal sKey As String) Handles picGraphic.EventDoubleClick
        ' The key passed by the event is not used; the current selection decides what is edited.
        ShowTaskProp()
    End Sub

    ''' <summary>
    ''' 显示工作流任务属性窗口
    ''' </summary>
    Private Sub ShowTaskProp()
        On Error GoTo ERR_PROC
        _oWFLRepo.KeepAction()
        ' Nothing is edited in route mode, and a selected line takes priority over a selected
        ' shape.
        If _bisLine Then
            Exit Sub
        End If
        If _sLineKey <> "" Then
            UpdateRoute(_sLineKey)
            Exit Sub
        End If
        If _sShapeKey <> "" Then
            UpdateTask(_sShapeKey)
            Exit Sub
        End If
EXIT_PROC:
        Exit Sub
ERR_PROC:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume EXIT_PROC
    End Sub

    ''' <summary>
    ''' Edits the selected route through the link dialog and, on OK, replaces it in the model and
    ''' copies its description, colour and expression cap onto the canvas line.
    ''' </summary>
    Private Function UpdateRoute(ByVal sLineKey As String) As Boolean
        On Error GoTo ERR_FUNC
        Dim bSpecial As Boolean
        Dim iLinkType As Integer
        Dim syJClr As System.Drawing.Color
        Dim oRoute As cWfLink = _oWFL.FindRoute(sLineKey)
        Dim oTask As cWfTask
        If oRoute Is Nothing Then GoTo EXIT_FUNC
        ' The source task is looked up by name in Tasks, because the route stores task names
        ' rather than shape keys.
        oTask = _oWFL.Tasks.Item(oRoute.FromTaskName)
        If oTask Is Nothing Then GoTo EXIT_FUNC
        iLinkType = 0
        bSpecial = (oTask.Flag = CESEnum_wftaskCoManner.eTogether)
        If bSpecial Then
            iLinkType = 1
        Else
            bSpecial = (oTask.TType = CESEnum_wfTaskType.eJoint)
            If bSpecial Then
                iLinkType = 2
            End If
        End If
        ' The dialog starts from the line's current colour rather than the default green used by
        ' AddRoute.
        syJClr = TryCast(Lines(sLineKey), CLine).LineColor
        If ReportDialogHelpers.ShowLinkDialog(oRoute, _rtId, bSpecial, iLinkType, syJClr) Then
            _oWFL.ReplaceRoute(sLineKey, oRoute)
            TryCast(Lines(sLineKey), CLine).Desc = oRoute.LinkDesc
            TryCast(Lines(sLineKey), CLine).LineColor = syJClr
            TryCast(Lines(sLineKey), CLine).LineCap = IIf(oRoute.HasExp, CESEnum_LineCap.eWithExpression, CESEnum_LineCap.eNoExp)
            DrawGraphic()
        End If
EXIT_FUNC:
        On Error Resume Next
        oRoute = Nothing
        oTask = Nothing
        Exit Function
ERR_FUNC:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & " -- updateRoute", True, 0)
        Resume EXIT_FUNC
    End Function

    ''' <summary>
    ''' Edits the task behind a shape through the task dialog and, on OK, replaces it in the model
    ''' and renames the shape on the canvas.
    ''' </summary>
    Private Sub UpdateTask(ByVal sShapeKey As String)
        Dim bJoint As Boolean
        On Error GoTo ERR_PROC
        Dim oTask As cWfTask = _oWFL.FindTask(sShapeKey)
        Dim sOldName As String
        Dim tNames As String
        If oTask IsNot Nothing Then
            ' The old name is kept because the dialog may rename the task, and ReplaceTask finds
            ' the entry by its old name.
            sOldName = oTask.TName
            tNames = _oWFL.GetTNames(sShapeKey)
            ' Only joint tasks are checked with CheckJoint, and the result is passed to the
            ' dialog.
            If oTask.TType = CESEnum_wfTaskType.eJoint Then
                bJoint = _oWFL.CheckJoint(oTask.TName)
            End If
            If ReportDialogHelpers.ShowTaskDialog(oTask, False, tNames, bJoint) Then
                _oWFL.ReplaceTask(sOldName, oTask)
                TryCast(Shapes(sShapeKey), CShape).Text = oTask.TName
                ' The name is set both on the shape object and through the canvas so the repaint
                ' shows it.
                picGraphic.UpdateShape(sShapeKey, oTask.TName, "", 1, "")
                DrawGraphic()
            End If
        End If
        On Error Resume Next
        oTask = Nothing
        Exit Sub
ERR_PROC:
        ErrorControl.EchoError(Err.Number, Err.Description, DpiScaler.LocalizeText("R34644", "工作流定义"), True, 0)
    End Sub

    Private Sub Task()
        ' Arms route mode: the selection is dropped, any pending placement is cancelled, and the
        ' next two shape clicks pick the source and then the target.
        ClearFlag()
        _task_style = 0
        _bisLine = True '修改,选择后不可移动
        DrawGraphic()
    End Sub
    Private Sub mRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mRoute.Click
        Task()
    End Sub
    Private Sub btnFlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlow.Click
        Task()
    End Sub
    Private Sub mTranTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mTranTask.Click
        Routee(5)
    End Sub
    Private Sub btnTranTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTranTask.Click
        Routee(5)
    End Sub
    ''' <summary>
    ''' Arms placement of a shape of the given style: toolbar and menu pair up as transfer task 5,
    ''' join 3, insert 4 and end 6.
    ''' </summary>
    Private Sub Routee(ByVal RoutStyle As Integer)
        ClearFlag()
        _bisLine = False
        _task_style = RoutStyle '转添节点
        DrawGraphic()
    End Sub
    Private Sub mJointTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mJointTask.Click
        Routee(3)
    End Sub

    Private Sub btnJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJoin.Click
        Routee(3)
    End Sub
    Private Sub mInTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mInTask.Click
        Routee(4)
    End Sub

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Routee(4)
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Routee(6)


    End Sub

    Private Sub mDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mDelete.Click
        DeleteSelected()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        DeleteSelected()
    End Sub

    ''' <summary>
    ''' 删除选中的流向或任务
    ''' </summary>
    Private Sub DeleteSelected()
        On Error GoTo ERR_PROC
        If _sLineKey <> "" Then
            If MsgBox(DpiScaler.LocalizeText("R34606"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, DpiScaler.LocalizeText("R14")) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Keys are cleared only when the deletion succeeds, so a failed deletion stays
            ' selected.
            If DeleteLine(_sLineKey) Then
                _sLineKey = ""
                picGraphic.CurrentL = ""
            End If
        End If
        If _sShapeKey <> "" Then
            If MsgBox(DpiScaler.LocalizeText("R34607"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, DpiScaler.LocalizeText("R14")) = MsgBoxResult.No Then
                Exit Sub
            End If
            If DeleteTask(_sShapeKey) Then
                _sShapeKey = ""
                picGraphic.CurrentS = ""
            End If
        End If
        ' After the deletions, both modes are left and all selection is cleared before repainting.
        _bisLine = False
        _task_style = 0
        ClearFlag()
        DrawGraphic()
EXIT_PROC:
        Exit Sub
ERR_PROC:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & " -- " & DpiScaler.LocalizeText("R34615"), True, 0)
        Resume EXIT_PROC
    End Sub

    ''' <summary>
    ''' 节点复制后新建
    ''' </summary>
    Private Sub mCopy_Click(sender As Object, e As EventArgs) Handles CopyNewMenuItem.Click
        If String.IsNullOrEmpty(_sShapeKey) Then
            Exit Sub
        End If
        Dim iInNo As Integer
        Dim oNewShape As CShape
        Dim oNewTask As cWfTask
        Dim oTran As CESType_wftDataTran
        Dim oFld As CESType_wftFld
        Dim oNotice As CESType_wftNotice
        Dim oSrcShape As CShape
        Dim oSrcTask As cWfTask = _oWFL.FindTask(_sShapeKey)
        oSrcShape = Shapes(_sShapeKey)
        oNewShape = New CShape
        ' Styles 1, 2 and 5 pass half of the source's Width and Height to Add, for example a
        ' source 100 wide passes 50; other styles use the fixed small size.
        If oSrcShape.Style = 1 OrElse oSrcShape.Style = 2 OrElse oSrcShape.Style = 5 Then
            Using sg As Graphics = New PictureBox().CreateGraphics
                oNewShape.Add(oSrcShape.X + 50, oSrcShape.Y + 50, picGraphic, sg, oSrcShape.Width / 2, oSrcShape.Height / 2)
            End Using
        Else
            Using sg As Graphics = New PictureBox().CreateGraphics
                oNewShape.Add(oSrcShape.X + 50, oSrcShape.Y + 50, picGraphic, sg, N_INWIDTH, N_JOINHEIGHT)
            End Using
        End If
        ' Same numbering as placement: the counter is raised first and the key becomes "Task" &
        ' the new value.
        _iLineNo = _iLineNo + 1
        oNewShape.Key = "Task" & _iLineNo
        oNewShape.Style = oSrcShape.Style
        ' The shape text and the task name are built by the same rule: one past GetInNo for styles
        ' 4 and 6, otherwise the localized prefix plus the number.
        If oSrcShape.Style = 4 OrElse oSrcShape.Style = 6 Then
            iInNo = _oWFL.GetInNo
            oNewShape.Text = CStr(iInNo + 1)
        Else
            oNewShape.Text = DpiScaler.LocalizeText("R34625") & _iLineNo
        End If
        Shapes.Add(oNewShape, oNewShape.Key, , )

        oNewTask = New cWfTask
        If oSrcShape.Style = 4 OrElse oSrcShape.Style = 6 Then
            iInNo = _oWFL.GetInNo
            oNewTask.TName = CStr(iInNo + 1)
        Else
            oNewTask.TName = DpiScaler.LocalizeText("R34625") & _iLineNo
        End If
        oNewTask.ShapeName = oNewShape.Key
        oNewTask.RtId = _rtId
        oNewTask.PId = oSrcTask.PId
        ' A copy of the start task is made a normal task, so copying never produces a second start
        ' task.
        oNewTask.TType = IIf(oSrcTask.TType = CESEnum_wfTaskType.eStart, CESEnum_wfTaskType.eNormal, oSrcTask.TType)
        oNewTask.TDesc = oSrcTask.TDesc
        oNewTask.Flag = oSrcTask.Flag
        oNewTask.PIdNew = oSrcTask.PIdNew
        oNewTask.IfReadOnly = oSrcTask.IfReadOnly
        oNewTask.RtIdNew = oSrcTask.RtIdNew
        oNewTask.ReturnType = oSrcTask.ReturnType
        oNewTask.TIdNew = oSrcTask.TIdNew
        oNewTask.IfJointData = oSrcTask.IfJointData
        oNewTask.IfDel = oSrcTask.IfDel
        oNewTask.SaveCaption = oSrcTask.SaveCaption
        oNewTask.SavePrompt = oSrcTask.SavePrompt
        oNewTask.QuickOpen = oSrcTask.QuickOpen
        oNewTask.CommitByData = oSrcTask.CommitByData
        oNewTask.LogoutAfterCommit = oSrcTask.LogoutAfterCommit
        oNewTask.SaveRetData = oSrcTask.SaveRetData
        oNewTask.BackData = oSrcTask.BackData
        oNewTask.NoTempSave = oSrcTask.NoTempSave
        oNewTask.PrtEnabled = oSrcTask.PrtEnabled
        oNewTask.CanBatchDealWi = oSrcTask.CanBatchDealWi
        oNewTask.PrtReadEnabled = oSrcTask.PrtReadEnabled

        Dim oRole As CESType_wftRole
        Dim oScope As CESType_wftAuthScope
        Dim iFld As Integer
        Dim iRole As Integer
        Dim iScope As Integer
        Dim iTran As Integer
        Dim iNotice As Integer
        ' Fields, roles, scopes, data transfers and notices are copied item by item into new
        ' objects, so the copy does not share list entries with the source.
        For iFld = 0 To oSrcTask.Flds.Count - 1
            oFld = New CESType_wftFld
            oFld.RtfId = oSrcTask.Flds(iFld).RtfId
            oFld.Editable = oSrcTask.Flds(iFld).Editable
            oFld.Hidden = oSrcTask.Flds(iFld).Hidden
            oFld.AutoCommitData = oSrcTask.Flds(iFld).AutoCommitData
            oFld.DelData = oSrcTask.Flds(iFld).DelData
            oFld.ClearAtBack = oSrcTask.Flds(iFld).ClearAtBack
            oFld.RtfName = oSrcTask.Flds(iFld).RtfName
            oFld.DtName = oSrcTask.Flds(iFld).DtName
            oFld.Style = oSrcTask.Flds(iFld).Style
            oFld.BaseType = oSrcTask.Flds(iFld).BaseType
            oFld.RttId = oSrcTask.Flds(iFld).RttId
            oNewTask.Flds.Add(oFld)
        Next

        oNewTask.Auth.AuthType = oSrcTask.Auth.AuthType
        oNewTask.Auth.ExceptCom = oSrcTask.Auth.ExceptCom
        For iRole = 0 To oSrcTask.Auth.Roles.Count - 1
            oRole = New CESType_wftRole
            oRole.DeptScope = oSrcTask.Auth.Roles(iRole).DeptScope
            oRole.RoleId = oSrcTask.Auth.Roles(iRole).RoleId
            oRole.RoleName = oSrcTask.Auth.Roles(iRole).RoleName
            oRole.DeptIds = oSrcTask.Auth.Roles(iRole).DeptIds
            oRole.DeptNames = oSrcTask.Auth.Roles(iRole).DeptNames
            oNewTask.Auth.Roles.Add(oRole)
        Next
        oNewTask.Auth.LogicAnd = oSrcTask.Auth.LogicAnd
        For iScope = 0 To oSrcTask.Auth.Scopes.Count - 1
            oScope = New CESType_wftAuthScope
            oScope.ScopeType = oSrcTask.Auth.Scopes(iScope).ScopeType
            oScope.RoleDisp = oSrcTask.Auth.Scopes(iScope).RoleDisp
            oScope.ActorType = oSrcTask.Auth.Scopes(iScope).ActorType
            oScope.Relation = oSrcTask.Auth.Scopes(iScope).Relation
            oScope.RtfMeaning = oSrcTask.Auth.Scopes(iScope).RtfMeaning
            oScope.RtfIds = oSrcTask.Auth.Scopes(iScope).RtfIds
            oScope.UserIds = oSrcTask.Auth.Scopes(iScope).UserIds
            oNewTask.Auth.Scopes.Add(oScope)
        Next

        oNewTask.DLType.IfDeadLine = oSrcTask.DLType.IfDeadLine
        oNewTask.DLType.TdNum = oSrcTask.DLType.TdNum
        oNewTask.DLType.TdUnit = oSrcTask.DLType.TdUnit
        oNewTask.DLType.DlDay = oSrcTask.DLType.DlDay
        oNewTask.DLType.DlWk = oSrcTask.DLType.DlWk
        oNewTask.DLType.DlTime = oSrcTask.DLType.DlTime
        oNewTask.DLType.IfRemind = oSrcTask.DLType.IfRemind
        oNewTask.DLType.RmdNum = oSrcTask.DLType.RmdNum
        oNewTask.DLType.RmdUnit = oSrcTask.DLType.RmdUnit
        oNewTask.DLType.ReNum = oSrcTask.DLType.ReNum
        oNewTask.DLType.RemindWithMail = oSrcTask.DLType.RemindWithMail
        oNewTask.DLType.AutoCommit = oSrcTask.DLType.AutoCommit
        oNewTask.DLType.DlRtfId = oSrcTask.DLType.DlRtfId

        For iTran = 0 To oSrcTask.DataTrans.Count - 1
            oTran = New CESType_wftDataTran
            oTran.DtName = oSrcTask.DataTrans(iTran).DtName
            oTran.DtNameFrom = oSrcTask.DataTrans(iTran).DtNameFrom
            oTran.RtfIdTo = oSrcTask.DataTrans(iTran).RtfIdTo
            oTran.RtfIdFrom = oSrcTask.DataTrans(iTran).RtfIdFrom
            oTran.RtfNameTo = oSrcTask.DataTrans(iTran).RtfNameTo
            oTran.RtfNameFrom = oSrcTask.DataTrans(iTran).RtfNameFrom
            oTran.IfIndex = oSrcTask.DataTrans(iTran).IfIndex
            oTran.RttIdTo = oSrcTask.DataTrans(iTran).RttIdTo
            oTran.RttIdFrom = oSrcTask.DataTrans(iTran).RttIdFrom
            oTran.FldRealName_From = oSrcTask.DataTrans(iTran).FldRealName_From
            oTran.FldRealName_To = oSrcTask.DataTrans(iTran).FldRealName_To
            oTran.RefName_From = oSrcTask.DataTrans(iTran).RefName_From
            oTran.RefName_To = oSrcTask.DataTrans(iTran).RefName_To
            oTran.Style_From = oSrcTask.DataTrans(iTran).Style_From
            oTran.Style_To = oSrcTask.DataTrans(iTran).Style_To
            oNewTask.DataTrans.Add(oTran)
        Next

        For iNotice = 0 To oSrcTask.Notices.Count - 1
            oNotice = New CESType_wftNotice
            oNotice.NoticeType = oSrcTask.Notices(iNotice).NoticeType
            oNotice.NoticeTitle = oSrcTask.Notices(iNotice).NoticeTitle
            oNotice.NoticeSpec = oSrcTask.Notices(iNotice).NoticeSpec
            oNewTask.Notices.Add(oNotice)
        Next

        ' Added straight to the model without the task dialog, then painted.
        _oWFL.AddTask(oNewTask)
        DrawGraphic()
    End Sub

    ''' <summary>
    ''' Loads the chosen template's workflow, rebuilds the canvas from its stored drawing, and
    ''' copies its tasks and routes into the current workflow, whose id stays _rtId.
    ''' </summary>
    Private Sub setRtId(ByVal newRtId As String)
        Dim oOldWf As cWorkflow

        _oWFLRepo = New cWorkflowRepo
        _oWFLRepo.Connect(SessionContext.ConnState, "", "")
        oOldWf = _oWFLRepo.GetOne(newRtId, False, False, False, False)


        oOldWf.RtId = newRtId
        _xmlT.LoadXml(oOldWf.Graphic)
        ' The shape and line keys on the canvas come from the old drawing, so the copied tasks and
        ' routes, which keep their ShapeName, match them.
        picGraphic.XmlToGraphic(oOldWf.Graphic, fN_ZF, True)
        _iLineNo = picGraphic.NodesNum
        _iNodeNo = picGraphic.LinesNum
        _sShapeKey = picGraphic.CurrentS
        _sLineKey = picGraphic.CurrentL
        ' Rebound after the rebuild so Shapes and Lines point at the canvas's collections as they
        ' now stand.
        Shapes = picGraphic.Shapes
        Lines = picGraphic.Lines
        toolStatus()

        '复制旧工作流
        copyWfRoute(oOldWf, _oWFL)

    End Sub


    ''' <summary>
    ''' Copies every task not flagged IfDel, then every route, then the self-ACL setting, into nWf.
    ''' It returns False after showing the error if any step throws.
    ''' </summary>
    Private Function copyWfRoute(ByVal oWf As cWorkflow, ByRef nWf As cWorkflow) As Boolean
        Try
            Dim iCnt As Integer = oWf.Tasks.Count
            Dim i As Integer
            For i = 0 To iCnt - 1
                Dim oEach As cWfTask = oWf.Tasks.Item(i)
                If oEach.IfDel Then
                    Continue For
                End If
                Dim nTask As New cWfTask
                ' Order matters: the new task's field list is filled before the authority,
                ' deadline and notice helpers run, because those helpers keep only what refers to
                ' fields present in that list.
                CopyObjectSub(oEach, nTask, nWf.RtId)
                CopyObjectWftFlds(oEach, nTask)
                CopyObjectWfAuth(oEach, nTask)
                CopyObjectDeadLine(oEach, nTask)
                CopyObjectDataTrans(oEach, nTask)
                CopyObjectNotices(oEach, nTask)
                nWf.AddTask(nTask)
                ' Every copied task needs a canvas shape under its ShapeName; the shape text takes
                ' the old task name.
                TryCast(Shapes(nTask.ShapeName), CShape).Text = oEach.TName
            Next

            CopyObjectLinkDef(oWf.Links, nWf.Links)

            nWf.SelfAcl = oWf.SelfAcl
            Return True
        Catch ex As Exception

            ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & " -- " & DpiScaler.LocalizeText("R34644", "工作流定义"), True, 0)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' 从旧任务复制其他属性到新任务
    ''' </summary>
    Private Sub CopyObjectSub(ByRef oSTask As cWfTask, ByRef nDTask As cWfTask, ByVal rtId As String)
        ' Scalar settings are copied as they are; RtId and PId are then set so the task belongs to
        ' the target template as an unsaved task.
        With nDTask
            .TName = oSTask.TName
            .ShapeName = oSTask.ShapeName
            .TType = oSTask.TType
            .TDesc = oSTask.TDesc
            .Flag = oSTask.Flag
            .PIdNew = oSTask.PIdNew
            .IfReadOnly = oSTask.IfReadOnly
            .RtIdNew = oSTask.RtIdNew
            .ReturnType = oSTask.ReturnType
            .TIdNew = oSTask.TIdNew
            .IfJointData = oSTask.IfJointData
            .IfDel = oSTask.IfDel
            .SaveCaption = oSTask.SaveCaption
            .SavePrompt = oSTask.SavePrompt
            .QuickOpen = oSTask.QuickOpen
            .CommitByData = oSTask.CommitByData
            .LogoutAfterCommit = oSTask.LogoutAfterCommit
            .SaveRetData = oSTask.SaveRetData
            .BackData = oSTask.BackData
            .NoTempSave = oSTask.NoTempSave
            .PrtEnabled = oSTask.PrtEnabled
            .CanBatchDealWi = oSTask.CanBatchDealWi
            .PrtReadEnabled = oSTask.PrtReadEnabled
            .RtId = rtId
            .PId = 0
            .TType = oSTask.TType
        End With
    End Sub

    Private Sub CopyObjectWftFlds(ByRef oSTask As cWfTask, ByRef nDTask As cWfTask)
        ' The source's fields are not copied; the repository's InitWftFlds decides the new task's
        ' field list.
        _oWFLRepo.InitWftFlds(nDTask)
    End Sub

    ''' <summary>
    ''' Copies the authority settings. For any type other than eAll, role, actor and user scopes are
    ''' copied, while field scopes keep only the ids of fields the new task has.
    ''' </summary>
    Private Sub CopyObjectWfAuth(ByRef oSTask As cWfTask, ByRef nDTask As cWfTask)
        Dim nAuth As cWftAuth = nDTask.Auth
        Dim oAuth As cWftAuth = oSTask.Auth
        nAuth.AuthType = oAuth.AuthType
        nAuth.ExceptCom = oAuth.ExceptCom
        ' With eAll, only AuthType and ExceptCom are carried over; LogicAnd, scopes and roles are
        ' not.
        If oAuth.AuthType <> CESEnum_wfAuthType.eAll Then
            Dim i As Integer
            Dim iCount As Integer
            Dim j As Integer
            Dim sScop() As String
            Dim iFldCount As Integer
            Dim ss As String
            Dim oScop As CESType_wftAuthScope = Nothing
            Dim nScop As CESType_wftAuthScope = Nothing
            iCount = oAuth.Scopes.Count
            Dim bAdd As Boolean
            nAuth.LogicAnd = oAuth.LogicAnd
            For i = 0 To iCount - 1
                bAdd = True
                oScop = oAuth.Scopes.Item(i)
                nScop = New CESType_wftAuthScope
                With nScop
                    .ScopeType = oScop.ScopeType
                    Select Case .ScopeType
                        Case CESEnum_wfScopeType.eRole
                            .RoleDisp = oScop.RoleDisp
                        Case CESEnum_wfScopeType.eActor
                            .ActorType = oScop.ActorType
                            .RoleDisp = ""
                        Case CESEnum_wfScopeType.Users
                            .UserIds = oScop.UserIds
                        Case CESEnum_wfScopeType.eField
                            ' Ids are matched by exact string equality against the new task's
                            ' fields, and the result follows the order of those fields. For
                            ' example, "3,7,9" with new fields 9 and 7 gives ",9,7", trimmed to
                            ' "9,7".
                            sScop = oScop.RtfIds.Split(",")
                            iFldCount = nDTask.Flds.Count
                            ss = ""
                            For j = 0 To iFldCount - 1
                                If Array.IndexOf(sScop, CStr(nDTask.Flds.Item(j).RtfId)) > -1 Then
                                    ss = ss & "," & nDTask.Flds.Item(j).RtfId.ToString
                                End If
                            Next

                            ' A field scope with no surviving ids is dropped instead of being
                            ' added empty.
                            If String.IsNullOrEmpty(ss) Then
                                bAdd = False
                            Else
                                nScop.RtfIds = ss.Substring(1)
                                nScop.RtfMeaning = oScop.RtfMeaning
                                nScop.RoleDisp = ""
                                nScop.ActorType = CESEnum_wftActorType.eName
                            End If

                    End Select
                    .Relation = oScop.Relation
                End With
                If bAdd Then nAuth.Scopes.Add(nScop)

            Next
            ' The role collection is taken from the source by assignment rather than copied entry
            ' by entry.
            nAuth.Roles = oAuth.Roles

        End If

    End Sub

    ''' <summary>
    ''' Copies the deadline members that the source's deadline type uses. For eFld, the deadline
    ''' field is kept only if the new task has that field; otherwise the type becomes eNone.
    ''' </summary>
    Private Sub CopyObjectDeadLine(ByRef oSTask As cWfTask, ByRef nDTask As cWfTask)
        Dim oTmpDlType As CESType_wftDeadLine
        Dim oDlType As CESType_wftDeadLine
        oDlType = oSTask.DLType
        oTmpDlType = nDTask.DLType
        Dim isHave As Boolean = False
        Dim i As Integer
        Dim iFldCount As Integer

        With oTmpDlType
            .IfDeadLine = oDlType.IfDeadLine
            Select Case .IfDeadLine
                Case CESEnum_wfdlType.eOffSet
                    .TdUnit = oDlType.TdUnit
                    .TdNum = oDlType.TdNum
                Case CESEnum_wfdlType.eTime
                    .DlTime = oDlType.DlTime
                Case CESEnum_wfdlType.eDT
                    .TdUnit = oDlType.TdUnit
                    .TdNum = oDlType.TdNum
                    .DlTime = oDlType.DlTime
                    .DlDay = oDlType.DlDay
                    .DlWk = oDlType.DlWk
                Case CESEnum_wfdlType.eFld
                    iFldCount = nDTask.Flds.Count
                    For i = 0 To iFldCount - 1
                        If oDlType.DlRtfId = nDTask.Flds.Item(i).RtfId Then
                            .DlRtfId = oDlType.DlRtfId
                            isHave = True
                        End If
                    Next
                    If Not isHave Then
                        .IfDeadLine = CESEnum_wfdlType.eNone
                    End If
            End Select
            ' The reminder type is always eNone in the copy, while ReUnit, RmdNum and AutoCommit
            ' are still copied.
            .IfRemind = CESEnum_wfrmdManner.eNone
            .ReUnit = oDlType.ReUnit
            .RmdNum = oDlType.RmdNum
            .AutoCommit = oDlType.AutoCommit
        End With
    End Sub

    ''' <summary>
    ''' Only names, ids and IfIndex of each data transfer are copied here, fewer members than the
    ''' menu copy in mCopy_Click carries.
    ''' </summary>
    Private Sub CopyObjectDataTrans(ByRef oSTask As cWfTask, ByRef nDTask As cWfTask)
        Dim i As Integer
        Dim oDT As CESType_wftDataTran = Nothing
        Dim nDT As New CESType_wftDataTran
        Dim iCount As Integer
        iCount = oSTask.DataTrans.Count
        For i = 0 To iCount - 1
            oDT = oSTask.DataTrans.Item(i)
            nDT = New CESType_wftDataTran
            With nDT
                .RtfNameFrom = oDT.RtfNameFrom
                .RtfIdFrom = oDT.RtfIdFrom
                .DtName = oDT.DtName
                .RtfNameTo = oDT.RtfNameTo
                .RtfIdTo = oDT.RtfIdTo
                .IfIndex = oDT.IfIndex
            End With

            nDTask.DataTrans.Add(nDT)
        Next
    End Sub

    ''' <summary>
    ''' Copies each notice and removes from its title and text the tokens of source fields the new
    ''' task lacks: a missing field with RttId 12 and RtfId 34 has "T12.F34" removed.
    ''' </summary>
    Private Sub CopyObjectNotices(ByRef oSTask As cWfTask, ByRef nDTask As cWfTask)
        Dim i As Integer
        Dim iCount As Integer

        Dim iCntFromTaskNotice As Integer = oSTask.Notices.Count
        Dim iCntFromTaskFlds As Integer = oSTask.Flds.Count
        Dim iCntToTaskFlds As Integer = nDTask.Flds.Count
        For i = 0 To iCntFromTaskNotice - 1
            Dim oNoticeFrom As CESType_wftNotice = oSTask.Notices.Item(i)
            Dim oNoticeTo As New CESType_wftNotice
            oNoticeTo.NoticeType = oNoticeFrom.NoticeType
            oNoticeTo.NoticeTitle = oNoticeFrom.NoticeTitle
            oNoticeTo.NoticeSpec = oNoticeFrom.NoticeSpec

            For iCount = 0 To iCntFromTaskFlds - 1
                Dim isHaveFld As Boolean = False
                Dim fldFrom As CESType_wftFld = oSTask.Flds.Item(iCount)
                ' A source field counts as present when any field of the new task has the same
                ' RtfId.
                For k As Integer = 0 To iCntToTaskFlds - 1
                    Dim fldTo As CESType_wftFld = nDTask.Flds.Item(k)
                    If fldFrom.RtfId = fldTo.RtfId Then
                        isHaveFld = True
                    End If
                Next
                If isHaveFld = False Then

                    Dim FldName As String = "T" & fldFrom.RttId.ToString & ".F" & fldFrom.RtfId.ToString
                    oNoticeTo.NoticeSpec = Replace(oNoticeTo.NoticeSpec, FldName, "")
                    oNoticeTo.NoticeTitle = Replace(oNoticeTo.NoticeTitle, FldName, "")

                End If
            Next

            nDTask.Notices.Add(oNoticeTo)
        Next
    End Sub

    ''' <summary>
    ''' Each route is copied member by member; ShapeName and the task names are kept so the routes
    ''' line up with the lines rebuilt from the old drawing.
    ''' </summary>
    Private Sub CopyObjectLinkDef(ByRef oSRL As cWfLinks, ByRef nDRL As cWfLinks)
        Dim i As Integer
        Dim iCount As Integer
        Dim oTRoute As cWfLink
        Dim nTRoute As cWfLink

        iCount = oSRL.Count
        For i = 0 To iCount - 1
            nTRoute = New cWfLink
            oTRoute = oSRL.Item(i)
            With nTRoute
                .JointNum = oTRoute.JointNum
                .JointNumType = oTRoute.JointNumType
                .JointType = oTRoute.JointType
                .LinkDesc = oTRoute.LinkDesc
                .ShapeName = oTRoute.ShapeName
                .ToTaskName = oTRoute.ToTaskName
                .FromTaskName = oTRoute.FromTaskName
                .ExpDesc = oTRoute.ExpDesc
                .ExpSpec = oTRoute.ExpSpec
                .HasExp = oTRoute.HasExp
            End With
            nDRL.Add(nTRoute)
        Next
    End Sub
    ''' <summary>
    ''' Builds the same graphic XML as save, with the same document rules, but does not refresh line
    ''' caps from the routes and saves nothing.
    ''' </summary>
    Private Function VBI_XML() As String

        Dim nWidth As Single
        Dim hei As Single

        Dim xW As New System.Xml.XmlDocument
        Dim iView As Integer
        iView = picGraphic.FisSelect
        GetMaximumSize(nWidth, hei)
        Dim gMainStr As String = "<graphic w='" & nWidth & "' h='" & hei & "' 'zf='" & fN_ZF & "' FisSelect='" & iView & "'><lines/><shapes/></graphic>"

        Dim root As System.Xml.XmlElement = _xmlT.CreateElement("graphic")
        With root
            .SetAttribute("w", nWidth)
            .SetAttribute("h", hei)
            .SetAttribute("zf", fN_ZF)
            .SetAttribute("FisSelect", iView)
        End With
        Dim xShapes As System.Xml.XmlElement = _xmlT.CreateElement("shapes")
        root.AppendChild(xShapes)
        Dim oS As CShape
        Dim i As Integer
        Dim iItems As Integer
        Dim sShp As String
        Dim xTmp As System.Xml.XmlElement
        iItems = Shapes.Count
        If iItems > 0 Then
            For i = 1 To iItems
                oS = Shapes(i)
                sShp = oS.Xml(fN_ZF)
                _xmlT.LoadXml(sShp)
                xTmp = _xmlT.DocumentElement
                xShapes.AppendChild(xTmp)
            Next
        End If
        Dim xLines As System.Xml.XmlElement = _xmlT.CreateElement("lines")
        root.AppendChild(xLines)
        Dim oL As CLine
        iItems = Lines.Count
        If iItems > 0 Then
            For i = 1 To iItems
                oL = Lines(i)
                sShp = oL.Xml(fN_ZF)
                _xmlT.LoadXml(sShp)
                xTmp = _xmlT.DocumentElement
                xLines.AppendChild(xTmp)

            Next
        End If
        Return root.OuterXml

    End Function

    Private Sub btnTaskNodeSearch_Click(sender As Object, e As EventArgs) Handles TaskNodeSearchButton.Click
        ' Marks every shape whose text contains the trimmed search text, ignoring case; for
        ' example "appr" matches "Approve". An empty search marks every shape, and the selection
        ' keys are left as they were.
        For i As Integer = 1 To Shapes.Count
            Dim oCShape As CShape = CType(Shapes(i), CShape)
            oCShape.Selected = False
            If oCShape.Text.ToLower.Contains(TaskNodeBox.Text.Trim.ToLower) Then
                oCShape.Selected = True
            End If

        Next
        DrawGraphic()

    End Sub

    ''' <summary>
    ''' 删除任务
    ''' </summary>
    ''' <param name="sKeyFrom"></param>
    Private Function DeleteTask(ByVal sKeyFrom As String) As Boolean
        On Error GoTo ERR_FUNC
        Dim iNo As Integer
        Dim bOn As Boolean
        Dim oFromTask As cWfTask = _oWFL.FindTask(sKeyFrom)
        Dim sName As String
        Dim sRls As String
        Dim sLinks As String
        Dim aLN() As String

        If oFromTask IsNot Nothing Then
            If oFromTask.TId <> 0 Then
                sRls = ""
                bOn = _oWFLRepo.CheckDoExist(oFromTask.TId, sRls)
                If bOn Then
                    Err.Raise(34628, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R34628"), oFromTask.TName) & Environment.NewLine & DpiScaler.LocalizeText("R35305") & ":" & sRls)
                End If
            End If

            sName = oFromTask.TName
            DeleteTask = _oWFL.DeleteTask(sName)
            ' A saved task is put back into the model flagged IfDel rather than dropped; the
            ' copy-from code skips such tasks.
            If oFromTask.TId <> 0 Then
                oFromTask.IfDel = True
                _oWFL.AddTask(oFromTask)
            End If
        End If

        ' The shape's line keys form a comma list. _sLineKey is reused as the loop variable and
        ' cleared afterwards, and when there are lines the return value is the result of the last
        ' DeleteLine.
        sLinks = TryCast(Shapes(sKeyFrom), CShape).Lines
        If sLinks <> "" Then
            aLN = Split(sLinks, ",", -1, CompareMethod.Text)
            For iNo = 0 To UBound(aLN)
                _sLineKey = aLN(iNo)
                DeleteTask = DeleteLine(_sLineKey)
            Next
            _sLineKey = ""
        End If

        ' The shape is removed even when no task was found for the key.
        TryCast(Shapes(sKeyFrom), CShape).Remove()

EXIT_FUNC:
        On Error Resume Next
        oFromTask = Nothing
        Exit Function
ERR_FUNC:
        DeleteTask = False
        ErrorControl.EchoError(Err.Number, Err.Description, DpiScaler.LocalizeText("R34644", "工作流定义"), True, 0)
        Resume EXIT_FUNC
    End Function

    ''' <summary>
    ''' 删除流向
    ''' </summary>
    ''' <param name="sKeyFrom"></param>
    Private Function DeleteLine(ByVal sKeyFrom As String) As Boolean
        On Error GoTo ERR_FUNC
        ' The route is removed from the model before the line is removed from the canvas; the
        ' result reports the model's deletion.
        DeleteLine = _oWFL.DeleteRoute(sKeyFrom)
        TryCast(Lines(sKeyFrom), CLine).Remove("")
EXIT_FUNC:
        On Error Resume Next
        Exit Function
ERR_FUNC:
        DeleteLine = False
        ErrorControl.EchoError(Err.Number, Err.Description, DpiScaler.LocalizeText("R34644", "工作流定义"), True, 0)
        Resume EXIT_FUNC
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            PrintScreenPic()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    '打印工作流
    Private Sub PrintScreenPic()

        Dim m_fDocumment As New System.Drawing.Printing.PrintDocument
        AddHandler m_fDocumment.PrintPage, AddressOf print_PrintPage
        ' When the drawing's image is larger than the default paper in either dimension, the paper
        ' size is set to the image's width and height.
        If picGraphic.Graphic.Image.Width > m_fDocumment.DefaultPageSettings.PaperSize.Width OrElse picGraphic.Graphic.Image.Height > m_fDocumment.DefaultPageSettings.PaperSize.Height Then
            Dim py As New System.Drawing.Printing.PaperSize("Custom", picGraphic.Graphic.Image.Width, picGraphic.Graphic.Image.Height)
            m_fDocumment.DefaultPageSettings.PaperSize = py
        End If
        ' The document is shown in a preview dialog; printing starts from that dialog.
        Dim fPrintPreview As New PrintPreviewDialog()
        fPrintPreview.Document = m_fDocumment
        If fPrintPreview.ShowDialog() = DialogResult.OK Then
        End If
    End Sub

    Private Sub print_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' The whole image is drawn at the page origin as a single page.
        e.Graphics.DrawImage(picGraphic.Graphic.Image, 0, 0)
        e.HasMorePages = False
    End Sub

    Private Sub picGraphic_EventMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraphic.EventMouseMove
        ' Arrow cursor in route mode and cross cursor while a placement is pending; otherwise the
        ' cursor is left alone, and mouse-down resets it to the default.
        If _bisLine Then
            picGraphic.Cursor = System.Windows.Forms.Cursors.UpArrow
        ElseIf _task_style > 0 Then
            picGraphic.Cursor = System.Windows.Forms.Cursors.Cross
        End If
    End Sub

    ''' <summary>
    ''' 工作流设置
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnSET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorkflowSettingsMenuItem.Click
        Dim frm As New frmDgn_WfProp
        Dim result As Boolean
        Dim isAll As Boolean

        ' The current values are handed to the settings dialog, and ShowSelf and ShowAll are
        ' written back only when it returns OK.
        result = _oWFL.ShowSelf
        Dim oSelfAcl As cWfSelfAcl = _oWFL.SelfAcl
        isAll = _oWFL.ShowAll

        If frm.ShowAndReturn(result, oSelfAcl, isAll).Equals(DialogResult.OK) Then
            _oWFL.ShowAll = isAll
            _oWFL.ShowSelf = result
        End If
        frm = Nothing
    End Sub

#End Region

    Private Sub AlignLeftItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignLeftItem.Click
        ' Aligns the selected shapes; the menu is enabled only while toolStatus counts at least
        ' two of them.
        picGraphic.Align(CShape.CESEnum_MoveDir.Left)
    End Sub

    Private Sub WorkflowDesignerForm_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Any key release clears the flag, not only Ctrl.
        _bCtrl = False
    End Sub

    Private Sub WorkflowDesignerForm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.ControlKey Then
            _bCtrl = True
        End If
    End Sub

    Private Sub AlignUpItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignUpItem.Click
        picGraphic.Align(CShape.CESEnum_MoveDir.Up)
    End Sub

    Private Sub AlignRightItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignRightItem.Click
        picGraphic.Align(CShape.CESEnum_MoveDir.Right)
    End Sub

    Private Sub AlignDownItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignDownItem.Click
        picGraphic.Align(CShape.CESEnum_MoveDir.Down)
    End Sub

    Private Sub AlignCenterItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignCenterItem.Click
        picGraphic.Align(CShape.CESEnum_MoveDir.Center)
    End Sub

    Private Sub AlignMiddleItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignMiddleItem.Click
        picGraphic.Align(CShape.CESEnum_MoveDir.Middle)
    End Sub

    ''' <summary>
    ''' 设置按钮状态
    ''' </summary>
    Private Sub toolStatus()
        Try
            ' With no shapes at all, alignment is disabled straight away.
            Dim iItems As Integer = Shapes.Count
            If iItems <= 0 Then
                AlignDropDown.Enabled = False
                Exit Sub
            End If
            Dim i As Integer
            Dim iCount As Integer
            For i = 1 To iItems
                If TryCast(Shapes(i), CShape).Selected Then
                    iCount = iCount + 1
                End If
            Next
            ' Enabled only for two or more selected shapes; a single selected shape leaves it
            ' disabled.
            If iCount >= 2 Then
                AlignDropDown.Enabled = True
            Else
                AlignDropDown.Enabled = False
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the current workflow with a copy of another template's workflow. When one already
    ''' exists, the user must confirm and every existing task and route is deleted first; any failed
    ''' deletion stops before anything is copied.
    ''' </summary>
    Private Sub btnCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyFromMenuItem.Click

        Try
            If _bModified AndAlso MessageBox.Show(DpiScaler.LocalizeText("R34641", "当前已有工作流，是否要覆盖?"), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Dim tmpRepo As New TemplateList
            ' Auth admins and users listed in DesignAllUserIds are offered all templates; everyone
            ' else gets the list fetched for their own user id.
            If SessionContext.User.IsAuthAdmin OrElse PubFunc.ItemExists(CStr(SessionContext.User.Id), SessionContext.AclRule.DesignAllUserIds, ",") = True Then
                tmpRepo = TemplateService.GetTmps(0, True)
            Else
                tmpRepo = TemplateService.GetTmps(SessionContext.User.Id, True, False, False, False, False, True)
            End If

            If tmpRepo.Count = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(CStr(52966)))
                Exit Sub
            End If
            Dim rtId As String = ""
            Dim rtName As String = ""
            If CMControl.ShowForm_SelectTmpToFill(tmpRepo, "", rtId, rtName, False) = False Then
                Exit Sub
            End If

            If _bModified Then
                Dim sTasks As String = "", sLinks As String = ""

                ' Shape names are gathered into a list before any deletion, because DeleteTask
                ' changes the task collection that is being enumerated.
                For Each oT As cWfTask In _oWFL.Tasks
                    If Not oT.IfDel Then
                        PubFunc.AppItemToList(oT.ShapeName, sTasks, ",", False)
                    End If
                Next

                Dim aryS() As String
                If sTasks <> "" Then
                    aryS = sTasks.Split(",")
                    Dim i As Integer
                    For i = 0 To aryS.Length - 1
                        If Not DeleteTask(aryS(i)) Then Exit Sub
                    Next
                End If
                ' Routes left after the task deletions are gathered and deleted the same way.
                For Each [oR] As cWfLink In _oWFL.Links
                    PubFunc.AppItemToList([oR].ShapeName, sLinks, ",", False)
                Next

                If sLinks <> "" Then
                    aryS = sLinks.Split(",")
                    Dim i As Integer
                    For i = 0 To aryS.Length - 1
                        If Not DeleteLine(aryS(i)) Then Exit Sub
                    Next
                End If
            End If

            ' Runs only after the selection and any clearing succeeded.
            setRtId(rtId)

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the keys of the selected lines that carry an expression cap as a comma list, or an
    ''' empty string when there are none or Lines is not yet bound.
    ''' </summary>
    Private Function ShowLineCap() As String
        Dim sLines As String = ""
        If Lines IsNot Nothing AndAlso Lines.Count > 0 Then
            Dim oL As CLine
            Dim i As Integer
            For i = 1 To Lines.Count
                oL = TryCast(Lines(i), CLine)
                If oL.Selected AndAlso oL.LineCap = CESEnum_LineCap.eWithExpression Then
                    PubFunc.AppItemToList(oL.Key, sLines, ",", False)
                End If
            Next
        End If
        Return sLines
    End Function

    Private Sub mDeleteLineExp_Click(sender As Object, e As EventArgs) Handles mDeleteLineExp.Click
        If MsgBox(DpiScaler.LocalizeText("R27678", "确定要删除吗？"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, DpiScaler.LocalizeText("R14")) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim sTemp As String = ShowLineCap()
        If String.IsNullOrEmpty(sTemp) Then
            Exit Sub
        End If
        ' The expressions are removed from the model first, then every listed line's cap is set to
        ' the no-expression style so the drawing matches.
        _oWFL.DeleteRouteExp(sTemp)
        Dim sLines() As String
        sLines = sTemp.Split(",")
        For Each sName As String In sLines
            TryCast(Lines(sName), CLine).LineCap = CESEnum_LineCap.eNoExp
        Next
        DrawGraphic()
    End Sub

    Private Sub btnDelWf_Click(sender As Object, e As EventArgs) Handles btnDelWf.Click
        Dim str As String = ErrorControl.ErrMsg(24576, _rtName)
        If MsgBox(str, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, DpiScaler.LocalizeText("R14")) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' On success, the Load handler is run again so the designer reloads its state from the
        ' repository, and the canvas is refreshed.
        Dim bOk As Boolean = SessionContext.Esm.RemoveWf(_rtId)
        If bOk = True Then
            WorkflowDesignerForm_Load(Nothing, Nothing)
            picGraphic.Refresh()
        Else
            ' On failure, an error is shown only when the session reports a nonzero error number.
            If SessionContext.Esm.ErrNumber <> 0 Then
                ErrorControl.EchoError(SessionContext.Esm.ErrNumber, SessionContext.Esm.ErrDescription, Me.Text, True, 0)
            End If

        End If


    End Sub

End Class
End Namespace
