Namespace ClESRule
    ''' <summary>
    ''' Data type of an expression: asked of the editor (the type required) and given back by
    ''' Verify, numbered as CESEnum_BaseType. Names written differently share one value.
    ''' </summary>
    Public Enum Enum_ExpDataType
        esDTUnknown = 0
        None = 0
        esText = 1
        esTextType = 1
        SmallText = 1
        g_ciExp_Text = 1
        Number = 2
        [Date] = 3
        Bool = 9
        BOOL_EXPR = 9
        BooleanType = 9
        EX_BOOLEAN = 9
        Logical = 9
        Rule = 9
        Exp_Bind = 9
        LcObj_FldLinkTo = 9
        CESEnum_ExpDataType_Local = 9
        Any = 5
        Para = 5
        [Object] = 6
        CESEnum_ExpDataType_Remote = 6
    End Enum
End Namespace
