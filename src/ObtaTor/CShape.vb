' Models one shape on a drawing surface: its centre, size and measured text size, and twelve
' outline points derived from them. Add must run first, because it creates the centre and outline
' points and stores the parent that holds the shape and line collections. A drag goes through
' three steps. SetMouse hit-tests the pointer and picks a move direction, and later calls draw a
' dotted preview. SetShape or SetShapeByOffset then commits the change, refreshes the outline
' points and asks every bound line to update. Draw reapplies the style XML only when it has
' changed, then paints the shape and its handles, and the Xml property serializes the shape.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms
Imports ClDBClass

Namespace ObtaTor
Public Class CShape
#Region "********Private members********"
    Private Const DefaultStyle As Integer = 1               'Shape默认风格
    Private strKey As String                                'Shape对象的key
    Private blnChecked As Boolean                           '标记
    Private blnSelected As Boolean                          '选中
    Private intStyle As Integer                             '形状
    Private strText As String                               'Shape内容
    ''' <summary>
    ''' Created only in Add, so any method that reads the centre before Add is called raises a null
    ''' reference.
    ''' </summary>
    Private optCenter As CPoint                             'Shape中心点坐标
    ''' <summary>
    ''' Drawing size of the shape body. The outline box in UpdatePoint is this size plus the
    ''' measured text size.
    ''' </summary>
    Private sngWidth As Single                              'Shape绘制宽
    Private sngHeight As Single                             'Shape绘制高
    ''' <summary>
    ''' Measured text size from SetFWidthHeight, rounded with 1 added, and included in every outline
    ''' and hit-test extent.
    ''' </summary>
    Private sngFWidth As Single                             'Shape文字宽
    Private sngFHeight As Single                            'Shape文字高
    Private alignText As CESEnum_TextAlign               'Shape文字位置
    ''' <summary>
    ''' strNodeStyle is the requested style XML and strCurStyle the one last applied; Draw reparses
    ''' only when the two differ.
    ''' </summary>
    Private strNodeStyle As String                          '样式
    Private strCurStyle As String                           '目前样式
    ''' <summary>
    ''' Font and brush set by SetNodeStyle; only the image style (7) draws its text with them.
    ''' </summary>
    Private ctnStyle As Font                                '文字字体
    Private cbrFont As Brush                                '文字颜色
    Private cbrBack As Brush                                '背景颜色
    ''' <summary>
    ''' lops(0) to lops(7) run clockwise from the top-left corner through the edge midpoints, and
    ''' lops(8) to lops(11) sit on the inscribed ellipse at the diagonals. llops holds bound line
    ''' keys, and a single empty element means no lines.
    ''' </summary>
    Private lops(11) As CPoint, llops(0) As String          '轮廓点（12点）
    Private pbox As Uo_BaseGraphic                          '父对象
    ''' <summary>
    ''' When blnIsWi is set, intWiState picks the outline colour in Draw.
    ''' </summary>
    Private intWiState As Integer
    Private blnIsWi As Boolean                              '是否脉轮
    ''' <summary>
    ''' Set by CheckOnArea when the shape is hit while unselected; Draw then shows the small
    ''' handles.
    ''' </summary>
    Private blnMoved As Boolean
    ''' <summary>
    ''' Last pointer position recorded by SetMouse; GetNewRectangle computes the drag preview from
    ''' it.
    ''' </summary>
    Private coptMouse As CPoint
    ''' <summary>
    ''' Current drag mode; Stoped means no drag is in progress, and SetShape does nothing in that
    ''' state.
    ''' </summary>
    Private enMoveDir As CESEnum_MoveDir
    Private strImgPath As String
    ''' <summary>
    ''' Failures are recorded in these two fields instead of being raised; callers read ErrNumber
    ''' and ErrDescription.
    ''' </summary>
    Private intErrNumber As Integer
    Private strErrDescription As String
#End Region

    ''' <summary>
    ''' Both style strings start empty, so SetNodeStyle has nothing to apply until NodeStyle is set.
    ''' </summary>
    Sub New()
        strNodeStyle = ""
        strCurStyle = ""
        ctnStyle = New Font("宋体", 10)
        cbrFont = Brushes.Blue
        cbrBack = Nothing
    End Sub

