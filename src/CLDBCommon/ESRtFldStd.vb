Namespace CLDBCommon
    ''' <summary>A fill standard attached to a template field (list, tree, auto id, ...), with its fill options.</summary>
    Public Class ESRtFldStd
        Public StdId As Integer
        Public StdType As CESEnum_StdType
        Public StdName As String = ""
        Public No As Integer
        Public AutoIdGen As CesEnum_AutoIdGen
        Public NoBindNoId As Boolean
        Public NewIdBindChg As Boolean
        Public TreeSeparateFill As Boolean
        Public MultiSel As Boolean
        Public OpCond As String = ""
        ''' <summary>The fields an auto id, 2D barcode or OCR part fills.</summary>
        Public BindList As New List(Of ESRtFldStd_BindTo)
        ''' <summary>The signature settings of a signature field.</summary>
        Public FldSign As New ESRtFldSign
        Public StdValRefresh As Boolean
        Public StdMia As Integer
        Public UseTypeOf2dBarcode As CesEnum_UseTypeOf2dBarcode
        Public BarcodeMia As Boolean
        Public BarcodeContainFldName As Boolean
        Public LinkType As CesEnum_2dBarcodeLinkType
        Public LinkRtId As String = ""
        Public LinkRtName As String = ""
        Public DtName As String = ""
        Public StdFilter As String = ""
        Public StdFilterSpec As String = ""
        Public ListGrpSpec As String = ""
        Public FilterNoMatch As Integer
        Public TreeRtnType As Integer
        Public DistinctFromSelf As Integer = 1
        Public CheckDescendant As Integer
        Public AutoPopup As Integer = -1
        Public LimitExpand As Boolean
        Public MergeFill As Boolean
        Public SeparatorChar As String = ""
        Public SortByNode As Boolean
        Public DropdownMode As Boolean
        Public FillDirect As Integer
        Public ListFill As String = ""
    End Class
End Namespace
