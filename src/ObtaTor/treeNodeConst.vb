' Shared tree-node constants; cstSplit separates data-folder condition values.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace ObtaTor
Public Class treeNodeConst
    Public Const cstSplit As String = "*#$%\\@" '条件分割符
    Public Const cstNodeLoading As String = "..."
End Class
End Namespace