#Region "********Public Methods******"
    '---1.
    Sub InitShape()
        Checked = False : Selected = False
    End Sub
    '---2.
    Sub SetCenterPoint(offsetX As Single, offsetY As Single, state As CESEnum_MoveDir)
        ' The offset is added to the current centre and each axis is clamped at 0, e.g. centre
        ' (3,8) with offset (-5,2) becomes (0,10). The outline points are not refreshed here;
        ' SetShapeByOffset does that when state is Center.
        optCenter.X += offsetX
        optCenter.Y += offsetY
        If optCenter.X < 0 Then optCenter.X = 0
        If optCenter.Y < 0 Then optCenter.Y = 0

        enMoveDir = state
    End Sub
    '---3.
    Public Sub SetMouse(x As Single, y As Single, pb As PictureBox)
        Dim grs As Graphics
        Dim dx As Single, dy As Single, dw As Single, dh As Single, pn As Pen
        On Error GoTo ErrL

        ' A new Graphics is made on every call. The drag branch disposes it itself because its
        ' Exit Sub skips ExitL.
        grs = pb.CreateGraphics
        If coptMouse Is Nothing Then coptMouse = New CPoint
        coptMouse.SetPoint(x, y)

        '画移动矩形
        If enMoveDir <> CESEnum_MoveDir.Stoped Then
            ' While dragging, Refresh erases the previous preview, and the dotted rectangle is
            ' drawn from the preview centre minus half its size.
            GetNewRectangle(dx, dy, dw, dh)
            pb.Refresh()
            pn = New Pen(Color.Black, 1)  '绘制矩形
            pn.DashStyle = Drawing2D.DashStyle.Dot
            grs.DrawRectangle(pn, dx - dw / 2, dy - dh / 2, dw, dh)
            pn.Dispose()
            grs.Dispose()
            pb.Cursor = Cursors.Cross
            Exit Sub
        End If

        ' Styles 3, 4 and 6 have no resize handles, so only a whole-shape move is offered.
        If intStyle = 3 Or intStyle = 4 Or intStyle = 6 Then
            '不规则形状
            If CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeAll
                enMoveDir = CESEnum_MoveDir.Center
            Else
                pb.Cursor = Cursors.Default
            End If
        Else
            ' Handles are tested in order 0 to 7 and the first hit wins. Each handle's direction
            ' is the enum value one greater than its index, with a matching resize cursor.
            If lops(0).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeNWSE
                enMoveDir = CESEnum_MoveDir.LeftUp
            ElseIf lops(1).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeNS
                enMoveDir = CESEnum_MoveDir.Up
            ElseIf lops(2).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeNESW
                enMoveDir = CESEnum_MoveDir.RightUp
            ElseIf lops(3).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeWE
                enMoveDir = CESEnum_MoveDir.Right
            ElseIf lops(4).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeNWSE
                enMoveDir = CESEnum_MoveDir.RightDown
            ElseIf lops(5).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeNS
                enMoveDir = CESEnum_MoveDir.Down
            ElseIf lops(6).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeNESW
                enMoveDir = CESEnum_MoveDir.LeftDown
            ElseIf lops(7).CheckOnArea(x, y) Then
                pb.Cursor = Cursors.SizeWE
                enMoveDir = CESEnum_MoveDir.Left
            Else
                ' If no handle is hit, the body test decides between a move and no drag. That test
                ' can also set blnMoved.
                If CheckOnArea(x, y) Then
                    pb.Cursor = Cursors.SizeAll
                    enMoveDir = CESEnum_MoveDir.Center
                Else
                    pb.Cursor = Cursors.Default
                End If
            End If
        End If

        ' The cursor still changes for an unchecked shape, but the direction is reset, so it
        ' cannot be dragged.
        If Not blnChecked Then enMoveDir = CESEnum_MoveDir.Stoped

ExitL:
        If grs IsNot Nothing Then grs.Dispose()
        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Sub
    '---4.
    Public Sub Align(align As CESEnum_MoveDir, opt As CPoint)
        ' Left, Up, Right and Down put that outline edge on the reference point. For example, with
        ' opt.X 100, width 40 and text width 20, Left sets the centre to 130, so the left edge
        ' lies at 100. Center lines up the X coordinates and Middle the Y coordinates.
        Try
            Select Case align
                Case CESEnum_MoveDir.Left
                    optCenter.X = opt.X + sngWidth / 2 + sngFWidth / 2
                Case CESEnum_MoveDir.Up
                    optCenter.Y = opt.Y + sngHeight / 2 + sngFHeight / 2
                Case CESEnum_MoveDir.Right
                    optCenter.X = opt.X - sngWidth / 2 - sngFWidth / 2
                Case CESEnum_MoveDir.Down
                    optCenter.Y = opt.Y - sngHeight / 2 - sngFHeight / 2
                Case CESEnum_MoveDir.Center
                    optCenter.X = opt.X
                Case CESEnum_MoveDir.Middle
                    optCenter.Y = opt.Y
            End Select
            UpdatePoint()
        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    '---5.
    Sub SetDirOffset(dir As CESEnum_MoveDir)
        Try
            Select Case dir
                ' Nudges the centre 10 pixels in one of the four directions. Any other direction
                ' leaves it in place but still refreshes the outline.
                Case CESEnum_MoveDir.Left
                    optCenter.X -= 10
                Case CESEnum_MoveDir.Up
                    optCenter.Y -= 10
                Case CESEnum_MoveDir.Right
                    optCenter.X += 10
                Case CESEnum_MoveDir.Down
                    optCenter.Y += 10
            End Select
            UpdatePoint()
        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    '---6.
    Public Sub RemoveLine(lineKey As String)
        Dim strKs() As String, intIndex As Integer
        On Error GoTo ErrL
        ' An empty key, or a shape with no bound lines, returns at once.
        If lineKey = "" Then intErrNumber = Err.Number : strErrDescription = Err.Description : Exit Sub
        If llops(0) = "" Then intErrNumber = Err.Number : strErrDescription = Err.Description : Exit Sub

        ' A lone matching key is simply blanked, which restores the empty-list marker.
        If UBound(llops) = 0 And llops(0) = lineKey Then
            llops(0) = ""
        Else
            ' The copy is re-added through AddLine into a fresh one-element array, which drops
            ' every match. Under Option Compare Text the match ignores case, and if nothing
            ' survives the array is left as the empty marker.
            strKs = llops
            ReDim llops(0)
            For intIndex = 0 To UBound(strKs)
                If strKs(intIndex) <> lineKey Then AddLine(strKs(intIndex))
            Next
        End If
ExitL:
        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Sub
    '---7.
    Public Sub AddLine(lineKeys As String)
        Dim strKs() As String, intIndex As Integer

        On Error GoTo ErrL
        If lineKeys = "" Then intErrNumber = Err.Number : strErrDescription = Err.Description : Exit Sub
        ' Takes one key or several separated by commas. Each piece is appended without a duplicate
        ' check; for example, starting empty, "a,b" gives {"a","b"}.
        strKs = Split(lineKeys, ",", , CompareMethod.Text)
        For intIndex = 0 To UBound(strKs)
            ' The array grows only when slot 0 is already used, so the first key fills the empty
            ' marker slot. An empty first piece leaves slot 0 blank, and the next key then
            ' overwrites it.
            If llops(0) <> "" Then ReDim Preserve llops(UBound(llops) + 1)
            llops(UBound(llops)) = strKs(intIndex)
        Next
