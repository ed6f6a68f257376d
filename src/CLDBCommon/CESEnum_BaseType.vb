Namespace CLDBCommon
    ''' <summary>
    ''' Base type of a field or a data domain. The files write it under many names; names of one
    ''' kind share one value.
    ''' </summary>
    Public Enum CESEnum_BaseType
        UnknownType = 0
        其他 = 0
        cplSTRING = 1
        [String] = 1
        esString = 1
        ntString = 1
        SbtString = 1
        esbtText = 1
        Text = 1
        TextBox = 1
        Name = 1
        DataBox = 1
        cplNUMBER = 2
        Number = 2
        [Decimal] = 2
        [Double] = 2
        esSingle = 2
        ntFloat = 2
        SbtNumber = 2
        esbtNumber = 2
        FixedNumber = 2
        ESL = 2
        Base_Integer = 2
        Int16 = 2
        Int32 = 2
        Int64 = 2
        Int_ = 2
        esInteger = 2
        ntInteger = 2
        NonNegativeInteger = 2
        cplDATE = 3
        [Date] = 3
        Date_ = 3
        FillDate = 3
        CS_DATETIME = 3
        esDatetime = 4
        DateTime = 4
        FillDateTime = 4
        esbtDateTime = 4
        Time = 4
        TimePtr = 4
        cplIMG = 5
        Image = 5
        ImgPtr = 5
        esBaseTypePic = 5
        cplFILE = 6
        FileItem = 6
        cplBINARY = 7
        NonTextType = 7
        cplStringBlock = 8
        TextArea = 8
        SbtMemo = 8
        esbtLongText = 8
        Bool = 9
        SbtBool = 9
        esBaseTypeLink = 10
        esBaseTypeAuto = 11
        EnumeResolve = 12
        ntEnum = 12
        ENT = 12
        ESTDataType = 12
        StdClassA = 12
        CESEnum_BaseType_RTable = 13
    End Enum
End Namespace
