' Stand-in for the event argument classes of the FarPoint Spread grid ActiveX wrappers
' (AxFPSpread, AxFPSpreadADO, AxFPUSpreadADO ._DSpreadEvents_...Event): public fields the screens read
' and write, and a constructor taking them in order. The classes of AxFPSpread derive from those of
' AxFPSpreadADO, which derive from those of AxFPUSpreadADO, so the one grid (Spread.vb) raises the
' AxFPSpread ones and a handler written with any of the three kinds takes them.
Namespace AxFPUSpreadADO
    ''' <summary>
    ''' Every argument class in this namespace derives straight from EventArgs, as the generated
    ''' wrapper classes do. Its fields are public and are set by the constructor in parameter order,
    ''' also as in those wrappers. The control itself raises more events than the ones given classes
    ''' here.
    ''' </summary>
    Public Class _DSpreadEvents_KeyDownEvent
        Inherits EventArgs
        Public keyCode As Short
        Public shift As Short
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            Me.keyCode = keyCode
            Me.shift = shift
        End Sub
    End Class
    Public Class _DSpreadEvents_KeyUpEvent
        Inherits EventArgs
        Public keyCode As Short
        Public shift As Short
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            Me.keyCode = keyCode
            Me.shift = shift
        End Sub
    End Class
    Public Class _DSpreadEvents_KeyPressEvent
        Inherits EventArgs
        Public keyAscii As Short
        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class
    Public Class _DSpreadEvents_ScriptKeyPressEvent
        Inherits EventArgs
        Public keyAscii As Short
        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class
    Public Class _DSpreadEvents_AdvanceEvent
        Inherits EventArgs
        Public advanceNext As Boolean
        Public Sub New(ByVal advanceNext As Boolean)
            Me.advanceNext = advanceNext
        End Sub
    End Class
    Public Class _DSpreadEvents_EditChangeEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.col = col
            Me.row = row
        End Sub
    End Class
    Public Class _DSpreadEvents_ChangeEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.col = col
            Me.row = row
        End Sub
    End Class
    Public Class _DSpreadEvents_ClickEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.col = col
            Me.row = row
        End Sub
    End Class
    Public Class _DSpreadEvents_DblClickEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.col = col
            Me.row = row
        End Sub
    End Class
    Public Class _DSpreadEvents_ComboSelChangeEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.col = col
            Me.row = row
        End Sub
    End Class
    Public Class _DSpreadEvents_ButtonClickedEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public buttonDown As Short
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal buttonDown As Short)
            Me.col = col
            Me.row = row
            Me.buttonDown = buttonDown
        End Sub
    End Class
    Public Class _DSpreadEvents_EditModeEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public mode As Short
        Public changeMade As Boolean
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal mode As Short, ByVal changeMade As Boolean)
            Me.col = col
            Me.row = row
            Me.mode = mode
            Me.changeMade = changeMade
        End Sub
    End Class
    Public Class _DSpreadEvents_LeaveCellEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public newCol As Integer
        Public newRow As Integer
        Public cancel As Boolean
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal newCol As Integer, ByVal newRow As Integer, ByVal cancel As Boolean)
            Me.col = col
            Me.row = row
            Me.newCol = newCol
            Me.newRow = newRow
            Me.cancel = cancel
        End Sub
    End Class
    Public Class _DSpreadEvents_LeaveRowEvent
        Inherits EventArgs
        Public row As Integer
        Public rowWasLast As Boolean
        Public rowChanged As Boolean
        Public allCellsHaveData As Boolean
        Public newRow As Integer
        Public newRowIsLast As Integer
        Public cancel As Boolean
        Public Sub New(ByVal row As Integer, ByVal rowWasLast As Boolean, ByVal rowChanged As Boolean, ByVal allCellsHaveData As Boolean, ByVal newRow As Integer, ByVal newRowIsLast As Integer, ByVal cancel As Boolean)
            Me.row = row
            Me.rowWasLast = rowWasLast
            Me.rowChanged = rowChanged
            Me.allCellsHaveData = allCellsHaveData
            Me.newRow = newRow
            Me.newRowIsLast = newRowIsLast
            Me.cancel = cancel
        End Sub
    End Class
    Public Class _DSpreadEvents_SelChangeEvent
        Inherits EventArgs
        Public blockCol As Integer
        Public blockRow As Integer
        Public blockCol2 As Integer
        Public blockRow2 As Integer
        Public curCol As Integer
        Public curRow As Integer
        Public Sub New(ByVal blockCol As Integer, ByVal blockRow As Integer, ByVal blockCol2 As Integer, ByVal blockRow2 As Integer, ByVal curCol As Integer, ByVal curRow As Integer)
            Me.blockCol = blockCol
            Me.blockRow = blockRow
            Me.blockCol2 = blockCol2
            Me.blockRow2 = blockRow2
            Me.curCol = curCol
            Me.curRow = curRow
        End Sub
    End Class
    Public Class _DSpreadEvents_MouseMoveEvent
        Inherits EventArgs
        Public button As Short
        Public shift As Short
        Public x As Integer
        Public y As Integer
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class
    Public Class _DSpreadEvents_MouseUpEvent
        Inherits EventArgs
        Public button As Short
        Public shift As Short
        Public x As Integer
        Public y As Integer
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class
    Public Class _DSpreadEvents_TextTipFetchEvent
        Inherits EventArgs
        Public col As Integer
        Public row As Integer
        Public multiLine As Short
        Public tipWidth As Integer
        Public tipText As String
        Public showTip As Boolean
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal multiLine As Short, ByVal tipWidth As Integer, ByVal tipText As String, ByVal showTip As Boolean)
            Me.col = col
            Me.row = row
            Me.multiLine = multiLine
            Me.tipWidth = tipWidth
            Me.tipText = tipText
            Me.showTip = showTip
        End Sub
    End Class
    Public Class _DSpreadEvents_OLESetDataEvent
        Inherits EventArgs
        Public data As Object
        Public dataFormat As Short
        Public Sub New(ByVal data As Object, ByVal dataFormat As Short)
            Me.data = data
            Me.dataFormat = dataFormat
        End Sub
    End Class
    Public Class _DSpreadEvents_VirtualClearDataEvent
        Inherits EventArgs
        Public row As Integer
        Public rowsBeingCleared As Integer
        Public Sub New(ByVal row As Integer, ByVal rowsBeingCleared As Integer)
            Me.row = row
            Me.rowsBeingCleared = rowsBeingCleared
        End Sub
    End Class
