Namespace CLDBCommon
    ''' <summary>A route of a workflow between two tasks (by name), matched to its drawn line by ShapeName.</summary>
    Public Class cWfLink
        Public Property ShapeName As String = ""
        Public Property FromTaskName As String = ""
        Public Property ToTaskName As String = ""
        Public Property LinkDesc As String = ""
        Public Property HasExp As Boolean
        Public Property ExpDesc As String = ""
        Public Property ExpSpec As String = ""
        Public Property JointType As CESEnum_wfJointType
        Public Property JointNum As Integer
        Public Property JointNumType As CESEnum_wfJointNumType
    End Class
End Namespace
