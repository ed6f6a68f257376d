Option Compare Text
Imports QCEGJWEFPDIMUFWIEVVIQPVRJEUGB

Namespace ObtaTor
Public Class frmRun_Date
    ''' <summary>
    ''' Carries the value in both directions: ShowAndReturn loads it before the dialog opens,
    ''' initDtPickerUI parses it, cmdOk_Click rebuilds it, and cmdCancel_Click clears it.
    ''' </summary>
    Private sDateTime As String = ""
    ''' <summary>
    ''' Decides which pickers are visible and whether a picker may be left unchecked. Defaults to
    ''' DateOrTime until ShowAndReturn overwrites it.
    ''' </summary>
    Private timeFormat As CESEnum_TimeFmt = CESEnum_TimeFmt.DateOrTime
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Errors are ignored so that cancel always reaches Close. The result is Cancel with an
        ' empty value.
        On Error Resume Next
        Me.sDateTime = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hooked to the form's own DoubleClick rather than to a picker. Double-clicking the form
    ''' accepts the dialog the same way OK does.
    ''' </summary>
    Private Sub dtPDate_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        Me.cmdOk_Click(Me.cmdOk, New System.EventArgs())
    End Sub

    Private Sub frmRun_Date_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' An exception from initDtPickerUI, such as an unknown timeFormat, is swallowed here.
        ' Loading then stops without the layout being adjusted.
        initDtPickerUI()
    End Sub

    Private Sub initDtPickerUI()
        If Not IsDate(sDateTime) Then
            'reset datetimepiker value for two selector
            Me.dtPDate.Value = Now
            Me.dtPTime.Value = Now
            ' With no valid input in DateOrTime mode, only the date picker stays checked. Pressing
            ' OK then returns a date without a time.
            If Me.timeFormat = CESEnum_TimeFmt.DateOrTime Then
                Me.dtPTime.Checked = False
            End If

        Else
            ' A year before 1900, or the first day of 1900, counts as "no date". The placeholder
            ' "1899-12-30" written by cmdOk_Click lands here on the next open, so the date picker
            ' comes back unchecked.
            If Year(CDate(Me.sDateTime)) < 1900 OrElse ( _
                Year(CDate(Me.sDateTime)) = 1900 AndAlso Month(CDate(Me.sDateTime)) = 1 AndAlso DateAndTime.Day(CDate(Me.sDateTime)) = 1) Then
                Me.dtPDate.Value = Now
                If Me.timeFormat = CESEnum_TimeFmt.DateOrTime Then
                    Me.dtPDate.Checked = False
                End If
            Else
                Me.dtPDate.Value = DateSerial(Year(CDate(Me.sDateTime)), Month(CDate(Me.sDateTime)), DateAndTime.Day(CDate(Me.sDateTime)))
            End If
            ' Only the time of day is kept, placed on today's date, so the picker's date part does
            ' not matter.
            Me.dtPTime.Value = Date.Today.Add(CDate(Me.sDateTime).TimeOfDay)
            '处理有时分秒，但因没填写这一项，而自动取零点的值-_-
            If Me.dtPTime.Value.Hour = 0 AndAlso Me.dtPTime.Value.Minute = 0 AndAlso Me.dtPTime.Value.Second = 0 Then
                Me.dtPTime.Value = Now
                If Me.timeFormat = CESEnum_TimeFmt.DateOrTime Then
                    Me.dtPTime.Checked = False
                End If
            End If
        End If

        Select Case timeFormat
            Case CESEnum_TimeFmt.DateOrTime
                AdjustDateSelectorUI(True, True)
            Case CESEnum_TimeFmt.PureDate
                AdjustDateSelectorUI(True, False)
            Case CESEnum_TimeFmt.PureTime
                AdjustDateSelectorUI(False, True)
            Case CESEnum_TimeFmt.DateTime '老代码里好像没有这种，只有PureDate及PureTime两种
                AdjustDateSelectorUI(True, True)
            Case Else
                Throw New Exception("unKnown timeFormat" & timeFormat)
        End Select
    End Sub

    Private Sub AdjustDateSelectorUI(ByVal showDate As Boolean, ByVal showTime As Boolean)
        Dim dateWidth As Integer = (106 * DpiScaler.DpiScale)
        Dim timeWidth As Integer = (124 * DpiScaler.DpiScale)
        Dim dateCheckWidth As Integer = (91 * DpiScaler.DpiScale)

        ' The width used by a single picker that fills the row. At scale 1 this is 124 + 91 - 9 =
        ' 206.
        Dim dateAllWidth As Integer = timeWidth + dateCheckWidth - 9
        If showDate And showTime Then '显示日期与时间
            Me.dtPDate.Visible = True
            Me.dtPDate.Width = dateWidth
            Me.dtPTime.Visible = True
            Me.dtPTime.Left = timeWidth
            Me.dtPTime.Width = dateCheckWidth
        ElseIf showDate And Not showTime Then '只显示日期
            Me.dtPDate.Visible = True
            Me.dtPDate.Width = dateAllWidth

            Me.dtPTime.Visible = False
            ' The hidden picker is unchecked so cmdOk_Click skips its part. PureDate then returns
            ' only "yyyy-MM-dd".
            Me.dtPTime.Checked = False
        ElseIf showTime And Not showDate Then '只显示时间
            Me.dtPDate.Visible = False
            ' With the date unchecked, PureTime results always start with "1899-12-30" followed by
            ' the time.
            Me.dtPDate.Checked = False

            Me.dtPTime.Visible = True
            Me.dtPTime.Left = 9
            Me.dtPTime.Width = dateAllWidth
        End If
    End Sub

    Private Sub frmRun_Date_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Releasing the mouse capture and sending WM_NCLBUTTONDOWN with HTCAPTION makes
            ' Windows drag the borderless form as if its title bar were held. A right click
            ' cancels instead.
            Dim lngReturnValue As Integer = NativeMethods.ReleaseCapture()
            'Call API function to move form
            Dim l As Integer = NativeMethods.SendMessage(Me.Handle.ToInt32(), NativeMethods.WM_NCLBUTTONDOWN, NativeMethods.HTCAPTION, 0)
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            Me.cmdCancel_Click(Me.cmdCancel, New System.EventArgs())
        End If
    End Sub

    Private Sub Image1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image1.Click
        Me.cmdCancel_Click(Me.cmdCancel, New System.EventArgs())
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        On Error Resume Next
        '要单独处理只填写日期或是只填写时间
        If Me.dtPDate.Checked AndAlso Not IsDBNull(Me.dtPDate.Value) Then
            Me.sDateTime = Format(DateSerial( _
                                        Me.dtPDate.Value.Year, _
                                        Me.dtPDate.Value.Month, _
                                        Me.dtPDate.Value.Day), _
                                        "yyyy-MM-dd")
        Else
            Me.sDateTime = "1899-12-30"
        End If
        If Me.dtPTime.Checked AndAlso Not IsDBNull(Me.dtPTime.Value) Then
            ' The time parts are appended without zero padding. Hour 9, minute 5, second 7 gives "
            ' 9:5:7".
            Me.sDateTime = Me.sDateTime & " " & _
                                Me.dtPTime.Value.Hour & ":" & _
                                Me.dtPTime.Value.Minute & ":" & _
                                Me.dtPTime.Value.Second
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    '外接接口
    'Function Show Dialog
    Public Function ShowAndReturn(ByVal left As Double, ByVal top As Double, ByRef value As String, _
                                  Optional ByVal timeFmt As CESEnum_TimeFmt = CESEnum_TimeFmt.DateOrTime) As System.Windows.Forms.DialogResult
        ' State must be set before ShowDialog, because the Load handler reads both fields.
        sDateTime = value
        timeFormat = timeFmt
        ' A position is only applied when it is positive. Zero or a negative value keeps the
        ' form's default placement.
        If left > 0 Then
            Me.Left = left
        End If
        If top > 0 Then
            Me.Top = top
        End If
        If DpiScaler.UseDpiScaling Then
            ' The width is scaled each time this method is called on the same instance.
            Me.Width = Me.Width * DpiScaler.DpiScale
        End If
        If SessionContext.PropSettings.IsWps Then
            Me.TopMost = True
            ' When the IsWps setting is on, the form stays topmost only until it is first shown.
            ' The handler then clears the flag.
            AddHandler Me.Shown, Sub() Me.TopMost = False
        End If
        Dim rt As DialogResult = Me.ShowDialog()
        If Me.DialogResult = DialogResult.OK Then
            ' The ByRef value changes only on OK. Otherwise the caller's string is left as it was.
            value = sDateTime
        End If
        Return rt
    End Function

    Private Sub frmRun_Date_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Try
            'auto adjust UI for dpi change
            If DpiScaler.UseDpiScaling Then
                ' Under DPI scaling, each paint re-sizes the close image and anchors it and OK to
                ' the right edge.
                Me.Image1.Height = 15 * DpiScaler.DpiScale
                Me.Image1.Width = 15 * DpiScaler.DpiScale
                Me.Image1.Left = Me.Width - Me.Image1.Width
                Me.cmdOk.Left = Me.Width - Me.cmdOk.Width - 20
            End If

            '画成黄色背景，便于观察
            Using gFrm As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(Me.Handle)
                Dim oColor As System.Drawing.Color = System.Drawing.Color.LemonChiffon
                Using bs As New System.Drawing.SolidBrush(oColor)
                    ' The fill starts below the close image and stops 20 pixels short of the
                    ' bottom. This leaves the top strip and the button area unpainted.
                    gFrm.FillRectangle(bs, New Rectangle( _
                            3 _
                            , Me.Image1.Height + 3 _
                            , Me.Width - 6 _
                            , Me.Height - 3 - 20))
                End Using
            End Using
        Catch ex As Exception
            ' Paint errors are reported rather than rethrown, so a failed repaint does not break
            ' the dialog.
            ErrorControl.EchoError(ex, -1, Text, 0)
        End Try
    End Sub

End Class
End Namespace
