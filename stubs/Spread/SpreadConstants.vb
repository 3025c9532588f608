' Stand-in for the constant enums of the FarPoint Spread grid ActiveX controls (namespaces FPSpread,
' FPSpreadADO, FPUSpreadADO): the constants the program's screens use, with the values its numeric
' settings imply (cell type 5 = static text, action 5 = delete row, alignment 1 = right, ...).
' The three namespaces carry the same constants; the grid (Spread.vb) takes any of them.
Namespace FPSpread
    ''' <summary>
    ''' Each enum here declares only some of the control's members, though the values it does
    ''' declare follow the control's own numbering. In the real control, cell types such as 4 and 6
    ''' and actions above 7 also have names. Here such values have no name and can be passed only as
    ''' plain numbers. The FPSpreadADO and FPUSpreadADO copies below are limited in the same way.
    ''' </summary>
    Public Enum CellTypeConstants
        CellTypeDate = 0
        CellTypeEdit = 1
        CellTypeFloat = 2
        CellTypeInteger = 3
        CellTypeStaticText = 5
        CellTypeButton = 7
        CellTypeComboBox = 8
        CellTypePicture = 9
        CellTypeCheckBox = 10
        CellTypeNumber = 13
    End Enum
    Public Enum TypeHAlignConstants
        TypeHAlignLeft = 0
        TypeHAlignRight = 1
        TypeHAlignCenter = 2
    End Enum
    Public Enum TypeVAlignConstants
        TypeVAlignTop = 0
        TypeVAlignBottom = 1
        TypeVAlignCenter = 2
    End Enum
    Public Enum VAlignConstants
        VAlignTop = 0
        VAlignBottom = 1
        VAlignCenter = 2
    End Enum
    Public Enum ActionConstants
        ActionActiveCell = 0
        ActionGotoCell = 1
        ActionSelectBlock = 2
        ActionClear = 3
        ActionDeleteCol = 4
        ActionDeleteRow = 5
        ActionInsertCol = 6
        ActionInsertRow = 7
    End Enum
    Public Enum BackColorStyleConstants
        BackColorStyleOverprint = 0
        BackColorStyleUnderGrid = 1
        BackColorStyleOverride = 2
    End Enum
    Public Enum TypeDateFormatConstants
        TypeDateFormatDDMONYY = 0
        TypeDateFormatDDMMYY = 1
        TypeDateFormatMMDDYY = 2
        TypeDateFormatYYMMDD = 3
    End Enum
    ''' <summary>
    ''' The real position enum goes on to the center-right and lower positions, while this stub
    ''' stops at the centered one, 4. Any other position must be written as a number.
    ''' </summary>
    Public Enum PositionConstants
        PositionUpperLeft = 0
        PositionUpperCenter = 1
        PositionUpperRight = 2
        PositionCenterLeft = 3
        PositionCenterCenter = 4
    End Enum
    Public Enum TextTipConstants
        TextTipOff = 0
        TextTipFixed = 1
        TextTipFloating = 2
    End Enum
    Public Enum TypeCheckTextAlignConstants
        TypeCheckTextAlignLeft = 0
        TypeCheckTextAlignRight = 1
    End Enum
    Public Enum TypeButtonAlignConstants
        TypeButtonAlignBottom = 0
        TypeButtonAlignTop = 1
        TypeButtonAlignLeft = 2
        TypeButtonAlignRight = 3
    End Enum
    Public Enum ProtectConstants
        ProtectOff = 0
        ProtectOn = 1
    End Enum
    Public Enum ItemDataTypeConstants
        ItemDataTypeNone = 0
        ItemDataTypeText = 1
    End Enum
    Public Enum ImeModeConstants
        ImeModeNoControl = 0
        ImeModeOn = 1
        ImeModeOff = 2
    End Enum
    Public Enum BorderStyleConstants
        BorderStyleNone = 0
        BorderStyleFixedSingle = 1
    End Enum
End Namespace

Namespace FPSpreadADO
    Public Enum CellTypeConstants
        CellTypeDate = 0
        CellTypeEdit = 1
        CellTypeFloat = 2
        CellTypeInteger = 3
        CellTypeStaticText = 5
        CellTypeButton = 7
        CellTypeComboBox = 8
        CellTypePicture = 9
        CellTypeCheckBox = 10
        CellTypeNumber = 13
    End Enum
    Public Enum TypeHAlignConstants
        TypeHAlignLeft = 0
        TypeHAlignRight = 1
        TypeHAlignCenter = 2
    End Enum
    Public Enum TypeVAlignConstants
        TypeVAlignTop = 0
        TypeVAlignBottom = 1
        TypeVAlignCenter = 2
    End Enum
    Public Enum VAlignConstants
        VAlignTop = 0
        VAlignBottom = 1
        VAlignCenter = 2
    End Enum
    Public Enum ActionConstants
        ActionActiveCell = 0
        ActionGotoCell = 1
        ActionSelectBlock = 2
        ActionClear = 3
        ActionDeleteCol = 4
        ActionDeleteRow = 5
        ActionInsertCol = 6
        ActionInsertRow = 7
    End Enum
    Public Enum BackColorStyleConstants
        BackColorStyleOverprint = 0
        BackColorStyleUnderGrid = 1
        BackColorStyleOverride = 2
    End Enum
    Public Enum TypeDateFormatConstants
        TypeDateFormatDDMONYY = 0
        TypeDateFormatDDMMYY = 1
        TypeDateFormatMMDDYY = 2
        TypeDateFormatYYMMDD = 3
    End Enum
    Public Enum PositionConstants
        PositionUpperLeft = 0
        PositionUpperCenter = 1
        PositionUpperRight = 2
        PositionCenterLeft = 3
        PositionCenterCenter = 4
    End Enum
    Public Enum TextTipConstants
        TextTipOff = 0
        TextTipFixed = 1
        TextTipFloating = 2
    End Enum
    Public Enum TypeCheckTextAlignConstants
        TypeCheckTextAlignLeft = 0
        TypeCheckTextAlignRight = 1
    End Enum
    Public Enum TypeButtonAlignConstants
        TypeButtonAlignBottom = 0
        TypeButtonAlignTop = 1
        TypeButtonAlignLeft = 2
        TypeButtonAlignRight = 3
    End Enum
    Public Enum ProtectConstants
        ProtectOff = 0
        ProtectOn = 1
    End Enum
    Public Enum ItemDataTypeConstants
        ItemDataTypeNone = 0
        ItemDataTypeText = 1
    End Enum
    Public Enum ImeModeConstants
        ImeModeNoControl = 0
        ImeModeOn = 1
        ImeModeOff = 2
    End Enum
    Public Enum BorderStyleConstants
        BorderStyleNone = 0
        BorderStyleFixedSingle = 1
    End Enum
