' Plain holder of a node's id, name, key, value and enabled flag, enabled by default.
Option Compare Text
Namespace ObtaTor
Public Class CurrentNodeBase
    Friend Property Id As Integer
    Friend Property Name As String
    Friend Property Key As String
    Friend Property Value As String
    Friend Property Enabled As Boolean = True

End Class


End Namespace
