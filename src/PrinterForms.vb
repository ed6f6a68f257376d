Option Compare Text

Imports System.Collections.Specialized
Imports System.Runtime.InteropServices

Module PrinterForms

    'Units of measurement for paper sizes.
    Public Enum MeasurementUnit
        CentiMeters = 0
        esInch = 1
        esPound = 2
        esTenthsOfMM = 3
    End Enum

    'Define an enumeration of the different types of print
    '  jobs supported.
    Public Enum PrintOption
        eCopies = 0
        eRange = 1
        eTarget = 2
    End Enum

    'Enumeration of the kinds of options available
    '  for printing a form.
    Public Enum PrintKind
        ePrintSheet = 1
        ePrintBook = 0
    End Enum

    'Define the enumeration of report output targets.
    Public Enum PrintRangeSelection
        Specific = 0
        All = 1
        None = 2
    End Enum

    Public Const ValueFive As Integer = 5, _
                 ValueFour As Integer = 4, _
                 ValueSixteen As Integer = 16, _
                 ValueTwo As Integer = 2, _
                 ValueThree As Integer = 3

    ''' <summary>
    ''' The order of these names must match the PropertyName values, because GetPropertyValue looks
    ''' a name up by casting the enum to an index. Inserting a name here means renumbering the enum.
    ''' </summary>
    Public Const PropertyNameList As String = "PageHeader|PageFooter|Margin|Orientation|Zoom|WebPageHeader|WebPageFooter|IgnoreColor|IgnoreLine|PrintArea|MarginL|MarginT|MarginR|MarginB|PaperSize|PaperWidth|PaperHeight|PaperSizeUnit|Overprint|PrintFlds|NotPrint_rngType|FldsNotPrint|ComputerName|PaperName|FooterFixed|RptFooterFixed|RefreshHeight|FitToPagesWide|FitToPagesTall"
    Public Const PageNumberField As String = "PageNumber"
    Public Const TotalPageField As String = "TotalPage"
    Public Const PrintTimeField As String = "PrintTime"
    Public Const SumInPageField As String = "SumInPage"
    Public FormCount As Integer
    Public PrinterName As String
    Public PrinterOpened As Boolean
    ''' <summary>
    ''' Zero-based and parallel to PaperNames: the form with key i is at PaperSizes(i - 1).
    ''' </summary>
    Public PaperSizes() As PaperDimensions
    'Declare the necessary API's.

    Public Declare Function OpenPrinter Lib "winspool.drv" _
            Alias "OpenPrinterA" (<MarshalAs(UnmanagedType.VBByRefStr)> ByVal printerName As String, ByRef hPrinter As IntPtr, ByVal idk As Integer) As Integer

    Public Declare Function ClosePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Integer

    Public Declare Function EnumForms Lib "winspool.drv" Alias "EnumFormsA" (ByVal hPrinter As IntPtr, ByVal iLevel As Integer, ByRef pForms As FormInfo, ByVal cbBuf As Integer, ByRef pcbNeeded As Integer, ByRef pcReturned As Integer) As Integer

    Public Declare Function EnumForms Lib "winspool.drv" Alias "EnumFormsA" (ByVal hPrinter As IntPtr, ByVal iLevel As Integer, ByRef pForms As Byte, ByVal cbBuf As Integer, ByRef pcbNeeded As Integer, ByRef pcReturned As Integer) As Integer

    Public Declare Function AddForm Lib "winspool.drv" Alias "AddFormA" (ByVal hPrinter As IntPtr, ByVal level As Integer, ByRef pFormInfo As Byte) As Integer

    Public Declare Sub MoveMemory Lib "kernel32" Alias "RtlMoveMemory" (<MarshalAs(UnmanagedType.Struct)> ByRef pDest As FormInfo, ByRef VName As Byte, ByVal CB As Integer)

    Public Declare Sub MoveMemory Lib "kernel32" Alias "RtlMoveMemory" (ByRef pVName As Byte, <MarshalAs(UnmanagedType.Struct)> ByRef VName As FormInfoBuffer, ByVal CB As Integer)

    Public Declare Function CopyString Lib "kernel32" Alias "lstrcpyA" (<MarshalAs(UnmanagedType.VBByRefStr)> ByVal lpString1 As String, ByVal lpString2 As IntPtr) As Integer
    'Declare custom types to support the API's.
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure FormSize
        Public Width As Integer
        Public Height As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure FormInfo
        Public Flags As Integer
        ''' <summary>
        ''' Holds the address of the form's name string, which is read back through ReadAnsiString.
        ''' </summary>
        Public Name As IntPtr
        Public Size As FormSize
        Public ImageableArea As FormRect
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure FormInfoBuffer
        Public Flags As Integer
        Public NameChars As IntPtr
        Public Size As FormSize
        Public ImageableArea As FormRect
    End Structure

    Public Enum MarginSide As Integer
        MarginL = 0
        MarginT = 1
        MarginR = 2
        MarginB = 3
    End Enum

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure FormRect
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure PaperDimensions
        Public WidthMm As Integer
        Public HeightMm As Integer
    End Structure

    'Enumeration corresponding to the properties of the class.
    Public Enum PropertyName As Integer
        ePageHeader = 0
        ePageFooter = 1
        eMargin = 2
        eOrientation = 3
        eZoom = 4
        eWebPageHeader = 5
        eWebPageFooter = 6
        eIgnoreColor = 7
        eIgnoreLine = 8
        ePrintArea = 9
        LMargin = 10
        TMargin = 11
        RMargin = 12
        BMargin = 13
        ePaperNo = 14
        ePaperWidth = 15
        ePaperHeight = 16
        ePaperSizeUnit = 17
        eOverprint = 18
        ePrintFlds = 19
        eNotPrint_rngType = 20
        eFldsNotPrint = 21
        eComputerName = 22
        ePaperName = 23
        eFooterFixed = 24
        eRptFooterFixed = 25
        eRefreshHeight = 26
        eFitToPagesWide = 27
        eFitToPagesTall = 28
    End Enum
    'Declare an ordered dictionary object named PaperNames
    '  to hold the form names by "number."
    Public PropertyNames() As String = Split(PropertyNameList, "|")
    Public PaperNames As New OrderedDictionary
    'This function returns information about the forms available to
    '  the current printer.
    'You must supply an array of the structures to populate, not
    '  just one, or the call will return 0 forms.
    Public Sub LoadPaperInfo()
        'Purpose: Get the name and dimension of all supported
        '  forms on the current printer.

        Dim pcNeeded As Integer
        Dim hPrinter As IntPtr

        ' Any failure below is reported in a message box and the sub returns normally, so callers
        ' cannot tell a failure from a printer with no forms.
        On Error GoTo errHandler

        Dim paperinfo() As FormInfo
        Dim pfString() As Byte
        Dim i As Integer, nRet As Integer
        Dim pform As New FormInfo
        ' These are reset before the printer check, so with no valid printer FormCount is 0 and
        ' PrinterName is empty. PaperNames and PaperSizes are emptied in that case too.
        FormCount = 0    'Initialize the media count.
        PrinterName = ""
        Dim poPrinters As New System.Drawing.Printing.PrinterSettings

        ' If there is no printer available, quit
        If Not poPrinters.IsValid Then
            PaperNames.Clear()
            PaperSizes = New PaperDimensions(-1) {}
            Exit Sub
        Else
            ' Initialize the global variable with the current
            '  printer name.
            PrinterName = poPrinters.PrinterName
        End If

        'Empty the results set.
        If PaperNames.Count > 0 Then
            PaperNames.Clear()
        End If

        'Get a handle to this printer.
        If OpenPrinter(PrinterName, hPrinter, 0) <> 0 Then
            PrinterOpened = True
            ' The probe call below needs an element to pass by reference, even though it asks for
            ' zero bytes.
            ReDim paperinfo(1)

            'This call sets pcNeeded to the number of bytes
            '  needed to retrieve ALL the information.
            nRet = EnumForms(hPrinter, 1, paperinfo(0), 0, pcNeeded, FormCount)

            'Size the array based on the structure size and the
            '  size returned in pcNeeded (inflated for safety).
            ReDim pfString(pcNeeded)

            'Allocate enough room for all pcNeeded bytes.
            ReDim paperinfo(CInt(pcNeeded / Marshal.SizeOf(pform)))

            'Note: Temporary array for mapping to paperinfo works fine.
            nRet = EnumForms(hPrinter, 1, pfString(0), pcNeeded, pcNeeded, FormCount)

            'Copy the stuff to the user defined structure array.
            MoveMemory(paperinfo(0), pfString(0), pcNeeded)

            ' When FormCount is 0 this creates an empty array (upper bound -1), and the loop below
            ' does not run.
            PaperSizes = New PaperDimensions(FormCount - 1) {}

            'Plop the number and the name into the collection.
            For i = 1 To FormCount
                Dim sFormName As String
                With paperinfo(i - 1)
                    'Get form information from the structure
                    '  placed in the given FormName(Number).
                    '  Set this form name to the returned structure
                    '  name unless it already exists there.
                    sFormName = ReadAnsiString(CType(.Name, IntPtr))
                    If PaperNameExists(sFormName) Then
                        'The form name is already in the collection,
                        '  so append the index number, which should
                        '  be unique to the form name.
                        sFormName = "knownPaper" & i
                    End If
                    ' The key is the 1-based form number and the value is the name, in the order
                    ' the printer listed the forms.
                    PaperNames.Add(i, sFormName)

                    ' The division by 100 is the inverse of the * 100 in CreatePaperForm. For
                    ' example, 210000 stored becomes 2100, and CInt rounds any fraction.
                    PaperSizes(i - 1).WidthMm = CInt(.Size.Width / 100)
                    PaperSizes(i - 1).HeightMm = CInt(.Size.Height / 100)
                End With
            Next i

            'Close this printer's handle.
            ClosePrinter(hPrinter)
        End If
        Exit Sub
