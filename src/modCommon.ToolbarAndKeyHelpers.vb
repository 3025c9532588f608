' Shared Windows Forms helpers: toolbar visibility patterns, toolbar click routing, a compact date
' string, a grid header button, keystroke filters, an XML-to-DataSet conversion, grid row deletion
' with renumbering, and tab page selection. The module holds no fields, so the methods share no
' state and can be called in any order. The toolbar helpers assume at least nine buttons and
' change a tenth only when exactly one more is present; callers act on the keystroke filters'
' results themselves.
Option Strict Off
Option Explicit On
Imports System.Web.Security
Partial Public Module modCommon

    ''' <summary>
    ''' Changes only buttons whose Tag is non-empty, so untagged slots keep their visibility. In the
    ''' display state, tagged slots 1, 2, 5, 7, 8 and 9 are shown and 0, 3, 4 and 6 are hidden. A
    ''' toolbar with fewer than nine buttons raises an index error.
    ''' </summary>
    Public Sub ToolbarWhenDisplay(ByVal tolbar As System.Windows.Forms.ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = True
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = True
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = False
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = False
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = False
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = True
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = True
            ' A nine-button toolbar stops here, and buttons past index 9 are never touched.
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = True
        End With
    End Sub

    ''' <summary>
    ''' In the cancel state, only tagged slots 0, 7 and 8 are shown; the other tagged slots are
    ''' hidden.
    ''' </summary>
    Public Sub ToolbarWhenCancel(ByVal tolbar As System.Windows.Forms.ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = True
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = False
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = False
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = False
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = False
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = True
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = True
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Pads month and day to two digits, so month 3 becomes "03" and day 11 stays "11". The year is
    ''' not padded, so years below 1000 give fewer than eight characters.
    ''' </summary>
    Public Function DtToYMD(ByVal dtDate As Date) As String
        DtToYMD = CStr(Year(dtDate)) & IIf(Month(dtDate) < 10, "0" & CStr(Month(dtDate)), Month(dtDate)) _
                & IIf(Day(dtDate) < 10, "0" & CStr(Day(dtDate)), Day(dtDate))
    End Function

    ''' <summary>
    ''' Routes by the clicked button's Tag, compared as a case-sensitive string. Add and Edit go to
    ''' ToolbarWhenAdd; Save, Delete and Mode go to ToolbarWhenLoad; Help goes to
    ''' ToolbarWhenEditOrDelete. Exit closes the form, and any other Tag does nothing.
    ''' </summary>
    Public Sub GenrForTblr(ByVal Evt As System.Windows.Forms.ToolBarButtonClickEventArgs, ByVal tbl As System.Windows.Forms.ToolBar, ByVal frm As System.Windows.Forms.Form)
        With Evt.Button
            Select Case .Tag
                Case "Add"
                    Call ToolbarWhenAdd(tbl)
                Case "Save"
                    Call ToolbarWhenLoad(tbl)
                Case "Edit"
                    Call ToolbarWhenAdd(tbl)
                Case "Delete"
                    Call ToolbarWhenLoad(tbl)
                Case "Mode"
                    Call ToolbarWhenLoad(tbl)
                Case "Help"
                    Call ToolbarWhenEditOrDelete(tbl)
                Case "Exit"
                    frm.Close()
            End Select
        End With
    End Sub

    '---------------------------------------------------------------------
    '   Doc dinh dang button nguoi dung trong luoi
    '
    '   Parameters input:
    '       grdDetails
    '       lngColName-: cot muon dinh dang
    '---------------------------------------------------------------------

    Public Sub GridColumnPict(ByVal grdDetails As Object, ByVal lngColName As Long)
        Dim LngMaxRow As Long
        ' A form instance is created only to borrow the first image of its imgHelp list, and it is
        ' disposed once the cell is set.
        Dim msgHDC As New frmMain
        Dim lngRowCount As Long
        Dim strName As String
        Dim strTypeButtonText As String

        Call modGen.BlockGrid(grdDetails, False)
        With grdDetails
            LngMaxRow = CLng(.MaxRows)
            ' Only row 0 of the chosen column is changed; its current text is read and reused as
            ' the button caption.
            .Row = 0
            .Col = lngColName
            strName = Trim(.Text)
            .CellType = 7
            .TypeButtonPicture = msgHDC.imgHelp.Images(0)
            .TypeButtonText = Trim(strName)
            .TypeButtonAlign = 2
            ' RGB(224, 224, 224) is an even light gray, converted from an OLE color value to a
            ' Color.
            .typebuttoncolor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
        End With
        msgHDC.Dispose()
    End Sub

    '============== Nhap du lieu so =========================================================================

    '----------------------------------------------------------------------------------------
    '       Tham so Input:
    '           inputStr:     Chuoi nhap vao
    '           decimals:    So so thap phan cho phep
    '           KeyAscii:   Bien dung de xet xem dau nguoi dung nhao vao
    '           selStart:   Bien xac dinh xem dau nguoi dung dat o vi tri nao
    '       Tham so Output:
    '           Boolean :   Cho phep nhap hav khong?
    '       Ham nay dung de kiem tra cac dau nhap vao cua so
    '------------------------------------------------------------------------------------------

    Public Function CheckNumber( _
                        ByVal inputStr As String, ByVal Decimals As Short, _
                        ByVal e As System.Windows.Forms.KeyPressEventArgs, _
                        ByVal SelStart As Short _
                    ) As Boolean
        ' A result of True means the key should be rejected and False means it should be accepted.
        ' Only the duplicate-minus branch also sets e.Handled itself, so callers must act on the
        ' result.
        Dim strList As Object

        strList = "1234567890.-"
        ' Backspace is always accepted, even when it would remove the only digit.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Back Then
            CheckNumber = False
            Exit Function
        End If
        If InStr(CStr(strList), e.KeyChar) < 1 Then
            CheckNumber = True
            Exit Function
        End If
        If Decimals = 0 And e.KeyChar = "." Then
            CheckNumber = True
            Exit Function
        End If
        If e.KeyChar = "." And InStr(inputStr, ".") > 0 Then
            CheckNumber = True
            Exit Function
        End If
        ' A minus is accepted only when none is present yet and the caret is at position 0.
        If e.KeyChar = "-" Then
            If InStr(inputStr, "-") > 0 Then
                CheckNumber = True
                e.Handled = True
            Else
                If SelStart = 0 Then
                    CheckNumber = False
                    Exit Function
                Else
                    CheckNumber = True
                    Exit Function
                End If
            End If
        Else
            If InStr(inputStr, ".") > 0 Then
                ' Counts the characters after the first dot, whatever the caret position. With
                ' Decimals 2 and input "3.14", the count is 2, which is greater than 1, so any
                ' further digit is rejected, even one typed before the dot.
                If Trim(Len(Mid(inputStr, InStr(inputStr, ".") + 1))) > Decimals - 1 Then
                    CheckNumber = True
                    Exit Function
                End If
            End If
            CheckNumber = False
        End If
    End Function

    '------------------------------------------------------------------
    '   Kiem tra cac key tren osk phu hop voi tung loai control
    '   Parameters input:
    '       ckey        - Asc(KeyAscii)
    '       ktype       - Loai Key
    '                   0 - Text
    '                   1 - Number
    '                   2 - Name
    '                   3 - Tel
    '                   4 - Date
    '                   5- Money
    '------------------------------------------------------------------
    ' The key types above by name.
    Public Enum FieldType
        ''' <summary>
        ''' The values match the ktype codes that f_ValidKey switches on.
        ''' </summary>
        Text = 0
        Numeric = 1
        Name = 2
        Tel = 3
        [Date] = 4
        Money = 5
    End Enum

    ''' <summary>
    ''' Returns the key code when the key is accepted and 0 when it is rejected. Backspace always
    ''' passes. A ktype outside 0 to 5 falls through and returns the default 0.
    ''' </summary>
    Public Function f_ValidKey(ByVal ckey As Integer, Optional ByVal ktype As Integer = FieldType.Text) As Integer
        On Error GoTo f_ValidKey_Err
        If ckey = System.Windows.Forms.Keys.Back Then           'Nut backspace
            f_ValidKey = ckey
            Exit Function
        End If
        Select Case ktype
            ' text
            Case 0
                If Chr(ckey) = "'" Then
                    f_ValidKey = 0
                Else
                    f_ValidKey = ckey
                End If
                Exit Function
                ' number
            Case 1
                If InStr(1, "0123456789.", Chr(ckey)) = 0 Then
                    f_ValidKey = 0
                Else
                    f_ValidKey = ckey
                End If
                Exit Function
                ' name
            Case 2
                ' Accepts only ASCII letters (97 to 122 lowercase, 65 to 90 uppercase), the dot
                ' and the space, so accented letters return 0.
                If (ckey >= 97 And ckey <= 122) Or _
                   (ckey >= 65 And ckey <= 90) Or _
                   Chr(ckey) = "." Or _
                   Chr(ckey) = " " Then                              'Space
                    f_ValidKey = ckey
                Else
                    f_ValidKey = 0
                End If
                Exit Function
                ' tel
            Case 3
                If InStr(1, "0123456789- ", Chr(ckey)) = 0 Then
                    f_ValidKey = 0
                Else
                    f_ValidKey = ckey
                End If
                Exit Function
                ' date
            Case 4
                If InStr(1, "0123456789/", Chr(ckey)) = 0 Then
                    f_ValidKey = 0
                Else
                    f_ValidKey = ckey
                End If
                Exit Function
                ' money
            Case 5
                ' Money accepts digits only, with no separator or sign.
                If InStr(1, "0123456789", Chr(ckey)) = 0 Then
                    f_ValidKey = 0
                Else
                    f_ValidKey = ckey
                End If
                Exit Function
        End Select
        Exit Function
' If Chr or another call raises an error, the error number and text are shown and the function
' returns 0.
f_ValidKey_Err:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Information, "Key Error")
    End Function

    ''' <summary>
    ''' Reads the root's direct children as rows and their children as columns. Each cell is the
    ''' trimmed InnerText as an untyped string, so deeper nesting is flattened into that text.
    ''' </summary>
    Public Function cnvtToDs(ByVal xdoc As System.Xml.XmlDocument) As DataSet
        Dim xnode As System.Xml.XmlNode
        Dim dstXml As New DataSet
        Dim dtbl As DataTable
        Dim drow As DataRow
        Dim i As Long, k As Long
        Dim strTblName As String

        ' A root with no children yields an empty DataSet.
        If xdoc.DocumentElement.HasChildNodes Then
            For Each xnode In xdoc.DocumentElement.ChildNodes
                ' The children of the root that share a name become one table, whose columns
                ' come from the first of them. A later element with a child not in the first one
                ' adds its column. A name that returns after a different one adds rows to the
                ' table already opened with that name.
                If strTblName <> xnode.Name AndAlso Not dstXml.Tables.Contains(xnode.Name) Then
                    strTblName = xnode.Name
                    dtbl = New DataTable(strTblName)
                    drow = dtbl.NewRow

                    For i = 0 To xnode.ChildNodes.Count - 1
                        'Xay dung Tables
                        Dim xxnode As System.Xml.XmlNode = xnode.ChildNodes.Item(i)
                        dtbl.Columns.Add(xxnode.Name)
                        ' If the first element of a name has two children with the same name,
                        ' adding the second column raises an exception. In the branch below, a
                        ' repeated child keeps the last value instead.
                        drow.Item(xxnode.Name) = Trim(xnode.ChildNodes(i).InnerText)
                    Next
                    dtbl.Rows.Add(drow)
                    dstXml.Tables.Add(dtbl)
                Else
                    ' Switches back to the table already registered under this name before adding
                    ' the row.
                    If strTblName <> xnode.Name Then strTblName = xnode.Name : dtbl = dstXml.Tables(strTblName)
                    drow = dtbl.NewRow

                    For i = 0 To xnode.ChildNodes.Count - 1
                        'Xay dung Tables
                        Dim xxnode As System.Xml.XmlNode = xnode.ChildNodes.Item(i)
                        If Not dtbl.Columns.Contains(xxnode.Name) Then dtbl.Columns.Add(xxnode.Name)
                        drow.Item(xxnode.Name) = Trim(xnode.ChildNodes(i).InnerText)
                    Next
                    dtbl.Rows.Add(drow)
                End If
            Next
        End If
        cnvtToDs = dstXml
    End Function

    ''' <summary>
    ''' After the row is deleted, column 0 is renumbered from row 1 for as long as column LngPCol is
    ''' non-empty. For example, deleting row 2 of four filled rows moves the former rows 3 and 4 up
    ''' and writes "2" and "3" into them. Rows after the first blank key cell keep their old
    ''' numbers.
    ''' </summary>
    Public Sub Delete_Row(ByVal intRow As Integer, ByVal objspread As Object, Optional ByVal LngPCol As Long = 1)
        With objspread
            .Row = intRow
            .Action = 5 'Delete 1 dong
            .Row = 1
            .Col = LngPCol
            Do While Len(Trim(objspread.Text)) > 0
                .Col = 0
                .Text = CStr(objspread.Row)
                .Row = objspread.Row + 1
                .Col = LngPCol
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Type 1 shows pages 1, 2 and 3, and type 2 shows pages 0, 2 and 3. Any other value leaves the
    ''' tab control unchanged. MnTab needs at least four entries.
    ''' </summary>
    Public Sub TabAlign(ByVal MnTab() As System.Windows.Forms.TabPage, ByVal TbCntrl As System.Windows.Forms.TabControl, ByVal intType As Short)
        Select Case intType
            Case 1
                TbCntrl.TabPages.Clear()
                TbCntrl.TabPages.Add(MnTab(1))
                TbCntrl.TabPages.Add(MnTab(2))
                TbCntrl.TabPages.Add(MnTab(3))
            Case 2
                TbCntrl.TabPages.Clear()
                TbCntrl.TabPages.Add(MnTab(0))
                TbCntrl.TabPages.Add(MnTab(2))
                TbCntrl.TabPages.Add(MnTab(3))
        End Select
    End Sub

End Module
