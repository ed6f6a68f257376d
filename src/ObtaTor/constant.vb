' Numeric codes for axes, bar positions, border weights and edges, button styles, control types
' and data-validation alerts and types, each with explicitly assigned values.
Namespace ObtaTor

    ''' <summary>
    ''' Numbering starts at 1, so a default of zero matches no axis type.
    ''' </summary>
    Public Enum CESAxisType
        CESCategory = 1
        CESValue = 2
        CESSeriesAxis = 3
    End Enum

    Public Enum CESBarPosition
        CESBarLeft = 0
        CESBarTop = 1
        CESBarRight = 2
        CESBarBottom = 3
        CESBarFloating = 4
        CESBarPopup = 5
        CESBarMenuBar = 6
    End Enum
    ''' <summary>
    ''' These values are neither contiguous nor all positive, so anything that stores them as
    ''' numbers depends on them staying exactly as written.
    ''' </summary>
    Public Enum CESBorderWeight
        CESMedium = -4138
        CESHairline = 1
        CESThin = 2
        CESThick = 4
    End Enum

    ''' <summary>
    ''' Numbering starts at 5, not 0, so an uninitialized value names no border.
    ''' </summary>
    Public Enum CESBordersIndex
        CESDiagonalDown = 5
        CESDiagonalUp = 6
        CESEdgeLeft = 7
        CESEdgeTop = 8
        CESEdgeBottom = 9
        CESEdgeRight = 10
        CESInsideVertical = 11
        CESInsideHorizontal = 12
    End Enum
    ''' <summary>
    ''' The values are not consecutive, so counting from the lowest to the highest value passes
    ''' numbers that name no style.
    ''' </summary>
    Public Enum CESButtonStyle
        CESButtonAutomatic = 0
        CESButtonIcon = 1
        CESButtonCaption = 2
        CESButtonIconAndCaption = 3
        CESButtonIconAndWrapCaption = 7
        CESButtonIconAndCaptionBelow = 11
        CESButtonWrapCaption = 14
        CESButtonIconAndWrapCaptionBelow = 15
    End Enum
    ''' <summary>
    ''' The values run consecutively from 0 to 26, so a default of zero means CESControlCustom.
    ''' </summary>
    Public Enum CESControlType
        CESControlCustom = 0
        CESControlButton = 1
        CESControlEdit = 2
        CESControlDropdown = 3
        CESControlComboBox = 4
        CESControlButtonDropdown = 5
        CESControlSplitDropdown = 6
        CESControlOCXDropdown = 7
        CESControlGenericDropdown = 8
        CESControlGraphicDropdown = 9
        CESControlPopup = 10
        CESControlGraphicPopup = 11
        CESControlButtonPopup = 12
        CESControlSplitButtonPopup = 13
        CESControlSplitButtonMRUPopup = 14
        CESControlLabel = 15
        CESControlExpandingGrid = 16
        CESControlSplitExpandingGrid = 17
        CESControlGrid = 18
        CESControlGauge = 19
        CESControlGraphicCombo = 20
        CESControlPane = 21
        CESControlActiveX = 22
        CESControlSpinner = 23
        CESControlLabelEx = 24
        CESControlWorkPane = 25
        CESControlAutoCompleteCombo = 26
    End Enum
    ''' <summary>
    ''' Numbering starts at 1, so zero is not a valid alert style, whereas in CESDVType zero is
    ''' CESValidateInputOnly.
    ''' </summary>
    Public Enum CESDVAlertStyle
        CESValidAlertStop = 1
        CESValidAlertWarning = 2
        CESValidAlertInformation = 3
    End Enum
    Public Enum CESDVType
        CESValidateInputOnly = 0
        CESValidateWholeNumber = 1
        CESValidateDecimal = 2
        CESValidateList = 3
        CESValidateDate = 4
        CESValidateTime = 5
        CESValidateTextLength = 6
        CESValidateCustom = 7
    End Enum
End Namespace
