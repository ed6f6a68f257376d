Namespace CLDBCommon
    ''' <summary>A task (node) of a workflow, matched to its drawn shape by ShapeName.</summary>
    Public Class cWfTask
        Public Property TId As Integer
        Public Property PId As Integer
        Public Property RtId As String = ""
        Public Property TName As String = ""
        Public Property ShapeName As String = ""
        Public Property TType As CESEnum_wfTaskType
        Public Property TDesc As String = ""
        Public Property Flag As CESEnum_wftaskCoManner
        Public Property ReturnType As CESEnum_wfTaskReturnType
        Public Property IfReadOnly As Boolean
        Public Property IfJointData As Boolean
        Public Property IfDel As Boolean
        ''' <summary>Transfer task: the workflow, template and task it starts.</summary>
        Public Property PIdNew As Integer
        Public Property RtIdNew As String = ""
        Public Property TIdNew As Integer
        Public Property SaveCaption As String = ""
        Public Property SavePrompt As String = ""
        Public Property QuickOpen As Boolean
        Public Property CommitByData As Boolean
        Public Property CommitByDataExecRuleQry As Boolean
        Public Property LogoutAfterCommit As Boolean
        Public Property SaveRetData As Boolean
        Public Property BackData As Boolean
        Public Property NoTempSave As Boolean
        Public Property PrtEnabled As Boolean
        Public Property PrtReadEnabled As Boolean
        Public Property PrintTimes As Integer
        Public Property CanBatchDealWi As Boolean
        Public Property SubmitByMail As Boolean
        Public Property OtherVisible As Boolean
        Public Property TodoUserCanDel As Boolean
        Public Property SenderIsSelfAutoCommit As Boolean
        Public Property Flds As New WorkflowFields
        Public Property Auth As New cWftAuth
        Public Property DLType As New CESType_wftDeadLine
        Public Property DataTrans As New cWftDataTrans
        Public Property Rules As New cWftRules
        Public Property JointConds As New cWftJointConds
        Public Property Notices As New cWftNotices

        ''' <summary>True when the task may send the form back (its ReturnType is set).</summary>
        Public ReadOnly Property CanReturn As Boolean
            Get
                Return ReturnType <> CESEnum_wfTaskReturnType.WithoutReturnProcess
            End Get
        End Property
    End Class
End Namespace