ExitL:
        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Sub
    '---8.
    Public Function GetPoint(ByVal index As Integer) As CPoint
        On Error GoTo ErrL
        GetPoint = Nothing
        ' Any index outside 0 to 11 returns Nothing.
        If index < 0 Or index > 11 Then intErrNumber = Err.Number : strErrDescription = Err.Description : Exit Function
        GetPoint = lops(index)
ExitL:
        Exit Function
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Function
    '---9.
    Public Function CheckOnArea(ByVal x As Single, ByVal y As Single, Optional ByRef index As Integer = 0) As Boolean
        Dim tolerance As Integer
        On Error GoTo ErrL
        ' The diagonal points are hit within a circle whose squared radius is 2*5^2 = 50, about
        ' 7.07 pixels. An offset of (5,5) gives exactly 50 and counts.
        tolerance = 5
        CheckOnArea = False
        If Math.Pow(x - lops(8).X, 2) + Math.Pow(y - lops(8).Y, 2) <= 2 * Math.Pow(tolerance, 2) Then
            CheckOnArea = True : index = 8
        ElseIf Math.Pow(x - lops(9).X, 2) + Math.Pow(y - lops(9).Y, 2) <= 2 * Math.Pow(tolerance, 2) Then
            CheckOnArea = True : index = 9
        ElseIf Math.Pow(x - lops(10).X, 2) + Math.Pow(y - lops(10).Y, 2) <= 2 * Math.Pow(tolerance, 2) Then
            CheckOnArea = True : index = 10
        ElseIf Math.Pow(x - lops(11).X, 2) + Math.Pow(y - lops(11).Y, 2) <= 2 * Math.Pow(tolerance, 2) Then
            CheckOnArea = True : index = 11
        ElseIf x > (lops(0).X + lops(1).X) / 2 And x < (lops(1).X + lops(2).X) / 2 And y > lops(1).Y - tolerance And y < optCenter.Y Then
            CheckOnArea = True : index = 1
        ElseIf x > (lops(0).X + lops(1).X) / 2 And x < (lops(1).X + lops(2).X) / 2 And y < lops(5).Y + tolerance And y > optCenter.Y Then
            CheckOnArea = True : index = 5
        ElseIf x > lops(0).X - tolerance And x < (lops(0).X + lops(1).X) / 2 And y > lops(0).Y - tolerance And y < lops(6).Y + tolerance Then
            CheckOnArea = True : index = 7
        ElseIf x > (lops(1).X + lops(2).X) / 2 And x < lops(2).X + tolerance And y > lops(2).Y - tolerance And y < lops(4).Y + tolerance Then
            CheckOnArea = True : index = 3
        End If
        ' A hit on an unselected shape turns on the handle display in Draw; nothing here turns it
        ' off.
        If CheckOnArea And Not blnSelected Then blnMoved = True '可否设置移动状态
ExitL:
        Exit Function
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Function
    '---10.
    Sub Draw(ByRef g As Graphics)
        Dim opts() As Point, optLine() As Point, enColor As Color
        Dim pn As Pen, ft As Font, rea As Rectangle, ib As Integer
