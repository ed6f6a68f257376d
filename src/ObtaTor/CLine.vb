' Models a connector between two shapes on a parent canvas. Its route is held as eight tracker
' points, three segment drag handles at segment midpoints, and a snapshot of the route taken when
' a drag starts. Add stores the shape keys, picks connection point ids in initPonit and builds the
' route through UpdatePoint, which chooses an evenly spaced straight line or the orthogonal route
' from UpdateCPoint. CheckOnArea marks which handles lie under the pointer, and SetLine acts on
' those marks to move a segment or reattach an end; StopMoving ends the drag. Draw shows either
' the live route or the snapshot with a dashed preview over it. Public methods with handlers
' record runtime errors in ErrNumber and ErrDescription instead of raising them, and Option
' Compare Text makes the key comparisons here case-insensitive.
Option Compare Text
Imports ObtaTor

Namespace ObtaTor
Public Class CLine
    ''' <summary>
    ''' Key this line is filed under in the parent's Lines collection and in each attached shape's
    ''' line list.
    ''' </summary>
    Dim mKey As String
    Dim mSelected As Boolean
    Dim mChecked As Boolean
    ''' <summary>
    ''' Keys of the start and end shapes in mParent.Shapes. Equal values mean the line loops back
    ''' onto one shape, which changes both registration in SetLine and Remove and the routing in
    ''' UpdateCPoint.
    ''' </summary>
    Dim mStart1 As String
    Dim mEnd1 As String
    ''' <summary>
    ''' Connection point ids passed to GetPoint on each shape. The routing treats 1, 8 and 9 as
    ''' leaving with Y decreasing, 3 with X increasing, 5, 10 and 11 with Y increasing, and 7 with X
    ''' decreasing.
    ''' </summary>
    Dim mStartPId As Integer
    Dim mEndPId As Integer
    ''' <summary>
    ''' Route vertices joined in order by segments: index 0 lies on the start shape and 7 on the end
    ''' shape, 1 and 6 are stubs 10 units out from them, and 2 to 5 are the bend points.
    ''' </summary>
    Dim mTracker(0 To 7) As CPoint
    ''' <summary>
    ''' Drag handles kept at the midpoints of segments 2-3, 3-4 and 4-5, so handle k belongs to the
    ''' segment from tracker k+2 to tracker k+3.
    ''' </summary>
    Dim mMoveTracker(0 To 2) As CPoint
    ''' <summary>
    ''' Owning canvas. Its Shapes collection is read both by key and by 1-based index, and its Lines
    ''' collection by this line's key.
    ''' </summary>
    Dim mParent As Uo_BaseGraphic
    ''' <summary>
    ''' Copy of the route taken when a drag starts. While slot 0 is set and the line is checked or
    ''' shaping, Draw shows this copy solid with the live route dashed over it.
    ''' </summary>
    Dim mOldPointTracker(0 To 7) As CPoint
    ''' <summary>
    ''' Set only through the write-only Shaping property. Like mChecked, it switches Draw to the
    ''' preview rendering when a snapshot exists.
    ''' </summary>
    Dim mShaping As Boolean
    ''' <summary>
    ''' Last trapped runtime error. Every handler overwrites it and nothing here clears it, so a
    ''' value can remain after later calls succeed.
    ''' </summary>
    Dim mErrNumber As Integer
    Dim mErrDescription As String
    ''' <summary>
    ''' Route style: 0 gives a straight line with evenly spaced trackers, and any other value gives
    ''' the orthogonal route from UpdateCPoint.
    ''' </summary>
    Dim mStyle As Integer
    Dim mLineColor As System.Drawing.Color
    Dim mLineWidth As Integer
    Dim mDesc As String
    ''' <summary>
    ''' Start cap selector. Only value 1 builds the diamond cap in Draw; any other value leaves the
    ''' pen's default start.
    ''' </summary>
    Dim mLineCap As CESEnum_LineCap = 0

    ''' <summary>
    ''' Ends a drag. Clearing all eight snapshot slots returns Draw to normal rendering and lets the
    ''' next SetOldPoint take a fresh copy.
    ''' </summary>
    Public Sub StopMoving()
        Dim i As Integer = 0
        Do Until i > 7
            mOldPointTracker(i) = Nothing
            i = i + 1
        Loop

        ' Clearing mChecked also stops SetMouse from taking a new snapshot until the line is
        ' checked again.
        mChecked = False
        mShaping = False
    End Sub

    ''' <summary>
    ''' Copies the current route into mOldPointTracker, at most once per drag.
    ''' </summary>
    Public Sub SetOldPoint()
        Dim i As Integer

        ' A filled slot 0 means this drag already has a snapshot, so later mouse moves keep the
        ' route from the moment the drag began.
        If mOldPointTracker(0) IsNot Nothing Then Exit Sub

        i = 0
        Do Until i > 7
            If mOldPointTracker(i) Is Nothing Then
                ' Slots are created on demand because StopMoving sets them to Nothing.
                mOldPointTracker(i) = New CPoint
            End If
            ' The X and Y of each tracker are copied into a separate CPoint instead of storing the
            ' tracker object itself in the snapshot.
            mOldPointTracker(i).SetPoint(mTracker(i).X, mTracker(i).Y)
            i = i + 1
        Loop
    End Sub

    ''' <summary>
    ''' Sets the cursor for the pointer position. An end handle gets the move cursor, a segment
    ''' handle gets a resize cursor across its segment, and anything else gets the default.
    ''' </summary>
    Public Sub SetMouse(ByVal x As Single, ByVal y As Single, ByVal pb As System.Windows.Forms.PictureBox)
        On Error GoTo ErrorHandler

        ' Or evaluates both tests, so the pointer over either end handle counts. When the line is
        ' checked, reaching an end handle also takes the drag snapshot.
        If mTracker(0).CheckOnArea(x, y) Or mTracker(7).CheckOnArea(x, y) Then
            pb.Cursor = Cursors.SizeAll

            If mChecked Then
                SetOldPoint()
            End If
        Else
            pb.Cursor = Cursors.Default
        End If

        ' Segment handles are tested after the end handles, so a hit here overrides the cursor
        ' chosen above. i walks segments 2-3, 3-4 and 4-5, and i - 2 picks the matching handle.
        Dim i As Integer = 2
        Do Until i > 4
            If mMoveTracker(i - 2).CheckOnArea(x, y) Then
                ' Different X values mean a horizontal segment, which can only move up or down,
                ' hence SizeNS; otherwise SizeWE. Example: trackers 2 at (100,50) and 3 at
                ' (300,50) give SizeNS.
                If mTracker(i).X <> mTracker(i + 1).X Then
                    pb.Cursor = Cursors.SizeNS
                Else
                    pb.Cursor = Cursors.SizeWE
                End If
                Exit Do
            End If

            i = i + 1
        Loop

ExitLable:
        Exit Sub

' Errors, such as calling this before Add has created the trackers, are recorded, and the method
' returns without changing anything further.
ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ExitLable
    End Sub

    ''' <summary>
    ''' Reports whether (x, y) lies near any segment. As a side effect it marks which end handles
    ''' and segment handles are under the point, and SetLine reads those marks.
    ''' </summary>
    Public Function CheckOnArea(ByVal x As Single, ByVal y As Single) As Boolean
        On Error GoTo ErrorHandler

        Dim result As Boolean
        Dim lBmax As Single, lBmin As Single
        Dim lMaxY As Single, lMinY As Single

        ' Margin around each segment's bounding box. Example: a segment from (100,50) to (100,150)
        ' hits for x strictly between 90 and 110 and y strictly between 40 and 160, so (105,80)
        ' hits.
        Dim offset As Integer = 10
        Dim i As Integer

        result = False
        ' UBound is 7, so this tests the seven segments 0-1 through 6-7 and stops at the first
        ' hit.
        For i = 0 To UBound(mTracker) - 1
            ' Minimum and maximum are taken for each axis, so the box is the same whichever end of
            ' the segment comes first.
            lBmin = IIf(mTracker(i).X < mTracker(i + 1).X, mTracker(i).X, mTracker(i + 1).X)
            lBmax = IIf(mTracker(i).X > mTracker(i + 1).X, mTracker(i).X, mTracker(i + 1).X)

            lMinY = IIf(mTracker(i).Y < mTracker(i + 1).Y, mTracker(i).Y, mTracker(i + 1).Y)
            lMaxY = IIf(mTracker(i).Y > mTracker(i + 1).Y, mTracker(i).Y, mTracker(i + 1).Y)

            If x > lBmin - offset And x < lBmax + offset And y > lMinY - offset And y < lMaxY + offset Then
                result = True
                Exit For
            End If
        Next

        ' Handle flags are refreshed even when no segment was hit, so a miss clears marks left by
        ' an earlier test.
        If mTracker(0).CheckOnArea(x, y) Then
            mTracker(0).Checked = True
        Else
            mTracker(0).Checked = False
        End If

        If mTracker(7).CheckOnArea(x, y) Then
            mTracker(7).Checked = True
        Else
            mTracker(7).Checked = False
        End If

        ' All three segment handles are re-marked on every call; more than one can end up checked
        ' if their areas overlap.
        For i = 0 To 2
            If mMoveTracker(i).CheckOnArea(x, y) Then
                mMoveTracker(i).Checked = True
            Else
                mMoveTracker(i).Checked = False
            End If
        Next

ErrorExitLable:
        Return result

ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ErrorExitLable
    End Function

    ''' <summary>
    ''' Applies a drag to whatever CheckOnArea last marked. A checked segment handle takes priority
    ''' and moves its segment. Otherwise a checked end handle is reattached to the first shape whose
    ''' own CheckOnArea hits (x, y), and the pId from that test becomes the new connection id.
    ''' </summary>
    Public Sub SetLine(ByVal x As Single, ByVal y As Single)
        Dim i As Integer
        Dim pId As Integer

        On Error GoTo ErrorHandler

        ' Because of the ElseIf chain, only the lowest-numbered checked segment handle moves, even
        ' if several are marked.
        If mMoveTracker(0).Checked Then
            UpdateMovePoint(x, y, 0)
        ElseIf mMoveTracker(1).Checked Then
            UpdateMovePoint(x, y, 1)
        ElseIf mMoveTracker(2).Checked Then
            UpdateMovePoint(x, y, 2)
        Else
            If mTracker(0).Checked Then
                ' Shapes is walked from 1 to Count, so where shapes overlap, the earliest one in
                ' the collection wins.
                For i = 1 To mParent.Shapes.Count
                    If mParent.Shapes(i).CheckOnArea(x, y, pId) Then
                        ' Each shape lists the line once, and a self-loop is registered only once.
                        ' So the old start is unregistered only when it differs from the end, and
                        ' the new start is registered only when it differs. Example: start A, end
                        ' B; dropping the start on B removes the line from A and adds nothing,
                        ' since B already lists it.
                        If mStart1 <> mEnd1 Then
                            mParent.Shapes(mStart1).RemoveLine(mKey)
                        End If

                        mStart1 = mParent.Shapes(i).Key
                        If mStart1 <> mEnd1 Then
                            mParent.Shapes(mStart1).AddLine(mKey)
                        End If
                        ' The new id is stored before UpdatePoint, which recomputes the whole
                        ' route from the new attachment.
                        mStartPId = pId
                        UpdatePoint()

                        Exit For
                    End If
                Next i
            ElseIf mTracker(7).Checked Then
                ' Mirror of the start-handle case for tracker 7, updating mEnd1 and mEndPId under
                ' the same registration rule.
                For i = 1 To mParent.Shapes.Count
                    If mParent.Shapes(i).CheckOnArea(x, y, pId) Then
                        If mStart1 <> mEnd1 Then
                            mParent.Shapes(mEnd1).RemoveLine(mKey)
                        End If

                        mEnd1 = mParent.Shapes(i).Key
                        If mStart1 <> mEnd1 Then
                            mParent.Shapes(mEnd1).AddLine(mKey)
                        End If
                        mEndPId = pId
                        UpdatePoint()

                        Exit For
                    End If
                Next i
            End If
        End If

