Namespace CLDBCommon
    ''' <summary>
    ''' Kinds of standard data and of field fills. 0-12 are the category keys "k0".."k12" of the
    ''' standard picker (the class editor calls 2-5, 8 and 12 by its own names). ComboGridDialog
    ''' takes a tree row as SrtpTableCell (the tree's value) and saves row settings from it on.
    ''' Names written differently by the callers share one value.
    ''' </summary>
    Public Enum CESEnum_StdType
        FunBtn = -1
        None = 0
        All = 0
        esNoStd = 0
        ective_fldstd_none = 0
        MireVikVar = 1
        BuiltIn = 1
        EsAutoStdId = 2
        AutoId = 2
        AutoIdGen = 2
        JB = 2
        SerialId = 2
        Number = 2
        SaveRep2Local = 2
        StdDropdown = 3
        Dropdown = 3
        CodeBook = 3
        estStdClass = 3
        ExportForm = 3
        StdTree = 4
        esTree = 4
        CodeTree = 4
        BiZhong = 4
        ExportData = 4
        StdList = 5
        ListStd = 5
        FixList = 5
        FldListGrp1 = 5
        CpxCodeTree = 5
        ImportData = 5
        StdDropDyn = 6
        PaperArea = 7
        E2bBarCode = 8
        barcode2d = 8
        BarcodeFill = 8
        ExportTmpWordPath = 8
        StdEquipment = 9
        IdCard = 9
        IDReader = 9
        infoCollection = 9
        Instance = 10
        SignTure = 10
        Signature = 10
        eSign = 10
        StdOcr = 11
        OCRSTD = 11
        OCR = 11
        RecognizeText = 11
        ContentControl = 12
        StdFormControl = 12
        DefCheckedListBoxer = 12
        FillPanel = 13
        FldFill = 14
        CombinedBarcode = 15
        FixText = 20
        RowByRow = 21
        NameOfAFile = 22
        Spacer = 23
        FreeTree = 24
        Formula = 25
        Attach = 26
        ListRec_Horizontal = 27
        ListRec_Parallel = 28
        LineGrp = 29
        ective_fldstd_select = 30
        SrtpTableCell = 4
        SrtpElseFld = 41
        SrtpDot = 42
        SrtpFldCheckBox = 43
        SrmpMainVSCell = 44
    End Enum
End Namespace
