' Stand-in for the FarPoint Spread grid ActiveX controls (AxFPSpread.AxvaSpread, AxFPSpreadADO.AxfpSpread,
' AxFPUSpreadADO.AxfpSpread): one owner-drawn Windows Forms grid of cells that the user clicks and types
' into. Callers address cells through Col/Row (Col2/Row2 with BlockMode; -1 for a whole row or column,
' 0 for the headers) and read or write the cell's text, type and look; the grid raises the events the
' screens handle. The design-time state (OcxState) is not kept: a new grid has 500 rows and 500 columns.
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace AxFPSpread

    ' The grid itself; AxvaSpread below adds the accessor-style calls.
    Public Class SpreadGrid
        Inherits Control
        Implements ISupportInitialize

        ' One cell's settings by name; mRows(r)(c) is cell (c, r), mRows(r)(-1) the row's own settings,
        ' mCols(c) the column's, mAll the whole grid's.
        Private mRows As New List(Of Dictionary(Of Integer, Dictionary(Of String, Object)))
        Private mCols As New List(Of Dictionary(Of String, Object))
        Private mAll As New Dictionary(Of String, Object)
        Private mSpans As New List(Of Integer())
        Private mMaxRows, mMaxCols As Integer
        Private mCol As Integer = 1, mRow As Integer = 1, mCol2 As Integer = 1, mRow2 As Integer = 1
        Private mActiveCol As Integer = 1, mActiveRow As Integer = 1
        Private mTopRow As Integer = 1, mLeftCol As Integer = 1
        Private mEditCol, mEditRow As Integer
        Private mEditOld As String
        Private mEditing As Control
        Private mTipCell As String
        Private WithEvents mEdit As New TextBox
        Private WithEvents mCombo As New ComboBox
        Private WithEvents mVScroll As New VScrollBar
        Private WithEvents mHScroll As New HScrollBar
        Private mTip As New ToolTip
        Private mFonts As New Dictionary(Of String, Font)

        Public Event KeyDownEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyDownEvent)
        Public Event KeyUpEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyUpEvent)
        Public Event KeyPressEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyPressEvent)
        ''' <summary>
        ''' Like OLESetData and VirtualClearData below, this event is declared so that handlers can
        ''' be attached, but this grid never raises it, whereas the control raises each of them in
        ''' its own case.
        ''' </summary>
        Public Event ScriptKeyPress(ByVal sender As Object, ByVal e As _DSpreadEvents_ScriptKeyPressEvent)
        Public Event Advance(ByVal sender As Object, ByVal e As _DSpreadEvents_AdvanceEvent)
        Public Event EditChange(ByVal sender As Object, ByVal e As _DSpreadEvents_EditChangeEvent)
        Public Event Change(ByVal sender As Object, ByVal e As _DSpreadEvents_ChangeEvent)
        Public Event ClickEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_ClickEvent)
        Public Event DblClick(ByVal sender As Object, ByVal e As _DSpreadEvents_DblClickEvent)
        Public Event ComboSelChange(ByVal sender As Object, ByVal e As _DSpreadEvents_ComboSelChangeEvent)
        Public Event ButtonClicked(ByVal sender As Object, ByVal e As _DSpreadEvents_ButtonClickedEvent)
        Public Event EditModeEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_EditModeEvent)
        Public Event LeaveCell(ByVal sender As Object, ByVal e As _DSpreadEvents_LeaveCellEvent)
        Public Event LeaveRow(ByVal sender As Object, ByVal e As _DSpreadEvents_LeaveRowEvent)
        Public Event SelChange(ByVal sender As Object, ByVal e As _DSpreadEvents_SelChangeEvent)
        Public Event MouseMoveEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_MouseMoveEvent)
        Public Event MouseUpEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_MouseUpEvent)
        Public Event TextTipFetch(ByVal sender As Object, ByVal e As _DSpreadEvents_TextTipFetchEvent)
        Public Event OLESetData(ByVal sender As Object, ByVal e As _DSpreadEvents_OLESetDataEvent)
        Public Event VirtualClearData(ByVal sender As Object, ByVal e As _DSpreadEvents_VirtualClearDataEvent)

        Public Sub New()
            SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            MyBase.BackColor = SystemColors.AppWorkspace
            mVScroll.Dock = DockStyle.Right : mHScroll.Dock = DockStyle.Bottom
            mVScroll.TabStop = False : mHScroll.TabStop = False
            mEdit.Visible = False : mEdit.BorderStyle = Windows.Forms.BorderStyle.None
            mCombo.Visible = False : mCombo.DropDownStyle = ComboBoxStyle.DropDownList
            Controls.AddRange(New Control() {mVScroll, mHScroll, mEdit, mCombo})
            MaxCols = 500 : MaxRows = 500
            mAll("GridColor") = Color.LightGray
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Design-time state of the ActiveX control; none is kept.
        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl
        ''' <summary>
        ''' Kept but never read: no rows are filled from the data source given here, unlike the
        ''' ADO-bound control, which binds its rows to it.
        ''' </summary>
        Public Property DataSource As Object
        Public Property BlockMode As Boolean
        Public Property Protect As Boolean = True
        Public Property ChangeMade As Boolean
        Public Property EditEnterAction As Integer
        Public Property TextTip As FPSpread.TextTipConstants
        ''' <summary>
        ''' Kept but never read: cells paint the same whichever style is set, unlike the control,
        ''' where this setting changes how back colors and grid lines are drawn.
        ''' </summary>
        Public Property BackColorStyle As FPSpread.BackColorStyleConstants
        Public Property ColsFrozen As Integer
        Public Property RowsFrozen As Integer
        Public Property ActiveSheet As Integer = 1
        Private mSheet As Integer = 1
        Private mSheets As New Dictionary(Of Integer, Object())

        ' The sheet that the calls address and the grid shows: each sheet keeps its own cells, a new one
        ' has 500 rows and 500 columns.
        Public Property Sheet As Integer
            Get
                Return mSheet
            End Get
            Set(ByVal value As Integer)
                If value = mSheet Then Return
                EndEdit(True)
                mSheets(mSheet) = New Object() {mRows, mCols, mAll, mSpans, mMaxRows, mMaxCols, mActiveRow, mActiveCol, mTopRow, mLeftCol}
                mSheet = value
                If mSheets.ContainsKey(value) Then
                    Dim s = mSheets(value)
                    mRows = s(0) : mCols = s(1) : mAll = s(2) : mSpans = s(3) : mMaxRows = s(4) : mMaxCols = s(5)
                    mActiveRow = s(6) : mActiveCol = s(7) : mTopRow = s(8) : mLeftCol = s(9)
                    Relayout()
                Else
                    mRows = New List(Of Dictionary(Of Integer, Dictionary(Of String, Object)))
                    mCols = New List(Of Dictionary(Of String, Object))
                    mAll = New Dictionary(Of String, Object) From {{"GridColor", mAll("GridColor")}}
                    mSpans = New List(Of Integer())
                    mMaxRows = 0 : mMaxCols = 0 : mActiveRow = 1 : mActiveCol = 1 : mTopRow = 1 : mLeftCol = 1
                    MaxCols = 500 : MaxRows = 500
                End If
                Invalidate()
            End Set
        End Property
        Public Property SelLength As Integer

        Public Property GridColor As Color
            Get
                Return mAll("GridColor")
            End Get
            Set(ByVal value As Color)
                mAll("GridColor") = value : Invalidate()
            End Set
        End Property

        Public Property MaxRows As Integer
            Get
                Return mMaxRows
            End Get
            Set(ByVal value As Integer)
                EndEdit(True)
                mMaxRows = Math.Max(0, value)
                Do While mRows.Count > mMaxRows + 1 : mRows.RemoveAt(mRows.Count - 1) : Loop
                Do While mRows.Count < mMaxRows + 1 : mRows.Add(New Dictionary(Of Integer, Dictionary(Of String, Object))) : Loop
                mSpans.RemoveAll(Function(s) s(1) > mMaxRows)
                mActiveRow = Math.Max(1, Math.Min(mActiveRow, mMaxRows))
                mTopRow = Math.Max(1, Math.Min(mTopRow, mMaxRows))
                Relayout()
            End Set
        End Property

        Public Property MaxCols As Integer
            Get
                Return mMaxCols
            End Get
            Set(ByVal value As Integer)
                EndEdit(True)
                mMaxCols = Math.Max(0, value)
                Do While mCols.Count > mMaxCols + 1 : mCols.RemoveAt(mCols.Count - 1) : Loop
                Do While mCols.Count < mMaxCols + 1 : mCols.Add(New Dictionary(Of String, Object)) : Loop
                For Each r In mRows
                    For Each c In r.Keys.Where(Function(k) k > mMaxCols).ToList() : r.Remove(c) : Next
                Next
                mSpans.RemoveAll(Function(s) s(0) > mMaxCols)
                mActiveCol = Math.Max(1, Math.Min(mActiveCol, mMaxCols))
                mLeftCol = Math.Max(1, Math.Min(mLeftCol, mMaxCols))
                Relayout()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                mCol = value
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                mRow = value
            End Set
        End Property

        Public Property Col2 As Integer
            Get
                Return mCol2
            End Get
            Set(ByVal value As Integer)
                mCol2 = value
            End Set
        End Property

        Public Property Row2 As Integer
            Get
                Return mRow2
            End Get
            Set(ByVal value As Integer)
                mRow2 = value
            End Set
        End Property

        Public ReadOnly Property ActiveCol As Integer
            Get
                Return mActiveCol
            End Get
        End Property

        Public ReadOnly Property ActiveRow As Integer
            Get
                Return mActiveRow
            End Get
        End Property

        Public Property TopRow As Integer
            Get
                Return mTopRow
            End Get
            Set(ByVal value As Integer)
                mTopRow = Math.Max(1, Math.Min(value, Math.Max(1, mMaxRows)))
                Relayout()
            End Set
        End Property

        Public Property LeftCol As Integer
            Get
                Return mLeftCol
            End Get
            Set(ByVal value As Integer)
                mLeftCol = Math.Max(1, Math.Min(value, Math.Max(1, mMaxCols)))
                Relayout()
            End Set
        End Property

        ' The last row that holds any text.
        Public ReadOnly Property DataRowCnt As Integer
            Get
                For r = mMaxRows To 1 Step -1
                    For Each c In mRows(r).Keys
                        If c > 0 AndAlso CStr(CellValue(c, r, "Text", "")) <> "" Then Return r
                    Next
                Next
                Return 0
            End Get
        End Property

        ' Setting it True opens the active cell for typing, False closes it.
        Public Property CtlEditMode As Boolean
            Get
                Return mEditing IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value Then BeginEdit(Nothing) Else EndEdit(True)
            End Set
        End Property

#Region "Cell settings"
        Private Function Bag(ByVal c As Integer, ByVal r As Integer) As Dictionary(Of String, Object)
            If r < 0 AndAlso c < 0 Then Return mAll
            If r < 0 Then Return If(c < mCols.Count, mCols(c), Nothing)
            If r >= mRows.Count Then Return Nothing
            Dim b As Dictionary(Of String, Object) = Nothing
            If Not mRows(r).TryGetValue(c, b) Then
                b = New Dictionary(Of String, Object)
                mRows(r)(c) = b
            End If
            Return b
        End Function

        ' A cell's setting: its own, else its row's, else its column's, else the grid's (the headers, row 0
        ' and column 0, take none of the settings made for all rows or all columns).
        Private Function CellValue(ByVal c As Integer, ByVal r As Integer, ByVal key As String, ByVal def As Object) As Object
            Dim b As Dictionary(Of String, Object) = Nothing, v As Object = Nothing
            If r >= 0 AndAlso r < mRows.Count Then
                If c >= 0 AndAlso mRows(r).TryGetValue(c, b) AndAlso b.TryGetValue(key, v) Then Return v
                If c <> 0 AndAlso mRows(r).TryGetValue(-1, b) AndAlso b.TryGetValue(key, v) Then Return v
            End If
            If r <> 0 AndAlso c >= 0 AndAlso c < mCols.Count AndAlso mCols(c).TryGetValue(key, v) Then Return v
            If r <> 0 AndAlso c <> 0 AndAlso mAll.TryGetValue(key, v) Then Return v
            Return def
        End Function

        Private Function GetP(ByVal key As String, ByVal def As Object) As Object
            If key = "Text" AndAlso mEditing Is mEdit AndAlso mEditCol = mCol AndAlso mEditRow = mRow Then Return mEdit.Text
            Return CellValue(mCol, mRow, key, def)
        End Function

        ' Sets a setting on the cell Col/Row, or on the block Col..Col2 x Row..Row2 in block mode;
        ' -1 stands for every column or row (their own setting is kept for rows and columns added later).
        Private Sub SetP(ByVal key As String, ByVal value As Object)
            Dim c1 = mCol, c2 = mCol, r1 = mRow, r2 = mRow
            If BlockMode Then c1 = Math.Min(mCol, mCol2) : c2 = Math.Max(mCol, mCol2) : r1 = Math.Min(mRow, mRow2) : r2 = Math.Max(mRow, mRow2)
            ' A block over every row (or column) is set as a setting of the whole columns (or rows).
            If c1 < 0 OrElse c2 < 0 OrElse (BlockMode AndAlso c1 = 1 AndAlso c2 >= mMaxCols AndAlso c2 > 1) Then c1 = -1 : c2 = -1
            If r1 < 0 OrElse r2 < 0 OrElse (BlockMode AndAlso r1 = 1 AndAlso r2 >= mMaxRows AndAlso r2 > 1) Then r1 = -1 : r2 = -1
            For r = r1 To r2
                For c = c1 To c2
                    Dim b = Bag(c, r)
                    If b IsNot Nothing Then b(key) = value
                    If r < 0 OrElse c < 0 Then
                        For rr = If(r < 0, 1, r) To If(r < 0, mMaxRows, Math.Min(r, mMaxRows))
                            For cc = If(c < 0, 1, c) To If(c < 0, mMaxCols, c)
                                Dim cb As Dictionary(Of String, Object) = Nothing
                                If mRows(rr).TryGetValue(cc, cb) Then cb.Remove(key)
                            Next
                            If r < 0 AndAlso c < 0 AndAlso mRows(rr).ContainsKey(-1) Then mRows(rr)(-1).Remove(key)
                        Next
                        If r < 0 AndAlso c < 0 Then
                            For Each cb In mCols : cb.Remove(key) : Next
                        End If
                    End If
                Next
            Next
            If mEditing IsNot Nothing AndAlso key = "Text" AndAlso mEditCol = mCol AndAlso mEditRow = mRow Then EndEdit(False)
            Invalidate()
        End Sub

        Private Function DecPlaces(ByVal c As Integer, ByVal r As Integer) As Integer
            Return CInt(CellValue(c, r, If(CellValue(c, r, "CellType", FPSpread.CellTypeConstants.CellTypeEdit) = FPSpread.CellTypeConstants.CellTypeFloat, "TypeFloatDecimalPlaces", "TypeNumberDecPlaces"), 2))
        End Function

        ' The text a cell shows: number cells show their decimals.
        Private Function CellText(ByVal c As Integer, ByVal r As Integer) As String
            Dim t = CStr(CellValue(c, r, "Text", ""))
            Dim ct As Integer = CellValue(c, r, "CellType", FPSpread.CellTypeConstants.CellTypeEdit)
            If (ct = FPSpread.CellTypeConstants.CellTypeNumber OrElse ct = FPSpread.CellTypeConstants.CellTypeFloat) AndAlso t <> "" AndAlso IsNumeric(t) Then
                Return CDbl(t).ToString("F" & DecPlaces(c, r))
            End If
            Return t
        End Function

        Public Shadows Property Text As String
            Get
                If mEditing Is mEdit AndAlso mEditCol = mCol AndAlso mEditRow = mRow Then Return mEdit.Text
                Return CellText(mCol, mRow)
            End Get
            Set(ByVal value As String)
                SetP("Text", If(value, ""))
            End Set
        End Property

        Public Property Value As Object
            Get
                Return GetP("Text", "")
            End Get
            Set(ByVal value As Object)
                SetP("Text", If(value Is Nothing OrElse IsDBNull(value), "", CStr(value)))
            End Set
        End Property

        Public Function SetText(ByVal col As Integer, ByVal row As Integer, ByVal value As Object) As Boolean
            If row < 0 OrElse row > mMaxRows OrElse col < 0 OrElse col > mMaxCols Then Return False
            Bag(col, row)("Text") = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
            Invalidate()
            Return True
        End Function

        Public Function GetText(ByVal col As Integer, ByVal row As Integer, ByRef value As Object) As Boolean
            If row < 0 OrElse row > mMaxRows OrElse col < 0 OrElse col > mMaxCols Then Return False
            value = CellText(col, row)
            Return value <> ""
        End Function

        Public Property CellType As FPSpread.CellTypeConstants
            Get
                Return GetP("CellType", FPSpread.CellTypeConstants.CellTypeEdit)
            End Get
            Set(ByVal value As FPSpread.CellTypeConstants)
                SetP("CellType", CInt(value))
            End Set
        End Property

        Public Property TypeHAlign As FPSpread.TypeHAlignConstants
            Get
                Return GetP("TypeHAlign", FPSpread.TypeHAlignConstants.TypeHAlignLeft)
            End Get
            Set(ByVal value As FPSpread.TypeHAlignConstants)
                SetP("TypeHAlign", CInt(value))
            End Set
        End Property

        Public Property TypeVAlign As FPSpread.TypeVAlignConstants
            Get
                Return GetP("TypeVAlign", FPSpread.TypeVAlignConstants.TypeVAlignCenter)
            End Get
            Set(ByVal value As FPSpread.TypeVAlignConstants)
                SetP("TypeVAlign", CInt(value))
            End Set
        End Property

        Public Property Lock As Boolean
            Get
                Return GetP("Lock", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("Lock", value)
            End Set
        End Property

        Public Shadows Property BackColor As Color
            Get
                Return GetP("BackColor", Color.White)
            End Get
            Set(ByVal value As Color)
                SetP("BackColor", value)
            End Set
        End Property

        Public Shadows Property ForeColor As Color
            Get
                Return GetP("ForeColor", Color.Black)
            End Get
            Set(ByVal value As Color)
                SetP("ForeColor", value)
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return GetP("FontBold", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("FontBold", value)
            End Set
        End Property

        Public Property FontUnderline As Boolean
            Get
                Return GetP("FontUnderline", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("FontUnderline", value)
            End Set
        End Property

        Public Property FontSize As Single
            Get
                Return GetP("FontSize", Font.SizeInPoints)
            End Get
            Set(ByVal value As Single)
                SetP("FontSize", value)
            End Set
        End Property

        Public Property FontName As String
            Get
                Return GetP("FontName", Font.Name)
            End Get
            Set(ByVal value As String)
                SetP("FontName", value)
            End Set
        End Property

        Public Property CellTag As String
            Get
                ' An empty tag reads as Nothing, as the control hands it (the screens ask "CellTag Is Nothing").
                Dim tag As String = GetP("CellTag", Nothing)
                Return If(tag = "", Nothing, tag)
            End Get
            Set(ByVal value As String)
                SetP("CellTag", value)
            End Set
        End Property

        Public Property CellNote As String
            Get
                Return GetP("CellNote", "")
            End Get
            Set(ByVal value As String)
                SetP("CellNote", value)
            End Set
        End Property

        ' Combo box cells: the items separated by tabs, and the index of the one the cell holds.
        Public Property TypeComboBoxList As String
            Get
                Return GetP("TypeComboBoxList", "")
            End Get
            Set(ByVal value As String)
                SetP("TypeComboBoxList", value)
            End Set
        End Property

        Public Property TypeComboBoxCurSel As Integer
            Get
                Return Array.IndexOf(CStr(GetP("TypeComboBoxList", "")).Split(vbTab), CStr(GetP("Text", "")))
            End Get
            Set(ByVal value As Integer)
                Dim items = CStr(GetP("TypeComboBoxList", "")).Split(vbTab)
                SetP("Text", If(value >= 0 AndAlso value < items.Length, items(value), ""))
            End Set
        End Property

        Public Property TypeNumberDecPlaces As Integer
            Get
                Return GetP("TypeNumberDecPlaces", 2)
            End Get
            Set(ByVal value As Integer)
                SetP("TypeNumberDecPlaces", value)
            End Set
        End Property

        Public Property TypeFloatDecimalPlaces As Integer
            Get
                Return GetP("TypeFloatDecimalPlaces", 2)
            End Get
            Set(ByVal value As Integer)
                SetP("TypeFloatDecimalPlaces", value)
            End Set
        End Property

        Public Property TypeNumberMin As Double
            Get
                Return GetP("TypeNumberMin", Double.MinValue)
            End Get
            Set(ByVal value As Double)
                SetP("TypeNumberMin", value)
            End Set
        End Property

        Public Property TypeNumberMax As Double
            Get
                Return GetP("TypeNumberMax", Double.MaxValue)
            End Get
            Set(ByVal value As Double)
                SetP("TypeNumberMax", value)
            End Set
        End Property

        ' The decimal point character of number cells.
        Public Property TypeNumberDecimal As String
            Get
                ' Stored only. Typing into number cells accepts '.' whatever is set here, and
                ' shown or parsed numbers follow the current culture through ToString and CDbl.
                ' The control, by contrast, uses this character as the decimal point.
                Return GetP("TypeNumberDecimal", ".")
            End Get
            Set(ByVal value As String)
                SetP("TypeNumberDecimal", value)
            End Set
        End Property

        Public Property TypeMaxEditLen As Integer
            Get
                Return GetP("TypeMaxEditLen", 0)
            End Get
            Set(ByVal value As Integer)
                SetP("TypeMaxEditLen", value)
            End Set
        End Property

        Public Property TypeEditLen As Integer
            Get
                Return GetP("TypeMaxEditLen", 0)
            End Get
            Set(ByVal value As Integer)
                SetP("TypeMaxEditLen", value)
            End Set
        End Property

        Public Property TypeEditMultiLine As Boolean
            Get
                Return GetP("TypeEditMultiLine", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("TypeEditMultiLine", value)
            End Set
        End Property

        Public Property TypeTextWordWrap As Boolean
            Get
                Return GetP("TypeTextWordWrap", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("TypeTextWordWrap", value)
            End Set
        End Property

        Public Property TypeButtonText As String
            Get
                Return GetP("TypeButtonText", "")
            End Get
            Set(ByVal value As String)
                SetP("TypeButtonText", value)
            End Set
        End Property

        Public Property TypeButtonColor As Color
            Get
                Return GetP("TypeButtonColor", SystemColors.Control)
            End Get
            Set(ByVal value As Color)
                SetP("TypeButtonColor", value)
            End Set
        End Property

        Public Property TypeButtonTextColor As Color
            Get
                Return GetP("TypeButtonTextColor", Color.Black)
            End Get
            Set(ByVal value As Color)
                SetP("TypeButtonTextColor", value)
            End Set
        End Property

        Public Property TypeButtonAlign As FPSpread.TypeButtonAlignConstants
            Get
                Return GetP("TypeButtonAlign", FPSpread.TypeButtonAlignConstants.TypeButtonAlignBottom)
            End Get
            Set(ByVal value As FPSpread.TypeButtonAlignConstants)
                SetP("TypeButtonAlign", CInt(value))
            End Set
        End Property

        Public Property TypeButtonPicture As Image
            Get
                Return GetP("TypeButtonPicture", Nothing)
            End Get
            Set(ByVal value As Image)
                SetP("TypeButtonPicture", value)
            End Set
        End Property

        Public Property TypeCheckText As String
            Get
                Return GetP("TypeCheckText", "")
            End Get
            Set(ByVal value As String)
                SetP("TypeCheckText", value)
            End Set
        End Property

        Public Property TypeCheckTextAlign As FPSpread.TypeCheckTextAlignConstants
            Get
                Return GetP("TypeCheckTextAlign", FPSpread.TypeCheckTextAlignConstants.TypeCheckTextAlignRight)
            End Get
            Set(ByVal value As FPSpread.TypeCheckTextAlignConstants)
                SetP("TypeCheckTextAlign", CInt(value))
            End Set
        End Property

        Public Property TypePictPicture As Image
            Get
                Return GetP("TypePictPicture", Nothing)
            End Get
            Set(ByVal value As Image)
                SetP("TypePictPicture", value)
            End Set
        End Property

        Public Property TypePictStretch As Boolean
            Get
                Return GetP("TypePictStretch", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("TypePictStretch", value)
            End Set
        End Property

        Public Property TypePictCenter As Boolean
            Get
                Return GetP("TypePictCenter", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("TypePictCenter", value)
            End Set
        End Property

        Public Property TypePictMaintainScale As Boolean
            Get
                Return GetP("TypePictMaintainScale", False)
            End Get
            Set(ByVal value As Boolean)
                SetP("TypePictMaintainScale", value)
            End Set
        End Property

        Public Property TypeDateFormat As FPSpread.TypeDateFormatConstants
            Get
                ' Stored only, like TypeDateSeparator below: date settings change neither how a
                ' cell's text is shown nor what may be typed, unlike the control's date cells,
                ' which format and check dates.
                Return GetP("TypeDateFormat", FPSpread.TypeDateFormatConstants.TypeDateFormatDDMMYY)
            End Get
            Set(ByVal value As FPSpread.TypeDateFormatConstants)
                SetP("TypeDateFormat", CInt(value))
            End Set
        End Property

        ' The character code of the date separator.
        Public Property TypeDateSeparator As Integer
            Get
                Return GetP("TypeDateSeparator", 47)
            End Get
            Set(ByVal value As Integer)
                SetP("TypeDateSeparator", value)
            End Set
        End Property

        ' Column width in characters, row height in points; a width or height of 0 hides it.
        Public Property ColWidth(ByVal col As Integer) As Single
            Get
                Return CellValue(col, -1, "ColWidth", 8.43F)
            End Get
            Set(ByVal value As Single)
                If col < 0 Then mAll("ColWidth") = value Else If col < mCols.Count Then mCols(col)("ColWidth") = value
                Relayout()
            End Set
        End Property

        Public Property RowHeight(ByVal row As Integer) As Single
            Get
                Return If(row >= 0 AndAlso row < mRows.Count, CellValue(-1, row, "RowHeight", 12.75F), 12.75F)
            End Get
            Set(ByVal value As Single)
                If row < 0 Then mAll("RowHeight") = value Else If row < mRows.Count Then Bag(-1, row)("RowHeight") = value
                Relayout()
            End Set
        End Property

        Public Property ColHidden As Boolean
            Get
                Return CellValue(mCol, -1, "ColHidden", False)
            End Get
            Set(ByVal value As Boolean)
                If mCol < 0 Then mAll("ColHidden") = value Else If mCol < mCols.Count Then mCols(mCol)("ColHidden") = value
                Relayout()
            End Set
        End Property
#End Region

#Region "Rows, columns and actions"
        Private mAction As FPSpread.ActionConstants

        Public Property Action As FPSpread.ActionConstants
            Get
                Return mAction
            End Get
            Set(ByVal value As FPSpread.ActionConstants)
                mAction = value
                Select Case value
                    Case FPSpread.ActionConstants.ActionActiveCell, FPSpread.ActionConstants.ActionGotoCell
                        SetActiveCell(mCol, mRow)
                        ' A header cell made active by the program (a size typed or looked up there).
                        If mRow = 0 Then mActiveRow = 0 : Invalidate()
                    Case FPSpread.ActionConstants.ActionSelectBlock
                        ' Only repaints: no selected block is kept or drawn here, unlike the
                        ' control, where this action selects the block from Col, Row to Col2,
                        ' Row2.
                        Invalidate()
                    Case FPSpread.ActionConstants.ActionClear
                        ClearRange(mCol, mRow, If(BlockMode, mCol2, mCol), If(BlockMode, mRow2, mRow), False)
                    Case FPSpread.ActionConstants.ActionDeleteRow
                        DeleteRows(mRow, If(BlockMode, Math.Abs(mRow2 - mRow) + 1, 1))
                    Case FPSpread.ActionConstants.ActionInsertRow
                        InsertRows(mRow, 1)
                    Case FPSpread.ActionConstants.ActionDeleteCol
                        DeleteCols(mCol, If(BlockMode, Math.Abs(mCol2 - mCol) + 1, 1))
                    Case FPSpread.ActionConstants.ActionInsertCol
                        InsertCols(mCol, 1)
                End Select
            End Set
        End Property

        ' A move the program makes raises LeaveCell as the user's does (and may be cancelled by it).
        Public Sub SetActiveCell(ByVal col As Integer, ByVal row As Integer)
            EndEdit(True)
            Dim lc As New _DSpreadEvents_LeaveCellEvent(mActiveCol, mActiveRow, col, row, False)
            If col <> mActiveCol OrElse row <> mActiveRow Then RaiseEvent LeaveCell(Me, lc)
            If Not lc.cancel Then MakeActive(col, row)
        End Sub

        Private Sub MakeActive(ByVal col As Integer, ByVal row As Integer)
            EndEdit(True)
            mActiveCol = Math.Max(1, Math.Min(col, Math.Max(1, mMaxCols)))
            mActiveRow = Math.Max(1, Math.Min(row, Math.Max(1, mMaxRows)))
            ShowCell(mActiveCol, mActiveRow, FPSpread.PositionConstants.PositionUpperLeft)
        End Sub

        ' Scrolls so that the cell is in view.
        Public Sub ShowCell(ByVal col As Integer, ByVal row As Integer, ByVal position As FPSpread.PositionConstants)
            If row > RowsFrozen AndAlso row <= mMaxRows Then
                If row < mTopRow OrElse position <> FPSpread.PositionConstants.PositionUpperLeft Then mTopRow = Math.Max(1, row)
                If row > mTopRow + 100 Then mTopRow = row - 100
                Do While mTopRow < row AndAlso RowY(row) + RowPx(row) > DataHeight() : mTopRow += 1 : Loop
            End If
            If col > ColsFrozen AndAlso col <= mMaxCols Then
                If col < mLeftCol Then mLeftCol = Math.Max(1, col)
                If col > mLeftCol + 50 Then mLeftCol = col - 50
                Do While mLeftCol < col AndAlso ColX(col) + ColPx(col) > DataWidth() : mLeftCol += 1 : Loop
            End If
            Relayout()
        End Sub

        Public Sub InsertRows(ByVal row As Integer, ByVal count As Integer)
            If row < 1 OrElse row > mMaxRows + 1 Then Return
            EndEdit(True)
            ' The rows below move down; those pushed past MaxRows drop out.
            For i = 1 To count : mRows.Insert(row, New Dictionary(Of Integer, Dictionary(Of String, Object))) : Next
            mRows.RemoveRange(mMaxRows + 1, mRows.Count - mMaxRows - 1)
            For Each s In mSpans
                If s(1) >= row Then s(1) += count
            Next
            mSpans.RemoveAll(Function(s) s(1) > mMaxRows)
            Relayout()
        End Sub

        Public Sub DeleteRows(ByVal row As Integer, ByVal count As Integer)
            If row < 1 OrElse row > mMaxRows Then Return
            EndEdit(False)
            count = Math.Min(count, mMaxRows - row + 1)
            mRows.RemoveRange(row, count)
            For i = 1 To count : mRows.Add(New Dictionary(Of Integer, Dictionary(Of String, Object))) : Next
            mSpans.RemoveAll(Function(s) s(1) >= row AndAlso s(1) < row + count)
            For Each s In mSpans
                If s(1) >= row + count Then s(1) -= count
            Next
            Relayout()
        End Sub

        Public Sub InsertCols(ByVal col As Integer, ByVal count As Integer)
            If col < 1 OrElse col > mMaxCols + 1 Then Return
            EndEdit(True)
            ShiftCols(col, count)
            For i = 1 To count : mCols.Insert(col, New Dictionary(Of String, Object)) : Next
            MaxCols = mMaxCols
        End Sub

        Public Sub DeleteCols(ByVal col As Integer, ByVal count As Integer)
            If col < 1 OrElse col > mMaxCols Then Return
            EndEdit(False)
            count = Math.Min(count, mMaxCols - col + 1)
            For Each r In mRows
                For c = col To col + count - 1 : r.Remove(c) : Next
            Next
            ShiftCols(col + count, -count)
            mCols.RemoveRange(col, count)
            For i = 1 To count : mCols.Add(New Dictionary(Of String, Object)) : Next
            Relayout()
        End Sub

        Private Sub ShiftCols(ByVal fromCol As Integer, ByVal delta As Integer)
            For Each r In mRows
                For Each c In r.Keys.Where(Function(k) k >= fromCol).OrderBy(Function(k) If(delta > 0, -k, k)).ToList()
                    r(c + delta) = r(c) : r.Remove(c)
                Next
            Next
            For Each s In mSpans
                If s(0) >= fromCol Then s(0) += delta
            Next
        End Sub

        ' Clears the text of the range, and with dataOnly False the cells' settings too.
        Public Sub ClearRange(ByVal col As Integer, ByVal row As Integer, ByVal col2 As Integer, ByVal row2 As Integer, ByVal dataOnly As Boolean)
            EndEdit(False)
            For r = Math.Max(0, Math.Min(row, row2)) To Math.Min(mMaxRows, Math.Max(row, row2))
                For c = Math.Max(0, Math.Min(col, col2)) To Math.Min(mMaxCols, Math.Max(col, col2))
                    If dataOnly Then
                        If mRows(r).ContainsKey(c) Then mRows(r)(c).Remove("Text")
                    Else
                        mRows(r).Remove(c)
                    End If
                Next
            Next
            Invalidate()
        End Sub

        ' Joins ncols x nrows cells into the one at col, row.
        Public Sub AddCellSpan(ByVal col As Integer, ByVal row As Integer, ByVal ncols As Integer, ByVal nrows As Integer)
            mSpans.RemoveAll(Function(s) s(0) = col AndAlso s(1) = row)
            mSpans.Add(New Integer() {col, row, Math.Max(1, ncols), Math.Max(1, nrows)})
            Invalidate()
        End Sub

        ' Writes the range as an HTML table to the file (appended to it when append is True).
        Public Function ExportRangeToHTML(ByVal col As Integer, ByVal row As Integer, ByVal col2 As Integer, ByVal row2 As Integer, ByVal fileName As String, ByVal append As Boolean, ByVal logFile As String) As Boolean
            Try
                Dim sb As New System.Text.StringBuilder("<table border=""1"">" & vbCrLf)
                For r = Math.Max(0, row) To Math.Min(mMaxRows, row2)
                    sb.Append("<tr>")
                    For c = Math.Max(0, col) To Math.Min(mMaxCols, col2)
                        If ColPx(c) = 0 OrElse Covered(c, r) Then Continue For
                        Dim s = SpanAt(c, r)
                        sb.Append(If(r = 0, "<th", "<td"))
                        If s IsNot Nothing Then sb.Append(" colspan=""" & s(2) & """ rowspan=""" & s(3) & """")
                        sb.Append(">" & System.Net.WebUtility.HtmlEncode(HeaderOrText(c, r)) & If(r = 0, "</th>", "</td>"))
                    Next
                    sb.Append("</tr>" & vbCrLf)
                Next
                sb.Append("</table>" & vbCrLf)
                If append Then File.AppendAllText(fileName, sb.ToString()) Else File.WriteAllText(fileName, sb.ToString())
                Return True
            Catch ex As Exception
                If logFile <> "" Then
                    Try
                        File.AppendAllText(logFile, ex.Message & vbCrLf)
                    Catch
                    End Try
                End If
                Return False
            End Try
        End Function
#End Region

#Region "Layout and drawing"
        Private Function ColPx(ByVal c As Integer) As Integer
            If c > 0 AndAlso CBool(CellValue(c, -1, "ColHidden", False)) Then Return 0
            Return CInt(ColWidth(c) * 7.5F)
        End Function

        Private Function RowPx(ByVal r As Integer) As Integer
            Return CInt(RowHeight(r) * 4 / 3)
        End Function

        Private Function DataWidth() As Integer
            Return ClientSize.Width - If(mVScroll.Visible, mVScroll.Width, 0)
        End Function

        Private Function DataHeight() As Integer
            Return ClientSize.Height - If(mHScroll.Visible, mHScroll.Height, 0)
        End Function

        ' Columns and rows in view, in order: the header, the frozen ones, then from LeftCol / TopRow on.
        Private Function ViewCols() As List(Of Integer)
            Dim l As New List(Of Integer) From {0}
            Dim x = ColPx(0)
            For c = 1 To mMaxCols
                If c > ColsFrozen AndAlso c < mLeftCol Then Continue For
                If x > DataWidth() Then Exit For
                l.Add(c) : x += ColPx(c)
            Next
            Return l
        End Function

        Private Function ViewRows() As List(Of Integer)
            Dim l As New List(Of Integer) From {0}
            Dim y = RowPx(0)
            For r = 1 To mMaxRows
                If r > RowsFrozen AndAlso r < mTopRow Then Continue For
                If y > DataHeight() Then Exit For
                l.Add(r) : y += RowPx(r)
            Next
            Return l
        End Function

        Private Function VisibleRowCount() As Integer
            Return ViewRows().Count - 1
        End Function

        Private Function ColX(ByVal col As Integer) As Integer
            Dim x = 0
            For Each c In ViewCols()
                If c = col Then Return x
                x += ColPx(c)
            Next
            Return Integer.MaxValue / 2
        End Function

        Private Function RowY(ByVal row As Integer) As Integer
            Dim y = 0
            For Each r In ViewRows()
                If r = row Then Return y
                y += RowPx(r)
            Next
            Return Integer.MaxValue / 2
        End Function

        Private Function SpanAt(ByVal c As Integer, ByVal r As Integer) As Integer()
            Return mSpans.FirstOrDefault(Function(s) s(0) = c AndAlso s(1) = r)
        End Function

        Private Function Covered(ByVal c As Integer, ByVal r As Integer) As Boolean
            Return mSpans.Any(Function(s) c >= s(0) AndAlso c < s(0) + s(2) AndAlso r >= s(1) AndAlso r < s(1) + s(3) AndAlso Not (c = s(0) AndAlso r = s(1)))
        End Function

        Private Function CellRect(ByVal c As Integer, ByVal r As Integer) As Rectangle
            Dim w = ColPx(c), h = RowPx(r)
            Dim s = SpanAt(c, r)
            If s IsNot Nothing Then
                w = 0 : h = 0
                For i = c To Math.Min(mMaxCols, c + s(2) - 1) : w += ColPx(i) : Next
                For i = r To Math.Min(mMaxRows, r + s(3) - 1) : h += RowPx(i) : Next
            End If
            Return New Rectangle(ColX(c), RowY(r), w, h)
        End Function

        Private Function HeaderOrText(ByVal c As Integer, ByVal r As Integer) As String
            Dim t = CellText(c, r)
            If t <> "" OrElse (r > 0 AndAlso c > 0) Then Return t
            If r = 0 AndAlso c > 0 Then
                Dim n = c, s = ""
                Do While n > 0 : s = Chr(65 + (n - 1) Mod 26) & s : n = (n - 1) \ 26 : Loop
                Return s
            End If
            Return If(r > 0, CStr(r), "")
        End Function

        Private Function CellFont(ByVal c As Integer, ByVal r As Integer) As Font
            Dim name = CStr(CellValue(c, r, "FontName", Font.Name))
            Dim size = CSng(CellValue(c, r, "FontSize", Font.SizeInPoints))
            Dim style = If(CBool(CellValue(c, r, "FontBold", False)), FontStyle.Bold, FontStyle.Regular) Or If(CBool(CellValue(c, r, "FontUnderline", False)), FontStyle.Underline, FontStyle.Regular)
            Dim key = name & "|" & size & "|" & CInt(style)
            If Not mFonts.ContainsKey(key) Then mFonts(key) = New Font(name, size, style)
            Return mFonts(key)
        End Function

        Private Sub Relayout()
            If mMaxRows > 0 Then
                mVScroll.Maximum = mMaxRows + 8 : mVScroll.LargeChange = 10 : mVScroll.Value = Math.Min(Math.Max(mTopRow, 1), mMaxRows)
            End If
            mVScroll.Minimum = 1
            If mMaxCols > 0 Then
                mHScroll.Maximum = mMaxCols + 3 : mHScroll.LargeChange = 5 : mHScroll.Value = Math.Min(Math.Max(mLeftCol, 1), mMaxCols)
            End If
            mHScroll.Minimum = 1
            PlaceEditor()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(MyBase.BackColor)
            Dim pen As New Pen(CType(mAll("GridColor"), Color))
            Dim rows = ViewRows(), cols = ViewCols()
            For Each r In rows
                For Each c In cols
                    If ColPx(c) = 0 OrElse RowPx(r) = 0 OrElse Covered(c, r) Then Continue For
                    Dim rc = CellRect(c, r)
                    Dim header = (r = 0 OrElse c = 0)
                    Using br As New SolidBrush(If(header, SystemColors.Control, CType(CellValue(c, r, "BackColor", Color.White), Color)))
                        g.FillRectangle(br, rc)
                    End Using
                    g.DrawRectangle(If(header, SystemPens.ControlDark, pen), rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
                    DrawCell(g, c, r, rc, header)
                    If c = mActiveCol AndAlso r = mActiveRow Then
                        Using p As New Pen(Color.Black, 2)
                            g.DrawRectangle(p, rc.X + 1, rc.Y + 1, rc.Width - 2, rc.Height - 2)
                        End Using
                    End If
                Next
            Next
            pen.Dispose()
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal c As Integer, ByVal r As Integer, ByVal rc As Rectangle, ByVal header As Boolean)
            Dim ct As Integer = If(header, FPSpread.CellTypeConstants.CellTypeStaticText, CellValue(c, r, "CellType", FPSpread.CellTypeConstants.CellTypeEdit))
            Dim fore As Color = CellValue(c, r, "ForeColor", Color.Black)
            Dim inner = Rectangle.Inflate(rc, -2, -1)
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            If CBool(CellValue(c, r, "TypeTextWordWrap", False)) OrElse CBool(CellValue(c, r, "TypeEditMultiLine", False)) Then flags = flags Or TextFormatFlags.WordBreak
            Dim align As FPSpread.TypeHAlignConstants = CellValue(c, r, "TypeHAlign", If(ct = FPSpread.CellTypeConstants.CellTypeNumber OrElse ct = FPSpread.CellTypeConstants.CellTypeFloat OrElse ct = FPSpread.CellTypeConstants.CellTypeInteger, FPSpread.TypeHAlignConstants.TypeHAlignRight, If(header, FPSpread.TypeHAlignConstants.TypeHAlignCenter, FPSpread.TypeHAlignConstants.TypeHAlignLeft)))
            flags = flags Or If(align = FPSpread.TypeHAlignConstants.TypeHAlignRight, TextFormatFlags.Right, If(align = FPSpread.TypeHAlignConstants.TypeHAlignCenter, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
            Select Case ct
                Case FPSpread.CellTypeConstants.CellTypeButton
                    Using br As New SolidBrush(CellValue(c, r, "TypeButtonColor", SystemColors.Control))
                        g.FillRectangle(br, inner)
                    End Using
                    ControlPaint.DrawBorder3D(g, inner, Border3DStyle.Raised)
                    Dim pic As Image = CellValue(c, r, "TypeButtonPicture", Nothing)
                    If pic IsNot Nothing Then g.DrawImage(pic, inner.X + 2, inner.Y + (inner.Height - Math.Min(pic.Height, inner.Height)) \ 2, Math.Min(pic.Width, inner.Height), Math.Min(pic.Height, inner.Height))
                    TextRenderer.DrawText(g, CStr(CellValue(c, r, "TypeButtonText", "")), CellFont(c, r), inner, CellValue(c, r, "TypeButtonTextColor", Color.Black), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Case FPSpread.CellTypeConstants.CellTypeCheckBox
                    Dim box As New Rectangle(inner.X + 2, inner.Y + (inner.Height - 13) \ 2, 13, 13)
                    ControlPaint.DrawCheckBox(g, box, If(Checked(c, r), ButtonState.Checked, ButtonState.Normal))
                    TextRenderer.DrawText(g, CStr(CellValue(c, r, "TypeCheckText", "")), CellFont(c, r), New Rectangle(box.Right + 3, inner.Y, inner.Right - box.Right - 3, inner.Height), fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                Case FPSpread.CellTypeConstants.CellTypePicture
                    Dim pic As Image = CellValue(c, r, "TypePictPicture", Nothing)
                    If pic IsNot Nothing Then
                        Dim dst = inner
                        If CBool(CellValue(c, r, "TypePictMaintainScale", False)) OrElse Not CBool(CellValue(c, r, "TypePictStretch", False)) Then
                            Dim f = If(CBool(CellValue(c, r, "TypePictStretch", False)), Math.Min(inner.Width / pic.Width, inner.Height / pic.Height), Math.Min(1.0, Math.Min(inner.Width / pic.Width, inner.Height / pic.Height)))
                            dst = New Rectangle(inner.X + (inner.Width - CInt(pic.Width * f)) \ 2, inner.Y + (inner.Height - CInt(pic.Height * f)) \ 2, CInt(pic.Width * f), CInt(pic.Height * f))
                        End If
                        g.DrawImage(pic, dst)
                    End If
                Case Else
                    Dim t = If(header, HeaderOrText(c, r), CellText(c, r))
                    If ct = FPSpread.CellTypeConstants.CellTypeComboBox Then
                        ControlPaint.DrawComboButton(g, New Rectangle(inner.Right - 14, inner.Y, 14, inner.Height), ButtonState.Flat)
                        inner.Width -= 15
                    End If
                    TextRenderer.DrawText(g, t, CellFont(c, r), inner, fore, flags)
            End Select
            If CStr(CellValue(c, r, "CellNote", "")) <> "" Then g.FillPolygon(Brushes.Red, New Point() {New Point(rc.Right - 6, rc.Y), New Point(rc.Right, rc.Y), New Point(rc.Right, rc.Y + 6)})
        End Sub

        Private Function Checked(ByVal c As Integer, ByVal r As Integer) As Boolean
            Dim t = CStr(CellValue(c, r, "Text", ""))
            Return t = "1" OrElse String.Equals(t, "True", StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function HitTest(ByVal x As Integer, ByVal y As Integer, ByRef col As Integer, ByRef row As Integer) As Boolean
            col = -1 : row = -1
            Dim cx = 0
            For Each c In ViewCols()
                If x >= cx AndAlso x < cx + ColPx(c) Then col = c : Exit For
                cx += ColPx(c)
            Next
            Dim ry = 0
            For Each r In ViewRows()
                If y >= ry AndAlso y < ry + RowPx(r) Then row = r : Exit For
                ry += RowPx(r)
            Next
            If col < 0 OrElse row < 0 Then Return False
            For Each s In mSpans
                If col >= s(0) AndAlso col < s(0) + s(2) AndAlso row >= s(1) AndAlso row < s(1) + s(3) Then col = s(0) : row = s(1)
            Next
            Return True
        End Function
#End Region

#Region "Typing"
        Private Function Editable(ByVal c As Integer, ByVal r As Integer) As Boolean
            If c < 1 OrElse r < 1 OrElse c > mMaxCols OrElse r > mMaxRows OrElse Not Enabled Then Return False
            Return Not (Protect AndAlso CBool(CellValue(c, r, "Lock", False)))
        End Function

        Private Function IsNumberCell(ByVal c As Integer, ByVal r As Integer) As Boolean
            Dim ct As Integer = CellValue(c, r, "CellType", FPSpread.CellTypeConstants.CellTypeEdit)
            Return ct = FPSpread.CellTypeConstants.CellTypeNumber OrElse ct = FPSpread.CellTypeConstants.CellTypeFloat OrElse ct = FPSpread.CellTypeConstants.CellTypeInteger
        End Function

        ' Opens the active cell for typing, starting from the given text (Nothing keeps the cell's text).
        Private Sub BeginEdit(ByVal start As String)
            If mEditing IsNot Nothing OrElse Not Editable(mActiveCol, mActiveRow) Then Return
            Dim ct As Integer = CellValue(mActiveCol, mActiveRow, "CellType", FPSpread.CellTypeConstants.CellTypeEdit)
            Select Case ct
                Case FPSpread.CellTypeConstants.CellTypeStaticText, FPSpread.CellTypeConstants.CellTypeButton, FPSpread.CellTypeConstants.CellTypeCheckBox, FPSpread.CellTypeConstants.CellTypePicture
                    Return
            End Select
            mEditCol = mActiveCol : mEditRow = mActiveRow
            mEditOld = CStr(CellValue(mEditCol, mEditRow, "Text", ""))
            If ct = FPSpread.CellTypeConstants.CellTypeComboBox Then
                mCombo.Items.Clear()
                mCombo.Items.AddRange(CStr(CellValue(mEditCol, mEditRow, "TypeComboBoxList", "")).Split(New Char() {vbTab(0)}, StringSplitOptions.RemoveEmptyEntries))
                mCombo.SelectedIndex = mCombo.Items.IndexOf(mEditOld)
                mEditing = mCombo
            Else
                mEdit.MaxLength = If(CInt(CellValue(mEditCol, mEditRow, "TypeMaxEditLen", 0)) > 0, CInt(CellValue(mEditCol, mEditRow, "TypeMaxEditLen", 0)), 32767)
                mEdit.Multiline = CBool(CellValue(mEditCol, mEditRow, "TypeEditMultiLine", False))
                mEdit.Font = CellFont(mEditCol, mEditRow)
                mEdit.TextAlign = If(IsNumberCell(mEditCol, mEditRow), HorizontalAlignment.Right, HorizontalAlignment.Left)
                mEdit.Text = If(start, CellText(mEditCol, mEditRow))
                mEdit.SelectionStart = mEdit.Text.Length
                mEditing = mEdit
            End If
            PlaceEditor()
            mEditing.Visible = True
            mEditing.Focus()
            RaiseEvent EditModeEvent(Me, New _DSpreadEvents_EditModeEvent(mEditCol, mEditRow, 1, False))
            If start IsNot Nothing AndAlso start <> "" Then RaiseEvent EditChange(Me, New _DSpreadEvents_EditChangeEvent(mEditCol, mEditRow))
        End Sub

        ' Closes the editor; with keep True the typed text goes into the cell.
        Private Sub EndEdit(ByVal keep As Boolean, Optional ByVal refocus As Boolean = True)
            If mEditing Is Nothing Then Return
            Dim ed = mEditing
            mEditing = Nothing
            Dim t = If(ed Is mCombo, CStr(mCombo.SelectedItem), mEdit.Text)
            If t Is Nothing Then t = mEditOld
            If IsNumberCell(mEditCol, mEditRow) AndAlso t <> "" AndAlso IsNumeric(t) Then
                t = Math.Max(CDbl(CellValue(mEditCol, mEditRow, "TypeNumberMin", Double.MinValue)), Math.Min(CDbl(CellValue(mEditCol, mEditRow, "TypeNumberMax", Double.MaxValue)), CDbl(t))).ToString()
            End If
            Dim changed = keep AndAlso t <> mEditOld AndAlso t <> CellText(mEditCol, mEditRow)
            If changed Then Bag(mEditCol, mEditRow)("Text") = t : ChangeMade = True
            Dim hadFocus = ed.Focused
            ed.Visible = False
            If hadFocus AndAlso refocus Then Focus()
            Invalidate()
            RaiseEvent EditModeEvent(Me, New _DSpreadEvents_EditModeEvent(mEditCol, mEditRow, 0, changed))
            If changed Then RaiseEvent Change(Me, New _DSpreadEvents_ChangeEvent(mEditCol, mEditRow))
        End Sub

        Private Sub PlaceEditor()
            If mEditing Is Nothing Then Return
            Dim rc = CellRect(mEditCol, mEditRow)
            If rc.X > DataWidth() OrElse rc.Y > DataHeight() Then rc = Rectangle.Empty
            mEditing.Bounds = Rectangle.Inflate(rc, -2, -2)
            If mEditing Is mCombo Then mCombo.Width = Math.Max(rc.Width, 40)
        End Sub

        ' Moves the active cell as the user does, raising LeaveCell and LeaveRow (which may cancel it).
        Private Sub MoveTo(ByVal col As Integer, ByVal row As Integer)
            EndEdit(True)
            If col = mActiveCol AndAlso row = mActiveRow Then Return
            Dim lc As New _DSpreadEvents_LeaveCellEvent(mActiveCol, mActiveRow, col, row, False)
            RaiseEvent LeaveCell(Me, lc)
            If lc.cancel Then Return
            If row <> mActiveRow Then
                Dim lr As New _DSpreadEvents_LeaveRowEvent(mActiveRow, mActiveRow = mMaxRows, False, True, row, If(row = mMaxRows, 1, 0), False)
                RaiseEvent LeaveRow(Me, lr)
                If lr.cancel Then Return
            End If
            MakeActive(col, row)
            RaiseEvent SelChange(Me, New _DSpreadEvents_SelChangeEvent(mActiveCol, mActiveRow, mActiveCol, mActiveRow, mActiveCol, mActiveRow))
        End Sub

        Private Sub Navigate(ByVal key As Keys, ByVal shift As Boolean)
            Dim c = mActiveCol, r = mActiveRow
            Select Case key
                Case Keys.Up : r -= 1
                Case Keys.Down : r += 1
                Case Keys.Left : c -= 1
                Case Keys.Right : c += 1
                Case Keys.Tab : c += If(shift, -1, 1)
                Case Keys.PageUp : r -= Math.Max(1, VisibleRowCount() - 1)
                Case Keys.PageDown : r += Math.Max(1, VisibleRowCount() - 1)
                Case Keys.Home : c = 1
                Case Keys.End : c = mMaxCols
                Case Keys.Enter
                    Select Case EditEnterAction
                        Case 1 : r -= 1
                        Case 2 : r += 1
                        Case 3 : c -= 1
                        Case 4, 5 : c += 1
                        Case Else : Return
                    End Select
            End Select
            Do While c >= 1 AndAlso c <= mMaxCols AndAlso c <> mActiveCol AndAlso ColPx(c) = 0
                c += If(c < mActiveCol, -1, 1)
            Loop
            Do While r >= 1 AndAlso r <= mMaxRows AndAlso r <> mActiveRow AndAlso RowPx(r) = 0
                r += If(r < mActiveRow, -1, 1)
            Loop
            If c < 1 OrElse r < 1 Then
                RaiseEvent Advance(Me, New _DSpreadEvents_AdvanceEvent(False))
            ElseIf c > mMaxCols OrElse r > mMaxRows Then
                If key = Keys.Tab OrElse (key = Keys.Enter AndAlso EditEnterAction = 5) Then
                    If r < mMaxRows Then
                        MoveTo(1, r + 1) : Return
                    End If
                End If
                RaiseEvent Advance(Me, New _DSpreadEvents_AdvanceEvent(True))
            Else
                MoveTo(c, r)
            End If
        End Sub

        Private Shared Function ShiftCode(ByVal m As Keys) As Short
            Return CShort(If((m And Keys.Shift) = Keys.Shift, 1, 0) Or If((m And Keys.Control) = Keys.Control, 2, 0) Or If((m And Keys.Alt) = Keys.Alt, 4, 0))
        End Function

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Tab, Keys.Enter, Keys.Escape, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ' Keys typed into an ActiveX grid do not pass through the form's KeyPreview.
        Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
            Return False
        End Function

        Protected Overrides Function ProcessKeyMessage(ByRef m As Message) As Boolean
            Return ProcessKeyEventArgs(m)
        End Function

        ' Keys pressed on the grid or in its editor: the screen sees them first, then the grid moves.
        Private Function GridKeyDown(ByVal e As KeyEventArgs) As Boolean
            Dim k As New _DSpreadEvents_KeyDownEvent(CShort(e.KeyCode), ShiftCode(e.Modifiers))
            Dim cell = mActiveCol & "," & mActiveRow
            RaiseEvent KeyDownEvent(Me, k)
            If k.keyCode = 0 OrElse cell <> mActiveCol & "," & mActiveRow Then Return True
            Select Case e.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Tab, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Enter
                    Navigate(e.KeyCode, e.Shift) : Return True
                Case Keys.F2
                    If mActiveRow > 0 Then BeginEdit(Nothing)
                    Return True
                Case Keys.Space
                    Return ClickCell(mActiveCol, mActiveRow)
            End Select
            Return False
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If GridKeyDown(e) Then e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            RaiseEvent KeyUpEvent(Me, New _DSpreadEvents_KeyUpEvent(CShort(e.KeyCode), ShiftCode(e.Modifiers)))
        End Sub

        Private Function GridKeyPress(ByVal ch As Char) As Char
            Dim k As New _DSpreadEvents_KeyPressEvent(CShort(AscW(ch)))
            RaiseEvent KeyPressEvent(Me, k)
            Return ChrW(k.keyAscii)
        End Function

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If mEditing IsNot Nothing Then Return
            Dim ch = GridKeyPress(e.KeyChar)
            e.Handled = True
            If Asc(ch) < 32 Then Return
            If IsNumberCell(mActiveCol, mActiveRow) AndAlso Not (Char.IsDigit(ch) OrElse ch = "."c OrElse ch = "-"c) Then Return
            BeginEdit(CStr(ch))
        End Sub

        Private Sub mEdit_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mEdit.KeyDown, mCombo.KeyDown
            Select Case e.KeyCode
                Case Keys.Escape
                    EndEdit(False) : e.Handled = True
                Case Keys.Enter, Keys.Tab, Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown
                    If sender Is mCombo AndAlso mCombo.DroppedDown Then Return
                    If e.KeyCode = Keys.Enter AndAlso mEdit.Multiline AndAlso e.Alt Then Return
                    EndEdit(True)
                    GridKeyDown(e) : e.Handled = True : e.SuppressKeyPress = True
                Case Else
                    Dim k As New _DSpreadEvents_KeyDownEvent(CShort(e.KeyCode), ShiftCode(e.Modifiers))
                    RaiseEvent KeyDownEvent(Me, k)
                    If k.keyCode = 0 Then e.Handled = True : e.SuppressKeyPress = True
            End Select
        End Sub

        Private Sub mEdit_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles mEdit.PreviewKeyDown, mCombo.PreviewKeyDown
            If e.KeyCode = Keys.Tab OrElse e.KeyCode = Keys.Enter Then e.IsInputKey = True
        End Sub

        Private Sub mEdit_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mEdit.KeyUp, mCombo.KeyUp
            RaiseEvent KeyUpEvent(Me, New _DSpreadEvents_KeyUpEvent(CShort(e.KeyCode), ShiftCode(e.Modifiers)))
        End Sub

        Private Sub mEdit_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles mEdit.KeyPress
            Dim ch = GridKeyPress(e.KeyChar)
            If Asc(ch) = 0 Then e.Handled = True : Return
            If Asc(ch) >= 32 AndAlso IsNumberCell(mEditCol, mEditRow) AndAlso Not (Char.IsDigit(ch) OrElse ch = "."c OrElse ch = "-"c) Then e.Handled = True : Return
            e.KeyChar = ch
        End Sub

        Private Sub mEdit_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mEdit.TextChanged
            If mEditing Is mEdit Then RaiseEvent EditChange(Me, New _DSpreadEvents_EditChangeEvent(mEditCol, mEditRow))
        End Sub

        Private Sub mCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles mCombo.SelectionChangeCommitted
            If mEditing IsNot mCombo Then Return
            Bag(mEditCol, mEditRow)("Text") = CStr(mCombo.SelectedItem)
            RaiseEvent ComboSelChange(Me, New _DSpreadEvents_ComboSelChangeEvent(mEditCol, mEditRow))
        End Sub

        Private Sub mEdit_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles mEdit.Leave, mCombo.Leave
            ' Mono leaves the focused control of an MDI child when the child is made active again (a
            ' dialog or message box closed) and then focuses it again: the editor stays open for that.
            Dim f = FindForm()
            If f IsNot Nothing AndAlso f.ActiveControl Is sender AndAlso f.MdiParent IsNot Nothing AndAlso f.MdiParent.ActiveControl Is f Then Return
            If mEditing Is sender Then EndEdit(True, False)
        End Sub
#End Region

#Region "Mouse"
        ' A click on a button or check box cell: the check box turns over; both raise ButtonClicked.
        Private Function ClickCell(ByVal c As Integer, ByVal r As Integer) As Boolean
            Dim ct As Integer = CellValue(c, r, "CellType", FPSpread.CellTypeConstants.CellTypeEdit)
            If ct <> FPSpread.CellTypeConstants.CellTypeButton AndAlso ct <> FPSpread.CellTypeConstants.CellTypeCheckBox Then Return False
            If Not Editable(c, r) Then Return True
            If ct = FPSpread.CellTypeConstants.CellTypeCheckBox Then
                Bag(c, r)("Text") = If(Checked(c, r), "0", "1") : ChangeMade = True : Invalidate()
            End If
            RaiseEvent ButtonClicked(Me, New _DSpreadEvents_ButtonClickedEvent(c, r, If(ct = FPSpread.CellTypeConstants.CellTypeCheckBox AndAlso Not Checked(c, r), 0, 1)))
            If ct = FPSpread.CellTypeConstants.CellTypeCheckBox Then RaiseEvent Change(Me, New _DSpreadEvents_ChangeEvent(c, r))
            Return True
        End Function

        Private Shared Function ButtonCode(ByVal b As MouseButtons) As Short
            Return CShort(If(b = MouseButtons.Left, 1, If(b = MouseButtons.Right, 2, If(b = MouseButtons.Middle, 4, 0))))
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim c, r As Integer
            If Not HitTest(e.X, e.Y, c, r) Then Return
            If r > 0 AndAlso c > 0 Then MoveTo(c, r)
            If mActiveCol <> c OrElse mActiveRow <> r Then
                If r > 0 AndAlso c > 0 Then Return
            End If
            RaiseEvent ClickEvent(Me, New _DSpreadEvents_ClickEvent(c, r))
            If e.Button <> MouseButtons.Left OrElse r < 1 OrElse c < 1 OrElse ClickCell(c, r) Then Return
            If CInt(CellValue(c, r, "CellType", FPSpread.CellTypeConstants.CellTypeEdit)) = FPSpread.CellTypeConstants.CellTypeComboBox Then
                BeginEdit(Nothing)
                If mEditing Is mCombo Then mCombo.DroppedDown = True
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim c, r As Integer
            If Not HitTest(e.X, e.Y, c, r) Then Return
            RaiseEvent DblClick(Me, New _DSpreadEvents_DblClickEvent(c, r))
            If c = mActiveCol AndAlso r = mActiveRow AndAlso Focused Then BeginEdit(Nothing)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            RaiseEvent MouseMoveEvent(Me, New _DSpreadEvents_MouseMoveEvent(ButtonCode(e.Button), ShiftCode(ModifierKeys), e.X, e.Y))
            Dim c, r As Integer
            If Not HitTest(e.X, e.Y, c, r) OrElse c & "," & r = mTipCell Then Return
            mTipCell = c & "," & r
            Dim tip = CStr(CellValue(c, r, "CellNote", ""))
            If TextTip <> FPSpread.TextTipConstants.TextTipOff Then
                Dim tf As New _DSpreadEvents_TextTipFetchEvent(c, r, 0, 0, "", False)
                RaiseEvent TextTipFetch(Me, tf)
                If tf.showTip Then tip = tf.tipText
            End If
            mTip.SetToolTip(Me, tip)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            RaiseEvent MouseUpEvent(Me, New _DSpreadEvents_MouseUpEvent(ButtonCode(e.Button), ShiftCode(ModifierKeys), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            TopRow = mTopRow - Math.Sign(e.Delta) * 3
        End Sub

        Private Sub mVScroll_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles mVScroll.Scroll
            TopRow = e.NewValue
        End Sub

        Private Sub mHScroll_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles mHScroll.Scroll
            LeftCol = e.NewValue
        End Sub
#End Region

    End Class

    Public Class AxvaSpread
        Inherits SpreadGrid

        Public Shadows Sub set_ColWidth(ByVal col As Integer, ByVal value As Single)
            ColWidth(col) = value
        End Sub

        Public Shadows Sub set_RowHeight(ByVal row As Integer, ByVal value As Single)
            RowHeight(row) = value
        End Sub
    End Class

End Namespace

' The same grid under the names the ADO-bound and Unicode versions of the control go by.
Namespace AxFPSpreadADO
    Public Class AxfpSpread
        Inherits Global.AxFPSpread.AxvaSpread
    End Class
End Namespace

Namespace AxFPUSpreadADO
    Public Class AxfpSpread
        Inherits Global.AxFPSpread.AxvaSpread
    End Class
End Namespace