ExitLabel:
        Exit Sub

ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ExitLabel
    End Sub

    ''' <summary>
    ''' Moves the segment owned by handle index to follow the pointer, then re-centres all three
    ''' handles. An index outside 0 to 2, such as the -1 used by the routing methods, skips the move
    ''' and only re-centres.
    ''' </summary>
    Public Sub UpdateMovePoint(ByVal x As Single, ByVal y As Single, ByVal index As Integer)
        On Error GoTo ErrorHandler

        Select Case index
            Case 0
                ' A horizontal segment (X values differ) can only shift vertically, so both ends
                ' and its handle take the new y; a vertical segment takes the new x. Example:
                ' trackers 2 (100,50) and 3 (100,150) with x = 140 become (140,50) and (140,150).
                ' A segment whose ends coincide matches neither test and stays where it is.
                If mTracker(2).X <> mTracker(3).X Then
                    mTracker(2).Y = y
                    mTracker(3).Y = y
                    mMoveTracker(0).Y = y
                ElseIf mTracker(2).Y <> mTracker(3).Y Then
                    mTracker(2).X = x
                    mTracker(3).X = x
                    mMoveTracker(0).X = x
                End If
            Case 1
                ' Same rule for handle 1 on segment 3-4. Moving a shared tracker also stretches
                ' the neighbouring segment.
                If mTracker(3).X <> mTracker(4).X Then
                    mTracker(3).Y = y
                    mTracker(4).Y = y
                    mMoveTracker(1).Y = y
                ElseIf mTracker(3).Y <> mTracker(4).Y Then
                    mTracker(3).X = x
                    mTracker(4).X = x
                    mMoveTracker(1).X = x
                End If
            Case 2
                ' Same rule for handle 2 on segment 4-5.
                If mTracker(4).X <> mTracker(5).X Then
                    mTracker(4).Y = y
                    mTracker(5).Y = y
                    mMoveTracker(2).Y = y
                ElseIf mTracker(4).Y <> mTracker(5).Y Then
                    mTracker(4).X = x
                    mTracker(5).X = x
                    mMoveTracker(2).X = x
                End If
        End Select

        ' Handles are rebuilt from the tracker positions. A segment with equal X gets its handle
        ' at the mean Y on that X; any other segment gets it at the mean X on the first point's Y.
        ' Example: trackers 3 (140,150) and 4 (300,150) put handle 1 at (220,150).
        Dim i As Integer = 2
        Do Until i > 4
            If mTracker(i).X = mTracker(i + 1).X Then
                mMoveTracker(i - 2).X = mTracker(i).X
                mMoveTracker(i - 2).Y = (mTracker(i).Y + mTracker(i + 1).Y) / 2
            Else
                mMoveTracker(i - 2).X = (mTracker(i).X + mTracker(i + 1).X) / 2
                mMoveTracker(i - 2).Y = mTracker(i).Y
            End If

            i = i + 1
        Loop

ExitLabel:
        Exit Sub

ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ExitLabel
    End Sub

    ''' <summary>
    ''' Recomputes the route from the current attachment points. Style 0 uses UpdateSolidLine;
    ''' otherwise keepPath chooses between moving only the ends and rebuilding the whole orthogonal
    ''' route. With no handler of its own, an error here goes to the calling method's active
    ''' handler, if there is one.
    ''' </summary>
    Public Sub UpdatePoint(Optional ByVal keepPath As Boolean = False)
        If mStyle = 0 Then
            UpdateSolidLine()
        Else
            If keepPath Then
                UpdateCPointKeepPath()
            Else
                UpdateCPoint()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves only trackers 0 and 7 to the shapes' current connection points and leaves trackers 1
    ''' to 6 where earlier routing or dragging put them. It then re-centres the handles using the
    ''' out-of-range index -1.
    ''' </summary>
    Public Sub UpdateCPointKeepPath()
        mTracker(0).SetPoint(mParent.Shapes(mStart1).GetPoint(mStartPId).X, mParent.Shapes(mStart1).GetPoint(mStartPId).Y)
        mTracker(7).SetPoint(mParent.Shapes(mEnd1).GetPoint(mEndPId).X, mParent.Shapes(mEnd1).GetPoint(mEndPId).Y)
        UpdateMovePoint(0, 0, -1)
    End Sub

    ''' <summary>
    ''' Builds an orthogonal route. Trackers 0 and 7 come from the connection points, trackers 1 and
    ''' 6 step CHK_DIST out from them in each id's direction, and trackers 2 to 5 place the bends
    ''' between the two stubs. The outer branch separates a loop on one shape from a link between
    ''' two shapes; inside each, the start id and then the end id pick the case.
    ''' </summary>
    Public Sub UpdateCPoint()
        On Error GoTo ErrorHandler
        ' Stub length, also used as the clearance when a self-loop is routed around a side of its
        ' shape.
        Dim CHK_DIST As Integer = 10

        mTracker(0).SetPoint(mParent.Shapes(mStart1).GetPoint(mStartPId).X, mParent.Shapes(mStart1).GetPoint(mStartPId).Y)
        mTracker(7).SetPoint(mParent.Shapes(mEnd1).GetPoint(mEndPId).X, mParent.Shapes(mEnd1).GetPoint(mEndPId).Y)

        ' With Option Compare Text, keys differing only in letter case count as the same shape
        ' here.
        If mStart1 = mEnd1 Then
            Select Case mStartPId
                Case 1, 8, 9
                    mTracker(1).SetPoint(mTracker(0).X, mTracker(0).Y - CHK_DIST)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' Both stubs point toward decreasing Y, so the bridge runs at the
                            ' smaller of their Y values to clear both. Example: stubs at Y 40 and
                            ' 60 put trackers 3 and 4 at Y 40.
                            mTracker(3).SetPoint(mTracker(1).X, IIf(mTracker(6).Y > mTracker(1).Y, mTracker(1).Y, mTracker(6).Y))
                            mTracker(4).SetPoint(mTracker(6).X, IIf(mTracker(6).Y > mTracker(1).Y, mTracker(1).Y, mTracker(6).Y))
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' A loop from start id 1 to end id 5 is routed at the X of the shape's
                            ' point 2 plus CHK_DIST, so the vertical run stays clear of that
                            ' point.
                            mTracker(3).SetPoint(mParent.Shapes(mStart1).GetPoint(2).X + CHK_DIST, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(3).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        ' End ids 2, 4 and 6 set nothing in any branch, so trackers 2 to 6 keep
                        ' the positions they had before this call.
                        Case 2, 4, 6

                    End Select

                Case 3
                    mTracker(1).SetPoint(mTracker(0).X + CHK_DIST, mTracker(0).Y)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' Loop from start id 3 to end id 7: the horizontal run sits at the Y
                            ' of the shape's point 4 plus CHK_DIST.
                            mTracker(3).SetPoint(mTracker(1).X, mParent.Shapes(mStart1).GetPoint(4).Y + CHK_DIST)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(3).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 2, 4, 6

                    End Select

                Case 5, 10, 11
                    mTracker(1).SetPoint(mTracker(0).X, mTracker(0).Y + CHK_DIST)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' Loop from start id 5 to end id 1: the vertical run sits at the X of
                            ' the shape's point 0 minus CHK_DIST.
                            mTracker(3).SetPoint(mParent.Shapes(mStart1).GetPoint(0).X - CHK_DIST, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(3).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' Both stubs point toward increasing Y, so the bridge takes the larger
                            ' stub Y.
                            mTracker(3).SetPoint(mTracker(1).X, IIf(mTracker(6).Y < mTracker(1).Y, mTracker(1).Y, mTracker(6).Y))
                            mTracker(4).SetPoint(mTracker(6).X, IIf(mTracker(6).Y < mTracker(1).Y, mTracker(1).Y, mTracker(6).Y))
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 2, 4, 6

                    End Select

                Case 7
                    mTracker(1).SetPoint(mTracker(0).X - CHK_DIST, mTracker(0).Y)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' Loop from start id 7 to end id 3: the horizontal run sits at the Y
                            ' of the shape's point 0 minus CHK_DIST.
                            mTracker(3).SetPoint(mTracker(1).X, mParent.Shapes(mStart1).GetPoint(0).Y - CHK_DIST)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(3).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(3).SetPoint(mTracker(1).X, mTracker(1).Y)
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 2, 4, 6

                    End Select
            End Select

        Else
            Select Case mStartPId
                Case 1, 8, 9
                    mTracker(1).SetPoint(mTracker(0).X, mTracker(0).Y - CHK_DIST)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' Two shapes, both stubs toward decreasing Y: the bridge runs at the
                            ' smaller Y. Example: stub 1 at (100,90) and stub 6 at (300,40) give
                            ' tracker 3 (100,40) and tracker 4 (300,40).
                            If mTracker(1).Y > mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            End If
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            ' Tracker 3 is the corner of an L between the stubs, and the test
                            ' picks which corner. Trackers 4 and 5 collapse onto tracker 6.
                            If mTracker(1).X > mTracker(6).X And mTracker(1).Y > mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).Y < mTracker(6).Y Then
                                ' When the start stub has the smaller Y, the route turns at the
                                ' mean X between the stubs. Example: stubs at (100,40) and
                                ' (300,200) give tracker 3 (200,40) and tracker 4 (200,200).
                                ' Otherwise a single L corner at (stub 6 X, stub 1 Y) is used.
                                mTracker(3).SetPoint((mTracker(1).X + mTracker(6).X) / 2, mTracker(1).Y)
                                mTracker(4).SetPoint(mTracker(3).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            End If
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X < mTracker(6).X And mTracker(1).Y > mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 2, 4, 6

                    End Select

                Case 3
                    mTracker(1).SetPoint(mTracker(0).X + CHK_DIST, mTracker(0).Y)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X < mTracker(6).X And mTracker(1).Y < mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X > mTracker(6).X Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X < mTracker(6).X And mTracker(1).Y > mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X > mTracker(6).X Then
                                ' Start id 3 with end id 7 and tracker 1 to the right of tracker
                                ' 6: the route crosses at the mean Y. Example with the other
                                ' branch: starts (100,100) and (300,200) give stubs (110,100) and
                                ' (290,200); 110 is not greater than 290 and 100 is not greater
                                ' than 200, so tracker 3 becomes (290,100) and tracker 4 is
                                ' (290,200).
                                mTracker(3).SetPoint(mTracker(1).X, (mTracker(1).Y + mTracker(6).Y) / 2)
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(3).Y)
                            Else
                                If mTracker(1).Y > mTracker(6).Y Then
                                    mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                                Else
                                    mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                                End If
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            End If
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 2, 4, 6

                    End Select

                Case 5, 10, 11
                    mTracker(1).SetPoint(mTracker(0).X, mTracker(0).Y + CHK_DIST)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).Y > mTracker(6).Y Then
                                ' With the start stub below the end stub, the vertical run goes at
                                ' the mean X, as in the start id 1, end id 5 case.
                                mTracker(3).SetPoint((mTracker(1).X + mTracker(6).X) / 2, mTracker(1).Y)
                                mTracker(4).SetPoint(mTracker(3).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            End If
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X > mTracker(6).X And mTracker(1).Y < mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).Y < mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X < mTracker(6).X And mTracker(1).Y < mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 2, 4, 6

                    End Select

                Case 7
                    mTracker(1).SetPoint(mTracker(0).X - CHK_DIST, mTracker(0).Y)

                    Select Case mEndPId
                        Case 1, 8, 9
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y - CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X > mTracker(6).X And mTracker(1).Y < mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 3
                            mTracker(6).SetPoint(mTracker(7).X + CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X < mTracker(6).X Then
                                ' Start id 7 with end id 3 and tracker 1 left of tracker 6: the
                                ' route crosses at the mean Y; otherwise an L corner is chosen by
                                ' comparing Y.
                                mTracker(3).SetPoint(mTracker(1).X, (mTracker(1).Y + mTracker(6).Y) / 2)
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(3).Y)
                            Else
                                If mTracker(1).Y > mTracker(6).Y Then
                                    mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                                Else
                                    mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                                End If
                                mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            End If
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 5, 10, 11
                            mTracker(6).SetPoint(mTracker(7).X, mTracker(7).Y + CHK_DIST)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X > mTracker(6).X And mTracker(1).Y > mTracker(6).Y Then
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 7
                            mTracker(6).SetPoint(mTracker(7).X - CHK_DIST, mTracker(7).Y)
                            mTracker(2).SetPoint(mTracker(1).X, mTracker(1).Y)
                            If mTracker(1).X < mTracker(6).X Then
                                mTracker(3).SetPoint(mTracker(1).X, mTracker(6).Y)
                            Else
                                mTracker(3).SetPoint(mTracker(6).X, mTracker(1).Y)
                            End If
                            mTracker(4).SetPoint(mTracker(6).X, mTracker(6).Y)
                            mTracker(5).SetPoint(mTracker(6).X, mTracker(6).Y)
                        Case 2, 4, 6

                    End Select
            End Select
        End If


        ' Handles are re-centred on the new bends. An error jumps past this call, so after a
        ' failure the trackers already set keep their new values and the handles stay where they
        ' were.
        UpdateMovePoint(0, 0, -1) 'Update Move Point
