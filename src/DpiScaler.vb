' Adapts forms and their controls to the screen DPI and fills their captions with localized text.
' ApplyDpiScaling handles the top-level object: it may rescale a MetroForm font, sets the caption
' from the Tag, may load an icon file, calls DpiHelper.GetDpi and then passes each child control
' to ScaleControls. ScaleControls walks the tree by control type, recursing into containers,
' strips and menus. It replaces Text with LocalizeText of the Tag and, when UseDpiScaling is on,
' rebuilds fonts and row, item and header sizes from DpiScale. Option Compare Text makes the =
' string tests case-insensitive, while CompareOrdinal checks stay exact.
Option Compare Text

Imports DpiHelper = MetroFramework.DpiHelper
Imports ES.Core
Imports System.Runtime.CompilerServices
Imports MetroFramework.Controls

Friend Class DpiScaler
	''' <summary>
	''' The scale settings are copied from DpiHelper when the class is first used. Later changes in
	''' DpiHelper do not reach these fields unless they are reassigned.
	''' </summary>
	Public Shared UseDpiScaling As Boolean = DpiHelper.UseDpi
    Public Shared DpiScale As Single = DpiHelper.Dpi
    Public Shared DpiX As Single = DpiHelper.DpiX	' 相对与96的放大倍数
    Public Shared DpiY As Single = DpiHelper.DpiY	' 相对与96的放大倍数
    ''' <summary>
    ''' Both flags start False, so ApplyDpiScaling leaves top-level form fonts alone until a caller
    ''' turns one on. If both are set, ScaleMetroForms takes precedence.
    ''' </summary>
    Public Shared ScaleMetroForms As Boolean = False
    Public Shared ScaleFormsFallback As Boolean = False

    ''' <summary>
    ''' The private constructor means no instances are created; the class is used only through its
    ''' shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' When isTopLevel is False, the form-level font, caption, icon and GetDpi steps are skipped
    ''' and the method only recurses into target.Controls. Because target is late-bound, with
    ''' isTopLevel True and either scale flag set it must be a MetroForm for the assignment to
    ''' succeed.
    ''' </summary>
    Public Shared Sub ApplyDpiScaling(target As Object, Optional isTopLevel As Boolean = True)
        Dim metroForm As MetroFramework.Forms.MetroForm

        If isTopLevel Then
            If ScaleMetroForms Then
                metroForm = target
                ' For the form named frmDgn_FldStds, the font is first divided by DpiScale while
                ' AutoScaleMode is None, then Font mode is restored, so the multiplication below
                ' brings the size back. At DpiScale 1.5 its 9 pt font goes to 6 pt and back to 9
                ' pt, while other forms go from 9 pt to 13.5 pt.
                If metroForm.Name = "frmDgn_FldStds" Then
                    metroForm.AutoScaleMode = Windows.Forms.AutoScaleMode.None
                    metroForm.Font = New Drawing.Font(metroForm.Font.Name, metroForm.Font.Size / DpiScale, metroForm.Font.Style, Drawing.GraphicsUnit.Point)
                    metroForm.AutoScaleMode = Windows.Forms.AutoScaleMode.Font
                End If

                metroForm.Font = New Drawing.Font(metroForm.Font.Name, metroForm.Font.Size * DpiScale, metroForm.Font.Style, Drawing.GraphicsUnit.Point)
            ElseIf ScaleFormsFallback Then
                Dim fallbackForm As MetroFramework.Forms.MetroForm = target
                ' The fallback path touches only the form named frmDgn_FldStds and ends with the
                ' same divide-then-multiply pair, so that form's font size is unchanged. Every
                ' other form is left as it is.
                If fallbackForm.Name = "frmDgn_FldStds" Then
                    fallbackForm.AutoScaleMode = Windows.Forms.AutoScaleMode.None
                    fallbackForm.Font = New Drawing.Font(fallbackForm.Font.Name, fallbackForm.Font.Size / DpiScale, fallbackForm.Font.Style, Drawing.GraphicsUnit.Point)
                    fallbackForm.AutoScaleMode = Windows.Forms.AutoScaleMode.Font
                    fallbackForm.Font = New Drawing.Font(fallbackForm.Font.Name, fallbackForm.Font.Size * DpiScale, fallbackForm.Font.Style, Drawing.GraphicsUnit.Point)
                End If
            End If
        End If

        ' A non-empty localized Tag becomes the window caption; an empty lookup result keeps the
        ' designer text.
        If isTopLevel AndAlso target.tag IsNot Nothing Then
            Dim text As String = LocalizeText(target.tag.ToString)
            If text <> "" Then
                target.text = text
            End If
        End If

        Try
            ' The outer Try covers an exception while reading the custom setting, and the inner
            ' one covers a failed icon extraction. Either way, a bad formicon.ico in the
            ' application folder leaves the default icon in place without raising.
            If isTopLevel AndAlso ObtaTor.SettingXmlHelper.m_customSetting.customIcon AndAlso My.Computer.FileSystem.FileExists(ObtaTor.SettingXmlHelper.GetAppPath & "\formicon.ico") Then
                Try
                    target.icon = Drawing.Icon.ExtractAssociatedIcon(ObtaTor.SettingXmlHelper.GetAppPath & "\formicon.ico")
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception

        End Try


        If isTopLevel Then
            DpiHelper.GetDpi(target)
        End If

        ' Children go straight to ScaleControls rather than back into this method, so the
        ' form-level steps run only for the object passed in.
        For Each ctrl As Control In target.Controls
            ScaleControls(ctrl)
        Next
    End Sub

#Region "Dpi Decimal Extend"
    ''' <summary>
    ''' Branches match by type in order, so the order matters: TabPage derives from Panel and is
    ''' tested before the panel branch. Types matched by no branch, such as a plain TextBox or
    ''' ComboBox, get no caption and no recursion.
    ''' </summary>
    Friend Shared Sub ScaleControls(target As Object)
        Dim caption = ""
        ' caption stays empty when there is no Tag, and most branches below then keep the existing
        ' Text.
        If Not target.tag Is Nothing Then
            caption = LocalizeText(target.tag.ToString)
        End If
        Dim typeName = target.GetType().Name
        If TypeOf target Is MetroFramework.Controls.MetroTextBox Then
            Dim metroBox As MetroFramework.Controls.MetroTextBox = target
            ' Only medium-size, single-line Metro text boxes are toggled, and Multiline ends False
            ' as it started.
            If metroBox.FontSize = MetroFramework.MetroTextBoxSize.Medium AndAlso Not metroBox.Multiline Then
                metroBox.Multiline = True
                metroBox.Multiline = False
            End If
        End If

        ' Tree和grid 
        If TypeOf (target) Is TreeView OrElse TypeOf (target) Is DataGridView OrElse String.CompareOrdinal(typeName, "MyNewTree") = 0 Then
            ' typeName comes from GetType().Name and is compared case-sensitively, so only a class
            ' named exactly MyGrid gets row and header sizing. Sizes are late-bound and converted
            ' to whole numbers: at DpiScale 1.25, row height 23 becomes 28.75 and is stored as 29,
            ' header height 30 becomes 37.5 and is stored as 38, and the font becomes 15 pixels.
            If UseDpiScaling AndAlso String.CompareOrdinal(typeName, "MyGrid") = 0 Then
                target.RowTemplate.Height = 23 * DpiScale
                target.RowHeadersWidth = target.RowHeadersWidth * DpiScale
                Dim grid As ControlLibrary.MyGrid = target
                grid.Font = New Drawing.Font("Microsoft YaHei", 12 * DpiScale, Style:=Drawing.FontStyle.Regular, Unit:=Drawing.GraphicsUnit.Pixel)
                grid.ColumnHeadersHeight = 30 * DpiScale
            End If

            If UseDpiScaling Then
                Dim tree As ControlLibrary.MyTree = Nothing
                ' A MyNewTree target is a composite. Its inner MyTree1 gets the tree sizing and
                ' its txtSearchNode box gets the same 12-pixel base font, both reached late-bound
                ' by member name.
                If String.CompareOrdinal(typeName, "MyNewTree") = 0 Then
                    tree = target.MyTree1
                    Dim tbx As TextBox = target.txtSearchNode
                    tbx.Font = New Drawing.Font("Microsoft YaHei", 12 * DpiScale, Style:=Drawing.FontStyle.Regular, Unit:=Drawing.GraphicsUnit.Pixel)
                ElseIf TypeOf target Is TreeView Then
                    tree = target
                End If

                If tree IsNot Nothing Then
                    tree.Font = New Drawing.Font("Microsoft YaHei", 12 * DpiScale, Style:=Drawing.FontStyle.Regular, Unit:=Drawing.GraphicsUnit.Pixel)
                    ' Item height is scaled from 23: at DpiScale 1.5 it is 34.5, which is stored
                    ' as 34.
                    tree.ItemHeight = 23 * DpiScale
                End If
            End If

            ' Context menus attached to trees and grids are walked too, so their items get
            ' localized captions.
            If target.ContextMenuStrip IsNot Nothing Then
                ScaleControls(target.ContextMenuStrip)
            End If

        ElseIf TypeOf target Is UserControl Then
            ' A UserControl's context menu and children are walked, but its own Text is not
            ' changed from the Tag.
            If target.ContextMenuStrip IsNot Nothing Then
                ScaleControls(target.ContextMenuStrip)
            End If
            For Each ctrl As Control In target.controls
                ScaleControls(ctrl)
            Next
        ElseIf TypeOf target Is Label OrElse TypeOf target Is Button OrElse TypeOf target Is CheckBox OrElse TypeOf target Is RadioButton OrElse TypeOf target Is ToolStripLabel OrElse TypeOf target Is ToolStripStatusLabel Then
            ' An empty caption leaves the control's Text as designed.
            If caption = "" Then
            Else
                target.Text = caption
            End If
        ElseIf TypeOf target Is MenuStrip OrElse TypeOf target Is ToolStrip OrElse TypeOf target Is ContextMenuStrip OrElse TypeOf target Is StatusStrip Then
            ' Strip containers take no caption of their own; only their items are visited, each
            ' through this method.
            For Each item As ToolStripItem In target.Items
                ScaleControls(item)
            Next
        ElseIf TypeOf target Is ToolStripMenuItem OrElse TypeOf target Is ToolStripDropDownButton OrElse TypeOf target Is ToolStripSplitButton Then
            ' Menu-like items copy the caption into both Text and ToolTipText, then recurse so
            ' that nested submenus are localized at every depth.
            If caption.Length > 0 Then
                target.Text = caption
                target.toolTipText = caption
            End If

            If target.HasDropDownItems Then
                For Each item As ToolStripItem In target.DropDownItems
                    ScaleControls(item)
                Next
            End If
        ElseIf TypeOf target Is TabControl Then
            Dim tabs As TabControl = target
            If UseDpiScaling Then
                ' Only the tab height is scaled and the width is kept: an ItemSize of 80 by 20 at
                ' DpiScale 1.5 becomes 80 by 30.
                tabs.ItemSize = New Size(tabs.ItemSize.Width, tabs.ItemSize.Height * DpiScale)
                tabs.Font = New Drawing.Font("Microsoft YaHei", 12 * DpiScale, Style:=Drawing.FontStyle.Regular, Unit:=Drawing.GraphicsUnit.Pixel)
            End If

            ' Each page re-enters this method and lands in the TabPage branch for its caption and
            ' children.
            For Each page As TabPage In tabs.TabPages
                ScaleControls(page)
            Next
        ElseIf TypeOf target Is TabPage Then
            If caption.Length > 0 Then
                target.Text = caption
                target.toolTipText = caption
            End If
            For Each ctrl As Control In target.controls
                ScaleControls(ctrl)
            Next
        ElseIf TypeOf target Is ToolStripButton Then
            If caption.Length > 0 Then
                target.Text = caption
                target.toolTipText = caption
            End If
        ElseIf TypeOf target Is GroupBox Then

            If UseDpiScaling Then
                Dim gb As GroupBox = target
                ' Group boxes use a 14-pixel base font rather than the 12 used elsewhere.
                gb.Font = New Drawing.Font("Microsoft YaHei", 14 * DpiScale, Style:=Drawing.FontStyle.Regular, Unit:=Drawing.GraphicsUnit.Pixel)
            End If

            If caption.Length > 0 Then
                target.Text = caption
            End If
            For Each ctrl As Control In target.controls
                ScaleControls(ctrl)
            Next
        ElseIf TypeOf target Is TableLayoutPanel OrElse TypeOf target Is FlowLayoutPanel OrElse TypeOf target Is Panel Then
            For Each ctrl As Control In target.controls
                ScaleControls(ctrl)
            Next
        ElseIf TypeOf target Is SplitContainer Then
            ' The children of each panel of the SplitContainer are walked separately.
            For Each ctrl As Control In target.panel1.controls
                ScaleControls(ctrl)
            Next
            For Each ctrl As Control In target.panel2.controls
                ScaleControls(ctrl)
            Next
        ElseIf TypeOf target Is PictureBox Then
            For Each ctrl As Control In target.controls
                ScaleControls(ctrl)
            Next
        ElseIf (TypeOf target Is DateTimePicker OrElse TypeOf target Is NumericUpDown) Then

            If UseDpiScaling Then
                Dim ctrl As Control = target
                ' The font family and unit are kept while the size is scaled and the style is
                ' reset to Regular, so a bold picker becomes regular.
                ctrl.Font = New Drawing.Font(ctrl.Font.Name, ctrl.Font.Size * DpiScale, Style:=Drawing.FontStyle.Regular, Unit:=ctrl.Font.Unit)
            End If
        End If
    End Sub

	''' <summary>
	''' This overload passes an empty default, so an unknown tag yields an empty string and callers
	''' keep their existing text.
	''' </summary>
	Friend Shared Function LocalizeText(text As String) As String
        Return LocalizeText(text, "")
    End Function
	
    ''' <summary>
    ''' This overload returns an empty string for every id, so numeric tags always fall through to
    ''' the resource lookup in the overload below.
    ''' </summary>
    Private Shared Function LocalizeText(id As Integer, Optional defaultText As String = "") As String


        Dim result = ""


        Return result
        
    End Function

    ''' <summary>
    ''' Numeric text is looked up under an R prefix: a Tag of 1000 first tries LocalizeText(1000),
    ''' then the resource R1000. Non-numeric text is used as the resource name unchanged, and empty
    ''' text returns defaultText without any lookup.
    ''' </summary>
    Friend Shared Function LocalizeText(text As String, defaultText As String) As String
        If text = "" Then
            Return defaultText
        End If

        Dim result = ""
        Dim id As Integer
        If IsNumeric(text) Then
            id = CInt(text)

            result = LocalizeText(id)
            text = "R" & text
        End If

        If result = "" Then
            result = ObtaTor.ResourceExternal.LoadResString(text, defaultText)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Each @ in the template is replaced, left to right, by the next value wrapped in brackets, so
    ''' "Open @ in @" with a and b gives "Open [a] in [b]". Extra values are ignored once no @
    ''' remains, and leftover @ signs stay when the values run out.
    ''' </summary>
    Public Shared Function FormatPlaceholders(template As String, ParamArray values As Object()) As String
        Dim result = template
        If IsArray(values) Then
            Dim upper = UBound(values)
            Dim start As Integer = 1
            For index As Integer = 0 To upper
                ' The search continues after the last inserted value, so an "@" inside a value is
                ' left as it is.
                Dim pos = InStr(start, result, "@")
                If pos <= 0 Then
                    Exit For
                End If

                Dim inserted As String = "[" & values(index) & "]"
                result = Mid(result, 1, pos - 1) & inserted & Mid(result, pos + 1)
                ' In the example, the first bracketed value ends at position 8, so the search
                ' resumes at 9 and finds the second @ at 13.
                start = pos + Len(inserted)
            Next
        End If
        Return result
    End Function
#End Region
End Class