errHandler:
        If hPrinter <> IntPtr.Zero Then ClosePrinter(hPrinter)
        MsgBox("Error in getting paper info on this computer: " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "")

    End Sub
    Public Function ReadAnsiString(ByVal b As IntPtr) As String
        Dim sStr As String
        Dim nRet As Integer, sReturn As String

        'Purpose: convert a pointer to a string that
        '  is limited to 512 characters in length
        '  to a VB string.

        sStr = Space(512)

        'Get the string from the memory pointer.
        nRet = CopyString(sStr, b)

        'Return the string up to the first character null (0).
        If InStr(1, sStr, Chr(0)) = 0 Then
            sReturn = ""
        Else
            sReturn = Left(sStr, InStr(1, sStr, Chr(0)) - 1)
        End If

        Return sReturn

    End Function

    Private Function PaperNameExists(ByVal sName As String) As Boolean
        For Each oValue As Object In PaperNames.Values
            If CStr(oValue) = sName Then Return True
        Next
        Return False
    End Function


    Public Function CreatePaperForm(ByVal sFormName As String, ByVal nWidth As Integer, ByVal nlength As Integer) As Boolean
        'Purpose: Add a form to a printer.
        Dim hPrinter As IntPtr

        If OpenPrinter(PrinterName, hPrinter, 0) Then
            Dim pSize As FormSize
            ' Scales by 100 so that LoadPaperInfo's division recovers the same numbers. For
            ' example, 2100 becomes 210000.
            pSize.Width = nWidth * 100
            pSize.Height = nlength * 100

            CreatePaperForm = TryAddForm(hPrinter, pSize, sFormName)

            'Close this printer's handle.
            ClosePrinter(hPrinter)
        End If
        ' Returns what TryAddForm returned, or False when the printer could not be opened.
        Exit Function

    End Function

    Public Function TryAddForm(ByRef lhprinter As IntPtr, ByRef pSize As FormSize, ByRef lcFormName As String) As Boolean
        'Purpose: Actually add the form to the drivers.
        Dim abData() As Byte
        Dim nRet As Integer
        Dim tForm As FormInfoBuffer
        tForm.Flags = 0
        tForm.NameChars = Marshal.StringToHGlobalAnsi(lcFormName)
        'fix the form size
        tForm.Size.Width = pSize.Width
        tForm.Size.Height = pSize.Height

        tForm.ImageableArea.Left = 0
        tForm.ImageableArea.Top = 0
        ' The imageable area covers the whole sheet, so the form defines no margins.
        tForm.ImageableArea.Right = tForm.Size.Width
        tForm.ImageableArea.Bottom = tForm.Size.Height

        ReDim abData(Marshal.SizeOf(tForm))

        MoveMemory(abData(0), tForm, Marshal.SizeOf(tForm))

        nRet = AddForm(lhprinter, 1, abData(0))

        ' LastDllError is meaningful here because Declare functions record the Win32 last error.
        If nRet = 0 Then
            'The function failed => is it because the form
            '  is already there?
            'Probably, but handle other errors as well.
            If Err.LastDllError = 80 Then
                'Form already exists, and that's OK.
                TryAddForm = True
            Else
                ' Error 5 is access denied.
                If Err.LastDllError = 5 Then
                    MsgBox("You   do   not   " & _
                                "have   permissions   to   add   " & _
                                "a   form   to   " & _
                                PrinterName, 48, "Access   Denied!")
                Else
                    'Display the last error code for reference
                    MsgBox("Error:" & Err.LastDllError & " Error   Adding   Form " & lcFormName & "(" & tForm.Size.Width & ", " & tForm.Size.Height & ")")
                End If
                TryAddForm = False

            End If
        Else
            TryAddForm = True
        End If
        Marshal.FreeHGlobal(tForm.NameChars)
    End Function


    Public Sub ParseRange(ByVal pcInname As String, ByRef pcReportname As String, ByRef pcALIAS As String)

        'Purpose:  if the report name is fully qualified (by pre-
        '  appending an ALIAS by the form of "sales!salesdtl"), then
        '  strip out the ALIAS and place it into pcALIAS, return just
        '  the report name in the pcReportname argument.

        Dim paNames() As String

        pcReportname = pcInname

        ' Drops everything up to and including the first "!". For example, "Sheet1!$C$7" becomes
        ' "$C$7".
        If InStr(1, pcReportname, "!") > 0 Then
            pcReportname = Mid(pcReportname, InStr(1, pcReportname, "!") + 1)
        End If

        If InStr(1, pcReportname, ":") > 0 Then
            paNames = Split(pcReportname, ":")
            ' A "$" after position 1 means two parts such as "$A$1", so element 2 is taken.
            ' "$A$1:$B$5" gives "1:5", while "$A:$B" gives "A:B". Both halves must have the same
            ' shape or the index is out of range.
            If InStrRev(paNames(0), "$") > 1 Then
                pcALIAS = Split(paNames(0), "$")(2) & ":" & Split(paNames(1), "$")(2)
            Else
                pcALIAS = Split(paNames(0), "$")(1) & ":" & Split(paNames(1), "$")(1)
            End If
        Else
            ' Without ":" the text needs at least two "$" signs: "$C$7" gives "7", and fewer raise
            ' an index error.
            pcALIAS = Split(pcReportname, "$")(2)
        End If

        ' Collapses identical halves, so "3:3" becomes "3".
        If InStr(1, pcALIAS, ":") > 0 Then
            paNames = Split(pcALIAS, ":")
            If paNames(0) = paNames(1) Then
                pcALIAS = paNames(0)
            End If
        End If

    End Sub

    Public Function GetPropertyValue(ByVal Node As System.Xml.XmlElement, ByVal nProperty1 As PropertyName, Optional ByRef pcProp1Val2 As String = "", Optional ByRef pcProp1Val3 As String = "", Optional ByVal tcDefault As String = "") As String

        'Return the property value for a given property name from
        '  a report layout record.

        Dim oElement As System.Xml.XmlElement
        Dim pcProp1Val As String = ""
        Dim pcProp1Name As String = PropertyNames(nProperty1)

        ' The XPath is built by concatenation; this is sound only because the names come from the
        ' fixed list, which contains no quotes.
        oElement = CType(Node.SelectSingleNode("Prop[@PropName='" & pcProp1Name & "']"), System.Xml.XmlElement)

        If oElement IsNot Nothing Then
            'Return it. 
            pcProp1Val = oElement.GetAttribute("PropValue1")
            ' The optional outputs are changed only when their attribute exists, so otherwise the
            ' caller's values are left as they were.
            If oElement.Attributes.GetNamedItem("PropValue2") IsNot Nothing Then
                pcProp1Val2 = oElement.GetAttribute("PropValue2")
            End If
            If oElement.Attributes.GetNamedItem("DisplayValue") IsNot Nothing Then
                pcProp1Val3 = oElement.GetAttribute("DisplayValue")
            End If
        ElseIf tcDefault <> "" Then
            'Return the given default value.
            pcProp1Val = tcDefault
        End If
        Return pcProp1Val
    End Function

End Module