#Region "********非多边形********"
        '画轮廓(角点要比轮廓点大)
        Try
            SetNodeStyle()
            ' Draw paints nothing unless the session reports a successful login.
            If Not SessionContext.ConnState.loginInfo.loginOk Then Exit Sub
            ReDim opts(4), optLine(2)  '非多边形
            ' Text is measured and the outline refreshed before any branch reads lops.
            SetFWidthHeight(g)
            ' With IsWi set, a state of 1 or less draws red, 2 draws blue and anything else black;
            ' without IsWi the outline is always black.
            enColor = IIf(blnIsWi, IIf(intWiState <= 1, Color.Red, IIf(intWiState = 2, Color.Blue, Color.Black)), Color.Black)
            pn = New Pen(enColor, 2)  '绘制矩形
            pn.DashStyle = Drawing2D.DashStyle.Custom
            ' Custom dashes with near-zero gaps draw a 2-pixel line that looks solid.
            pn.DashPattern = New Single() {4, 0.001, 4, 0.001}
            '-------判断Shape的形状
            If intStyle = 1 Then '圆
                ft = New Font("宋体", 10)
                ' The ellipse fills the same box as the outline points, covering both the body
                ' size and the text size.
                rea = New Rectangle(optCenter.X - sngWidth / 2 - sngFWidth / 2, optCenter.Y - sngHeight / 2 - sngFHeight / 2, sngWidth + sngFWidth, sngHeight + sngFHeight)
                ' The fill is painted before the outline so the whole 2 px stroke shows.
                g.FillEllipse(Brushes.White, rea)
                g.DrawEllipse(pn, rea)  '绘制椭圆的内外框
                g.DrawString(strText, ft, Brushes.Blue, New Rectangle(optCenter.X - sngFWidth / 2, optCenter.Y - sngFHeight / 2, sngFWidth, sngFHeight))

            ElseIf intStyle = 2 Then  '正方形
                ft = New Font("宋体", 10)
                rea = New Rectangle(optCenter.X - sngWidth / 2, optCenter.Y - sngHeight / 2, sngWidth, sngHeight)
                g.FillRectangle(Brushes.White, rea)
                g.DrawRectangle(pn, rea) '绘制正方形
                g.DrawString(strText, ft, Brushes.Blue, New Rectangle(optCenter.X - sngFWidth / 2, optCenter.Y - sngFHeight / 2, sngFWidth, sngFHeight))

            ElseIf intStyle = 5 Then  '是三角形
                ft = New Font("宋体", 10)
                ' Builds a five-point outline. For example, with centre X 100, width 40 and text
                ' width 20, lops(2).X is 130, so the top edge stops at 110 and slants to the right
                ' midpoint at 130, then back to 110 on the bottom edge.
                opts(0).X = CInt(lops(0).X) : opts(0).Y = CInt(lops(0).Y)
                opts(1).X = CInt(lops(2).X - sngWidth / 2) : opts(1).Y = CInt(lops(2).Y)
                opts(2).X = CInt(lops(3).X) : opts(2).Y = CInt(lops(3).Y)
                opts(3).X = opts(1).X : opts(3).Y = CInt(lops(4).Y)
                opts(4).X = opts(0).X : opts(4).Y = opts(3).Y
                g.FillPolygon(Brushes.White, opts)
                g.DrawPolygon(pn, opts)
                g.DrawString(strText, ft, Brushes.Blue, New Rectangle(optCenter.X - sngFWidth / 2, optCenter.Y - sngFHeight / 2, sngFWidth, sngFHeight))

            ElseIf intStyle = 3 Then   '不规则形体
                ' Style 3 is a fixed circle of radius 10 whatever the size, and it has no text.
                ib = 10  '画外圈
                rea = New Rectangle(optCenter.X - ib, optCenter.Y - ib, 2 * ib, 2 * ib)
                g.FillEllipse(Brushes.White, rea)
                g.DrawEllipse(pn, rea)

            ElseIf intStyle = 6 Then 'Shape为椭圆形时
                ft = New Font("宋体", 10)
                Dim outerRect As Rectangle, innerRect As Rectangle, ib1 As Integer, ib2 As Integer
                ' Style 6 draws two circles, of radius 10 and 7. The inner one is filled after the
                ' outer, so both rings stay visible.
                ib1 = 10 : ib2 = 7
                outerRect = New Rectangle(optCenter.X - ib1, optCenter.Y - ib1, 2 * ib1, 2 * ib1)
                innerRect = New Rectangle(optCenter.X - ib2, optCenter.Y - ib2, 2 * ib2, 2 * ib2)
                g.FillEllipse(Brushes.White, outerRect)
                g.DrawEllipse(pn, outerRect) '画外圈
                g.FillEllipse(Brushes.White, innerRect)
                g.DrawEllipse(pn, innerRect) '画内圈
                g.DrawString(strText, ft, Brushes.Blue, New Rectangle(optCenter.X - sngFWidth / 2, optCenter.Y - sngFHeight / 2, sngFWidth, sngFHeight))

            ElseIf intStyle = 4 Then  '是直角三角形
                ft = New Font("宋体", 10)
                ' Style 4 is a triangle: the top-left corner, the same top-edge point that style 5
                ' uses, and the bottom midpoint.
                optLine(0).X = CInt(lops(0).X) : optLine(0).Y = CInt(lops(0).Y)
                optLine(1).X = CInt(lops(2).X - sngWidth / 2) : optLine(1).Y = CInt(lops(2).Y)
                optLine(2).X = CInt(lops(5).X) : optLine(2).Y = CInt(lops(5).Y)
                g.FillPolygon(Brushes.White, optLine)
                g.DrawPolygon(pn, optLine)
                g.DrawString(strText, ft, Brushes.Blue, New Rectangle(optCenter.X - sngFWidth / 2, optCenter.Y - sngFHeight / 2, sngFWidth, sngFHeight))
            End If
#End Region

#Region "********多边形************"
            ' Style 7 draws the background first, so the image and text paint over it.
            If intStyle = 7 Then '绘制图片Shape
                Dim imgIcon As Image

                '设置背景色
                DrawBack(g)

                Dim tmpX As Integer, tmpY As Integer
                '绘制图片
                If strImgPath <> "" Then
                    ' The image file is loaded on every draw and then disposed. A load failure
                    ' goes to the Catch and skips the rest of Draw, including the handles.
                    imgIcon = Image.FromFile(strImgPath)
                    g.DrawImage(imgIcon, optCenter.X - sngWidth / 2, optCenter.Y - sngHeight / 2, sngWidth, sngHeight)
                    imgIcon.Dispose()

                    '文字
                    tmpX = optCenter.X - Math.Round(sngWidth / 2, 2)
                    tmpY = optCenter.Y + Math.Round(sngHeight / 2, 2)
                Else
                    '文字
                    tmpX = optCenter.X - sngWidth / 2
                    tmpY = optCenter.Y - sngHeight / 2
                End If

                Dim strFormat As New StringFormat
                ' Places the text inside a box as wide as the body and as tall as the text.
                ' Unknown values fall back to top-left.
                Select Case alignText
                    Case CESEnum_TextAlign.Left_Up
                        strFormat.LineAlignment = StringAlignment.Near
                        strFormat.Alignment = StringAlignment.Near
                    Case CESEnum_TextAlign.Center
                        strFormat.LineAlignment = StringAlignment.Center
                        strFormat.Alignment = StringAlignment.Center
                    Case CESEnum_TextAlign.Right_Down
                        strFormat.Alignment = StringAlignment.Far
                        strFormat.LineAlignment = StringAlignment.Far
                    Case Else
                        strFormat.LineAlignment = StringAlignment.Near
                        strFormat.Alignment = StringAlignment.Near
                End Select
                g.DrawString(strText, ctnStyle, cbrFont, New Rectangle(tmpX, tmpY, sngWidth, sngFHeight), strFormat)

            End If
