' A plain stand-in for Excel (Microsoft.Office.Interop.Excel), written for this project's runs and
' tests: there is no Excel here. The enumerations the code names, with Excel's values (the code
' passes them on as numbers and compares them with other enums of the same values).

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlAutomatic = -4105
        xlCenter = -4108
        xlContext = -5002
        xlLandscape = 2
        xlLeft = -4131
        xlNone = -4142
        xlPageBreakManual = -4135
        xlPortrait = 1
        xlRight = -4152
        xlSolid = 1
    End Enum

    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
        xlColorIndexNone = -4142
    End Enum

    Public Enum XlCutCopyMode
        xlCopy = 1
        xlCut = 2
    End Enum

    Public Enum XlDVAlertStyle
        xlValidAlertStop = 1
        xlValidAlertWarning = 2
        xlValidAlertInformation = 3
    End Enum

    Public Enum XlDVType
        xlValidateInputOnly = 0
        xlValidateWholeNumber = 1
        xlValidateDecimal = 2
        xlValidateList = 3
        xlValidateDate = 4
        xlValidateTime = 5
        xlValidateTextLength = 6
        xlValidateCustom = 7
    End Enum

    Public Enum XlFileFormat
        xlCSV = 6
        xlExcel = 56
        xlExcel8 = 56
        xlHtml = 44
        xlOpenXMLWorkbook = 51
        xlWorkbookDefault = 51
        xlWorkbookNormal = -4143
        xlXMLSpreadsheet = 46
    End Enum

    Public Enum XlFindLookIn
        xlFormulas = -4123
        xlComments = -4144
        xlValues = -4163
    End Enum

    Public Enum XlFormatConditionOperator
        xlBetween = 1
        xlNotBetween = 2
        xlEqual = 3
        xlNotEqual = 4
        xlGreater = 5
        xlLess = 6
        xlGreaterEqual = 7
        xlLessEqual = 8
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignCenterAcrossSelection = 7
        xlHAlignDistributed = -4117
        xlHAlignFill = 5
        xlHAlignGeneral = 1
        xlHAlignJustify = -4130
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
        xlDash = -4115
        xlDashDot = 4
        xlDashDotDot = 5
        xlDot = -4118
        xlDouble = -4119
        xlLineStyleNone = -4142
        xlSlantDashDot = 13
    End Enum

    Public Enum XlLookAt
        xlWhole = 1
        xlPart = 2
    End Enum

    Public Enum XlOrder
        xlDownThenOver = 1
        xlOverThenDown = 2
    End Enum

    Public Enum XlOrientation
        xlDownward = -4170
        xlHorizontal = -4128
        xlUpward = -4171
        xlVertical = -4166
    End Enum

    Public Enum XlPageOrientation
        xlPortrait = 1
        xlLandscape = 2
    End Enum

    Public Enum XlPageBreak
        xlPageBreakAutomatic = -4105
        xlPageBreakManual = -4135
        xlPageBreakNone = -4142
    End Enum

    ''' <summary>
    ''' Only three of Excel's many paper sizes are listed.
    ''' </summary>
    Public Enum XlPaperSize
        xlPaperLetter = 1
        xlPaperLegal = 5
        xlPaperA4 = 9
    End Enum

    Public Enum XlPasteSpecialOperation
        xlPasteSpecialOperationNone = -4142
        xlPasteSpecialOperationAdd = 2
        xlPasteSpecialOperationSubtract = 3
        xlPasteSpecialOperationMultiply = 4
        xlPasteSpecialOperationDivide = 5
    End Enum

    ''' <summary>
    ''' Only three of Excel's paste types are listed; Excel has more, such as xlPasteComments and
    ''' xlPasteColumnWidths.
    ''' </summary>
    Public Enum XlPasteType
        xlPasteAll = -4104
        xlPasteFormats = -4122
        xlPasteValues = -4163
    End Enum

    Public Enum XlPattern
        xlPatternAutomatic = -4105
        xlPatternNone = -4142
        xlPatternSolid = 1
        xlPatternGray50 = -4125
        xlSolid = 1
    End Enum

    Public Enum XlPrintErrors
        xlPrintErrorsDisplayed = 0
        xlPrintErrorsBlank = 1
    End Enum

    Public Enum XlPrintLocation
        xlPrintSheetEnd = 1
        xlPrintInPlace = 16
        xlPrintNoComments = -4142
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    Public Enum XlVAlign
        xlVAlignBottom = -4107
        xlVAlignCenter = -4108
        xlVAlignDistributed = -4117
        xlVAlignJustify = -4130
        xlVAlignTop = -4160
    End Enum

    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

End Namespace