End Namespace

Namespace AxFPSpreadADO
    ''' <summary>
    ''' The generated wrappers for the ADO control derive each event class directly from EventArgs,
    ''' in an assembly of its own. This stub instead makes every class here a subclass of the
    ''' same-named AxFPUSpreadADO class. It adds no fields and only passes its arguments to the base
    ''' constructor.
    ''' </summary>
    Public Class _DSpreadEvents_KeyDownEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_KeyDownEvent
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            MyBase.New(keyCode, shift)
        End Sub
    End Class
    Public Class _DSpreadEvents_KeyUpEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_KeyUpEvent
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            MyBase.New(keyCode, shift)
        End Sub
    End Class
    Public Class _DSpreadEvents_KeyPressEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_KeyPressEvent
        Public Sub New(ByVal keyAscii As Short)
            MyBase.New(keyAscii)
        End Sub
    End Class
    Public Class _DSpreadEvents_ScriptKeyPressEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_ScriptKeyPressEvent
        Public Sub New(ByVal keyAscii As Short)
            MyBase.New(keyAscii)
        End Sub
    End Class
    Public Class _DSpreadEvents_AdvanceEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_AdvanceEvent
        Public Sub New(ByVal advanceNext As Boolean)
            MyBase.New(advanceNext)
        End Sub
    End Class
    Public Class _DSpreadEvents_EditChangeEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_EditChangeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ChangeEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_ChangeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ClickEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_ClickEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_DblClickEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_DblClickEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ComboSelChangeEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_ComboSelChangeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ButtonClickedEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_ButtonClickedEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal buttonDown As Short)
            MyBase.New(col, row, buttonDown)
        End Sub
    End Class
    Public Class _DSpreadEvents_EditModeEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_EditModeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal mode As Short, ByVal changeMade As Boolean)
            MyBase.New(col, row, mode, changeMade)
        End Sub
    End Class
    Public Class _DSpreadEvents_LeaveCellEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_LeaveCellEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal newCol As Integer, ByVal newRow As Integer, ByVal cancel As Boolean)
            MyBase.New(col, row, newCol, newRow, cancel)
        End Sub
    End Class
    Public Class _DSpreadEvents_LeaveRowEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_LeaveRowEvent
        Public Sub New(ByVal row As Integer, ByVal rowWasLast As Boolean, ByVal rowChanged As Boolean, ByVal allCellsHaveData As Boolean, ByVal newRow As Integer, ByVal newRowIsLast As Integer, ByVal cancel As Boolean)
            MyBase.New(row, rowWasLast, rowChanged, allCellsHaveData, newRow, newRowIsLast, cancel)
        End Sub
    End Class
    Public Class _DSpreadEvents_SelChangeEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_SelChangeEvent
        Public Sub New(ByVal blockCol As Integer, ByVal blockRow As Integer, ByVal blockCol2 As Integer, ByVal blockRow2 As Integer, ByVal curCol As Integer, ByVal curRow As Integer)
            MyBase.New(blockCol, blockRow, blockCol2, blockRow2, curCol, curRow)
        End Sub
    End Class
    Public Class _DSpreadEvents_MouseMoveEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_MouseMoveEvent
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            MyBase.New(button, shift, x, y)
        End Sub
    End Class
    Public Class _DSpreadEvents_MouseUpEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_MouseUpEvent
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            MyBase.New(button, shift, x, y)
        End Sub
    End Class
    Public Class _DSpreadEvents_TextTipFetchEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_TextTipFetchEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal multiLine As Short, ByVal tipWidth As Integer, ByVal tipText As String, ByVal showTip As Boolean)
            MyBase.New(col, row, multiLine, tipWidth, tipText, showTip)
        End Sub
    End Class
    Public Class _DSpreadEvents_OLESetDataEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_OLESetDataEvent
        Public Sub New(ByVal data As Object, ByVal dataFormat As Short)
            MyBase.New(data, dataFormat)
        End Sub
    End Class
    Public Class _DSpreadEvents_VirtualClearDataEvent
        Inherits AxFPUSpreadADO._DSpreadEvents_VirtualClearDataEvent
        Public Sub New(ByVal row As Integer, ByVal rowsBeingCleared As Integer)
            MyBase.New(row, rowsBeingCleared)
        End Sub
    End Class