#End Region

            '画宽带
            If blnSelected Then
                ' A selected shape shows all eight outline points in their current style.
                ' Otherwise a moved shape shows the edge midpoints as small squares, plus the
                ' diagonal points for ellipses, then restores Style 0.
                For ib = 0 To 7
                    lops(ib).Draw(g)  '选择时，画出所有外框点
                Next
            ElseIf blnMoved Then
                For ib = 1 To 7 Step 2
                    lops(ib).Style = 1  '1小方块，0小圆点
                    lops(ib).Draw(g)
                    lops(ib).Style = 0
                Next
                If intStyle = 1 Then
                    For ib = 8 To 11
                        lops(ib).Style = 1
                        lops(ib).Draw(g)
                        lops(ib).Style = 0
                    Next
                End If
            End If
        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        Finally
            ' Only the pen and font made here are disposed; the brushes come from the shared
            ' Brushes set.
            If pn IsNot Nothing Then pn.Dispose()
            If ft IsNot Nothing Then ft.Dispose()
        End Try
    End Sub
#Region "设置图片绘制在绘画区域"
    Private Sub DrawBack(ByRef b As Graphics)
        ' Without a background brush nothing is filled.
        If cbrBack Is Nothing Then Exit Sub

        ' With an image, the fill covers the image and the text strip below it. Without one, it
        ' covers only a text-height strip at the top, where Draw puts the text.
        If strImgPath <> "" Then
            '图片背景
            b.FillRectangle(cbrBack, New Rectangle(optCenter.X - sngWidth / 2, optCenter.Y - sngHeight / 2, sngWidth, sngHeight + sngFHeight))
        Else
            b.FillRectangle(cbrBack, New Rectangle(optCenter.X - sngWidth / 2, optCenter.Y - sngHeight / 2, sngWidth, sngFHeight))

        End If

    End Sub
#End Region

#Region "加载指定样式"
    Private Function ExistsStyle() As Boolean
        ' Returns True when the requested style differs from the applied one, meaning a reload is
        ' needed.
        ExistsStyle = Not (strNodeStyle = strCurStyle)
    End Function

#Region "设置样式"
    Private Sub SetNodeStyle()
        If Not ExistsStyle() Then Exit Sub '不存在样式

        ' An empty style restores the constructor's defaults.
        If String.IsNullOrEmpty(strNodeStyle) Then
            ctnStyle = New Font("宋体", 10)
            cbrFont = Brushes.Blue
            cbrBack = Nothing
            strCurStyle = strNodeStyle
            Exit Sub
        End If

        Dim doc As New Xml.XmlDocument()
        doc.LoadXml(strNodeStyle)

        '设置文字
        Dim fontNode As Xml.XmlElement = doc.SelectSingleNode("root/font")
        ' GetAttribute returns text, and it is converted to Integer implicitly. Any exception here
        ' reaches Draw's Catch with strCurStyle unchanged, so the next Draw tries again.
        Dim fontValue As Integer = fontNode.GetAttribute("font")  '字体
        ' Unknown values leave the current font style as it is. Other values replace the
        ' style rather than adding to it.
        Select Case fontValue
            Case 1
                ' Building a Font from an existing one keeps its family and size and changes only
                ' the style.
                ctnStyle = New Font(ctnStyle, FontStyle.Regular)
            Case 2
                ctnStyle = New Font(ctnStyle, FontStyle.Italic)
            Case 3
                ctnStyle = New Font(ctnStyle, FontStyle.Bold)
            Case 4
                ctnStyle = New Font(ctnStyle, FontStyle.Bold Or FontStyle.Italic)
        End Select
        Dim colorValue As Integer = fontNode.GetAttribute("color") '颜色
        ' 0 is the default colour and gives blue. Otherwise Color.FromArgb takes packed ARGB, and a
        ' value whose top byte is 0 gives a fully transparent colour.
        cbrFont = If(colorValue = 0, Brushes.Blue, New SolidBrush(Color.FromArgb(colorValue)))

        '设置背景
        Dim fillNode As Xml.XmlElement = doc.SelectSingleNode("root/fill")
        Dim bgColor As Integer = fillNode.GetAttribute("bgcolor")
        ' A background brush is always made here, even for 0, which FromArgb turns into a
        ' transparent colour.
        cbrBack = New SolidBrush(Color.FromArgb(bgColor))

        ' Recorded last, so a parse that fails part-way is retried on the next Draw.
        strCurStyle = strNodeStyle
    End Sub
#End Region

#End Region

#Region "根据字体，颜色，背景生成样式xml"
    Public Function MakeStyleXml(ByVal font As Integer, ByVal color As Integer, ByVal bgcolor As Integer) As String
        '不修改style xml
        If font = 1 AndAlso color = 0 AndAlso bgcolor = 0 Then Return ""

        Dim doc As New Xml.XmlDocument()

        Dim rootNode As Xml.XmlElement = doc.CreateElement("root")
        doc.AppendChild(rootNode)

        '设置文字
        Dim fontNode As Xml.XmlElement = doc.CreateElement("font") : rootNode.AppendChild(fontNode)
        '设置背景
        Dim fillNode As Xml.XmlElement = doc.CreateElement("fill") : rootNode.AppendChild(fillNode)

        ' SetAttribute takes strings, so the integers are converted implicitly. The output is a
        ' root element with a font child (font and color attributes) and a fill child (bgcolor).
        fontNode.SetAttribute("font", font)
        fontNode.SetAttribute("color", color)
        fillNode.SetAttribute("bgcolor", bgcolor)

        Return rootNode.OuterXml
    End Function
#End Region