ExitLabel:
        Exit Sub
ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ExitLabel
    End Sub

    ''' <summary>
    ''' Chooses connection ids from where the end shape lies relative to the start shape, comparing
    ''' each shape's point 0 shifted by 15 in X and Y. The larger of the horizontal and vertical
    ''' gaps decides: 3 and 7 or 7 and 3 for a mostly horizontal pair, 1 and 5 or 5 and 1 for a
    ''' mostly vertical one.
    ''' </summary>
    Private Sub initPonit()
        Dim startPoint As Point
        Dim endPoint As Point

        startPoint = New Point(mParent.Shapes(mStart1).GetPoint(0).X + 15, mParent.Shapes(mStart1).GetPoint(0).Y + 15)
        endPoint = New Point(mParent.Shapes(mEnd1).GetPoint(0).X + 15, mParent.Shapes(mEnd1).GetPoint(0).Y + 15)

        ' Example: start point 0 at (0,0) and end point 0 at (200,50) give (15,15) and (215,65). Y
        ' is not smaller, so the second branch applies; 200 > 50 gives ids 3 and 7.
        If endPoint.X > startPoint.X And endPoint.Y < startPoint.Y Then
            If endPoint.X - startPoint.X > startPoint.Y - endPoint.Y Then
                mStartPId = 3
                mEndPId = 7
            Else
                mStartPId = 1
                mEndPId = 5
            End If
        ElseIf endPoint.X >= startPoint.X And endPoint.Y >= startPoint.Y Then
            If endPoint.X - startPoint.X > endPoint.Y - startPoint.Y Then
                mStartPId = 3
                mEndPId = 7
            Else
                mStartPId = 5
                mEndPId = 1
            End If
        ElseIf endPoint.X <= startPoint.X And endPoint.Y >= startPoint.Y Then
            If startPoint.X - endPoint.X > endPoint.Y - startPoint.Y Then
                mStartPId = 7
                mEndPId = 3
            Else
                mStartPId = 5
                mEndPId = 1
            End If
        ElseIf endPoint.X <= startPoint.X And endPoint.Y <= startPoint.Y Then
            If startPoint.X - endPoint.X > startPoint.Y - endPoint.Y Then
                mStartPId = 7
                mEndPId = 3
            Else
                mStartPId = 1
                mEndPId = 5
            End If
        End If
    End Sub

    ''' <summary>
    ''' Straight style: places trackers 1 to 6 at steps of one seventh of the span from tracker 0,
    ''' so handles lie along the drawn line.
    ''' </summary>
    Private Sub UpdateSolidLine()
        mTracker(0).SetPoint(mParent.Shapes(mStart1).GetPoint(mStartPId).X, mParent.Shapes(mStart1).GetPoint(mStartPId).Y)
        mTracker(7).SetPoint(mParent.Shapes(mEnd1).GetPoint(mEndPId).X, mParent.Shapes(mEnd1).GetPoint(mEndPId).Y)


        Dim addDirect As Boolean
        Dim addDirectY As Boolean
        Dim iStep As Integer

        If mTracker(7).X > mTracker(0).X Then
            addDirect = True
            ' The division gives a Double that is rounded into the Integer step. Example: tracker
            ' 0 at (0,0) and tracker 7 at (70,140) give steps 10 and 20, so trackers 1 to 6 run
            ' from (10,20) to (60,120).
            iStep = (mTracker(7).X - mTracker(0).X) / 7
        Else
            addDirect = False
            iStep = (mTracker(0).X - mTracker(7).X) / 7
        End If

        Dim addDirectYStep As Integer
        If mTracker(7).Y > mTracker(0).Y Then
            addDirectY = True
            addDirectYStep = (mTracker(7).Y - mTracker(0).Y) / 7
        Else
            addDirectY = False
            addDirectYStep = (mTracker(0).Y - mTracker(7).Y) / 7
        End If

        Dim i As Integer
        Dim CX As Integer
        Dim CY As Integer
        ' Each point is built from the one before, so rounding adds up. A span of 75 rounds the
        ' step to 11 and puts tracker 6 at 66, against about 64 for an exact seventh.
        For i = 1 To 6

            If addDirect Then
                CX = mTracker(i - 1).X + iStep
            Else
                CX = mTracker(i - 1).X - iStep
            End If

            If addDirectY Then
                CY = mTracker(i - 1).Y + addDirectYStep
            Else
                CY = mTracker(i - 1).Y - addDirectYStep
            End If
            mTracker(i).SetPoint(CX, CY)
        Next
    End Sub

    ''' <summary>
    ''' Initialises the line: stores the parent and both shape keys, creates fresh trackers and
    ''' handles, picks connection ids and builds the first route. It does not add the line to either
    ''' shape's line list or to parent.Lines.
    ''' </summary>
    Public Sub Add(ByVal startKey As String, ByVal endKey As String, ByVal parent As Object)

        On Error GoTo ErrorHandler

        ' parent is typed Object and converted on assignment, so an argument of another type fails
        ' here, and the error is trapped.
        mParent = parent

        mStart1 = startKey
        mEnd1 = endKey

        Dim i As Integer

        ' The trackers must exist before initPonit and UpdatePoint write into them. Calling Add
        ' again replaces them all, discarding dragged segment positions.
        For i = 0 To 7
            mTracker(i) = New CPoint
        Next

        For i = 0 To 2
            mMoveTracker(i) = New CPoint
        Next

        ' initPonit overwrites any ids that were set before Add.
        initPonit()

        UpdatePoint()

ExitLabel:
        Exit Sub

ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ExitLabel
    End Sub

    ''' <summary>
    ''' Drops the line from parent.Lines and from each attached shape's line list, leaving out the
    ''' shape whose key equals indexKey. A self-loop is unregistered once, matching how SetLine
    ''' registers it.
    ''' </summary>
    Public Sub Remove(Optional ByVal indexKey As String = "")
        On Error GoTo ErrorHandler

        ' If this call fails, the handler skips the shape updates that follow.
        mParent.Lines.Remove(mKey)

        If mStart1 <> mEnd1 Then
            If indexKey <> mStart1 Then
                mParent.Shapes(mStart1).RemoveLine(mKey)
            End If
            If indexKey <> mEnd1 Then
                mParent.Shapes(mEnd1).RemoveLine(mKey)
            End If
        Else
            If indexKey <> mStart1 Then
                mParent.Shapes(mStart1).RemoveLine(mKey)
            End If
        End If