End Namespace

Namespace AxFPSpread
    ''' <summary>
    ''' These classes extend the AxFPSpreadADO ones, so one instance of them matches a handler
    ''' written for any of the three kinds. The real wrappers do not allow this, because their
    ''' same-named classes are unrelated and a handler accepts only its own control's type.
    ''' </summary>
    Public Class _DSpreadEvents_KeyDownEvent
        Inherits AxFPSpreadADO._DSpreadEvents_KeyDownEvent
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            MyBase.New(keyCode, shift)
        End Sub
    End Class
    Public Class _DSpreadEvents_KeyUpEvent
        Inherits AxFPSpreadADO._DSpreadEvents_KeyUpEvent
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            MyBase.New(keyCode, shift)
        End Sub
    End Class
    Public Class _DSpreadEvents_KeyPressEvent
        Inherits AxFPSpreadADO._DSpreadEvents_KeyPressEvent
        Public Sub New(ByVal keyAscii As Short)
            MyBase.New(keyAscii)
        End Sub
    End Class
    Public Class _DSpreadEvents_ScriptKeyPressEvent
        Inherits AxFPSpreadADO._DSpreadEvents_ScriptKeyPressEvent
        Public Sub New(ByVal keyAscii As Short)
            MyBase.New(keyAscii)
        End Sub
    End Class
    Public Class _DSpreadEvents_AdvanceEvent
        Inherits AxFPSpreadADO._DSpreadEvents_AdvanceEvent
        Public Sub New(ByVal advanceNext As Boolean)
            MyBase.New(advanceNext)
        End Sub
    End Class
    Public Class _DSpreadEvents_EditChangeEvent
        Inherits AxFPSpreadADO._DSpreadEvents_EditChangeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ChangeEvent
        Inherits AxFPSpreadADO._DSpreadEvents_ChangeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ClickEvent
        Inherits AxFPSpreadADO._DSpreadEvents_ClickEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_DblClickEvent
        Inherits AxFPSpreadADO._DSpreadEvents_DblClickEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ComboSelChangeEvent
        Inherits AxFPSpreadADO._DSpreadEvents_ComboSelChangeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            MyBase.New(col, row)
        End Sub
    End Class
    Public Class _DSpreadEvents_ButtonClickedEvent
        Inherits AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal buttonDown As Short)
            MyBase.New(col, row, buttonDown)
        End Sub
    End Class
    Public Class _DSpreadEvents_EditModeEvent
        Inherits AxFPSpreadADO._DSpreadEvents_EditModeEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal mode As Short, ByVal changeMade As Boolean)
            MyBase.New(col, row, mode, changeMade)
        End Sub
    End Class
    Public Class _DSpreadEvents_LeaveCellEvent
        Inherits AxFPSpreadADO._DSpreadEvents_LeaveCellEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal newCol As Integer, ByVal newRow As Integer, ByVal cancel As Boolean)
            MyBase.New(col, row, newCol, newRow, cancel)
        End Sub
    End Class
    Public Class _DSpreadEvents_LeaveRowEvent
        Inherits AxFPSpreadADO._DSpreadEvents_LeaveRowEvent
        Public Sub New(ByVal row As Integer, ByVal rowWasLast As Boolean, ByVal rowChanged As Boolean, ByVal allCellsHaveData As Boolean, ByVal newRow As Integer, ByVal newRowIsLast As Integer, ByVal cancel As Boolean)
            MyBase.New(row, rowWasLast, rowChanged, allCellsHaveData, newRow, newRowIsLast, cancel)
        End Sub
    End Class
    Public Class _DSpreadEvents_SelChangeEvent
        Inherits AxFPSpreadADO._DSpreadEvents_SelChangeEvent
        Public Sub New(ByVal blockCol As Integer, ByVal blockRow As Integer, ByVal blockCol2 As Integer, ByVal blockRow2 As Integer, ByVal curCol As Integer, ByVal curRow As Integer)
            MyBase.New(blockCol, blockRow, blockCol2, blockRow2, curCol, curRow)
        End Sub
    End Class
    Public Class _DSpreadEvents_MouseMoveEvent
        Inherits AxFPSpreadADO._DSpreadEvents_MouseMoveEvent
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            MyBase.New(button, shift, x, y)
        End Sub
    End Class
    Public Class _DSpreadEvents_MouseUpEvent
        Inherits AxFPSpreadADO._DSpreadEvents_MouseUpEvent
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            MyBase.New(button, shift, x, y)
        End Sub
    End Class
    Public Class _DSpreadEvents_TextTipFetchEvent
        Inherits AxFPSpreadADO._DSpreadEvents_TextTipFetchEvent
        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal multiLine As Short, ByVal tipWidth As Integer, ByVal tipText As String, ByVal showTip As Boolean)
            MyBase.New(col, row, multiLine, tipWidth, tipText, showTip)
        End Sub
    End Class
    Public Class _DSpreadEvents_OLESetDataEvent
        Inherits AxFPSpreadADO._DSpreadEvents_OLESetDataEvent
        Public Sub New(ByVal data As Object, ByVal dataFormat As Short)
            MyBase.New(data, dataFormat)
        End Sub
    End Class
    Public Class _DSpreadEvents_VirtualClearDataEvent
        Inherits AxFPSpreadADO._DSpreadEvents_VirtualClearDataEvent
        Public Sub New(ByVal row As Integer, ByVal rowsBeingCleared As Integer)
            MyBase.New(row, rowsBeingCleared)
        End Sub
    End Class
End Namespace