End Namespace

Namespace FPUSpreadADO
    Public Enum CellTypeConstants
        CellTypeDate = 0
        CellTypeEdit = 1
        CellTypeFloat = 2
        CellTypeInteger = 3
        CellTypeStaticText = 5
        CellTypeButton = 7
        CellTypeComboBox = 8
        CellTypePicture = 9
        CellTypeCheckBox = 10
        CellTypeNumber = 13
    End Enum
    Public Enum TypeHAlignConstants
        TypeHAlignLeft = 0
        TypeHAlignRight = 1
        TypeHAlignCenter = 2
    End Enum
    Public Enum TypeVAlignConstants
        TypeVAlignTop = 0
        TypeVAlignBottom = 1
        TypeVAlignCenter = 2
    End Enum
    Public Enum VAlignConstants
        VAlignTop = 0
        VAlignBottom = 1
        VAlignCenter = 2
    End Enum
    Public Enum ActionConstants
        ActionActiveCell = 0
        ActionGotoCell = 1
        ActionSelectBlock = 2
        ActionClear = 3
        ActionDeleteCol = 4
        ActionDeleteRow = 5
        ActionInsertCol = 6
        ActionInsertRow = 7
    End Enum
    Public Enum BackColorStyleConstants
        BackColorStyleOverprint = 0
        BackColorStyleUnderGrid = 1
        BackColorStyleOverride = 2
    End Enum
    Public Enum TypeDateFormatConstants
        TypeDateFormatDDMONYY = 0
        TypeDateFormatDDMMYY = 1
        TypeDateFormatMMDDYY = 2
        TypeDateFormatYYMMDD = 3
    End Enum
    Public Enum PositionConstants
        PositionUpperLeft = 0
        PositionUpperCenter = 1
        PositionUpperRight = 2
        PositionCenterLeft = 3
        PositionCenterCenter = 4
    End Enum
    Public Enum TextTipConstants
        TextTipOff = 0
        TextTipFixed = 1
        TextTipFloating = 2
    End Enum
    Public Enum TypeCheckTextAlignConstants
        TypeCheckTextAlignLeft = 0
        TypeCheckTextAlignRight = 1
    End Enum
    Public Enum TypeButtonAlignConstants
        TypeButtonAlignBottom = 0
        TypeButtonAlignTop = 1
        TypeButtonAlignLeft = 2
        TypeButtonAlignRight = 3
    End Enum
    Public Enum ProtectConstants
        ProtectOff = 0
        ProtectOn = 1
    End Enum
    Public Enum ItemDataTypeConstants
        ItemDataTypeNone = 0
        ItemDataTypeText = 1
    End Enum
    Public Enum ImeModeConstants
        ImeModeNoControl = 0
        ImeModeOn = 1
        ImeModeOff = 2
    End Enum
    Public Enum BorderStyleConstants
        BorderStyleNone = 0
        BorderStyleFixedSingle = 1
    End Enum
End Namespace
' The Spread controls' global constants under their VB6 names, as the screens write them unqualified.
Public Module SpreadGlobalConstants
    Public Const SS_CELL_TYPE_EDIT As Integer = FPSpread.CellTypeConstants.CellTypeEdit
    Public Const SS_CELL_TYPE_STATIC_TEXT As Integer = FPSpread.CellTypeConstants.CellTypeStaticText
    Public Const SS_CELL_TYPE_FLOAT As Integer = FPSpread.CellTypeConstants.CellTypeFloat
    Public Const SS_CELL_TYPE_BUTTON As Integer = FPSpread.CellTypeConstants.CellTypeButton
    Public Const SS_ACTION_ACTIVE_CELL As Integer = FPSpread.ActionConstants.ActionActiveCell
    Public Const SS_ACTION_DELETE_COL As Integer = FPSpread.ActionConstants.ActionDeleteCol
    Public Const SS_ACTION_DELETE_ROW As Integer = FPSpread.ActionConstants.ActionDeleteRow
    Public Const SS_ACTION_INSERT_COL As Integer = FPSpread.ActionConstants.ActionInsertCol
    Public Const SS_ACTION_INSERT_ROW As Integer = FPSpread.ActionConstants.ActionInsertRow
    Public Const SS_CELL_H_ALIGN_LEFT As Integer = FPSpread.TypeHAlignConstants.TypeHAlignLeft
    Public Const SS_CELL_H_ALIGN_RIGHT As Integer = FPSpread.TypeHAlignConstants.TypeHAlignRight
    Public Const SS_CELL_H_ALIGN_CENTER As Integer = FPSpread.TypeHAlignConstants.TypeHAlignCenter
End Module
