' Maps members of CESEnum_SysFld to the fixed column-name strings used for those system fields,
' and returns an empty string for any member not listed. Callers get a name by passing an enum
' value instead of spelling out the string.
Option Compare Text

Imports ObtaTor

''' <summary>
''' 得到系统字段
''' </summary>
''' <remarks></remarks>
Module ExcelServerFieldNames
    ''' <summary>
    ''' 得到系统字段
    ''' </summary>
    ''' <param name="sysField"></param>
    ''' <returns></returns>
    Public Function GetExcelServerFieldName(ByVal sysField As ObtaTor.CESEnum_SysFld) As String

        If sysField = CESEnum_SysFld.SysRcId Then

            GetExcelServerFieldName = "ExcelServerRCID"

        ElseIf sysField = CESEnum_SysFld.SysWiId Then

            GetExcelServerFieldName = "ExcelServerWIID"

        ElseIf sysField = CESEnum_SysFld.SysRn Then

            GetExcelServerFieldName = "ExcelServerRN"

        ElseIf sysField = CESEnum_SysFld.SysCn Then

            GetExcelServerFieldName = "ExcelServerCN"

        ElseIf sysField = CESEnum_SysFld.SysRc1 Then

            GetExcelServerFieldName = "ExcelServerRC1"

        ElseIf sysField = CESEnum_SysFld.SysChanged Then

            GetExcelServerFieldName = "ExcelServerCHG"
        ElseIf sysField = CESEnum_SysFld.SysRtId Then

            GetExcelServerFieldName = "ExcelServerRTID"

        Else

            ' Members not matched above end up here, so a caller must treat an empty result as
            ' meaning no name is mapped.
            GetExcelServerFieldName = ""

        End If

    End Function

End Module