#Region "获取样式(字体，颜色，背景)设定信息"
    ''' <summary>获取样式(字体，颜色，背景)设定信息</summary>
    Private Function GetNodeStyle(ByRef fontValue As Integer, ByRef colorValue As Integer, ByRef bgcolorValue As Integer) As Boolean
        ' A missing node leaves the caller's ByRef values as they were. The function returns False
        ' for an empty style or the default triple, and Xml then omits the style attributes.
        If String.IsNullOrEmpty(strNodeStyle) Then Return False

        Dim doc As New Xml.XmlDocument()
        doc.LoadXml(strNodeStyle)

        '设置文字
        Dim fontNode As Xml.XmlElement = doc.SelectSingleNode("root/font")
        If Not fontNode Is Nothing Then
            fontValue = fontNode.GetAttribute("font")
            colorValue = fontNode.GetAttribute("color")
        End If
        '设置背景
        Dim fillNode As Xml.XmlElement = doc.SelectSingleNode("root/fill")
        If Not fillNode Is Nothing Then
            bgcolorValue = fillNode.GetAttribute("bgcolor")
        End If

        If fontValue = 1 AndAlso colorValue = 0 AndAlso bgcolorValue = 0 Then Return False
        Return True
    End Function
#End Region

#Region "获取矩形坐标"
    ''' <summary>
    ''' In a resize the opposite handle stays fixed. The new centre is the midpoint of the pointer
    ''' and that handle, and the size is their distance minus the text size. For example, with
    ''' LeftUp, lops(4) at (130,120), the pointer at (70,60), text 20x10: centre (100,90), w 40, h
    ''' 50.
    ''' </summary>
    Private Sub GetNewRectangle(ByRef x As Single, ByRef y As Single, ByRef w As Single, ByRef h As Single)
        Dim xt, yt, wt, ht As Single
        ' Without a recorded pointer position the outputs are not touched.
        If coptMouse Is Nothing Then Exit Sub


        xt = coptMouse.X '鼠标当前坐标
        yt = coptMouse.Y
        ' Starting from the current centre and size means Stoped returns them as they are, and
        ' edge directions change only one axis.
        x = optCenter.X : y = optCenter.Y : w = sngWidth : h = sngHeight
        Select Case enMoveDir
            Case CESEnum_MoveDir.Stoped
            Case CESEnum_MoveDir.Center
                x = xt : y = yt
            Case CESEnum_MoveDir.LeftUp
                ' The size is not clamped, so dragging past the fixed handle gives a negative
                ' width or height.
                x = (xt + lops(4).X) / 2 : y = (yt + lops(4).Y) / 2 : wt = lops(4).X - xt - sngFWidth : ht = lops(4).Y - yt - sngFHeight
                w = wt : h = ht
            Case CESEnum_MoveDir.Up
                y = (yt + lops(4).Y) / 2 : ht = lops(4).Y - yt - sngFHeight
                h = ht
            Case CESEnum_MoveDir.RightUp
                x = (xt + lops(6).X) / 2 : y = (yt + lops(6).Y) / 2 : wt = xt - lops(6).X - sngFWidth : ht = lops(6).Y - yt - sngFHeight
                w = wt : h = ht
            Case CESEnum_MoveDir.Right
                x = (xt + lops(7).X) / 2 : wt = xt - lops(7).X - sngFWidth
                w = wt
            Case CESEnum_MoveDir.RightDown
                x = (xt + lops(0).X) / 2 : y = (yt + lops(0).Y) / 2 : wt = xt - lops(0).X - sngFWidth : ht = yt - lops(0).Y - sngFHeight
                w = wt : h = ht
            Case CESEnum_MoveDir.Down
                y = (yt + lops(1).Y) / 2 : ht = yt - lops(1).Y - sngFHeight
                h = ht
            Case CESEnum_MoveDir.LeftDown
                x = (xt + lops(2).X) / 2 : y = (yt + lops(2).Y) / 2 : wt = lops(2).X - xt - sngFWidth : ht = yt - lops(2).Y - sngFHeight
                w = wt : h = ht
            Case CESEnum_MoveDir.Left
                x = (xt + lops(3).X) / 2 : wt = lops(3).X - xt - sngFWidth
                w = wt
        End Select
    End Sub
#End Region

#Region "设置Shape位置"
    ''' <summary>
    ''' The result comes from the pointer position stored by the last SetMouse call. The preview is
    ''' committed, the drag is cleared and the outline is refreshed before the bound lines are
    ''' updated.
    ''' </summary>
    Sub SetShape(x As Single, y As Single)
        Dim xt, yt, wt, ht As Single
        If enMoveDir = CESEnum_MoveDir.Stoped Then Exit Sub
        GetNewRectangle(xt, yt, wt, ht)
        optCenter.SetPoint(xt, yt)
        sngWidth = wt : sngHeight = ht
        enMoveDir = CESEnum_MoveDir.Stoped
        UpdatePoint()

        If llops(0) <> "" Then  '绑定线面量
            Dim i As Integer
            For i = 0 To UBound(llops)
                ' Each bound key is looked up in the parent's Lines collection, so Add must have
                ' set pbox.
                pbox.Lines(llops(i)).UpdatePoint(False)
            Next
        End If

        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
ExitL:
    End Sub
#End Region

#Region "根据线面量位置修改Shape位置"
    Sub SetShapeByOffset()
        ' Finishes a move already applied through SetCenterPoint, and acts only when the direction
        ' is Center.
        If enMoveDir <> CESEnum_MoveDir.Center Then Exit Sub
        Dim xt, yt, wt, ht As Single
        xt = optCenter.X : yt = optCenter.Y : wt = sngWidth : ht = sngHeight
        enMoveDir = CESEnum_MoveDir.Stoped
        UpdatePoint()
        If llops(0) <> "" Then  '绑定线面量
            Dim i As Integer
            For i = 0 To UBound(llops)
                pbox.Lines(llops(i)).UpdatePoint(False)
            Next
        End If
        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