ExitLabel:
        Exit Sub
ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ExitLabel
    End Sub

    ''' <summary>
    ''' Renders the line. When a snapshot exists and the line is checked or shaping, the old route
    ''' is drawn solid with the live route dashed over it as a preview. Otherwise the live route is
    ''' drawn in its style, with handles when selected, followed by the description.
    ''' </summary>
    Public Sub Draw(ByVal g As System.Drawing.Graphics)

        Dim j As Integer
        ' A 4 by 4 arrow cap, later put on the final segment so that tracker 7 is the head.
        Dim myarrow As Drawing2D.AdjustableArrowCap = New Drawing2D.AdjustableArrowCap(4, 4)
        Dim lc As Object = Nothing

        Dim gp As System.Drawing.Drawing2D.GraphicsPath
        gp = New System.Drawing.Drawing2D.GraphicsPath
        ' For cap 1, four segments around the origin form a closed diamond path, used as the
        ' stroke cap at the start of the first segment. For any other value lc stays Nothing.
        Select Case Me.LineCap
            Case 1
                '▼▲◄◆
                gp.AddLine(0, 0, -4, -2)
                gp.AddLine(-4, -2, 0, -4)
                gp.AddLine(0, -4, 4, -2)
                gp.AddLine(4, -2, 0, 0)
                lc = New Drawing2D.CustomLineCap(Nothing, gp, Drawing2D.LineCap.DiamondAnchor, 4)
        End Select


        ' The handler is switched on only here, so an exception while building the cap path goes
        ' to the caller instead.
        On Error GoTo ErrorHandler
        ' A blank, zero-named or empty colour is replaced by black, and the stored colour changes
        ' too, so Xml writes black afterwards.
        If mLineColor.Name = "" Or mLineColor.Name = "0" Or mLineColor = System.Drawing.Color.Empty Then
            mLineColor = System.Drawing.Color.Black
        End If

        Dim linePen As System.Drawing.Pen = New System.Drawing.Pen(mLineColor, mLineWidth)
        ' A second pen carries the start cap, so only the first segment gets it, while linePen may
        ' later get the arrow end cap.
        Dim linePenSnd As System.Drawing.Pen = New System.Drawing.Pen(mLineColor, mLineWidth)
        If Not lc Is Nothing Then
            linePenSnd.CustomStartCap = lc
        End If

        ' The preview is shown only while a snapshot exists; checked or shaping alone is not
        ' enough.
        If (mChecked And Not mOldPointTracker(0) Is Nothing) Or (mShaping And Not mOldPointTracker(0) Is Nothing) Then
            ' The old route is drawn solid, with its points as handles when selected.
            For j = 0 To UBound(mOldPointTracker) - 1
                g.DrawLine(linePen, mOldPointTracker(j).X, mOldPointTracker(j).Y, mOldPointTracker(j + 1).X, mOldPointTracker(j + 1).Y)

                If Selected Then
                    mOldPointTracker(j).Draw(g)
                    mOldPointTracker(j + 1).Draw(g)
                End If

            Next
            ' The dash style is set after the old route is drawn, so only the live preview is
            ' dashed. The arrow goes on just before the last segment, j = 6.
            linePen.DashStyle = Drawing2D.DashStyle.Dash
            For j = 0 To UBound(mTracker) - 1

                If j = UBound(mTracker) - 1 Then
                    linePen.CustomEndCap = myarrow
                    g.DrawLine(linePen, mTracker(j).X, mTracker(j).Y, mTracker(j + 1).X, mTracker(j + 1).Y)
                ElseIf j = 0 Then
                    g.DrawLine(linePenSnd, mTracker(j).X, mTracker(j).Y, mTracker(j + 1).X, mTracker(j + 1).Y)
                Else
                    g.DrawLine(linePen, mTracker(j).X, mTracker(j).Y, mTracker(j + 1).X, mTracker(j + 1).Y)
                End If


            Next
        Else
            linePen.CustomEndCap = myarrow


            ' Straight style draws one line from tracker 0 to 7, with both caps on a single pen.
            ' Only trackers 0, 3 and 7 are drawn as handles.
            If mStyle = 0 Then
                If Not lc Is Nothing Then
                    linePen.CustomStartCap = lc
                End If
                g.DrawLine(linePen, mTracker(0).X, mTracker(0).Y, mTracker(7).X, mTracker(7).Y)


                If Selected Then
                    mTracker(0).Draw(g)
                    mTracker(3).Draw(g)
                    mTracker(7).Draw(g)
                End If
            Else
                ' Segment 6-7 takes the arrow pen, segment 0-1 the start-cap pen, and the middle
                ' segments a plain pen of the same colour and width.
                For j = 0 To UBound(mTracker) - 1
                    If j = 6 Then
                        g.DrawLine(linePen, mTracker(j).X, mTracker(j).Y, mTracker(j + 1).X, mTracker(j + 1).Y)
                    ElseIf j = 0 Then
                        g.DrawLine(linePenSnd, mTracker(j).X, mTracker(j).Y, mTracker(j + 1).X, mTracker(j + 1).Y)
                    Else
                        g.DrawLine(New System.Drawing.Pen(mLineColor, mLineWidth), mTracker(j).X, mTracker(j).Y, mTracker(j + 1).X, mTracker(j + 1).Y)
                    End If

                    If Selected Then
                        mTracker(j).Draw(g)
                        mTracker(j + 1).Draw(g)
                    End If
                Next

                ' The segment drag handles are shown only in the orthogonal style.
                For j = 0 To 2
                    If Selected Then
                        mMoveTracker(j).Draw(g)
                    End If
                Next
            End If
            ' The description is drawn only in the normal rendering, not during the preview.
            DrawDesc(g)
        End If

ExitLabel:
        ' g is passed ByVal, so clearing it affects only this method's copy and not the caller's
        ' Graphics.
        g = Nothing
        myarrow = Nothing
        Exit Sub

ErrorHandler:
        mErrNumber = Err.Number
        mErrDescription = Err.Description
        Resume ExitLabel
    End Sub
    ''' <summary>
    ''' Draws the description in blue. For the straight style it is centred on the line; otherwise
    ''' it goes by the longest segment, above it when that segment is horizontal and beside it when
    ''' vertical.
    ''' </summary>
    Private Sub DrawDesc(g As System.Drawing.Graphics)
        If mDesc = "" Then Exit Sub
        Dim isHeng As Boolean
        Dim i As Integer
        Dim bigLen As Integer
        Dim sharefont As Font
        Dim p1 As CPoint = Nothing
        Dim p2 As CPoint = Nothing
        Dim w As Integer
        bigLen = 0
        isHeng = False

        Dim s As String
        If String.IsNullOrEmpty(mDesc) Then
            s = ""
        Else
            ' &lt; and &gt; are turned back into < and > for display. Xml writes mDesc as stored.
            s = mDesc.Replace("&lt;", "<").Replace("&gt;", ">")
        End If

        If mStyle = 0 Then
            p1 = mTracker(0)
            p2 = mTracker(7)
        Else
            ' Length is measured along one axis. Equal X values mean a vertical segment, so the Y
            ' gap counts; otherwise the X gap counts. The strict < keeps the first of equally long
            ' segments.
            For i = 1 To UBound(mTracker)
                If mTracker(i).X = mTracker(i - 1).X Then
                    If bigLen < Math.Abs(mTracker(i).Y - mTracker(i - 1).Y) Then
                        bigLen = Math.Abs(mTracker(i).Y - mTracker(i - 1).Y)
                        p1 = mTracker(i - 1)
                        p2 = mTracker(i)
                    End If
                Else
                    If bigLen < Math.Abs(mTracker(i).X - mTracker(i - 1).X) Then
                        bigLen = Math.Abs(mTracker(i).X - mTracker(i - 1).X)
                        p1 = mTracker(i - 1)
                        p2 = mTracker(i)
                    End If
                End If
            Next i
        End If


        ' If every segment has zero length, no segment is chosen and nothing is drawn.
        If p1 Is Nothing Then Exit Sub
        If p2 Is Nothing Then Exit Sub
        If p1.Y = p2.Y Then
            isHeng = True
        End If

        sharefont = New System.Drawing.Font("宋体", 10)
        Dim siz As New SizeF

        Dim pD As New CPoint
        ' Wrap width: the X span for a straight or horizontal placement, and 14 for a vertical
        ' segment, which wraps the text into a narrow column.
        If mStyle = 0 Then  '直线
            w = Math.Abs(p1.X - p2.X)
        Else
            If isHeng Then
                w = Math.Abs(p1.X - p2.X)
            Else
                w = 14
            End If

        End If

        ' A floor of 14 keeps the layout width positive. MeasureString wraps the text to w and
        ' returns the box it needs.
        w = IIf(w < 14, 14, w)
        siz = g.MeasureString(s, sharefont, w)

        Dim wi As Single
        Dim hi As Single
        wi = Math.Round(siz.Width, 2) + 1
        hi = Math.Round(siz.Height, 2) + 1
        If mStyle = 0 Then
            Dim x As Integer
            Dim y As Integer
            ' Midpoint of the line. Example: p1 (0,0) and p2 (100,40) give (50,20). The text box
            ' is centred there, and moved 8 further up when the line is horizontal, to clear the
            ' stroke.
            x = p1.X - Math.Round((p1.X - p2.X) / 2)
            y = p1.Y - Math.Round((p1.Y - p2.Y) / 2)
            pD.X = x - wi / 2
            pD.Y = y - hi / 2
            If isHeng Then
                pD.Y = pD.Y - 8
            End If
        Else

            If isHeng Then
                If p1.X < p2.X Then
                    ' The box is centred along the horizontal segment from its left end, with its
                    ' bottom edge on the segment. Example: p1 (200,100), p2 (100,100), wi 40 and
                    ' hi 14 give pD (130,86).
                    pD.X = p1.X + (Math.Abs(p1.X - p2.X) - wi) / 2
                    pD.Y = p1.Y - hi
                Else
                    pD.X = p2.X + (Math.Abs(p1.X - p2.X) - wi) / 2
                    pD.Y = p2.Y - hi
                End If

            Else
                ' For a vertical segment, the box is offset right of it by its own width and
                ' centred along the span from the upper end.
                If p1.Y < p2.Y Then
                    pD.X = p1.X + wi
                    pD.Y = p1.Y + (Math.Abs(p1.Y - p2.Y) - hi) / 2

                Else
                    pD.X = p2.X + wi
                    pD.Y = +p2.Y + (Math.Abs(p1.Y - p2.Y) - hi) / 2
                End If
            End If
        End If
        ' Rectangle takes Integer arguments, so the Single position and size are converted when
        ' the box is built.
        g.DrawString(s, sharefont, System.Drawing.Brushes.Blue, New Rectangle(pD.X, pD.Y, wi, hi))
    End Sub
