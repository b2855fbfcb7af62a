' Stand-in for Word's enumerations (Microsoft.Office.Interop.Word): the values src/ uses, with
' Word's documented numbers.
Namespace Microsoft.Office.Interop.Word
    ''' <summary>
    ''' Each enum here holds only a few of Word's members; Word's WdUnits, for one, also has wdWord
    ''' and wdSentence, which this stub lacks.
    ''' </summary>
    Public Enum WdUnits
        wdCharacter = 1
        wdParagraph = 4
        wdLine = 5
        wdStory = 6
        wdCell = 12
        wdTable = 15
    End Enum

    Public Enum WdInformation
        wdWithInTable = 12
    End Enum

    Public Enum WdLineStyle
        wdLineStyleNone = 0
        wdLineStyleSingle = 1
        wdLineStyleDouble = 7
    End Enum

    Public Enum WdLineWidth
        wdLineWidth050pt = 4
        wdLineWidth150pt = 12
    End Enum

    Public Enum WdColor
        wdColorBlack = 0
    End Enum

    Public Enum WdBorderType
        wdBorderTop = -1
        wdBorderLeft = -2
        wdBorderBottom = -3
        wdBorderRight = -4
        wdBorderHorizontal = -5
        wdBorderVertical = -6
        wdBorderDiagonalDown = -7
        wdBorderDiagonalUp = -8
    End Enum

    Public Enum WdCellVerticalAlignment
        wdCellAlignVerticalCenter = 1
    End Enum

    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
    End Enum

    Public Enum WdFindWrap
        wdFindContinue = 1
    End Enum

    Public Enum WdReplace
        wdReplaceAll = 2
    End Enum

    Public Enum WdDefaultTableBehavior
        wdWord9TableBehavior = 1
    End Enum

    Public Enum WdAutoFitBehavior
        wdAutoFitFixed = 0
    End Enum

    Public Enum WdBreakType
        wdSectionBreakNextPage = 2
    End Enum

    Public Enum WdOrientation
        wdOrientPortrait = 0
        wdOrientLandscape = 1
    End Enum

    Public Enum WdPasteDataType
        wdPasteText = 2
    End Enum

    Public Enum WdFieldType
        wdFieldEmpty = -1
    End Enum

    Public Enum WdBookmarkSortBy
        wdSortByLocation = 1
    End Enum

    Public Enum WdOutlineLevel
        wdOutlineLevel1 = 1
        wdOutlineLevel2 = 2
        wdOutlineLevel3 = 3
        wdOutlineLevel4 = 4
        wdOutlineLevelBodyText = 10
    End Enum
End Namespace