ExitL:
    End Sub
#End Region

#Region "if the line key has values,update the line"
    Sub UpdateLineByKey(Optional ByVal keepPath As Boolean = False)
        If llops(0) <> "" Then  '绑定线面量
            Dim i As Integer
            For i = 0 To UBound(llops)
                ' Passes keepPath on to each bound line. SetShape and SetShapeByOffset always pass
                ' False.
                pbox.Lines(llops(i)).UpdatePoint(keepPath)
            Next
        End If
    End Sub
#End Region

#Region "加入Shape"
    Sub Add(x As Single, y As Single, parent As Object, g As Graphics, Optional w As Single = 0, Optional h As Single = 0)
        Dim i As Integer, sz As New SizeF
        On Error GoTo ErrL
        ' A parent that is not a Uo_BaseGraphic fails the cast, and the error is recorded while
        ' the rest of the setup is skipped.
        pbox = CType(parent, Uo_BaseGraphic)
        sngWidth = w : sngHeight = h
        optCenter = New CPoint
        optCenter.SetPoint(x, y)
        ' All twelve points must exist before SetFWidthHeight calls UpdatePoint.
        For i = 0 To 11
            lops(i) = New CPoint  '产生12个角点，其中8个为轮廓点
        Next
        ReDim llops(0)
        ' The text is measured here, so Text should be set before Add for the first layout to fit
        ' it.
        SetFWidthHeight(g)
ExitL:
        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Sub
#End Region

#Region "移除Shape对象"
    Public Sub Remove()
        Dim i As Integer
        On Error GoTo ErrL

        If llops(0) <> "" Then  '绑定线面量
            For i = 0 To UBound(llops)
                ' Each bound line is told to drop this shape's key before the shape is removed
                ' from the parent by key.
                pbox.Lines(llops(i)).Remove(strKey)
            Next
        End If
        pbox.Shapes.Remove(strKey)
ExitL:
        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Sub
#End Region

#Region "设置Shape文字宽高"
    Sub SetFWidthHeight(g As Graphics)
        ' A local font with the same name hides the style font, so the style never changes the
        ' measurement. The text wraps at twice the body width.
        Dim sz As New SizeF, ctnStyle As New Font("宋体", 10)
        sz = g.MeasureString(strText, ctnStyle, 2 * sngWidth)
        ctnStyle.Dispose()
        sngFWidth = Math.Round(sz.Width, 2) + 1
        sngFHeight = Math.Round(sz.Height, 2) + 1
        UpdatePoint()
    End Sub
#End Region