#Region "Propert"
    ''' <summary>
    ''' Writes the line as one self-closing line element with single-quoted attributes. Only the
    ''' handle positions are scaled by zoomFactor; keys, ids, style, width and colour are written as
    ''' stored.
    ''' </summary>
    Public ReadOnly Property Xml(Optional ByVal zoomFactor As Single = 1) As String
        Get
            Dim FormatProvider As System.IFormatProvider = New DftFormat

            Dim movePointStr As String
            ' Six comma-separated values: X then Y for handles 0, 1 and 2, each multiplied by
            ' zoomFactor and formatted through DftFormat. Example: zoom 2 with handle 0 at
            ' (100,50) begins with the values 200 and 100.
            movePointStr = CStr(CSng(mMoveTracker(0).X * zoomFactor).ToString(FormatProvider)) & "," & CStr(CSng(mMoveTracker(0).Y * zoomFactor).ToString(FormatProvider)) & "," & _
                                 CSng(mMoveTracker(1).X * zoomFactor).ToString(FormatProvider) & "," & CSng(mMoveTracker(1).Y * zoomFactor).ToString(FormatProvider) & "," & _
                                 CStr(CSng(mMoveTracker(2).X * zoomFactor).ToString(FormatProvider)) & "," & CStr(CSng(mMoveTracker(2).Y * zoomFactor).ToString(FormatProvider))

            Dim xmlSelect As String
            xmlSelect = "<line key='" & mKey & "'"
            ' selected is written as False whatever mSelected holds.
            xmlSelect = xmlSelect + " selected='" & CStr(False) & "'"
            xmlSelect = xmlSelect + " startKey='" & mStart1 & "'"
            xmlSelect = xmlSelect + " endKey='" & mEnd1 & "'"
            xmlSelect = xmlSelect + " startPId='" & mStartPId & "'"
            xmlSelect = xmlSelect + " endPId='" & mEndPId & "'"
            xmlSelect = xmlSelect + " movePoint='" & movePointStr & "'"
            xmlSelect = xmlSelect + " style='" & mStyle & "'"
            ' SecurityElement.Escape replaces <, >, &, the double quote and the apostrophe with
            ' entities, so the text cannot close the single-quoted attribute.
            xmlSelect = xmlSelect + " desc='" & System.Security.SecurityElement.Escape(mDesc) & "'"
            xmlSelect = xmlSelect + " lineCap='" & Me.LineCap & "'"
            xmlSelect = xmlSelect + " lWidth='" & mLineWidth & "'"
            ' The colour is written as the signed integer from ToArgb.
            xmlSelect = xmlSelect + " lColor='" & mLineColor.ToArgb & "'/>"
            Xml = xmlSelect

        End Get
    End Property
    ''' <summary>
    ''' Setting either id rebuilds the full route, so the keys and Style should already be in place.
    ''' The setter has no handler, so a lookup failure reaches the caller.
    ''' </summary>
    Public Property EndPId() As Integer
        Get
            Return mEndPId
        End Get
        Set(ByVal Value As Integer)
            mEndPId = Value
            UpdatePoint(False)
        End Set
    End Property

    ''' <summary>
    ''' Same as EndPId: the new start id takes effect by rebuilding the full route right away.
    ''' </summary>
    Public Property StartPId() As Integer
        Get
            StartPId = mStartPId
        End Get
        Set(ByVal Value As Integer)
            mStartPId = Value
            UpdatePoint(False)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the id setters, changing a key neither rebuilds the route nor updates any shape's
    ''' line list. SetLine does both when it reattaches an end.
    ''' </summary>
    Public Property EndKey() As String
        Get
            Return mEnd1
        End Get
        Set(ByVal Value As String)
            mEnd1 = Value
        End Set
    End Property

    Public Property StartKey() As String
        Get
            Return mStart1
        End Get
        Set(ByVal Value As String)
            mStart1 = Value
        End Set
    End Property

    ''' <summary>
    ''' SetMouse reads this to decide whether to take a snapshot, and Draw reads it to show the
    ''' preview. StopMoving clears it.
    ''' </summary>
    Public Property Checked() As Boolean
        Get
            Return mChecked
        End Get
        Set(ByVal Value As Boolean)
            mChecked = Value
        End Set
    End Property

    ''' <summary>
    ''' Controls whether handles are drawn. Xml ignores it and always writes False.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Selected = mSelected
        End Get
        Set(ByVal Value As Boolean)
            mSelected = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only flag with the same preview effect in Draw as Checked; StopMoving also clears it.
    ''' </summary>
    Public WriteOnly Property Shaping() As Boolean
        Set(ByVal Value As Boolean)
            mShaping = Value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return mKey
        End Get
        Set(ByVal Value As String)
            mKey = Value
        End Set
    End Property

    ''' <summary>
    ''' Error number from the most recent trapped failure.
    ''' </summary>
    Public ReadOnly Property ErrNumber() As Integer
        Get
            ErrNumber = mErrNumber
        End Get
    End Property

    Public ReadOnly Property ErrDescription() As String
        Get
            ErrDescription = mErrDescription
        End Get
    End Property

    ''' <summary>
    ''' Changing the style does not move any tracker; the route changes the next time UpdatePoint
    ''' runs.
    ''' </summary>
    Public Property Style() As Integer
        Get
            Style = mStyle
        End Get
        Set(ByVal Value As Integer)
            mStyle = Value
        End Set
    End Property

    Public Property LineColor() As System.Drawing.Color
        Get
            Return mLineColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            mLineColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Width used for every Pen in Draw, and written by Xml as lWidth.
    ''' </summary>
    Public WriteOnly Property LineWidth() As Integer
        Set(ByVal Value As Integer)
            mLineWidth = Value
        End Set
    End Property
    ''' <summary>
    ''' The raw text is kept here; escaping happens only in Xml, and DrawDesc turns entities back
    ''' only for display.
    ''' </summary>
    Public Property Desc() As String
        Get
            Return mDesc
        End Get
        Set(ByVal Value As String)
            mDesc = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by Draw to choose the start cap and written by Xml as lineCap.
    ''' </summary>
    Public Property LineCap() As CESEnum_LineCap
        Get
            Return mLineCap
        End Get
        Set(ByVal value As CESEnum_LineCap)
            mLineCap = value
        End Set
    End Property
#End Region

End Class
End Namespace
