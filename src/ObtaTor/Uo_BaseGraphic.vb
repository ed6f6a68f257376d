' Keeps a diagram of keyed shapes and connecting lines in two VB Collections, paints them onto a
' fresh bitmap that replaces picGraphic's image, and turns mouse and keyboard input on that
' picture into selection, dragging, line editing and alignment. A press hit-tests shapes, then
' lines, and sets the Selected/Checked flags, the current keys and the drag anchor mMovePoint.
' Moves shift the selected shapes by per-event deltas, and the release commits positions, clears
' the anchor and the Checked marks, and redraws. Lines refer to shapes by key and each shape keeps
' its line keys, so shapes must exist before their lines, and removing a shape removes its lines
' first. GraphicToXml and XmlToGraphic write and rebuild that structure, and automatic keys
' continue from the highest numeric suffix seen. Option Compare Text makes every string comparison
' here case-insensitive.
Option Compare Text
Option Explicit On

Imports ControlLibrary

Namespace ObtaTor
Partial Public Class Uo_BaseGraphic
    Inherits Uo_BaseControl
    ''' <summary>
    ''' 当前选中的连线
    ''' </summary>
    ''' <remarks></remarks>
    Private mCurrentLine As String
    ''' <summary>
    ''' 当前选中的节点
    ''' </summary>
    ''' <remarks></remarks>
    Private mCurrentShape As String
    ''' <summary>
    ''' 所有的Shapes
    ''' </summary>
    ''' <remarks>key:CShape.key value:CShape</remarks>
    Private mShapes As Collection
    ''' <summary>
    ''' 所有的Lines
    ''' </summary>
    ''' <remarks>key:CLine.key value:CLine</remarks>
    Private mLines As Collection
    ''' <summary>
    ''' 连线的计数器
    ''' </summary>
    ''' <remarks></remarks>
    Private mLinesNum As Integer
    ''' <summary>
    ''' 节点的计数器
    ''' </summary>
    ''' <remarks></remarks>
    Private mNodesNum As Integer

    ''' <summary>
    ''' 第一个被选中节点的索引
    ''' </summary>
    ''' <remarks></remarks>
    Private mFisSelect As Integer
    ''' <summary>
    ''' 是否处于创建节点或连线的状态
    ''' </summary>
    ''' <remarks></remarks>
    Private mCreating As Boolean
    ''' <summary>
    ''' 是否可用
    ''' </summary>
    ''' <remarks></remarks>
    Private mUse As Boolean
    ''' <summary>
    ''' 是否允许拖动与画线
    ''' </summary>
    ''' <remarks></remarks>
    Private mIsLine As Boolean
    ''' <summary>
    ''' 按下ctrl时true
    ''' </summary>
    ''' <remarks></remarks>
    Private mCtrlPressed As Boolean

    ''' <summary>
    ''' Set to 8000 in the constructor and only stored and read back through ScrollV in this class.
    ''' </summary>
    Private mScrollV As Single
    ''' <summary>
    ''' Upper bound for picGraphic.Width when Panel1_Scroll grows the canvas near the right end of
    ''' the horizontal bar; 6000 after construction.
    ''' </summary>
    Private mScrollH As Single
    ''' <summary>
    ''' Lower bound that Panel1_Scroll applies to the canvas height after shrinking it; starts at
    ''' the designer height and is raised by SetMaxScroll to the size a loaded diagram needs.
    ''' </summary>
    Private mMinHeight As Single
    ''' <summary>
    ''' Width counterpart of mMinHeight: scrolling back to the left edge shrinks the canvas, and
    ''' this floor then restores at least the width SetMaxScroll last set.
    ''' </summary>
    Private mMinWidth As Single
    ''' <summary>
    ''' 背景图
    ''' </summary>
    ''' <remarks></remarks>
    Private mBGImage As Image

    ''' <summary>
    ''' 拖动节点时鼠标的上一个位置
    ''' </summary>
    Private mMovePoint As CPoint
    ''' <summary>
    ''' 是否已拖动了节点
    ''' </summary>
    ''' <remarks></remarks>
    Private mMoved As Boolean
    ''' <summary>
    ''' 是否使用分页的方式滚动，即一次滚动一页
    ''' </summary>
    ''' <remarks></remarks>
    Private mOnePageScroll As Boolean

    ''' <summary>
    ''' 背景图片布局
    ''' </summary>
    Private mBGLayout As CESEnum_BGImgLayout

    ''' <summary>
    ''' Path of the private copy made by SetBG, used only for the ZoomFill layout, where every
    ''' resize re-reads this file and crops it again. SetBG(color) and ClearBGImg set it to Nothing,
    ''' so any later crop yields no image.
    ''' </summary>
    Private mBGImgPath As String

#Region "事件定义"
    ''' <summary>
    ''' 控件的mousedown事件
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event EventMouseDown(e As MouseEventArgs)

    ''' <summary>
    ''' 控件的双击事件
    ''' </summary>
    ''' <param name="key">双击的节点或连线的key</param>
    ''' <remarks></remarks>
    Public Event EventDoubleClick(key As String)


    ''' <summary>
    ''' 可用状态下点击节点的事件
    ''' </summary>
    ''' <param name="key">节点的key</param>
    ''' <remarks></remarks>
    Public Event EventGoTo(key As String)

    ''' <summary>
    ''' 鼠标弹起时事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event EventMouseUp(sender As Object, e As MouseEventArgs)

    ''' <summary>
    ''' 鼠标移动时事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event EventMouseMove(sender As Object, e As MouseEventArgs)
