' Holds the {v…} placeholder tokens used in template text and two helpers that turn argument lists
' or a comma-separated string into item collections. BuildNameValueArray packs its arguments into
' a two-row array, and ParseComboItems yields CboItem entries. Neither helper keeps state.
Option Compare Text

Imports ControlLibrary

Module TemplateTokens
    Public Const TmpNameToken = "{vTmpName}"           '报表模板名称Constant
    Public Const DescToken = "{vDesc}"      '任务描述Cnst
    Public Const CreByToken = "{vCreBy}"             '任务创建者Constant
    Public Const UserTodoToken = "{vUserTodo}"           '处理任务用户Constant
    Public Const DlDateToken = "{vDlDate}"                   '截至日期Constant
    Public Const ComByToken = "{vComBy}"                     '任务完成人Constant
    Public Const NextTaskToken = "{vNextTask}"               '下一任务Constant
    Public Const NextUserToken = "{vNextUser}"               '下一用户Constant
    Public Const TaskToken = "{vTask}"                       '任务Constant
    '内置查询行数
    Public Const QryRowCntToken = "{vQryRowCnt}"            '查询行数
    Public Const QryDataDetailToken = "{vQryDataDetail}"     '查询数据明细串
    Function BuildNameValueArray(ByVal bNum_Name As Boolean, ParamArray Ary1() As String) As Object
        Dim Ary2(,) As String
        Dim count As Integer
        Dim i As Integer, d1 As Integer
        Dim s As String
        ' With bNum_Name the arguments are number, text pairs. For example, ("1","A","2","B") has
        ' UBound 3 and count (3+1)/2-1 = 1, so row 0 holds 1 and 2 and row 1 holds A and B.
        ' Without it, each argument's index becomes its number. No arguments gives count -1 and an
        ' array with no columns.
        count = UBound(Ary1)
        If bNum_Name = True Then
            count = (count + 1) / 2 - 1
        End If
        ReDim Ary2(1, count)
        For i = 0 To count
            If bNum_Name Then
                d1 = Ary1(i * 2)
                s = Ary1(i * 2 + 1)
            Else
                d1 = i
                s = Ary1(i)
            End If
            Ary2(0, i) = d1
            Ary2(1, i) = s
        Next
        BuildNameValueArray = Ary2
    End Function

    Public Function ParseComboItems(ByVal s1 As String) As ArrayList
        Dim rtv As New ArrayList
        Dim vSpilits() As String
        Dim i As Integer
        Dim vNameTid As Integer
        Dim vItemText As String
        Dim zD() As String
        ' An empty string returns an empty list rather than one blank item.
        If Len(s1) = 0 Then
            Return rtv
        End If
        vSpilits = Split(s1, ",")
        If Not IsArray(vSpilits) Then
            ReDim vSpilits(0)
            vSpilits(0) = s1
        End If
        Dim AttList(1, UBound(vSpilits)) As String
        For i = 0 To UBound(vSpilits)
            vNameTid = i
            vItemText = vSpilits(i)
            '判读是否带因子;
            zD = Split(vItemText, ":")
            If IsArray(zD) AndAlso UBound(zD) >= 1 Then
                vNameTid = zD(0)
                vItemText = zD(1)
            End If
            rtv.Add(New CboItem(vItemText, CLng(vNameTid)))
        Next
        ParseComboItems = rtv
    End Function

End Module
