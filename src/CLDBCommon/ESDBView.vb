Namespace CLDBCommon
    ''' <summary>
    ''' A view of the database defined in the view editor: simple (tables, joins, filter, fields),
    ''' union (UnionDefine) or direct SQL (SelectStmt). Saving creates it in the database.
    ''' </summary>
    Public Class ESDBView
        Public Id As Integer
        Public Name As String = ""
        Public ClassId As Integer
        Public DefineType As CESEnum_ViewDefineType
        Public BaseTables As String = ""
        Public JoinCond As String = ""
        Public Filter As String = ""
        Public Description As String = ""
        Public SelectStmt As String = ""
        Public Remark As String = ""
        Public AuthDesigners As String = ""
        Public UseIsNull As Boolean
        Public IsDistinct As Boolean
        Public NotAddRcIdRel As Boolean
        Public Fields As New ESDBFields
        Public UnionDefine As New UnionDefine
    End Class
End Namespace