#Region "刷新12个角点坐标值"
    ''' <summary>Update Shape points</summary>
    Sub UpdatePoint()
        Dim x As Single = 0, y As Single = 0, tmp As Single = 0 'Temp variant
        Dim w As Single = 0, h As Single = 0, tw As Single = 0, th As Single = 0
        On Error GoTo ErrL
        x = optCenter.X : y = optCenter.Y
        w = sngWidth / 2 : h = sngHeight / 2
        tw = sngFWidth / 2 : th = sngFHeight / 2
        'SetPoint的参数是窗体上的像素坐标
        lops(0).SetPoint(x - w - tw, y - h - th) '1点
        lops(1).SetPoint(x, y - h - th)  '2点
        lops(2).SetPoint(x + w + tw, y - h - th) '3点
        lops(3).SetPoint(x + w + tw, y) '4点
        lops(4).SetPoint(x + w + tw, y + h + th) '5点
        lops(5).SetPoint(x, y + h + th) '6点
        lops(6).SetPoint(x - w - tw, y + h + th) '7点
        lops(7).SetPoint(x - w - tw, y) '8点
        'Left these vertex, we should get the 12 vertex
        tmp = 1.413 'sqr(2)
        lops(8).SetPoint(x - (w + tw) / tmp, y - (h + th) / tmp) '9点
        lops(9).SetPoint(x + (w + tw) / tmp, y - (h + th) / tmp) '10点
        lops(10).SetPoint(x + (w + tw) / tmp, y + (h + th) / tmp) '11点
        lops(11).SetPoint(x - (w + tw) / tmp, y + (h + th) / tmp) '12点
ExitL:
        Exit Sub
ErrL:
        intErrNumber = Err.Number : strErrDescription = Err.Description
        Resume ExitL
    End Sub
#End Region
#End Region

#Region "********Public Properties********"
    ''' <summary>General Shape description XML</summary>
    ''' <param name="zoomFactor">Zoom ratio</param>
    ReadOnly Property Xml(Optional ByVal zoomFactor As Single = 1) As String
        Get
            Dim intFont As Integer, intColor As Integer, intBgColor As Integer
            Dim doc As New Xml.XmlDocument()
            On Error GoTo ErrL

            Dim fmt As IFormatProvider = New DftFormat()
            doc.LoadXml("<shape/>")
            Dim rootNode As Xml.XmlElement = doc.DocumentElement
            rootNode.SetAttribute("key", strKey)
            rootNode.SetAttribute("style", intStyle)
            rootNode.SetAttribute("selected", False)
            rootNode.SetAttribute("text", strText)
            rootNode.SetAttribute("imgPath", "")
            ' Position and size are scaled by zoomFactor. The selected and imgPath attributes are
            ' written with fixed values.
            rootNode.SetAttribute("x", (optCenter.X * zoomFactor).ToString(fmt))
            rootNode.SetAttribute("y", (optCenter.Y * zoomFactor).ToString(fmt))
            rootNode.SetAttribute("w", (sngWidth * zoomFactor).ToString(fmt))
            rootNode.SetAttribute("h", (sngHeight * zoomFactor).ToString(fmt))
            rootNode.SetAttribute("lines", Lines)
            rootNode.SetAttribute("textAlign", Me.alignText)
            ' Style attributes are added only when GetNodeStyle finds a non-default style.
            If GetNodeStyle(intFont, intColor, intBgColor) Then
                rootNode.SetAttribute("font", intFont)
                rootNode.SetAttribute("color", intColor)
                rootNode.SetAttribute("bgcolor", intBgColor)
            End If
            rootNode = Nothing
            Xml = doc.OuterXml

ExitL:
            doc = Nothing
            Exit Property
ErrL:
            intErrNumber = Err.Number : strErrDescription = Err.Description
            Resume ExitL
        End Get
    End Property
    ''' <summary>get shape line keys</summary>
    ReadOnly Property Lines() As String
        Get
            ' Gives the bound keys joined by commas, the same format AddLine accepts, or an empty
            ' string when there are none.
            If llops(0) = "" Then Return ""
            Return Join(llops, ",")
        End Get
    End Property
    ''' <summary>内容</summary>
    Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            strText = value
        End Set
    End Property
    ''' <summary>形状</summary>
    Property Style() As Integer
        Get
            Return intStyle
        End Get
        Set(ByVal value As Integer)
            intStyle = value
            ' Styles 3, 4 and 6 force a 10x10 body and refresh the outline at once.
            If intStyle = 3 Or intStyle = 4 Or intStyle = 6 Then
                sngWidth = 10 : sngHeight = 10  '不规则形状宽高硬设，要与Add方法里的宽高一致
                UpdatePoint()
            End If
        End Set
    End Property
    ''' <summary>key属性</summary>
    Property Key() As String
        Get
            Return strKey
        End Get
        Set(ByVal value As String)
            strKey = value
        End Set
    End Property
    ''' <summary>标记</summary>
    Property Checked() As Boolean
        Get
            Return blnChecked
        End Get
        Set(ByVal value As Boolean)
            blnChecked = value
        End Set
    End Property
    ''' <summary>选中</summary>
    Public Property Selected() As Boolean
        Get
            Return blnSelected
        End Get
        Set(ByVal value As Boolean)
            blnSelected = value
        End Set
    End Property
    ''' <summary>Shape状态 If there is a status whether a deviation</summary>
    WriteOnly Property Moved() As Boolean
        Set(ByVal value As Boolean)
            ' Lets a caller clear the handle flag that CheckOnArea sets.
            blnMoved = value
        End Set
    End Property
    ''' <summary>返回Shape中心点x坐标值</summary>
    ReadOnly Property X() As Single
        Get
            Return optCenter.X
        End Get
    End Property
    ''' <summary>返回Shape中心点y坐标值</summary>
    ReadOnly Property Y() As Single
        Get
            Return optCenter.Y
        End Get
    End Property
    ''' <summary>返回宽度 = sngwidth*2 </summary>
    ReadOnly Property Width() As Single
        Get
            Return sngWidth * 2
        End Get
    End Property
    ''' <summary>返回高度 = sngHeight*2 </summary>
    ReadOnly Property Height() As Single
        Get
            Return sngHeight * 2
        End Get
    End Property
    ''' <summary>返回Shape错误编号</summary>
    ReadOnly Property ErrNumber() As Integer
        Get
            Return intErrNumber
        End Get
    End Property
    ''' <summary>返回Shape错误描述</summary>
    ReadOnly Property ErrDescription() As String
        Get
            Return strErrDescription
        End Get
    End Property
    ''' <summary>是否脉轮</summary>
    WriteOnly Property IsWi() As Boolean
        Set(ByVal value As Boolean)
            blnIsWi = value
        End Set
    End Property
    ''' <summary>
    ''' Read by Draw only when IsWi is set: 1 or less is red, 2 is blue, and anything else is black.
    ''' </summary>
    Property WiState() As Integer
        Get
            Return intWiState
        End Get
        Set(ByVal value As Integer)
            intWiState = value
        End Set
    End Property
    ''' <summary>图片文件路径</summary>
    Public Property ImgPath() As String
        Get
            Return strImgPath
        End Get
        Set(ByVal value As String)
            strImgPath = value
        End Set
    End Property
    Public Property TextAlign() As CESEnum_TextAlign
        Get
            Return alignText
        End Get
        Set(ByVal value As CESEnum_TextAlign)
            alignText = value
        End Set
    End Property
    ''' <summary>xml with styles</summary>
    Public Property NodeStyle() As String
        Get
            Return strNodeStyle
        End Get
        Set(ByVal value As String)
            ' A new value takes effect at the next Draw, when it no longer matches strCurStyle.
            strNodeStyle = value
        End Set
    End Property
    ''' <summary>获取移动方向</summary>
    ReadOnly Property State() As CESEnum_MoveDir
        Get
            Return enMoveDir
        End Get
    End Property
#End Region

#Region "********Private Types********"
    ''' <summary>
    ''' Values 1 to 8 go clockwise from the top-left, and each is one greater than the index of its
    ''' handle in lops.
    ''' </summary>
    Public Enum CESEnum_MoveDir
        Stoped = 0  '停止移动
        LeftUp = 1   '左上
        Up = 2 '上
        RightUp = 3 '右上
        Right = 4 '右
        RightDown = 5 '右下
        Down = 6 '下
        LeftDown = 7  '左下
        Left = 8  '左
        Center = 9 '中
        Middle = 10  '中(垂直)
    End Enum
    Private Structure IntPair
        Public First As Integer
        Public Second As Integer
    End Structure
#End Region


End Class
End Namespace