#End Region

    ''' <summary>
    ''' 初始化控件
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        '初始化变量
        mShapes = New Collection() '节点
        mLines = New Collection() '线
        ' Zero means no first selection is recorded; MouseDown records a shape position only while
        ' this is zero, and IniteAll resets it.
        mFisSelect = 0
        '创建组建
        InitializeComponent()

        ' Set after InitializeComponent because the next lines read picGraphic, which exists only
        ' once the designer code has run.
        ScrollV = 8000
        ScrollH = 6000
        ' The designer size of the picture becomes the initial floor used by Panel1_Scroll, until
        ' SetMaxScroll replaces it.
        mMinWidth = picGraphic.Width
        mMinHeight = picGraphic.Height

        ' Grows the canvas beyond the panel in both directions, so scrollbars exist from the start
        ' and Panel1_Scroll has something to extend.
        EnsurePictureSize()
    End Sub

    ''' <summary>
    ''' 滚动条的宽度
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ScrollH As Single
        Get
            Return mScrollH
        End Get
        Set(value As Single)
            mScrollH = value
        End Set
    End Property

    ''' <summary>
    ''' 滚动条的高度
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ScrollV As Single
        Get
            Return mScrollV
        End Get
        Set(value As Single)
            mScrollV = value
        End Set
    End Property

    ''' <summary>
    ''' 选中的节点
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CurrentS As String
        Get
            Return mCurrentShape
        End Get
        Set(value As String)
            mCurrentShape = value
        End Set
    End Property

    ''' <summary>
    ''' 选中的线
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CurrentL As String
        Get
            Return mCurrentLine
        End Get
        Set(value As String)
            mCurrentLine = value
        End Set
    End Property

    ''' <summary>
    ''' 第一个被鼠标选中的节点的索引
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FisSelect As Integer
        Get
            Return mFisSelect
        End Get
        Set(value As Integer)
            mFisSelect = value
        End Set
    End Property

    ''' <summary>
    ''' 所有的Shapes
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Shapes(keyOrIndex As Object) As CShape
        Get
            ' An Integer argument selects by 1-based position and a String selects by key, as VB
            ' Collection indexing does; an unknown key or out-of-range position throws.
            Return mShapes(keyOrIndex)
        End Get
    End Property

    ''' <summary>
    ''' 所有的Shapes
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Shapes As Collection
        Get
            ' Returns the collection object itself, so callers that add or remove items change the
            ' diagram this control draws.
            Return mShapes
        End Get
    End Property

    ''' <summary>
    ''' 所有的Lines
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Lines(keyOrIndex As Object) As CLine
        Get
            ' Same indexing rules as Shapes(keyOrIndex): a number is a 1-based position, a string
            ' is a line key.
            Return mLines(keyOrIndex)
        End Get
    End Property

    ''' <summary>
    ''' 所有的Lines
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Lines As Collection
        Get
            Return mLines
        End Get
    End Property

    ''' <summary>
    ''' 图形是否处于使用（浏览）状态
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Use As Boolean
        Get
            ' When True, MouseDown only raises EventGoTo for the shape MouseMove found under the
            ' pointer, MouseMove only tracks hovering, and double-clicks are ignored.
            Return mUse
        End Get
        Set(value As Boolean)
            mUse = value
        End Set
    End Property


    ''' <summary>
    ''' 是否可以通过鼠标移动，创建连线
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsLine As Boolean
        Get
            ' Read only in MouseDown, where True makes the current shape fall back to the one the
            ' press actually hit, or to "" when the press missed it.
            Return mIsLine
        End Get
        Set(value As Boolean)
            mIsLine = value
        End Set
    End Property

    ''' <summary>
    ''' 增加或删除Shape时，要更新Shape的最大key值
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NodesNum As Integer
        Get
            ' Holds the highest numeric suffix among Node keys. AddShape increments it before
            ' building an automatic key, and explicit or loaded keys raise it. Loading "Node3"
            ' sets it to 3, so the next automatic key is "Node4".
            Return mNodesNum
        End Get
        Set(value As Integer)
            mNodesNum = value
        End Set
    End Property

    ''' <summary>
    ''' 增加或删除Line时，要更新Line的最大key值
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LinesNum As Integer
        Get
            ' Line counterpart of NodesNum: after a load containing "Link7", an automatic AddLine
            ' produces "Link8".
            Return mLinesNum
        End Get
        Set(value As Integer)
            mLinesNum = value
        End Set
    End Property
    ''' <summary>
    ''' 设置滚动条Max scroll 属性。
    ''' </summary>
    ''' <param name="width"></param>
    ''' <param name="height"></param>
    Friend Sub SetMaxScroll(width As Single, height As Single)
        ' Docking to Fill is chosen only outside page-scroll mode and when the canvas already
        ' exceeds the content in both directions. Otherwise the canvas is undocked and grown to
        ' the content, never shrunk: with a 900x700 canvas and 1200x500 content it becomes
        ' 1200x700.
        If mOnePageScroll = False AndAlso picGraphic.Width > width AndAlso picGraphic.Height > height Then
            picGraphic.Dock = DockStyle.Fill
        Else
            picGraphic.Dock = DockStyle.None
            picGraphic.Width = Math.Max(CSng(picGraphic.Width), width)
            picGraphic.Height = Math.Max(CSng(picGraphic.Height), height)
        End If

        ' The size set here becomes the floor for Panel1_Scroll, so scrolling back to the origin
        ' cannot shrink the canvas below the loaded diagram.
        mMinWidth = picGraphic.Width
        mMinHeight = picGraphic.Height
    End Sub


    ''' <summary>
    ''' 鼠标按下事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picGraphic_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picGraphic.MouseDown
        Try
            ' In browse mode a press does no selection; it navigates to the key MouseMove stored
            ' in CurrentS while hovering, and does nothing over empty space.
            If mUse = True Then
                If CurrentS <> "" Then
                    RaiseEvent EventGoTo(CurrentS)
                End If
                Exit Sub
            End If

            Dim i, t As Integer
            Dim selLine, selShape As String
            selLine = ""
            selShape = ""

            Dim k, j As Integer
            ' Records whether the press still lands on the current shape and current line before
            ' the hit-test loops below change those keys.
            If mCurrentShape <> "" Then
                If CType(mShapes(mCurrentShape), CShape).CheckOnArea(e.X, e.Y, 0) Then
                    selShape = mCurrentShape
                End If
            End If

            If mCurrentLine <> "" Then
                If CType(mLines(mCurrentLine), CLine).CheckOnArea(e.X, e.Y) Then
                    selLine = mCurrentLine
                End If
            End If

            ' With IsLine set, the current shape is kept only if this press is on it, and becomes
            ' "" otherwise.
            If mIsLine = True Then
                mCurrentShape = selShape
            End If

            k = mShapes.Count
            If k > 0 Then
                ' The scan runs from last to first because DrawAll paints in collection order, so
                ' the shape drawn on top is the one that takes the click.
                For i = k To 1 Step -1
                    If CType(mShapes(i), CShape).CheckOnArea(e.X, e.Y, 0) Then

                        ' The drag anchor is created only when a shape is hit; MouseMove drags
                        ' only while it exists, and MouseUp sets it back to Nothing.
                        mMovePoint = New CPoint
                        mMovePoint.SetPoint(e.X, e.Y)

                        '未按下ctrl且点中的节点未被选中时，取消其他节点的选中
                        If mCtrlPressed = False AndAlso CType(mShapes(i), CShape).Selected = False Then
                            '初始化所有的节点
                            For j = k To 1 Step -1
                                ' Without Ctrl, pressing an unselected shape applies InitShape to
                                ' every other shape by key. Pressing an already selected shape
                                ' skips this, so the whole group stays selected and can be dragged
                                ' together.
                                If CType(mShapes(j), CShape).Key <> CType(mShapes(i), CShape).Key Then
                                    CType(mShapes(j), CShape).InitShape()
                                End If
                            Next
                        End If

                        '按下ctrl时再次点中已选中的节点则取消选中，否则选中该节点
                        If mCtrlPressed = True AndAlso CType(mShapes(i), CShape).Selected = True Then
                            ' A Ctrl-press on a selected shape toggles it off; mCurrentShape is
                            ' left as it was.
                            CType(mShapes(i), CShape).Selected = False
                            CType(mShapes(i), CShape).Checked = False
                        Else
                            ' Checked marks the shape under the pointer for this press only.
                            ' MouseMove excludes it from the delta move, and MouseUp places it
                            ' with SetShape and then clears the mark.
                            CType(mShapes(i), CShape).Checked = True
                            CType(mShapes(i), CShape).Selected = True
                            mCurrentShape = CType(mShapes(i), CShape).Key
                            ' Keeps the position of the first shape picked since the last
                            ' IniteAll, which Align uses as its reference. Picking positions 4 and
                            ' then 2 leaves this at 4.
                            If mFisSelect = 0 Then
                                mFisSelect = i
                            End If
                        End If

                        ' No redraw here; the picture updates on the following MouseMove or
                        ' MouseUp, which both end in DrawAll.
                        RaiseEvent EventMouseDown(e)
                        Exit Sub
                    End If
                Next
            End If

            ' Lines are hit-tested only when no shape was hit, again from last to first. The hit
            ' line becomes Checked, Selected and current, and flags on other lines are not cleared
            ' here.
            i = mLines.Count
            If i > 0 Then
                For t = i To 1 Step -1
                    If CType(mLines(t), CLine).CheckOnArea(e.X, e.Y) Then
                        CType(mLines(t), CLine).Checked = True
                        CType(mLines(t), CLine).Selected = True
                        mCurrentLine = CType(mLines(t), CLine).Key
                        DrawAll()
                        RaiseEvent EventMouseDown(e)
                        Exit Sub
                    End If
                Next
            End If

            ' A press on empty space clears every selection. IniteAll does not redraw, so the
            ' cleared state appears after MouseUp calls DrawAll.
            IniteAll()
            RaiseEvent EventMouseDown(e)
        Catch ex As Exception
            ' Exceptions in these handlers are reported through ErrorControl.EchoError and
            ' swallowed, so one failing press leaves the control usable with whatever state it had
            ' reached.
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub


    ''' <summary>
    '''  初始化所有的节点 
    ''' </summary>
    Public Sub IniteAll()
        Dim i, m As Integer
        Try
            ' Resetting the first-selection marker makes the next picked shape the Align
            ' reference. Callers must call DrawAll afterwards to show the cleared flags.
            mFisSelect = 0
            '初始所有连线
            m = mLines.Count
            If m > 0 Then
                For i = 1 To m
                    CType(mLines(i), CLine).Checked = False
                    CType(mLines(i), CLine).Selected = False
                Next
            End If
            '初始所有节点
            m = mShapes.Count
            If m > 0 Then
                For i = 1 To m
                    CType(mShapes(i), CShape).Checked = False
                    CType(mShapes(i), CShape).Selected = False
                Next
            End If
            mCurrentLine = ""
            mCurrentShape = ""
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 画出所有的节点
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DrawAll()
        Dim i, m As Integer

        Try
            ' Each call builds a new bitmap at the current canvas size. At 1200x900 the default
            ' 32-bit format allocates about 4.3 MB, and MouseMove calls this on every event while
            ' a line is Checked.
            picGraphic.Refresh()
            Dim bmp As New Bitmap(picGraphic.Width, picGraphic.Height)
            Dim g As Graphics = Graphics.FromImage(bmp)

            '画节点
            m = mShapes.Count
            ' Shapes are painted before lines, so lines appear over the shapes they connect.
            If m > 0 Then
                For i = 1 To m
                    Call CType(mShapes(i), CShape).Draw(g)
                Next
            End If

            '画线
            m = mLines.Count
            If m > 0 Then
                For i = 1 To m
                    Call CType(mLines(i), CLine).Draw(g)
                Next
            End If

            Try
                ' The previous image is disposed before being replaced, and errors from that are
                ' ignored, so a failed dispose cannot prevent the new bitmap being shown.
                If picGraphic.Image IsNot Nothing Then
                    picGraphic.Image.Dispose()
                End If
            Catch
            End Try

            ' picGraphic now holds the bitmap until the next DrawAll disposes it; only the
            ' Graphics used to paint it is released here.
            picGraphic.Image = bmp
            g.Dispose()
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 鼠标移动到对象上事件，移动中要找到移动的节点或者连线
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picGraphic_MouseMove(sender As Object, e As MouseEventArgs) Handles picGraphic.MouseMove
        Try
            ' Right-button movement is ignored completely and not forwarded through
            ' EventMouseMove.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Exit Sub
            End If

            Dim i, m As Integer
            '如果可用，那么只要选择

            If mUse = True Then
                ' In browse mode CurrentS is cleared and then set to the first shape under the
                ' pointer, scanning forward, unlike MouseDown's backward scan. With no shapes the
                ' loop does not run and the cursor keeps its last form.
                CurrentS = ""
                m = mShapes.Count

                For i = 1 To m
                    If CType(mShapes(i), CShape).CheckOnArea(e.X, e.Y, 0) Then
                        CurrentS = CType(mShapes(i), CShape).Key
                        picGraphic.Cursor = Cursors.Hand
                        Exit Sub
                    Else
                        picGraphic.Cursor = Cursors.Default
                    End If
                Next
                Exit Sub
            End If

            '准备连线
            If mCreating = True Then
                ' While SetNewShapeOrLine's creation mode is on, movement is only forwarded to the
                ' host, which draws any preview itself.
                RaiseEvent EventMouseMove(sender, e)
                Exit Sub
            End If

            m = mLines.Count
            If m > 0 Then
                For i = 1 To m
                    ' Selected lines receive the pointer through SetMouse; a Checked line, which
                    ' is one being dragged since MouseDown, is reshaped with SetLine and redrawn
                    ' on every move.
                    If CType(mLines(i), CLine).Selected = True Then
                        CType(mLines(i), CLine).SetMouse(e.X, e.Y, picGraphic)
                    End If

                    If CType(mLines(i), CLine).Checked = True Then
                        CType(mLines(i), CLine).SetLine(e.X, e.Y)
                        DrawAll()
                    End If


                Next
            End If

            m = mShapes.Count
            If m > 0 Then
                For i = 1 To m
                    If CType(mShapes(i), CShape).Selected = True Then

                        ' Every selected shape receives the pointer through SetMouse, whether or
                        ' not a drag is in progress.
                        CType(mShapes(i), CShape).SetMouse(e.X, e.Y, picGraphic)
                        ' The delta move needs a drag anchor, a shape that is not the Checked one
                        ' under the pointer, and a current shape whose State is passed along. With
                        ' the anchor at (100,50) and the pointer at (110,47), each such shape gets
                        ' the offset (10,-3).
                        If mMovePoint IsNot Nothing _
                           AndAlso CType(mShapes(i), CShape).Checked = False _
                           AndAlso String.IsNullOrWhiteSpace(mCurrentShape) = False Then
                            CType(mShapes(i), CShape).SetCenterPoint(e.X - mMovePoint.X, e.Y - mMovePoint.Y, CType(mShapes(mCurrentShape), CShape).State)
                        End If


                        ' True as soon as a selected shape is visited while the anchor exists.
                        ' MouseUp reads it to tell a drag from a plain click.
                        mMoved = Not (mMovePoint Is Nothing)
                    End If
                Next

                If mMovePoint IsNot Nothing Then
                    ' Moving the anchor after all shapes are processed makes offsets per-event
                    ' rather than cumulative: pointer steps 100, 110, 115 give offsets 10 and then
                    ' 5.
                    mMovePoint.SetPoint(e.X, e.Y)
                End If

            End If

            RaiseEvent EventMouseMove(sender, e)
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 鼠标弹起，结束节点或连线的拖动
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picGraphic_MouseUp(sender As Object, e As MouseEventArgs) Handles picGraphic.MouseUp

        Try


            Dim i As Integer

            ' Only the first Checked line is finished. StopMoving always runs, but a right-button
            ' release skips the final SetLine at the pointer.
            i = mLines.Count

            If i > 0 Then
                For t = 1 To i
                    If CType(mLines(t), CLine).Checked = True Then
                        CType(mLines(t), CLine).StopMoving()
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            Exit For
                        End If
                        CType(mLines(t), CLine).SetLine(e.X, e.Y)
                        Exit For
                    End If
                Next
            End If

            i = mShapes.Count
            ' The Checked shape, the one pressed, is placed at the pointer with SetShape, and the
            ' other selected shapes apply their accumulated offset with SetShapeByOffset. A
            ' right-button release skips both, and every shape's Moved flag is reset.
            If i > 0 Then
                Dim j As Integer
                For j = 1 To i
                    If CType(mShapes(j), CShape).Checked = True Then

                        If e.Button <> Windows.Forms.MouseButtons.Right Then
                            CType(mShapes(j), CShape).SetShape(e.X, e.Y)
                        End If

                    ElseIf CType(mShapes(j), CShape).Selected = True Then
                        If e.Button <> Windows.Forms.MouseButtons.Right Then
                            CType(mShapes(j), CShape).SetShapeByOffset()
                        End If
                    End If
                    CType(mShapes(j), CShape).Moved = False
                Next

                '初始化移动的起始位置

                mMovePoint = Nothing

                ' With the anchor cleared, further moves no longer drag. This pass drops the
                ' per-press Checked mark; after a plain click without Ctrl, every other selected
                ' shape goes through InitShape, leaving the clicked one as the selection.
                For j = 1 To i
                    If CType(mShapes(j), CShape).Checked = True Then
                        CType(mShapes(j), CShape).Checked = False

                    ElseIf CType(mShapes(j), CShape).Selected = True Then
                        '没有拖动且未按下ctrl时，取消节点的选中
                        If mMoved = False AndAlso mCtrlPressed = False Then
                            CType(mShapes(j), CShape).InitShape()
                        End If
                    End If
                Next
            End If
            ' One redraw shows the committed positions and selections before the host is notified.
            DrawAll()
            RaiseEvent EventMouseUp(sender, e)
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 增加连线
    ''' </summary>
    ''' <param name="startS">开始的shape key</param>
    ''' <param name="endS">结束节点的shape key</param>
    ''' <param name="iLStyle"></param>
    ''' <param name="c">线的颜色</param>
    ''' <param name="sKey">可选，线的key</param>
    '''  <param name="w">  线粗 </param>
    ''' <returns> 连线的key 创建失败返回 ""。 </returns>
    ''' <remarks></remarks>  
    Public Function AddLine(startS As String, _
                        endS As String, _
                        iLStyle As Integer, _
                        c As Color, _
                        Optional sKey As String = "", _
                        Optional w As Integer = 3) As String
        Try
            Dim t As CLine
            t = New CLine

            Dim tt As Integer
            tt = 0

            ' The default result is "" so that a rejected duplicate or any exception returns an
            ' empty key.
            AddLine = ""
            '两个节点之间只建立一条线
            If HasLink(startS, endS) = True Then
                ' Only an existing line with the same start and end is rejected, so B to A is
                ' allowed when A to B exists. HasLink has already shown the message.
                Exit Function
            End If
            t.Style = iLStyle
            t.LineColor = c
            t.LineWidth = w

            ' Add receives the endpoint keys and this control before the key is assigned below.
            t.Add(startS, endS, Me)

            ' An explicit key raises the counter to its numeric tail: "Link7" moves a counter of 5
            ' to 7. An automatic key increments first, so a counter of 7 yields "Link8".
            If sKey <> "" Then
                t.Key = sKey
                tt = GetTailNumber(sKey) '得到字符串末尾的数字
                If tt > mLinesNum Then
                    mLinesNum = tt
                End If
            Else
                mLinesNum = mLinesNum + 1
                t.Key = "Link" & mLinesNum
            End If

            ' The key is registered on each endpoint shape so that RemoveShape can find the
            ' shape's lines. A line from a shape to itself is registered once, and an unknown
            ' shape key throws and ends in the catch.
            If sKey = "" Then
                If startS = endS Then
                    CType(mShapes(endS), CShape).AddLine("Link" & mLinesNum)
                Else
                    CType(mShapes(startS), CShape).AddLine("Link" & mLinesNum)
                    CType(mShapes(endS), CShape).AddLine("Link" & mLinesNum)
                End If
            Else
                If startS = endS Then
                    CType(mShapes(endS), CShape).AddLine(sKey)
                Else
                    CType(mShapes(startS), CShape).AddLine(sKey)
                    CType(mShapes(endS), CShape).AddLine(sKey)
                End If
            End If

            ' Collection.Add throws on a duplicate key, which the catch turns into an empty
            ' result.
            mLines.Add(t, t.Key)

            ' The new line is selected and made current, the previously current shape is
            ' deselected, and creation mode ends.
            CType(mLines(t.Key), CLine).Selected = True

            '取消原先的节点或连线的选择状态
            If mCurrentShape <> "" Then
                CType(mShapes(mCurrentShape), CShape).Selected = False
            End If

            Call DrawAll()

            mCurrentLine = t.Key
            mCurrentShape = ""
            picGraphic.Cursor = Cursors.Default
            mCreating = False
            Return t.Key
        Catch ex As Exception
            AddLine = ""
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Function

    ''' <summary>
    ''' 增加节点
    ''' </summary>
    ''' <param name="x">节点位置</param>
    ''' <param name="y">节点位置</param>
    ''' <param name="iShape">节点style</param>
    ''' <param name="txt">节点文字</param>
    ''' <param name="imgPath">节点图片</param>
    ''' <param name="sKey">节点的key，不传时自动产生</param>
    ''' <param name="textAlign">文字的摆放位置。</param>
    ''' <returns>节点的key。节点创建失败返回 ""。 </returns>
    ''' <remarks>在添加节点后选择该节点。</remarks>
    Public Function AddShape(x As Single, _
                       y As Single, _
                       iShape As Integer, _
                       txt As String, _
                       imgPath As String,
                       Optional sKey As String = "", Optional textAlign As CESEnum_TextAlign = CESEnum_TextAlign.Center, Optional nodeStyle As String = "") As String
        Try
            ' The Graphics from CreateGraphics is only needed while Add runs and is disposed right
            ' after it.
            Dim f As New Font("宋体", 10)

            Dim sf As SizeF
            sf = New SizeF


            Dim ss As Integer
            Dim g As Graphics

            g = picGraphic.CreateGraphics
            AddShape = ""
            Dim t As New CShape
            ' The new shape starts selected and becomes current; other shapes keep their selection
            ' flags.
            t.Selected = True
            t.Style = iShape

            t.ImgPath = imgPath
            t.Text = txt
            t.TextAlign = textAlign
            t.NodeStyle = nodeStyle

            t.Add(x, y, Me, g, 64, 64)
            g.Dispose()
            f.Dispose()


            ' Explicit keys raise NodesNum to their numeric tail, so "Node12" lifts it to 12; a
            ' key such as "Start" has no tail and leaves the counter unchanged.
            If sKey <> "" Then
                t.Key = sKey
                ss = GetTailNumber(sKey) '得到字符串末尾的数字
                If ss > mNodesNum Then
                    mNodesNum = ss
                End If
            Else
                mNodesNum = mNodesNum + 1
                t.Key = "Node" & mNodesNum
            End If

            ' A duplicate key makes Collection.Add throw, so the catch returns "" and the shape is
            ' not stored.
            mShapes.Add(t, t.Key)


            mCurrentShape = t.Key
            mCurrentLine = ""

            DrawAll()
            picGraphic.Cursor = Cursors.Default
            mCreating = False
            Return t.Key
        Catch ex As Exception
            AddShape = ""
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Function

    ''' <summary>
    ''' 增加节点
    ''' </summary>
    ''' <param name="x">节点位置</param>
    ''' <param name="y">节点位置</param>
    ''' <param name="shape"></param>
    ''' <returns></returns>
    ''' <remarks>返回node的key</remarks>
    Public Function AddShape(x As Integer, y As Integer, shape As CShape) As String
        Try

            ' The caller's shape is stored as given under its own Key. NodesNum is not updated,
            ' the shape is not made current, and a duplicate or empty key throws into the catch.
            Dim t As CShape = shape

            Using sg As Graphics = picGraphic.CreateGraphics
                t.Add(x, y, Me, sg, 100, 50)
            End Using

            mShapes.Add(t, t.Key)

            Call DrawAll()
            Return t.Key
        Catch ex As Exception
            AddShape = ""
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Function

    ''' <summary>
    ''' 更新shape的text属性
    ''' </summary>
    ''' <param name="sKey"></param>
    ''' <param name="txt"></param>
    ''' <param name="imgPath"></param>
    ''' <remarks></remarks>
    Sub UpdateShape(sKey As String, _
                     txt As String, _
                     imgPath As String, _
                     Optional textAlign As Integer = 1, _
                     Optional nodeStyle As String = "")
        Try
            Dim t As New CShape
            Dim g As Graphics

            g = picGraphic.CreateGraphics

            Dim cs As CShape
            ' An unknown key throws and is reported; nothing is changed in that case.
            cs = CType(mShapes(sKey), CShape)
            cs.Text = txt
            cs.ImgPath = imgPath
            ' Size is recomputed after the new text and image are set so the measurement reflects
            ' them; TextAlign and NodeStyle are assigned afterwards.
            cs.SetFWidthHeight(g)
            g.Dispose()
            cs.TextAlign = textAlign
            cs.NodeStyle = nodeStyle
            ' Connected lines are updated to the shape's new size before the redraw.
            cs.UpdateLineByKey(True)
            cs = Nothing
            DrawAll()
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 删除线
    ''' </summary>
    ''' <param name="sKey"></param>
    ''' <remarks></remarks>
    Public Sub RemoveLine(sKey As String)
        Try
            If sKey <> "" Then
                ' Removal is delegated to the line's own Remove with its key; this method only
                ' clears the current line and redraws. An empty key does nothing.
                CType(mLines(sKey), CLine).Remove(sKey)
                mCurrentLine = ""
                DrawAll()
            End If
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 删除节点
    ''' </summary>
    ''' <param name="key"></param>
    ''' <remarks>删除时自动删除该节点所有的关联线。</remarks>
    Public Sub RemoveShape(key As String)
        Try
            Dim sLinekey As String
            ' Lines holds the shape's line keys separated by commas, so "Link1,Link3" calls
            ' RemoveLine twice before the shape itself is removed. RemoveLine reports its own
            ' errors, so a stale key does not stop the remaining removals.
            sLinekey = CType(mShapes(key), CShape).Lines

            If sLinekey <> "" Then
                Dim sLinkArr() As String
                Dim s As String
                sLinkArr = Split(sLinekey, ",")
                For Each s In sLinkArr
                    RemoveLine(s)
                Next
            End If

            mShapes.Remove(key)
            mCurrentShape = ""
            DrawAll()
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 校验两个节点之间是否有link存在，如果存在返回true,同时提示用户已经存在流程连线,如果不存在则返回false
    ''' </summary>
    ''' <param name="startS">起始节点key</param>
    ''' <param name="endS">结束节点key</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function HasLink(startS As String, endS As String) As Boolean
        Try
            HasLink = False
            ' The scan is linear over all lines and compares keys case-insensitively under Option
            ' Compare Text, so "node1" matches "Node1".
            For i As Integer = 1 To mLines.Count
                Dim clnk As CLine = CType(mLines(i), CLine)
                If clnk.StartKey = startS And clnk.EndKey = endS Then
                    ' The two shapes' texts fill the placeholders of the localized message before
                    ' it is shown.
                    MsgBox(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R34630", "任务 @ 与 @ 间已存在流程连线，请重新选择需要连线的任务。"), CType(mShapes(startS), CShape).Text, CType(mShapes(endS), CShape).Text), MsgBoxStyle.Information, DpiScaler.LocalizeText("R14", "提示"))
                    HasLink = True
                    Exit Function
                End If
            Next i
        Catch ex As Exception
            ' HasLink was set to False first, so an exception during the scan reports the error
            ' and allows the link.
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Function

    ''' <summary>
    ''' 将整个图像转为xml串返回
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GraphicToXml() As String
        Dim sRstXml As String
        Dim xDoc As New Xml.XmlDocument
        Try
            Dim xGvElmnt, xNewElmnt, xCLEbmnt, xCSbmnt, xLElmn As Xml.XmlElement

            Dim tmpStr, strXml As String

            Dim w, h As Single

            strXml = "<graphic w='" & w & "' h='" & h & "' FisSelect='" & mFisSelect & "'><lines/><shapes/></graphic>"
            ' The result is a graphic root carrying w, h and FisSelect, with a shapes child
            ' followed by a lines child. No zf attribute is written, so reloading this output
            ' leaves the caller's zoom factor unchanged.
            xGvElmnt = xDoc.CreateElement("graphic")

            With xGvElmnt
                .SetAttribute("w", w)
                .SetAttribute("h", h)
                .SetAttribute("FisSelect", mFisSelect)
            End With
            xCSbmnt = xDoc.CreateElement("shapes")
            xGvElmnt.AppendChild(xCSbmnt)
            Dim k, j As Integer

            '所有的Shapes
            k = mShapes.Count
            If k > 0 Then
                For j = 1 To k
                    Dim CS As CShape
                    CS = CType(mShapes(j), CShape)
                    ' xGvElmnt is never attached to xDoc, so LoadXml replacing the document's
                    ' contents leaves the tree under construction intact. AppendChild then moves
                    ' each parsed root out of the document into the shapes element.
                    tmpStr = CS.Xml()
                    xDoc.LoadXml(tmpStr)
                    xNewElmnt = xDoc.DocumentElement

                    xCSbmnt.AppendChild(xNewElmnt)
                Next
            End If

            '所有的Lines
            xLElmn = xDoc.CreateElement("lines")
            xGvElmnt.AppendChild(xLElmn)

            k = mLines.Count

            If k > 0 Then
                For j = 1 To k
                    Dim l As CLine
                    l = CType(mLines(j), CLine)
                    tmpStr = l.Xml()
                    xDoc.LoadXml(tmpStr)
                    xNewElmnt = xDoc.DocumentElement
                    xLElmn.AppendChild(xNewElmnt)
                Next
            End If

            ' Only the root element's markup is returned, without an XML declaration.
            sRstXml = xGvElmnt.OuterXml

            Return sRstXml
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
            ' Any failure, such as a shape or line whose Xml() cannot be parsed, yields "" after
            ' reporting.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' 将xml串解码为图像对象
    ''' </summary>
    ''' <param name="sXml">图像的xml串(snd文件保存后的输出)</param>
    Public Sub XmlToGraphic(sXml As String, Optional ByRef zoomFactor As Single = 1, Optional onePageScroll As Boolean = False)
        Dim maxWidth As Single
        Dim minWidth As Single
        Dim maxHeight As Single
        Dim minHeight As Single
        Try
            ' Stored for SetMaxScroll, which docks the canvas to Fill only when this is False.
            mOnePageScroll = onePageScroll

            Dim xmlDoc As New Xml.XmlDocument
            ' With no resolver, external DTDs and entities referenced by the input are not
            ' fetched.
            xmlDoc.XmlResolver = Nothing
            Dim xGvElmnt, xCSbmnt, xLine As Xml.XmlElement
            Dim myShape As CShape
            Dim myLine As CLine
            Dim i As Integer
            Dim myFormat As IFormatProvider = New DftFormat
            Dim tmpXs() As String

            maxWidth = 0
            maxHeight = 0
            ' Everything is cleared before parsing, so malformed XML leaves an empty diagram. The
            ' key counters are not reset, so new automatic keys stay above any previously used
            ' numbers.
            mShapes.Clear()
            mLines.Clear()
            mCurrentShape = ""
            mCurrentLine = ""

            xmlDoc.LoadXml(sXml)
            xGvElmnt = xmlDoc.DocumentElement

            '读取缩放因子
            If xGvElmnt.GetAttribute("zf") <> "" Then
                ' A zf attribute overrides the caller's zoom through the ByRef parameter, and
                ' every coordinate below is divided by it: with zf 2, x 400 becomes 200.
                zoomFactor = Convert.ToSingle(xGvElmnt.GetAttribute("zf"), myFormat)
            End If

            If xGvElmnt.GetAttribute("FisSelect") <> "" Then
                ' The FisSelect text is converted implicitly to Integer; non-numeric text throws
                ' and ends the load.
                mFisSelect = xGvElmnt.GetAttribute("FisSelect")
            End If

            '画布宽高
            If xGvElmnt.ChildNodes.Count > 0 Then
                With xGvElmnt
                    ' A root without numeric w or h makes Convert.ToSingle throw, ending the load
                    ' after the collections were cleared; GraphicToXml always writes both.
                    minWidth = Convert.ToSingle(.GetAttribute("w"), myFormat) / zoomFactor
                    minHeight = Convert.ToSingle(.GetAttribute("h"), myFormat) / zoomFactor
                End With

                For Each xCSbmnt In xGvElmnt.SelectNodes("shapes/shape")
                    With xCSbmnt
                        '读取节点图标位置
                        Dim x = Convert.ToSingle(.GetAttribute("x"), myFormat) / zoomFactor
                        Dim y = Convert.ToSingle(.GetAttribute("y"), myFormat) / zoomFactor

                        '节点图标大小
                        minWidth = Convert.ToSingle(.GetAttribute("w"), myFormat) / zoomFactor
                        minHeight = Convert.ToSingle(.GetAttribute("h"), myFormat) / zoomFactor

                        ' The canvas extent is the farthest shape edge plus a 100-pixel margin: x
                        ' 300 with width 64 gives 464.
                        maxWidth = Math.Max(maxWidth, x + minWidth + 100)
                        maxHeight = Math.Max(maxHeight, y + minHeight + 100)

                        myShape = New CShape
                        With myShape
                            ' The comma-separated line keys from the file are attached before Add,
                            ' so the shape knows its lines before any line object exists.
                            .AddLine(xCSbmnt.GetAttribute("lines"))
                            .Text = xCSbmnt.GetAttribute("text")
                            Using sg As Graphics = picGraphic.CreateGraphics
                                ' Absolute values are used, so a negative stored position or size
                                ' is placed at the mirrored positive value.
                                .Add(Math.Abs(x), Math.Abs(y), Me, sg, Math.Abs(minWidth), Math.Abs(minHeight))
                            End Using
                            .Key = xCSbmnt.GetAttribute("key")
                            ' IIf evaluates both branches; an empty style gives 7, and otherwise
                            ' the text is converted implicitly.
                            .Style = IIf(String.IsNullOrWhiteSpace(xCSbmnt.GetAttribute("style")), 7, xCSbmnt.GetAttribute("style"))
                            ' The selected text must convert to Boolean, such as True or False;
                            ' empty means unselected.
                            .Selected = IIf(String.IsNullOrWhiteSpace(xCSbmnt.GetAttribute("selected")), False, xCSbmnt.GetAttribute("selected"))
                            .ImgPath = xCSbmnt.GetAttribute("imgPath")

                            ' A textAlign attribute that is missing or empty falls back to Center.
                            If Not xCSbmnt.GetAttributeNode("textAlign") Is Nothing AndAlso xCSbmnt.GetAttribute("textAlign") <> "" Then
                                .TextAlign = xCSbmnt.GetAttribute("textAlign")
                            Else
                                .TextAlign = CESEnum_TextAlign.Center
                            End If

                            ' Missing font, color or bgcolor attributes are replaced by 1, 0 and 0
                            ' before MakeStyleXml builds the style string.
                            .NodeStyle = .MakeStyleXml(IIf(xCSbmnt.HasAttribute("font"), xCSbmnt.GetAttribute("font"), 1), IIf(xCSbmnt.HasAttribute("color"), xCSbmnt.GetAttribute("color"), 0), IIf(xCSbmnt.HasAttribute("bgcolor"), xCSbmnt.GetAttribute("bgcolor"), 0))

                            ' If several shapes are marked selected, the last one read becomes
                            ' current.
                            If myShape.Selected Then
                                mCurrentShape = myShape.Key
                            End If
                        End With
                        ' A duplicate key throws here and ends the load, leaving the shapes read
                        ' so far in place.
                        Call mShapes.Add(myShape, myShape.Key)

                        ' Keeps NodesNum at the largest tail among loaded keys.
                        i = GetTailNumber(myShape.Key) '得到字符串末尾的数字
                        If i > mNodesNum Then mNodesNum = i
                    End With
                Next

                For Each xLine In xGvElmnt.SelectNodes("lines/line")
                    Dim [cstr], cend As String
                    With xLine
                        [cstr] = .GetAttribute("startKey")
                        cend = .GetAttribute("endKey")

                        Dim lColor As System.Drawing.Color
                        ' lColor must be a numeric ARGB value; anything else becomes green.
                        If IsNumeric(.GetAttribute("lColor")) Then
                            lColor = Color.FromArgb(.GetAttribute("lColor"))
                        Else
                            lColor = Color.Green
                        End If

                        ' An empty lWidth gives 2; the style on the next line defaults to 1 in the
                        ' same way.
                        Dim liWith As Integer = IIf(.GetAttribute("lWidth") = "", 2, .GetAttribute("lWidth"))
                        myLine = New CLine
                        With myLine
                            .Style = IIf(xLine.GetAttribute("style") = "", 1, xLine.GetAttribute("style"))
                            .Add([cstr], cend, Me)
                            .LineColor = lColor
                            .LineWidth = liWith
                            .Key = xLine.GetAttribute("key")
                            .Selected = IIf(String.IsNullOrWhiteSpace(xLine.GetAttribute("selected")), False, xLine.GetAttribute("selected"))
                            ' CInt on a missing startPId or endPId throws and ends the load.
                            .StartPId = CInt(xLine.GetAttribute("startPId"))
                            .EndPId = CInt(xLine.GetAttribute("endPId"))
                            ' Angle brackets in the description are escaped after reading.
                            .Desc = xLine.GetAttribute("desc").Replace("<", "&lt;").Replace(">", "&gt;")
                            .LineCap = CInt(PubFunc.getNodeAttr(xLine, "lineCap", 0))
                        End With

                        ' Registers the line on its endpoint shapes, which must already be loaded;
                        ' this is why the shapes loop runs first. An unknown endpoint key throws.
                        If [cstr] = cend Then
                            CType(mShapes(cend), CShape).AddLine(myLine.Key)
                        Else
                            CType(mShapes([cstr]), CShape).AddLine(myLine.Key)
                            CType(mShapes(cend), CShape).AddLine(myLine.Key)
                        End If

                        ' movePoint holds six comma-separated numbers, three x,y pairs for points
                        ' 0 to 2, each divided by the zoom: "10,20,30,40,50,60" with zf 2 gives
                        ' (5,10), (15,20) and (25,30). Fewer than six values throw.
                        If Not String.IsNullOrWhiteSpace(xLine.GetAttribute("movePoint")) Then
                            tmpXs = Split(xLine.GetAttribute("movePoint"), ",")
                            For i = 0 To UBound(tmpXs)
                                tmpXs(i) = Convert.ToSingle(tmpXs(i), myFormat) / zoomFactor
                            Next
                            myLine.UpdateMovePoint(tmpXs(0), tmpXs(1), 0)
                            myLine.UpdateMovePoint(tmpXs(2), tmpXs(3), 1)
                            myLine.UpdateMovePoint(tmpXs(4), tmpXs(5), 2)
                        End If

                        If myLine.Selected Then
                            mCurrentLine = myLine.Key
                        End If

                    End With

                    Call mLines.Add(myLine, myLine.Key)

                    ' Keeps LinesNum at the largest tail among loaded line keys.
                    i = GetTailNumber(myLine.Key) '得到字符串末尾的数字
                    If i > mLinesNum Then mLinesNum = i
                Next
            End If


            ' Only shape extents size the canvas; line bend points are not counted.
            SetMaxScroll(maxWidth, maxHeight)

            DrawAll()
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 设置鼠标状态
    ''' </summary>
    ''' <param name="type">节点 S 连线 L</param>
    ''' <remarks></remarks>
    Public Sub SetNewShapeOrLine(type As String)
        ' Existing selections are cleared and redrawn before creation mode starts; AddShape,
        ' AddLine or SetCancelShapeOrLine end it.
        IniteAll()
        DrawAll()
        mCreating = True
        ' Under Option Compare Text, "S" and "L" match these lowercase literals. Any other value
        ' turns creation mode on without changing the cursor.
        If type = "s" Then
            picGraphic.Cursor = Cursors.Cross
        ElseIf type = "l" Then
            picGraphic.Cursor = Cursors.UpArrow
        End If
    End Sub

    ''' <summary>
    ''' 取消添加节点或者连线
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetCancelShapeOrLine()
        IniteAll()
        DrawAll()
        mCreating = False
        picGraphic.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' 得到字符串末尾的数字
    ''' </summary>
    ''' <param name="str"></param>
    ''' <returns></returns>
    ''' <remarks>只取得末尾连续的数字串</remarks>
    Private Function GetTailNumber(str As String) As Integer
        Dim I As Integer
        Dim ss As Integer
        Dim index As Integer
        Dim result As String
        Dim r As Integer
        ' Len returns 0 for both "" and Nothing, so either yields 0.
        ss = Len(str)

        If ss = 0 Then
            Exit Function
        End If

        index = 0
        '找到末尾的数字
        For I = ss To 1 Step -1
            If IsNumeric(Mid(str, I, 1)) = False Then
                Exit For
            End If

            index = I

        Next I

        If index > 0 Then
            result = Mid(str, index)
            r = CInt(result)
        End If

        Return r
    End Function

    ''' <summary>
    ''' 双击弹出事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picGraphic_DoubleClick(sender As Object, e As EventArgs) Handles picGraphic.DoubleClick
        Try
            ' Double-clicks are ignored in browse mode.
            If mUse = True Then
                Exit Sub
            End If

            Dim i, k, m As Integer

            Dim X, Y As Integer

            Dim l As String
            l = ""

            Dim p As Point
            ' DoubleClick carries no coordinates, so the screen position of the pointer is
            ' converted into picture coordinates.
            p = picGraphic.PointToClient(MousePosition)

            X = p.X

            p = picGraphic.PointToClient(MousePosition)

            Y = p.Y

            m = mShapes.Count
            If m > 0 Then
                For i = 1 To m
                    ' The first matching shape in collection order raises the event. The line loop
                    ' still runs afterwards, so a point on both a shape and a line raises the
                    ' event twice, with the shape key first.
                    If CType(mShapes(i), CShape).CheckOnArea(X, Y, 0) Then
                        l = CType(mShapes(i), CShape).Key
                        RaiseEvent EventDoubleClick(CType(mShapes(i), CShape).Key)
                        Exit For
                    End If
                Next
            End If

            m = mLines.Count
            If m > 0 Then
                For i = 1 To m
                    If CType(mLines(i), CLine).CheckOnArea(X, Y) Then
                        l = CType(mLines(i), CLine).Key
                        RaiseEvent EventDoubleClick(CType(mLines(i), CLine).Key)
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 清空
    ''' </summary>
    ''' <remarks></remarks>
    Public Shadows Sub Refresh()
        ' Clears every shape and line. mNodesNum and mLinesNum keep their values, so new auto keys
        ' continue from the old numbers. Shadows, not Overrides: Mono's WinForms calls Control.Refresh
        ' itself (when a modal dialog disables the form), which must only repaint.
        MyBase.Refresh()
        mCurrentLine = ""
        mCurrentShape = ""
        mShapes.Clear()
        mLines.Clear()
        picGraphic.Refresh()
        ' DrawAll with empty collections replaces the old image with a blank canvas-sized bitmap;
        ' without it, the previous diagram would stay visible.
        DrawAll()
    End Sub

    ''' <summary>
    ''' 滚动条是调整大小不及时，需要响应事件
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Panel1_beforeResize(e As System.EventArgs) Handles Panel1.beforeResize
        ' The canvas is regrown to exceed the new panel size and redrawn, and focus returns to
        ' Panel1 so arrow keys keep reaching PreviewKeyDown.
        EnsurePictureSize()
        DrawAll()
        Panel1.Focus()
    End Sub

    Private Sub EnsurePictureSize()
        ' Only ever grows, and the comparison includes equality: an 800-wide panel with an
        ' 800-wide canvas makes the canvas 900.
        If picGraphic.Width <= Panel1.Width Then
            picGraphic.Width = Panel1.Width + 100
        End If
        If picGraphic.Height <= Panel1.Height Then
            picGraphic.Height = Panel1.Height + 100
        End If
    End Sub

    ''' <summary>
    ''' 滚动条滚动事件
    ''' </summary>
    ''' <param name="sender">滚动条发生事件</param>
    ''' <param name="d">方向</param>
    ''' <remarks>水平滚动的最大值为 ScrollH</remarks>
    Private Sub Panel1_Scroll(sender As Object, d As ControlLibrary.ScrollPanel.ScrollDirection) Handles Panel1.Scroll
        '水平滚动条
        If d = ControlLibrary.ScrollPanel.ScrollDirection.Horizon Then
            ' Near the right end, meaning Value is at least Maximum minus LargeChange, the canvas
            ' grows by 100 up to mScrollH. With Maximum 1000 and LargeChange 200, a Value of 850
            ' grows it.
            If Panel1.HorizontalScroll.Value >= Panel1.HorizontalScroll.Maximum - Panel1.HorizontalScroll.LargeChange Then
                picGraphic.Width += 100
                If picGraphic.Width > CSng(mScrollH) Then
                    picGraphic.Width = mScrollH
                End If
            End If

            ' Returning to the leftmost position shrinks the canvas to the panel width plus 100;
            ' the floors below then restore any larger loaded extent.
            If Panel1.HorizontalScroll.Value = Panel1.HorizontalScroll.Minimum Then
                picGraphic.Width = Panel1.Width + 100
            End If
        Else
            ' Vertical growth works the same way but has no upper limit.
            If Panel1.VerticalScroll.Value >= Panel1.VerticalScroll.Maximum - Panel1.VerticalScroll.LargeChange Then
                picGraphic.Height += 100
            End If

            If Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum Then
                picGraphic.Height = Panel1.Height + 100
            End If
        End If

        ' Floors from SetMaxScroll win over the shrink above: with mMinWidth 1500 and an 800-wide
        ' panel, the width goes to 900 and then back to 1500.
        If picGraphic.Width <> Math.Max(mMinWidth, CSng(picGraphic.Width)) Then
            picGraphic.Width = Math.Max(mMinWidth, CSng(picGraphic.Width))
        End If
        If picGraphic.Height <> Math.Max(mMinHeight, CSng(picGraphic.Height)) Then
            picGraphic.Height = Math.Max(mMinHeight, CSng(picGraphic.Height))
        End If
    End Sub

    ''' <summary>
    ''' 返回画图的picture
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Graphic() As PictureBox
        ' Returns the drawing PictureBox itself, so callers can read its image or attach handlers
        ' to it.
        Graphic = picGraphic
    End Function

    Private Sub Uo_BaseGraphic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Selecting Panel1 on load directs keyboard input to PreviewKeyDown.
        Panel1.Select()
    End Sub

    ''' <summary>
    ''' 通过键盘控制节点移动
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Panel1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        Try
            Dim dir As CShape.CESEnum_MoveDir

            ' With no shapes, the method returns before the Ctrl key is recorded.
            If mShapes.Count <= 0 Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Left
                    dir = CShape.CESEnum_MoveDir.Left
                Case Keys.Up
                    dir = CShape.CESEnum_MoveDir.Up
                Case Keys.Right
                    dir = CShape.CESEnum_MoveDir.Right
                Case Keys.Down
                    dir = CShape.CESEnum_MoveDir.Down
                Case Keys.ControlKey
                    ' The Ctrl flag lets MouseDown add to or toggle the selection and stops
                    ' MouseUp from reverting it; Panel1_KeyUp clears it.
                    mCtrlPressed = True
                Case Else
                    dir = CShape.CESEnum_MoveDir.Stoped
            End Select

            If dir = CShape.CESEnum_MoveDir.Stoped Then
                Exit Sub
            End If

            ' Each selected shape is nudged by SetDirOffset and its lines updated, followed by a
            ' single redraw for the whole group.
            For i = 1 To mShapes.Count
                If CType(mShapes(i), CShape).Selected Then
                    CType(mShapes(i), CShape).SetDirOffset(dir)
                    CType(mShapes(i), CShape).UpdateLineByKey(False)
                End If
            Next
            DrawAll()
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub Panel1_KeyUp(sender As Object, e As KeyEventArgs) Handles Panel1.KeyUp
        ' Releasing any key clears the flag, not only Ctrl.
        mCtrlPressed = False
    End Sub

    Public Sub Align(align As CShape.CESEnum_MoveDir)
        Dim i As Integer, num As Integer
        Dim p As New CPoint
        Dim current As CShape

        Try
            If mShapes.Count <= 0 Then Exit Sub

            ' Alignment needs at least two selected shapes; with fewer, a message is shown and
            ' nothing moves.
            For i = 1 To mShapes.Count
                If CType(mShapes(i), CShape).Selected Then
                    num += 1
                End If
            Next

            If num <= 1 Then
                MsgBox("请选择多个图标后对齐")
                Exit Sub
            End If

            ' The reference is the shape at position mFisSelect, the first one picked since the
            ' last IniteAll. When that is 0, position 0 throws and the error is reported.
            current = CType(mShapes(mFisSelect), CShape)

            For i = 1 To mShapes.Count
                If CType(mShapes(i), CShape).Selected Then
                    ' The target point is taken from a point of the reference shape chosen by
                    ' direction; Center and Middle both use its X and Y. Every selected shape,
                    ' including the reference, is aligned to it and its lines updated.
                    Select Case align
                        Case CShape.CESEnum_MoveDir.Left
                            p.SetPoint(current.GetPoint(7).X, current.GetPoint(7).Y)
                        Case CShape.CESEnum_MoveDir.Up
                            p.SetPoint(current.GetPoint(1).X, current.GetPoint(1).Y)
                        Case CShape.CESEnum_MoveDir.Right
                            p.SetPoint(current.GetPoint(3).X, current.GetPoint(3).Y)
                        Case CShape.CESEnum_MoveDir.Down
                            p.SetPoint(current.GetPoint(5).X, current.GetPoint(5).Y)
                        Case CShape.CESEnum_MoveDir.Center
                            p.SetPoint(current.X, current.Y)
                        Case CShape.CESEnum_MoveDir.Middle
                            p.SetPoint(current.X, current.Y)
                    End Select

                    CType(mShapes(i), CShape).Align(align, p)
                    CType(mShapes(i), CShape).UpdateLineByKey(False)
                End If
            Next

            DrawAll()
        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Public Function SelCount() As Integer
        Dim i As Integer
        If mShapes.Count > 0 Then
            For i = 1 To mShapes.Count
                If CType(mShapes(i), CShape).Selected Then
                    ' The function's return value starts at 0, so no shapes or no selection
                    ' returns 0.
                    SelCount += 1
                End If
            Next
        End If
    End Function

    Public Function SelHasTxtCount() As Integer
        Dim i As Integer
        If mShapes.Count > 0 Then
            For i = 1 To mShapes.Count
                If CType(mShapes(i), CShape).Selected Then
                    ' Counts selected shapes whose text is not empty.
                    If CType(mShapes(i), CShape).Text <> "" Then
                        SelHasTxtCount += 1
                    End If
                End If
            Next
        End If
    End Function

    Private Sub Uo_BaseGraphic_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' Refocuses the panel whenever the control becomes visible, so arrow keys work without
            ' a click.
            Panel1.Select()
        End If
    End Sub

    ''' <summary>
    ''' 修改节点文字的停靠位置 
    ''' </summary>
    ''' <param name="textAlign">停靠位置</param>
    ''' <remarks></remarks>
    Public Sub TextAlign(textAlign As CESEnum_TextAlign)
        Dim j As Integer
        j = mShapes.Count

        If j = 0 Then Exit Sub

        ' Applies the alignment to every selected shape, then redraws once.
        For i = 1 To j
            If CType(mShapes(i), CShape).Selected Then
                CType(mShapes(i), CShape).TextAlign = textAlign
            End If
        Next
        DrawAll()
    End Sub

    Public Function IsSelected(index As Integer) As Boolean
        ' The argument is a 1-based position; an out-of-range value throws to the caller.
        Return CType(mShapes(index), CShape).Selected
    End Function

    Public Function GetCurrentNodeTextAlign() As CESEnum_TextAlign
        Dim t As CShape

        ' No error handling here: an empty or unknown CurrentS makes the collection lookup throw
        ' to the caller.
        t = CType(mShapes(CurrentS), CShape)
        Return t.TextAlign
    End Function

    Public Function GetCurrentNodeStyle() As String
        Dim t As CShape
        t = CType(mShapes(CurrentS), CShape)
        ' Same requirement as GetCurrentNodeTextAlign: CurrentS must name an existing shape.
        Return t.NodeStyle
    End Function

    ''' <summary>
    ''' 设置选中的节点的样式
    ''' </summary>
    ''' <param name="nodeStyle">样式表示</param>
    ''' <remarks></remarks>
    Public Sub SetNodeStyle(nodeStyle As String)
        Dim j As Integer
        j = mShapes.Count

        If j = 0 Then Exit Sub

        ' Sets the style string on every selected shape, then redraws once.
        For i = 1 To j
            If CType(mShapes(i), CShape).Selected Then
                CType(mShapes(i), CShape).NodeStyle = nodeStyle
            End If
        Next
        DrawAll()
    End Sub

    ''' <summary>
    ''' 获取选中的第一个节点的样式
    ''' </summary>
    ''' <returns>节点的样式表示</returns>
    ''' <remarks></remarks>
    Public Function GetNodeStyle() As String
        Dim j As Integer
        j = mShapes.Count

        If j > 0 Then
            ' Returns the style of the first selected shape in collection order, which need not be
            ' the first one clicked; "" when nothing is selected.
            For i = 1 To j
                If CType(mShapes(i), CShape).Selected Then
                    Return CType(mShapes(i), CShape).NodeStyle
                End If
            Next
        End If

        Return ""
    End Function

    ''' <summary>
    ''' 设置背景色
    ''' </summary>
    ''' <param name="c">Color</param>
    ''' <remarks></remarks>
    Public Sub SetBG(c As Integer)
        ' Clearing the path matters when the layout is ZoomFill: later resizes then crop nothing
        ' and the background stays empty. mBGImage itself is not disposed here.
        picGraphic.BackgroundImage = Nothing
        mBGImgPath = Nothing
        picGraphic.BackColor = System.Drawing.Color.FromArgb(c)
    End Sub

    ''' <summary>
    ''' 设置背景图
    ''' </summary>
    ''' <param name="imgPath">图片路径</param>
    ''' <remarks></remarks>
    Public Sub SetBG(imgPath As String, imgLayout As CESEnum_BGImgLayout)
        ' An empty or null path leaves the background unchanged.
        If String.IsNullOrEmpty(imgPath) Then Exit Sub
        Try

            Dim newImgPath As String

            ' "_1" is appended until the name is unused: "bg.png" becomes "bg.png_1", or
            ' "bg.png_1_1" if that already exists. The image is then loaded from the copy, which
            ' Image.FromFile keeps locked while it is in use.
            newImgPath = imgPath & "_1"
            Do While (System.IO.File.Exists(newImgPath))
                newImgPath = newImgPath & "_1"
            Loop
            System.IO.File.Copy(imgPath, newImgPath)

            ' ZoomFill stores the path and crops immediately; later resizes crop again from the
            ' same copy.
            If imgLayout = CESEnum_BGImgLayout.ZoomFill Then
                mBGImgPath = newImgPath
                mBGLayout = imgLayout
                icoPictureBGSIZEZoomFill()
            Else
                mBGLayout = imgLayout
                ' The old image is disposed only after the new one is assigned, so the control
                ' never points at a disposed background. The layout value is converted implicitly
                ' to the PictureBox layout.
                Dim oldImg As Image = mBGImage
                mBGImage = Image.FromFile(newImgPath)
                picGraphic.BackgroundImage = mBGImage
                If oldImg IsNot Nothing Then oldImg.Dispose()
                picGraphic.BackgroundImageLayout = imgLayout
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub picGraphic_Resize(sender As Object, e As EventArgs) Handles picGraphic.Resize
        ' Every resize of the canvas re-crops a ZoomFill background, reading the file from disk
        ' each time.
        icoPictureBGSIZEZoomFill()
    End Sub

    Private Sub icoPictureBGSIZEZoomFill()
        If mBGLayout <> CESEnum_BGImgLayout.ZoomFill Then Exit Sub

        ' The previous cropped image is disposed before the new crop is assigned on the following
        ' lines.
        DisposeBG()

        mBGImage = CutTheSame(mBGImgPath)
        picGraphic.BackgroundImage = mBGImage
        picGraphic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    End Sub

    ''' <summary>
    ''' 等比例裁剪控件同等大小的部分
    ''' </summary>
    ''' <param name="imgPath"></param>
    ''' <remarks></remarks>
    Private Function CutTheSame(ByVal imgPath As String) As Image
        If String.IsNullOrEmpty(imgPath) Then Return Nothing
        If Not System.IO.File.Exists(imgPath) Then Return Nothing

        Dim fsImg As Image = Nothing

        Try
            Dim w1 As Integer = picGraphic.Width               '控件宽
            Dim h1 As Integer = picGraphic.Height               '控件高
            fsImg = Image.FromFile(imgPath)
            Dim w2 As Integer = fsImg.Width               '图像宽
            Dim h2 As Integer = fsImg.Height               '图像高
            ' Integer division here would lose the fraction, so the widths are scaled by 1.0F to
            ' compare the aspect ratios as floating-point values.
            Dim r1 As Single = (w1 * 1.0F) / h1     '控件宽高比
            Dim r2 As Single = (w2 * 1.0F) / h2     '图像宽高比
            ' On equal ratios a second, unscaled load of the file is returned, since fsImg is
            ' disposed in Finally; with ImageLayout.None it is drawn at native size.
            If r1 = r2 Then Return Image.FromFile(imgPath) ' 等比例时直接返回原图
            Dim resizeW As Integer
            Dim resizeH As Integer
            ' The image is scaled to cover the control. For a control of 800x400 (ratio 2) and an
            ' image of 1000x1000 (ratio 1), the scaled size is 800x800, and the crop below starts
            ' at y (800-400)/2 = 200.
            If r1 > r2 Then
                resizeW = picGraphic.Width
                ' The division yields a Double, which is rounded when stored in an Integer.
                resizeH = resizeW * h2 / w2
            Else
                resizeH = picGraphic.Height
                resizeW = resizeH * w2 / h2
            End If

            Dim bmp1 As New Bitmap(fsImg, resizeW, resizeH)
            Dim bmp2 As New Bitmap(w1, h1)
            Using g As Graphics = Graphics.FromImage(bmp2)
                ' The crop window is centred on the scaled image and has the control's size, so
                ' equal margins are cut from both overflowing sides.
                Dim fromRect As New Drawing.Rectangle((resizeW - w1) / 2, (resizeH - h1) / 2, w1, h1)
                Dim toRect As New Drawing.Rectangle(0, 0, w1, h1)
                g.DrawImage(bmp1, toRect, fromRect, GraphicsUnit.Pixel)
            End Using
            bmp1.Dispose()
            Return bmp2
        Catch ex As Exception
        Finally
            ' Finally releases the source image on every path, including both early Returns, so
            ' the file handle does not outlive this call.
            If Not fsImg Is Nothing Then
                fsImg.Dispose()
                fsImg = Nothing
            End If
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' 清空背景图片
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearBGImg()
        ' Only the control's reference and the path are cleared; the held image is released by
        ' DisposeBG.
        picGraphic.BackgroundImage = Nothing
        mBGImgPath = Nothing
        picGraphic.Refresh()
    End Sub

    Private Sub Uo_BaseGraphic_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Releases the background image when the control is disposed.
        DisposeBG()
    End Sub

    ''' <summary>
    ''' 释放背景图片资源
    ''' </summary>
    Public Sub DisposeBG()
        ' Safe to call repeatedly: after the first call the field is Nothing and the method
        ' returns at once.
        If mBGImage Is Nothing Then Exit Sub
        mBGImage.Dispose()
        mBGImage = Nothing
    End Sub



End Class
End Namespace
