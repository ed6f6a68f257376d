Namespace ObtaTor
    ''' <summary>A call with no arguments and no result, for BeginInvoke.</summary>
    Public Delegate Sub VoidHandler()
End Namespace
