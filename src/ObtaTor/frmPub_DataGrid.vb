' Shows a DataTable in a general-purpose grid form that the caller sets up through public setters
' (title, description, data, header names, highlighted headers) before showing it. The search box
' is bound to the grid on Load.
Option Compare Text

Imports ControlLibrary

Namespace ObtaTor
Public Class frmPub_DataGrid
    Public Sub SetHeader(ByVal headerName As String)
        Me.Text = headerName
    End Sub

    Public Sub SetDesc(desc As String)
        lbl_Desc.Visible = True
        lbl_Desc.Text = desc
        ' The grid shrinks by the label's height on every call, so calling this twice shrinks it
        ' twice.
        Grid.Height -= lbl_Desc.Height
    End Sub

    Public Sub SetDataSource(ByVal dt As DataTable, Optional ByVal hiddenCols As String = "")
        Dim Cnt As Integer = 0
        ' A Nothing table leaves the grid unbound, and the label then shows a count of 0.
        If dt IsNot Nothing Then
            Grid.SetDataSource(dt, hiddenCols, "", SortOrder.None, Nothing, True)
            Cnt = dt.Rows.Count
        End If
        CountLabel.Text = DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R70300", "共 @ 条"), Cnt)
        Grid.AutoResizeColumns()
    End Sub

    Public Sub SetColNames(ByVal colNames As String, Optional ByVal splitChar As String = ",")
        If String.IsNullOrEmpty(colNames) Then Exit Sub
        Dim cflist As String() = Split(colNames, splitChar)
        ' Names map to columns by position, and columns with no name are hidden. With "A,B" and
        ' four columns, columns 0 and 1 are renamed and 2 and 3 are hidden. Extra names are
        ' ignored.
        For i As Integer = 0 To Grid.ColumnCount - 1
            If i > UBound(cflist) Then
                Grid.Columns.Item(i).Visible = False
            Else
                Grid.Columns.Item(i).HeaderText = cflist(i)
            End If
        Next
    End Sub

    Public Sub HighlightHeader(ByVal colNames As String, Optional ByVal splitChar As String = ",", Optional ByVal appendstr As String = "")
        Try
            If String.IsNullOrEmpty(colNames) Then Exit Sub
            ' Header visual styles must be turned off, or the custom red ForeColor would not be
            ' drawn.
            Grid.EnableHeadersVisualStyles = False : Dim cflist As String() = Split(colNames, splitChar)
            For Each cf As String In cflist
                ' Columns are looked up by name. An unknown name throws, which ends the loop and
                ' is silently swallowed.
                Grid.Columns.Item(cf).HeaderText += appendstr
                Grid.Columns.Item(cf).HeaderCell.Style.ForeColor = Color.Red
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmPub_DataGrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SearchBox.Grid = Grid
    End Sub

End Class
End Namespace
