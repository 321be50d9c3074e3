' Drives a set of Infragistics editors, combos, calendar combos, drop-downs and grids from string
' codes. One instance wraps a single control together with its check code, message caption,
' default value or lookup table. A container instance built by New() collects such items in lst
' through addObject, and its loop methods read each item back through getObjectType, getTypeCheck,
' getDefault, getsMess and getObj_datatable: setGiaoDien styles controls and sets grid
' permissions, setXoaTrang resets values and focus, setEnterThanhTab hooks Enter-as-Tab, and
' getKiemTraLoi validates input. Grid helpers find the first or last visible column, add a row and
' open a chosen cell for editing, and set up filter rows and grouping. Several of them keep the
' target grid and column key in the utg and sCellName fields, so a later KeyDownEnter,
' getValueCell or posted setFocusCell acts on whichever grid was stored last.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid.DocumentExport
Namespace Grid
Public Class ObjUtils

    ''' <summary>
    ''' Values that getObjectType returns for each wrapped control kind. The loops compare against
    ''' these constants rather than literal text, so the lowercase first letter of the calendar
    ''' value only has to agree with itself.
    ''' </summary>
    Public Const _UltraCombo As String = "UltraCombo"
    Public Const _UltraTextEditor As String = "UltraTextEditor"
    Public Const _UltraNumericEditor As String = "UltraNumericEditor"
    Public Const _UltraCalendarCombo As String = "ultraCalendarCombo"
    Public Const _Ultragrid As String = "Ultragrid"
    Public Const _UltraDropDown As String = "UltraDropDown"

    ''' <summary>
    ''' Check codes passed as nType. setXoaTrang, getKiemTraLoi and setEnterThanhTab branch on them
    ''' by string equality, so a code spelled differently from these constants is silently ignored
    ''' by every loop.
    ''' </summary>
    Public Const _Ma As String = "Ma"
    Public Const _Ma_got_focus As String = "Ma_got_focus"

    ''' <summary>
    ''' For text editors, all four non-item0 codes make getKiemTraLoi reject empty text, and the
    ''' got_focus variants also move focus in setXoaTrang. The item0 variants act only on an
    ''' UltraCombo, where they select the first cell of the first row.
    ''' </summary>
    Public Const _String As String = "String"
    Public Const _String_got_focus As String = "String_got_focus"
    Public Const _String_default As String = "String_default"
    Public Const _String_got_focus_default As String = "String_got_focus_default"
    Public Const _String_got_focus_default_item0 As String = "String_got_focus_default_item0"
    Public Const _String_default_item0 As String = "String_default_item0"


    ''' <summary>
    ''' In setXoaTrang, _Numeric writes "0" into a numeric editor. In getKiemTraLoi, all four codes
    ''' require IsNumeric text. On an UltraCombo the same codes only move focus or assign the
    ''' default.
    ''' </summary>
    Public Const _Numeric As String = "Numeric"
    Public Const _Numeric_got_focus As String = "Numeric_got_focus"
    Public Const _Numeric_got_focus_default As String = "Numeric_got_focus_default"
    Public Const _Numeric_default As String = "Numeric_default"


    ''' <summary>
    ''' _Date sets a calendar combo to Date.Now in setXoaTrang and is the only date code that
    ''' getKiemTraLoi checks with IsDate. The _default variants assign the default string through
    ''' Text.
    ''' </summary>
    Public Const _Date As String = "Date"
    Public Const _Date_got_focus As String = "Date_got_focus"
    Public Const _Date_default As String = "Date_default"
    Public Const _Date_got_focus_default As String = "Date_got_focus_default"

    ''' <summary>
    ''' _None_keypress makes setEnterThanhTab skip the item entirely, so Enter is not turned into
    ''' Tab for it. _None clears text editors, numeric editors and calendar combos in setXoaTrang,
    ''' and _None_Allow_Null clears an UltraCombo's Value.
    ''' </summary>
    Public Const _None As String = "None"
    Public Const _None_allowFilterColumn As String = "None_allowFilterColumn"
    Public Const _None_Allow_Null As String = "None_Allow_Null"
    Public Const _None_keypress As String = "None_keypress"
    Public Const _None_ReadOnly As String = "None_ReadOnly"
    Public Const _None_ReadOnly_ExceptColumnName As String = "None_ReadOnly_ExceptColumnName"

    ''' <summary>
    ''' Grid modes read by setGiaoDien; each sets AllowAddNew, AllowDelete and AllowUpdate. Codes
    ''' containing _Them use a fixed add-row on top, _Xoa enables delete and _Sua enables update.
    ''' The _CoDanTheoDuLieu suffix adds PerformAutoResizeColumns on band 0, bare combinations other
    ''' than _Them set AutoFitStyle.ResizeAllColumns, and the _TuyChinh suffix leaves sizing alone.
    ''' Every one of these modes then right-aligns numeric and date columns through
    ''' setFormatUltraGrid.
    ''' </summary>
    Public Const _TuyChinh As String = "TuyChinh"
    Public Const _CoDanTheoDuLieu As String = "CoDanTheoDuLieu"
    Public Const _Them As String = "Them"
    Public Const _Them_TuyChinh As String = "Them_TuyChinh"
    Public Const _Them_CoDanTheoDuLieu As String = "Them_CoDanTheoDuLieu"
    Public Const _Sua As String = "Sua"
    Public Const _Sua_TuyChinh As String = "Sua_TuyChinh"
    Public Const _Sua_CoDanTheoDuLieu As String = "Sua_CoDanTheoDuLieu"
    Public Const _Xoa As String = "Xoa"
    Public Const _Xoa_TuyChinh As String = "Xoa_TuyChinh"
    Public Const _Xoa_CoDanTheoDuLieu As String = "Xoa_CoDanTheoDuLieu"
    Public Const _Xoa_Sua As String = "Xoa_Sua"
    Public Const _Xoa_Sua_TuyChinh As String = "Xoa_Sua_TuyChinh"
    Public Const _Xoa_Sua_CoDanTheoDuLieu As String = "Xoa_Sua_CoDanTheoDuLieu"
    Public Const _Them_Xoa As String = "Them_Xoa"
    Public Const _Them_Xoa_TuyChinh As String = "Them_Xoa_TuyChinh"
    Public Const _Them_Xoa_CoDanTheoDuLieu As String = "Them_Xoa_CoDanTheoDuLieu"
    Public Const _Them_Sua As String = "Them_Sua"
    Public Const _Them_Sua_TuyChinh As String = "Them_Sua_TuyChinh"
    Public Const _Them_Sua_CoDanTheoDuLieu As String = "Them_Sua_CoDanTheoDuLieu"
    Public Const _Them_Xoa_Sua As String = "Them_Xoa_Sua"
    Public Const _Them_Xoa_Sua_TuyChinh As String = "Them_Xoa_Sua_TuyChinh"
    Public Const _Them_Xoa_Sua_CoDanTheoDuLieu As String = "Them_Xoa_Sua_CoDanTheoDuLieu"

    ''' <summary>
    ''' _Doi_Cha allows only update and restyles the grid without calling setFormatUltraGrid.
    ''' _Doi_Cha_TimKiem makes the grid read-only and adds a filter row through
    ''' setTimKiemTrenCotUltraGrid.
    ''' </summary>
    Public Const _Doi_Cha As String = "Doi_Cha"

    Public Const _Doi_Cha_TimKiem As String = "Doi_Cha_TimKiem"
    ''' <summary>
    ''' _Doi_Con enables add at a fixed top row, plus update and delete.
    ''' </summary>
    Public Const _Doi_Con As String = "Doi_Con"


    Public Const _Doi_Con_TimKiem As String = "Doi_Con_TimKiem"

    ''' <summary>
    ''' The wrapped control of an item instance. The constructors keep it as Object, and
    ''' getObjectType and getObject recover its class at run time.
    ''' </summary>
    Private obj As Object
    ''' <summary>
    ''' Lookup source for combos and drop-downs. getKiemTraItemTrongDatatable reads its Rows
    ''' late-bound, so any object with a Rows collection of DataRow works there.
    ''' </summary>
    Private obj_datatable As Object
    ''' <summary>
    ''' Second control, filled only by the calendar-combo constructor taking m_obj1 and returned
    ''' through getObject1.
    ''' </summary>
    Private obj1 As Object
    ''' <summary>
    ''' Caption text inserted into the validation messages that getKiemTraLoi and checkInputSpecChar
    ''' show.
    ''' </summary>
    Private sMess As String
    ''' <summary>
    ''' Check code or grid mode, compared against the constants above.
    ''' </summary>
    Private nType As String
    ''' <summary>
    ''' Default text that setXoaTrang writes back for the _default codes.
    ''' </summary>
    Private sDefault As String

    ''' <summary>
    ''' Item list of a container. Only New() and the ArrayList grid overload assign it, so addObject
    ''' and the loop methods need an instance built by one of those.
    ''' </summary>
    Private lst As ArrayList
    ''' <summary>
    ''' Set only by the drop-down constructor that takes a Hashtable, and returned as is by
    ''' getHashTable.
    ''' </summary>
    Private ht As Hashtable
    Private dDate As Date
    ''' <summary>
    ''' Cell key given to the drop-down constructors and returned by getCell. getCotDauTien and
    ''' getValueCell declare locals with the same name, so they do not touch this field.
    ''' </summary>
    Private sCell As String
    Private nVisiblePosition As Integer

    'objUtils
    Private stxt As UltraTextEditor
    ''' <summary>
    ''' Scratch references reassigned on each pass of the loop methods to the current item's
    ''' control.
    ''' </summary>
    Private ntxt As UltraNumericEditor
    Private cbo As UltraCombo
    Private dtp As UltraCalendarCombo
    Private dtp1 As UltraCalendarCombo
    ''' <summary>
    ''' Outlives the loops. KeyDownEnter, getValueCell, allowFilterContainsColumn(), setFocusCell
    ''' and the two-argument setFocusTrenLuoiUltraGrid all act on it. One of the methods that assign
    ''' it must run first: setEnterThanhTab, setGiaoDien, getCotDauTien, getCotCuoiCung or a
    ''' setFocusCellUltraGrid overload.
    ''' </summary>
    Private utg As UltraGrid
    Private udd As UltraDropDown

    ''' <summary>
    ''' Column key that setFocusCell activates in the new row. It is written by setCellName,
    ''' getCotDauTien and the setFocusCellUltraGrid overloads, and when it is Nothing, setFocusCell
    ''' fills it through getCotDauTien.
    ''' </summary>
    Private sCellName As String

    ''' <summary>
    ''' Container constructor and the only overload that creates an empty list ready for addObject.
    ''' </summary>
    Public Sub New()
        lst = New ArrayList
    End Sub
    ''' <summary>
    ''' Item constructors: each stores the control and its code. The overloads differ only in which
    ''' of sMess, sDefault, obj_datatable, obj1, lst, sCell and ht they fill; fields they skip stay
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal m_obj As UltraTextEditor, ByVal m_nType As String)
        obj = m_obj
        nType = m_nType
    End Sub
    Public Sub New(ByVal m_obj As UltraNumericEditor, ByVal m_nType As String)
        obj = m_obj
        nType = m_nType
    End Sub
    Public Sub New(ByVal m_obj As UltraCombo, ByVal m_nType As String)
        obj = m_obj
        nType = m_nType
    End Sub
    Public Sub New(ByVal m_obj As UltraGrid, ByVal m_nType As String)
        obj = m_obj
        nType = m_nType
    End Sub
    Public Sub New(ByVal m_obj As UltraCalendarCombo, ByVal m_nType As String)
        obj = m_obj
        nType = m_nType
    End Sub
    Public Sub New(ByVal m_obj As UltraDropDown, ByVal m_nType As String)
        obj = m_obj
        nType = m_nType
    End Sub

    Public Sub New(ByVal m_obj As UltraTextEditor, ByVal m_sMess As String, ByVal m_nType As String, ByVal m_sDefault As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
        sDefault = m_sDefault
    End Sub
    Public Sub New(ByVal m_obj As UltraNumericEditor, ByVal m_sMess As String, ByVal m_nType As String, ByVal m_sDefault As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
        sDefault = m_sDefault
    End Sub
    Public Sub New(ByVal m_obj As UltraCalendarCombo, ByVal m_sMess As String, ByVal m_nType As String, ByVal m_sDefault As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
        sDefault = m_sDefault
    End Sub
    Public Sub New(ByVal m_obj As UltraCombo, ByVal m_sMess As String, ByVal m_nType As String, ByVal m_sDefault As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
        sDefault = m_sDefault
    End Sub
    ''' <summary>
    ''' Argument order matters: this overload takes the lookup table before the type code, while the
    ''' five-argument overload below takes it after.
    ''' </summary>
    Public Sub New(ByVal m_obj As UltraCombo, ByVal m_sMess As String, ByVal m_obj_datatable As Object, ByVal m_nType As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
        obj_datatable = m_obj_datatable
    End Sub
    Public Sub New(ByVal m_obj As UltraCombo, ByVal m_sMess As String, ByVal m_nType As String, ByVal m_obj_datatable As Object, ByVal m_sDefault As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
        obj_datatable = m_obj_datatable
        sDefault = m_sDefault
    End Sub

    Public Sub New(ByVal m_obj As UltraCombo, ByVal m_sMess As String, ByVal m_nType As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
    End Sub


    Public Sub New(ByVal m_obj As UltraCalendarCombo, ByVal m_sMess As String, ByVal m_nType As String)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
    End Sub
    Public Sub New(ByVal m_obj As UltraCalendarCombo, ByVal m_sMess As String, ByVal m_nType As String, ByVal m_obj1 As UltraCalendarCombo)
        obj = m_obj
        sMess = m_sMess
        nType = m_nType
        obj1 = m_obj1
    End Sub


    Public Sub New(ByVal m_obj As UltraGrid, ByVal m_nType As String, ByVal m_sDefault As String)
        obj = m_obj
        nType = m_nType
        sDefault = m_sDefault
    End Sub
    ''' <summary>
    ''' The given list becomes this instance's lst, so this grid item can also serve as a container
    ''' for the loop methods.
    ''' </summary>
    Public Sub New(ByVal m_obj As UltraGrid, ByVal m_nType As String, ByVal m_lst As ArrayList)
        obj = m_obj
        nType = m_nType
        lst = m_lst
    End Sub
    Public Sub New(ByVal m_obj As UltraDropDown, ByVal m_cell As String, ByVal dt As DataTable, ByVal m_nType As String)
        obj = m_obj
        obj_datatable = dt
        nType = m_nType
        sCell = m_cell
    End Sub

    ''' <summary>
    ''' Leaves nType Nothing, so this item matches no check code in the loop methods.
    ''' </summary>
    Public Sub New(ByVal m_obj As UltraDropDown, ByVal m_cell As String, ByVal dt As DataTable, ByVal ht As Hashtable)
        obj = m_obj
        obj_datatable = dt
        sCell = m_cell
        Me.ht = ht
    End Sub

    ''' <summary>
    ''' Handler attached by setEnterThanhTab. Enter (character 13) becomes a Tab keystroke through
    ''' SendKeys, which moves focus to the next control in tab order. Handled = True keeps the Enter
    ''' character out of the editor, and other keys pass through unchanged.
    ''' </summary>
    Public Sub KeyPressEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Maps the runtime class of obj to a type constant, testing in the order written; grids and
    ''' drop-downs are accepted through their interfaces too. Any other object, including Nothing,
    ''' yields Nothing, which equals none of the constants, so the loops skip that item.
    ''' </summary>
    Public Function getObjectType() As String
        If TypeOf obj Is UltraTextEditor Then
            Return _UltraTextEditor
        ElseIf TypeOf obj Is UltraNumericEditor Then
            Return _UltraNumericEditor
        ElseIf TypeOf obj Is UltraCalendarCombo Then
            Return _UltraCalendarCombo
        ElseIf TypeOf obj Is UltraGrid Or TypeOf obj Is IUltraGrid Then
            Return _Ultragrid
        ElseIf TypeOf obj Is UltraDropDown Or TypeOf obj Is IUltraDropDown Then
            Return _UltraDropDown
        ElseIf TypeOf obj Is UltraCombo Then
            Return _UltraCombo
        Else
            Return Nothing
        End If
    End Function
    Public Function getCell() As String
        Return sCell
    End Function
    Public Function getHashTable() As Hashtable
        Return ht
    End Function
    Public Function getsMess() As String
        Return sMess
    End Function
    Public Function getTypeCheck() As String
        Return nType
    End Function
    Public Function getObj_datatable() As Object
        Return obj_datatable
    End Function
    ''' <summary>
    ''' Appends an item. The loops visit items in insertion order, which decides, for example, which
    ''' control keeps focus at the end of setXoaTrang.
    ''' </summary>
    Public Sub addObject(ByVal obj As ObjUtils)
        lst.Add(obj)
    End Sub
    Public Function getListObject() As ArrayList
        Return lst
    End Function
    Public Function getDefault() As String
        Return sDefault
    End Function
    ''' <summary>
    ''' Returns obj1 only when obj is one of the six control classes; otherwise it returns Nothing
    ''' even if obj1 is set.
    ''' </summary>
    Public Function getObject1() As Object
        If TypeOf obj Is UltraTextEditor Then
            Return obj1
        ElseIf TypeOf obj Is UltraNumericEditor Then
            Return obj1
        ElseIf TypeOf obj Is UltraCombo Then
            Return obj1
        ElseIf TypeOf obj Is UltraCalendarCombo Then
            Return obj1
        ElseIf TypeOf obj Is UltraGrid Then
            Return obj1
        ElseIf TypeOf obj Is UltraDropDown Then
            Return obj1
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns obj unchanged when it is one of the recognised classes or grid/drop-down interfaces,
    ''' else Nothing. Callers cast the result to the class that getObjectType reported.
    ''' </summary>
    Public Function getObject() As Object
        If TypeOf obj Is UltraTextEditor Then
            Return obj
        ElseIf TypeOf obj Is UltraNumericEditor Then
            Return obj
        ElseIf TypeOf obj Is UltraCombo Then
            Return obj
        ElseIf TypeOf obj Is UltraCalendarCombo Then
            Return obj
        ElseIf TypeOf obj Is UltraGrid Then
            Return obj
        ElseIf TypeOf obj Is UltraDropDown Then
            Return obj
        ElseIf TypeOf obj Is IUltraDropDown Then
            Return obj
        ElseIf TypeOf obj Is IUltraGrid Then
            Return obj
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Resets every item in lst according to its code. The checks are separate Ifs, but each
    ''' compares to a distinct constant, so at most one branch acts on an item. Focus calls happen
    ''' as the loop runs, so when several items carry a got_focus code, the last one in the list
    ''' keeps focus.
    ''' </summary>
    Public Sub setXoaTrang()
        For i As Integer = 0 To lst.Count - 1
            ' Items whose type is a grid, a drop-down or unrecognised fall through every block
            ' below unchanged.
            If CType(lst(i), ObjUtils).getObjectType = _UltraTextEditor Then
                stxt = CType(CType(lst(i), ObjUtils).getObject, UltraTextEditor)

                'None == mac dinh cua ultratexteditor
                If CType(lst(i), ObjUtils).getTypeCheck = _None_keypress Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Ma Then
                End If
                ' Only _Ma_got_focus acts here; _Ma and _None_keypress leave the text as it is.
                If CType(lst(i), ObjUtils).getTypeCheck() = _Ma_got_focus Then
                    stxt.Focus()
                End If
                'None == mac dinh cua ultratexteditor

                If CType(lst(i), ObjUtils).getTypeCheck() = _String Then
                    ' _String and _None both clear the text, while _String_default restores
                    ' sDefault instead.
                    stxt.Text = ""
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _None Then
                    stxt.Text = ""
                End If
                If CType(lst(i), ObjUtils).getTypeCheck() = _String_default Then
                    stxt.Text = CType(lst(i), ObjUtils).getDefault
                End If


                If CType(lst(i), ObjUtils).getTypeCheck() = _String_got_focus Then
                    stxt.Focus()
                End If

                ' Focus comes first and the default text is written afterwards, so the control
                ' already has focus when its text changes.
                If CType(lst(i), ObjUtils).getTypeCheck() = _String_got_focus_default Then
                    stxt.Focus()
                    stxt.Text = CType(lst(i), ObjUtils).getDefault
                End If
            End If
            If CType(lst(i), ObjUtils).getObjectType = _UltraNumericEditor Then
                ntxt = CType(CType(lst(i), ObjUtils).getObject, UltraNumericEditor)

                'None == mac dinh cua ultratexteditor
                If CType(lst(i), ObjUtils).getTypeCheck = _None_keypress Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Ma Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck() = _Ma_got_focus Then
                    ntxt.Focus()
                End If
                'None == mac dinh cua ultratexteditor

                If CType(lst(i), ObjUtils).getTypeCheck = _Numeric Then
                    ' _Numeric resets to the text "0", while _None below clears to empty text.
                    ntxt.Text = "0"
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _None Then
                    ntxt.Text = ""
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _Numeric_default Then
                    ntxt.Text = CType(lst(i), ObjUtils).getDefault
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _Numeric_got_focus Then
                    ntxt.Focus()
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _Numeric_got_focus_default Then
                    ntxt.Focus()
                    ntxt.Text = CType(lst(i), ObjUtils).getDefault
                End If

            End If
            If CType(lst(i), ObjUtils).getObjectType = _UltraCalendarCombo Then
                dtp = CType(CType(lst(i), ObjUtils).getObject, UltraCalendarCombo)

                'None == mac dinh cua ultracalendarCombo
                If CType(lst(i), ObjUtils).getTypeCheck = _None_keypress Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Ma Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck() = _Ma_got_focus Then
                    dtp.Focus()
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Date Then
                    ' Date.Now includes the current time of day, not only the date.
                    dtp.Value = Date.Now
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _None Then
                    dtp.Value = ""
                End If


                If CType(lst(i), ObjUtils).getTypeCheck = _Date_default Then
                    ' The default goes through Text, so the calendar combo parses the string
                    ' rather than receiving a Date.
                    dtp.Text = CType(lst(i), ObjUtils).getDefault
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _Date_got_focus Then
                    dtp.Focus()
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _Date_got_focus_default Then
                    dtp.Focus()
                    dtp.Text = CType(lst(i), ObjUtils).getDefault
                End If
            End If
            If CType(lst(i), ObjUtils).getObjectType = _UltraCombo Then
                cbo = CType(CType(lst(i), ObjUtils).getObject, UltraCombo)
                ' _None_Allow_Null empties the combo's Value, while plain _None leaves the combo
                ' untouched.
                If CType(lst(i), ObjUtils).getTypeCheck = _None_Allow_Null Then
                    cbo.Value = ""
                End If
                'None == mac dinh cua Ultracombo
                If CType(lst(i), ObjUtils).getTypeCheck = _None Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _None_keypress Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Ma Then
                End If
                If CType(lst(i), ObjUtils).getTypeCheck() = _Ma_got_focus Then
                    cbo.Focus()
                End If
                'None == mac dinh cua Ultracombo
                If CType(lst(i), ObjUtils).getTypeCheck = _Numeric Then
                    ' On a combo, _Numeric only moves focus; no value is reset.
                    cbo.Focus() ' dung cho truong hop co nhap gia tri mac dinh
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _Numeric_got_focus Then
                    cbo.Focus()
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Numeric_got_focus_default Then
                    ' For combos the default is assigned before focus, the reverse of the
                    ' text-editor order above.
                    cbo.Value = CType(lst(i), ObjUtils).getDefault
                    cbo.Focus()
                End If

                ' Selects the first cell of the first row. With no rows, Rows(0) throws and the
                ' catch falls back to an empty Value. Example: a combo bound to three rows takes
                ' Rows(0).Cells(0).Value, which is the first column of the top row and not
                ' necessarily the ValueMember column.
                If CType(lst(i), ObjUtils).getTypeCheck = _String_got_focus_default_item0 Then
                    Try
                        cbo.Value = cbo.Rows(0).Cells(0).Value
                        cbo.Focus()
                    Catch ex As Exception
                        cbo.Value = ""
                        cbo.Focus()
                    End Try
                End If
                ' Same selection as above, but without moving focus.
                If CType(lst(i), ObjUtils).getTypeCheck = _String_default_item0 Then
                    Try
                        cbo.Value = cbo.Rows(0).Cells(0).Value
                    Catch ex As Exception
                        cbo.Value = ""
                    End Try
                End If

                If CType(lst(i), ObjUtils).getTypeCheck() = _String_got_focus Then
                    cbo.Focus()
                End If

                If CType(lst(i), ObjUtils).getTypeCheck() = _String_got_focus_default Then
                    cbo.Value = CType(lst(i), ObjUtils).getDefault
                    cbo.Focus()
                End If


            End If

        Next
    End Sub

    ''' <summary>
    ''' Turns on a filter row and picks each column's default operator by data type. DateTime,
    ''' Double, Decimal, Int16, Int32 and Int64 get Equals, and everything else gets Contains. For
    ''' example, an Int32 column filters on exact value and a String column on substring. Filters
    ''' re-evaluate on every cell value change, and only the band of the root rows is visited.
    ''' </summary>
    Public Sub setTimKiemTrenCotUltraGrid(ByVal ultragrid As UltraGrid)
        ultragrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        ultragrid.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
        ultragrid.DisplayLayout.Override.FilterOperandDropDownItems = FilterOperandDropDownItems.CellValues
        ultragrid.DisplayLayout.Override.FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
        For i As Integer = 0 To ultragrid.Rows.Band.Columns.Count - 1
            ' Types are compared by full name, so other numeric types such as Single or Byte, and
            ' nullable columns, take the Contains branch.
            If (ultragrid.Rows.Band.Columns(i).DataType.FullName = "System.DateTime" Or ultragrid.Rows.Band.Columns(i).DataType.FullName = "System.Double" Or ultragrid.Rows.Band.Columns(i).DataType.FullName = "System.Decimal" Or ultragrid.Rows.Band.Columns(i).DataType.FullName = "System.Int16" Or ultragrid.Rows.Band.Columns(i).DataType.FullName = "System.Int32" Or ultragrid.Rows.Band.Columns(i).DataType.FullName = "System.Int64") Then
                Try
                    ultragrid.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                Catch ex As Exception
                    MessageBox.Show("lỗi '" & "setTimKiemTrenCotUltraGrid" & "' !!!")
                End Try
            Else
                ultragrid.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets up the same filter row, but numeric and date columns whose Key appears in lst get
    ''' Contains instead of Equals while keeping the Combo operand style. For example, lst holding
    ''' "Qty" gives a numeric column keyed "Qty" a substring filter, while other numeric columns
    ''' keep Equals. Unlike the one-argument overload, this does not set AllowRowFiltering.
    ''' </summary>
    Public Sub setTimKiemTrenCotUltraGrid(ByVal utg As UltraGrid, ByVal lst As ArrayList)
        utg.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
        utg.DisplayLayout.Override.FilterOperandDropDownItems = FilterOperandDropDownItems.CellValues
        utg.DisplayLayout.Override.FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
        For i As Integer = 0 To utg.Rows.Band.Columns.Count - 1
            Dim sHeader As String
            If (utg.Rows.Band.Columns(i).DataType.FullName = "System.DateTime" Or utg.Rows.Band.Columns(i).DataType.FullName = "System.Double" Or utg.Rows.Band.Columns(i).DataType.FullName = "System.Decimal" Or utg.Rows.Band.Columns(i).DataType.FullName = "System.Int16" Or utg.Rows.Band.Columns(i).DataType.FullName = "System.Int32" Or utg.Rows.Band.Columns(i).DataType.FullName = "System.Int64") Then
                Try
                    utg.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    utg.Rows.Band.Columns(i).FilterOperandStyle = FilterOperandStyle.Combo
                Catch ex As Exception
                    MessageBox.Show("lỗi '" & "setTimKiemTrenCotUltraGrid" & "' !!!")
                End Try

                ' Matches column keys exactly against each entry's ToString.
                For c As Integer = 0 To lst.Count - 1
                    sHeader = lst(c).ToString
                    If utg.Rows.Band.Columns(i).Key = sHeader Then
                        utg.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                    End If
                Next
            Else
                utg.Rows.Band.Columns(i).FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the utg field, so a method that stores a grid must run first. Sets Contains as the
    ''' default operator for the whole layout rather than per column.
    ''' </summary>
    Public Sub allowFilterContainsColumn()
        utg.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
        utg.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
        utg.DisplayLayout.Override.FilterOperandDropDownItems = FilterOperandDropDownItems.CellValues
    End Sub
    ''' <summary>
    ''' Same layout-wide settings, applied to the grid passed in instead of the utg field.
    ''' </summary>
    Public Sub allowFilterContainsColumn(ByVal ultragrid As UltraGrid)
        ultragrid.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
        ultragrid.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
        ultragrid.DisplayLayout.Override.FilterOperandDropDownItems = FilterOperandDropDownItems.CellValues
    End Sub
    ''' <summary>
    ''' With AutoFitStyle None, columns keep their own widths instead of being stretched to the grid
    ''' width.
    ''' </summary>
    Public Sub disableAutoFitStyle(ByVal ultragrid As UltraGrid)
        ultragrid.DisplayLayout.AutoFitStyle = AutoFitStyle.None
    End Sub

    ''' <summary>
    ''' Attaches KeyPressEnter to every editor item except those coded _None_keypress, and also the
    ''' Click handler to combos. Each call adds handlers again, so it must run once per set of
    ''' controls; a second call would make Enter send two Tabs. For a grid item it only stores the
    ''' grid in utg, making it the target of KeyDownEnter, which this method does not attach.
    ''' </summary>
    Public Sub setEnterThanhTab()
        For i As Integer = 0 To lst.Count - 1
            'None == mac dinh cua ultratexteditor
            If CType(lst(i), ObjUtils).getTypeCheck = _None_keypress Then
            Else
                If CType(lst(i), ObjUtils).getObjectType = _UltraTextEditor Then
                    stxt = CType(CType(lst(i), ObjUtils).getObject, UltraTextEditor)
                    AddHandler stxt.KeyPress, AddressOf KeyPressEnter
                End If

                If CType(lst(i), ObjUtils).getObjectType = _UltraNumericEditor Then
                    ntxt = CType(CType(lst(i), ObjUtils).getObject, UltraNumericEditor)
                    AddHandler ntxt.KeyPress, AddressOf KeyPressEnter
                End If
                If CType(lst(i), ObjUtils).getObjectType = _UltraCalendarCombo Then
                    dtp = CType(CType(lst(i), ObjUtils).getObject, UltraCalendarCombo)
                    AddHandler dtp.KeyPress, AddressOf KeyPressEnter
                End If
                If CType(lst(i), ObjUtils).getObjectType = _UltraCombo Then
                    cbo = CType(CType(lst(i), ObjUtils).getObject, UltraCombo)
                    AddHandler cbo.KeyPress, AddressOf KeyPressEnter
                    AddHandler cbo.Click, AddressOf Click
                End If
                If CType(lst(i), ObjUtils).getObjectType = _Ultragrid Then
                    utg = CType(CType(lst(i), ObjUtils).getObject, UltraGrid)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Selects the clicked combo's whole text (from 0 for Len(Text) characters) and focuses it, so
    ''' typing replaces the value. The sender must be an UltraCombo or the cast throws.
    ''' </summary>
    Public Sub Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, UltraCombo)
            .Textbox.SelectionStart = 0
            .Textbox.SelectionLength = Len(.Text)
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' For each existing Tab mapping, adds a Return mapping with the same action, required and
    ''' disallowed states and modifier keys, so Enter does whatever Tab does in that state.
    ''' </summary>
    Private Sub MakeEnterActLikeTab(ByVal Grid As UltraGrid)
        For Each M As GridKeyActionMapping In Grid.KeyActionMappings
            If M.KeyCode = Keys.Tab Then
                Dim NewM As GridKeyActionMapping
                NewM = New GridKeyActionMapping(Keys.Return, M.ActionCode, M.StateDisallowed, M.StateRequired, M.SpecialKeysDisallowed, M.SpecialKeysRequired)
                Grid.KeyActionMappings.Add(NewM)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Grid KeyDown handler acting on the utg field. Enter moves to the cell below, opens its
    ''' editor with its drop-down, and marks the key handled. Any other key only tries to enter edit
    ''' mode with drop-down and leaves the key unhandled for the grid.
    ''' </summary>
    Public Sub KeyDownEnter(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditModeAndDropdown)
            e.Handled = True
        Else
            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditModeAndDropdown)
            e.Handled = False
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Up Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            Exit Sub
        End If
    End Sub
    Public Sub setGiaiPhongRam()
    End Sub

    ''' <summary>
    ''' Styles each item in lst by control kind. Editors get flat mode. Combos, drop-downs and grids
    ''' get alternate row colour, numbered row selectors, multi-column sort on header click and
    ''' single-line rows. Grids then also get data-error colours, a row-count summary and the
    ''' permissions of their grid mode.
    ''' </summary>
    Public Sub setGiaoDien()
        For i As Integer = 0 To lst.Count - 1
            ' UltraTextEditor
            If CType(lst(i), ObjUtils).getObjectType = _UltraTextEditor Then
                stxt = CType(CType(lst(i), ObjUtils).getObject, UltraTextEditor)
                stxt.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
            End If


            If CType(lst(i), ObjUtils).getObjectType = _UltraNumericEditor Then
                ntxt = CType(CType(lst(i), ObjUtils).getObject, UltraNumericEditor)
                ntxt.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
            End If

            If CType(lst(i), ObjUtils).getObjectType = _UltraCalendarCombo Then
                dtp = CType(CType(lst(i), ObjUtils).getObject, UltraCalendarCombo)
                dtp.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
            End If
            ' Combos get a grid-like layout, but unlike drop-downs they do not get the
            ' right-aligned numeric columns of setFormatUltraGrid.
            If CType(lst(i), ObjUtils).getObjectType = _UltraCombo Then
                cbo = CType(CType(lst(i), ObjUtils).getObject, UltraCombo)
                cbo.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan
                cbo.DisplayLayout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex
                cbo.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan
                cbo.DisplayLayout.Override.RowSelectorAppearance.ForeColor = Color.Black
                cbo.DisplayLayout.Override.RowSelectorWidth = 30
                cbo.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Pink
                'dua theo du lieu
                cbo.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows, True)
                cbo.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti

                cbo.DisplayLayout.Override.RowSpacingAfter = 0
                cbo.DisplayLayout.Override.RowSpacingBefore = 0
                cbo.DisplayLayout.Override.RowSizingAutoMaxLines = 1
                cbo.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center

                cbo.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.Gray
                cbo.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
                cbo.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                cbo.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            End If
            If CType(lst(i), ObjUtils).getObjectType = _UltraDropDown Then
                udd = CType(CType(lst(i), ObjUtils).getObject, UltraDropDown)
                udd.DisplayLayout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex
                udd.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan
                udd.DisplayLayout.Override.RowSelectorAppearance.ForeColor = Color.Black
                udd.DisplayLayout.Override.RowSelectorWidth = 30
                udd.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Pink
                udd.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti
                udd.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows, True)
                udd.DisplayLayout.Override.RowSpacingAfter = 0
                udd.DisplayLayout.Override.RowSpacingBefore = 0
                udd.DisplayLayout.Override.RowSizingAutoMaxLines = 1
                udd.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center

                udd.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.Gray
                udd.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
                udd.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                udd.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                ' Right-aligns the drop-down's numeric and date columns.
                setFormatUltraGrid(udd)
            End If

            ' UltraGrid
            If CType(lst(i), ObjUtils).getObjectType = _Ultragrid Then
                ' The grid becomes the utg field, so after the loop utg refers to the last grid
                ' item in the list.
                utg = CType(CType(lst(i), ObjUtils).getObject, UltraGrid)
                M_Ultragrid.setTuyBienUltraGrid()
                utg.DisplayLayout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex


                utg.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightCyan

                utg.DisplayLayout.Override.RowSelectorAppearance.ForeColor = Color.Black
                utg.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Pink
                utg.DisplayLayout.Override.RowSelectorWidth = 30

                utg.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti

                utg.DisplayLayout.Override.RowSpacingAfter = 0
                utg.DisplayLayout.Override.RowSpacingBefore = 0
                utg.DisplayLayout.Override.RowSizingAutoMaxLines = 1
                utg.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center


                utg.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.Gray
                utg.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                ' With SupportDataErrorInfo on rows and cells, error information from the bound
                ' data is shown, and the DataError appearances below colour the affected cells,
                ' selectors and rows.
                utg.DisplayLayout.Override.SupportDataErrorInfo = Infragistics.Win.UltraWinGrid.SupportDataErrorInfo.RowsAndCells
                'cai nay se danh dau O mau rong
                Try
                    ' The Try keeps a grid with no columns from stopping the rest of the styling.
                    utg.DisplayLayout.Bands(0).Columns(0).SupportDataErrorInfo = Infragistics.Win.DefaultableBoolean.True
                Catch ex As Exception

                End Try

                utg.DisplayLayout.Override.DataErrorCellAppearance.BackColor = Color.Pink
                utg.DisplayLayout.Override.DataErrorRowSelectorAppearance.BackColor = Color.Pink
                utg.DisplayLayout.Override.DataErrorRowAppearance.BackColor = Color.LightYellow

                'Nhom dong summaries
                utg.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.SingleSummary
                'Disable caption
                utg.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
                ' Adds a Count summary on column 0 with a thousands-grouped format; 1234 rows
                ' shows as 1,234 in the placeholder. A grid without columns throws here and the
                ' summary is skipped.
                Try
                    utg.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Count, utg.DisplayLayout.Bands(0).Columns(0), SummaryPosition.Default).DisplayFormat = "Số dòng = {0:##,##0.#}"
                Catch ex As Exception

                End Try

                utg.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.InGroupByRows
                Try
                    utg.DisplayLayout.Bands(0).SummaryFooterCaption = String.Empty
                Catch ex As Exception
                End Try

                'kiem tra loai ultragrid
                '1
                If CType(lst(i), ObjUtils).getTypeCheck = _Them Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If
                '2
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If

                '3
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_CoDanTheoDuLieu Then
                    Try
                        ' The resize failure is ignored here. In the other _CoDanTheoDuLieu modes
                        ' the same call is not wrapped in Try, so an exception there ends
                        ' setGiaoDien.
                        utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    Catch ex As Exception
                    End Try


                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If

                '4
                If CType(lst(i), ObjUtils).getTypeCheck = _Xoa Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    ' _Xoa stretches all columns to the grid width, while _Xoa_TuyChinh below
                    ' keeps widths as they are.
                    utg.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
                    setFormatUltraGrid(utg)
                End If

                '5
                If CType(lst(i), ObjUtils).getTypeCheck = _Xoa_TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If

                '6
                If CType(lst(i), ObjUtils).getTypeCheck = _Xoa_CoDanTheoDuLieu Then
                    utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If

                '7
                If CType(lst(i), ObjUtils).getTypeCheck = _Sua Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
                    setFormatUltraGrid(utg)
                End If
                '8 
                If CType(lst(i), ObjUtils).getTypeCheck = _Sua_CoDanTheoDuLieu Then
                    utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    setFormatUltraGrid(utg)
                End If
                '9
                If CType(lst(i), ObjUtils).getTypeCheck = _Sua_TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    setFormatUltraGrid(utg)
                End If

                '10
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Xoa Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
                    setFormatUltraGrid(utg)
                End If
                '11
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Xoa_CoDanTheoDuLieu Then
                    utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If
                '12
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Xoa_TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If
                '13
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Sua Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
                    setFormatUltraGrid(utg)
                End If
                '14
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Sua_CoDanTheoDuLieu Then
                    utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If
                '15
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Sua_TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If
                '16
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Xoa_Sua Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
                    setFormatUltraGrid(utg)
                End If
                '17
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Xoa_Sua_CoDanTheoDuLieu Then
                    utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    setFormatUltraGrid(utg)
                End If
                '18
                If CType(lst(i), ObjUtils).getTypeCheck = _Them_Xoa_Sua_TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    setFormatUltraGrid(utg)
                End If
                '19
                If CType(lst(i), ObjUtils).getTypeCheck = _Xoa_Sua Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
                    setFormatUltraGrid(utg)
                End If
                '20
                If CType(lst(i), ObjUtils).getTypeCheck = _Xoa_Sua_CoDanTheoDuLieu Then
                    utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    setFormatUltraGrid(utg)
                End If
                '21
                If CType(lst(i), ObjUtils).getTypeCheck = _Xoa_Sua_TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    setFormatUltraGrid(utg)
                End If

                '22
                If CType(lst(i), ObjUtils).getTypeCheck = _CoDanTheoDuLieu Then
                    ' _CoDanTheoDuLieu and _TuyChinh both make the grid read-only; they differ
                    ' only in the column resize.
                    utg.DisplayLayout.Bands(0).PerformAutoResizeColumns(False, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.None, True)
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If
                '23
                If CType(lst(i), ObjUtils).getTypeCheck = _TuyChinh Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    setFormatUltraGrid(utg)
                End If

                ' Replaces the LightCyan alternate colour with white, switches AllowRowSummaries
                ' from SingleSummary to True, un-bolds headers and restores the default header
                ' click. This undoes several of the shared settings applied above, and this branch
                ' does not call setFormatUltraGrid.
                If CType(lst(i), ObjUtils).getTypeCheck = _Doi_Cha Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.RowAlternateAppearance.BackColor = System.Drawing.Color.White
                    utg.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.True
                    utg.DisplayLayout.Bands(0).CardSettings.CardScrollbars = CardScrollbars.None
                    utg.DisplayLayout.Bands(0).CardSettings.AutoFit = True
                    utg.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.Default
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Doi_Cha_TimKiem Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    ' Combined with the read-only settings above, setTimKiemTrenCotUltraGrid picks
                    ' Equals or Contains per column type.
                    setTimKiemTrenCotUltraGrid(utg)
                    setFormatUltraGrid(utg)
                End If
                If CType(lst(i), ObjUtils).getTypeCheck = _Doi_Con Then
                    ' Grid where adding, updating and deleting are all allowed.
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
                    setFormatUltraGrid(utg)
                End If

                If CType(lst(i), ObjUtils).getTypeCheck = _Doi_Cha_TimKiem Then
                    utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
                    utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                    utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
                    setTimKiemTrenCotUltraGrid(utg)
                    setFormatUltraGrid(utg)
                End If

            End If

        Next
    End Sub
    ''' <summary>
    ''' Turns off column auto-fit so widths stay as set, the same effect as disableAutoFitStyle.
    ''' </summary>
    Public Sub setCotTuyChonUltragrid(ByVal utg As UltraGrid)
        utg.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
    End Sub
    Public Sub setCellName(ByVal s As String)
        ' Key read by setFocusCell; set it before a call that runs or posts that method.
        sCellName = s
    End Sub
    'Them
    Public Sub setGiaoDienCot(ByVal utg As UltraGrid)
        ' Standalone styling for a fully editable grid: rows are added through the normal add
        ' mechanism (AllowAddNew Yes, not a fixed top row), and delete and update are allowed.
        ' Column 0 is accessed without a Try, so band 0 must have at least one column.
        utg.DisplayLayout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex
        utg.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Pink
        utg.DisplayLayout.Override.RowSpacingAfter = 0
        utg.DisplayLayout.Override.RowSpacingBefore = 0
        utg.DisplayLayout.Override.RowSizingAutoMaxLines = 1
        utg.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        utg.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        utg.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        utg.DisplayLayout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center

        utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
        utg.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
        utg.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        utg.DisplayLayout.Override.SupportDataErrorInfo = Infragistics.Win.UltraWinGrid.SupportDataErrorInfo.RowsAndCells
        utg.DisplayLayout.Bands(0).Columns(0).SupportDataErrorInfo = Infragistics.Win.DefaultableBoolean.True

        utg.DisplayLayout.Override.DataErrorCellAppearance.BackColor = Color.Pink
        utg.DisplayLayout.Override.DataErrorRowSelectorAppearance.BackColor = Color.Pink
        utg.DisplayLayout.Override.DataErrorRowAppearance.BackColor = Color.LightYellow

        'set mau xen ke 
        For i As Integer = 0 To utg.Rows.Band.Columns.Count - 1
            ' Colours columns by index, not display order. Indexes 1, 3, 5 and so on get LightCyan
            ' while even indexes keep their default, so with four columns, indexes 1 and 3 are
            ' tinted.
            If (i Mod 2) = 0 Then

            Else
                utg.Rows.Band.Columns(i).CellAppearance.BackColor = Color.LightCyan
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the key of the leftmost visible column of band 0, storing it in sCellName and the
    ''' grid in utg. It collects the VisiblePosition of every non-hidden column, takes the minimum,
    ''' then finds a column at that position. Example: visible A, B, C at positions 3, 1, 2 give
    ''' minimum 1 and return "B". If every column is hidden, the minimum stays 0, so a hidden column
    ''' at position 0 may be returned, or Nothing if none has it.
    ''' </summary>
    Public Function getCotDauTien(ByVal utg As UltraGrid) As String
        Dim nVisiblePosition As Integer
        Dim sCell As String = Nothing
        Me.utg = utg
        Dim lstVisiblePosition As New ArrayList

        For i As Integer = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Hidden = False Then
                lstVisiblePosition.Add(utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition)
            End If
        Next
        For i As Integer = 0 To lstVisiblePosition.Count - 1
            ' The first element seeds the minimum, and each later smaller value replaces it.
            If i = 0 Then
                nVisiblePosition = lstVisiblePosition(i)
            End If
            If nVisiblePosition > lstVisiblePosition(i) Then
                nVisiblePosition = lstVisiblePosition(i)
            End If
        Next
        For i As Integer = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition = nVisiblePosition Then
                ' Returns on the first match in column order, so among columns sharing the minimum
                ' position the lowest index wins, even a hidden one.
                sCell = utg.DisplayLayout.Bands(0).Columns(i).Key
                sCellName = sCell
                Return sCell
            End If
        Next
        sCellName = sCell
        Return sCell
    End Function
    ''' <summary>
    ''' Reads from the utg field. For each selected cell it takes the value of column cellName in
    ''' that cell's row, so with several selected cells the last one enumerated wins. With no
    ''' selection it returns Nothing, and an unknown column key throws.
    ''' </summary>
    Public Function getValueCell(ByVal cellName As String) As String
        Dim sCell As String = Nothing
        If utg.Selected.Cells.Count > 0 Then
            Dim oCell As Infragistics.Win.UltraWinGrid.UltraGridCell
            For Each oCell In utg.Selected.Cells
                sCell = oCell.Row.Cells(cellName).Value
            Next
        End If
        Return sCell
    End Function

    ''' <summary>
    ''' Converts a cell value to text for Integer, NumericType, String and Date; any other type,
    ''' including Double, Decimal and DBNull, gives Nothing. The value must not be Nothing, since
    ''' GetType is called on it. A Date goes through Date.ToString, so its text follows the current
    ''' culture.
    ''' </summary>
    Public Function CellGetString(ByVal aCell As UltraGridCell) As String
        Dim tp As System.Type = aCell.Value.GetType()
        Dim CellText As String = Nothing
        If tp.Equals(GetType(Integer)) Then
            CellText = CType(aCell.Value, Integer).ToString()
        ElseIf tp.Equals(GetType(NumericType)) Then
            CellText = CType(aCell.Value, String)
        ElseIf tp.Equals(GetType(String)) Then
            CellText = CType(aCell.Value, String)
        ElseIf tp.Equals(GetType(Date)) Then
            CellText = CType(aCell.Value, Date).ToString()
        Else
        End If
        Return CellText
    End Function
    ''' <summary>
    ''' Switches to group-by view and adds the column ascending (descending False) and grouped
    ''' (groupBy True). It then expands all group rows recursively so the data rows are visible.
    ''' </summary>
    Public Sub setGroupBy(ByVal utg As UltraGrid, ByVal cellName As String)
        utg.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        utg.DisplayLayout.Bands(0).SortedColumns.Add(cellName, False, True)
        utg.Rows.ExpandAll(True)
    End Sub
    ''' <summary>
    ''' The first key becomes the outer group level and the second is nested inside it, following
    ''' the order of the SortedColumns.Add calls.
    ''' </summary>
    Public Sub setGroupBy(ByVal utg As UltraGrid, ByVal cellName1 As String, ByVal cellName2 As String)
        utg.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        utg.DisplayLayout.Bands(0).SortedColumns.Add(cellName1, False, True)
        utg.DisplayLayout.Bands(0).SortedColumns.Add(cellName2, False, True)
        utg.Rows.ExpandAll(True)
    End Sub


    ''' <summary>
    ''' Rebuilds the calendar combo's key map. Every mapping whose action is DropdownCalendar or
    ''' ClosePopup is removed, then one mapping is added so that Down with no modifier closes the
    ''' popup only while it is open (required state PopupOpen). Afterwards no key opens the
    ''' calendar, since all DropdownCalendar mappings are gone.
    ''' </summary>
    Public Sub CustomizeKeyActionMappings(ByVal dtp As UltraCalendarCombo)
        Dim newMap As New Infragistics.Win.UltraWinSchedule.CalendarCombo.KeyActionMapping(Keys.Down, _
            Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboAction.ClosePopup, _
            Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboState.None, _
            Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboState.PopupOpen, _
            Infragistics.Win.SpecialKeys.All, _
            Infragistics.Win.SpecialKeys.None)

        ' Iterates over a ToArray copy, so Remove can change the live collection inside the loop.
        For Each actionMap As Infragistics.Win.UltraWinSchedule.CalendarCombo.KeyActionMapping In dtp.KeyActionMappings.Cast(Of Infragistics.Win.UltraWinSchedule.CalendarCombo.KeyActionMapping)().ToArray()
            If (actionMap.ActionCode = Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboAction.DropdownCalendar) Or (actionMap.ActionCode = Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboAction.ClosePopup) Then
                dtp.KeyActionMappings.Remove(actionMap)
            End If
        Next
        ' Added after the removals, so the new mapping is not itself removed.
        dtp.KeyActionMappings.Add(newMap)
    End Sub

    ''' <summary>
    ''' Stores the grid, column key and isDropDown, then runs setFocusCell immediately on the
    ''' caller's stack, unlike the overloads below that post it with BeginInvoke.
    ''' </summary>
    Public Sub setFocusCellUltraGrid(ByVal utg As UltraGrid, ByVal sCell As String, ByVal isDropDown As Boolean)
        Me.utg = utg
        sCellName = sCell
        Me.isDropDown = isDropDown
        setFocusCell()
    End Sub
    ''' <summary>
    ''' Mirror of getCotDauTien that takes the largest VisiblePosition: positions 3, 1, 2 give the
    ''' column at 3. It updates utg but, unlike getCotDauTien, leaves sCellName unchanged.
    ''' </summary>
    Public Function getCotCuoiCung(ByVal utg As UltraGrid) As String
        Dim nVisiblePosition As Integer
        Dim sCell As String = Nothing
        Me.utg = utg
        Dim lstVisiblePosition As New ArrayList
        For i As Integer = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Hidden = False Then
                lstVisiblePosition.Add(utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition)
            End If
        Next
        For i As Integer = 0 To lstVisiblePosition.Count - 1
            If i = 0 Then
                nVisiblePosition = lstVisiblePosition(i)
            End If
            If nVisiblePosition < lstVisiblePosition(i) Then
                nVisiblePosition = lstVisiblePosition(i)
            End If
        Next
        For i As Integer = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition = nVisiblePosition Then
                sCell = utg.DisplayLayout.Bands(0).Columns(i).Key
                Return sCell
            End If
        Next
        Return sCell
    End Function
    ''' <summary>
    ''' Finds the leftmost visible column as getCotDauTien does, but with no early exit, so the last
    ''' column at that position wins; if none matches, sCellName keeps its previous value.
    ''' setFocusCell is then posted with BeginInvoke, so it runs after the current event handler
    ''' returns, and the grid's window handle must already exist.
    ''' </summary>
    Public Sub setFocusCellUltraGrid(ByVal utg As UltraGrid)
        Me.utg = utg
        Dim lstVisiblePosition As New ArrayList
        Dim nCot As Integer
        For i As Integer = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Hidden = False Then
                lstVisiblePosition.Add(utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition)
            End If
        Next
        For i As Integer = 0 To lstVisiblePosition.Count - 1
            If i = 0 Then
                nCot = lstVisiblePosition(i)
            End If
            If nCot > CInt(lstVisiblePosition(i)) Then
                nCot = lstVisiblePosition(i)
            End If
        Next
        For i As Integer = 0 To utg.DisplayLayout.Bands(0).Columns.Count - 1
            If utg.DisplayLayout.Bands(0).Columns(i).Header.VisiblePosition = nCot Then
                sCellName = utg.DisplayLayout.Bands(0).Columns(i).Key
            End If
        Next
        Me.utg.BeginInvoke(New MethodInvoker(AddressOf setFocusCell))
    End Sub
    ''' <summary>
    ''' Posts setFocusCell only when cell sCell of the active row is already the active cell;
    ''' otherwise it just records the grid and key. With no active row, ActiveRow is Nothing and the
    ''' call throws.
    ''' </summary>
    Public Sub setFocusCellUltraGrid(ByVal utg As UltraGrid, ByVal sCell As String)
        Me.utg = utg
        sCellName = sCell
        If Me.utg.ActiveRow.Cells(sCellName).IsActiveCell Then
            Me.utg.BeginInvoke(New MethodInvoker(AddressOf setFocusCell))
        End If
    End Sub
    ''' <summary>
    ''' Adds a new row through band 0 and activates the cell of the column that the caller put in
    ''' sCellName (getCotDauTien's first visible column when none was set). AllowAddNew is
    ''' switched to Yes for the AddNew call and back to FixedAddRowOnTop afterwards. The row taken
    ''' as the new one is the last in Rows. Any failure here, such as a grid with no columns or an
    ''' unknown key, ends the method silently before edit mode is entered.
    ''' </summary>
    Private Sub setFocusCell()
        utg.Focus()
        utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
        Try
            If sCellName Is Nothing Then getCotDauTien(utg)
            utg.DisplayLayout.Bands(0).AddNew()
            ' Restored before the cell lookup, so the fixed add-row setting comes back even when
            ' the following lines fail.
            utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            utg.ActiveCell = utg.Rows(utg.Rows.Count - 1).Cells(sCellName)
            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ActivateCell, False, False)
        Catch ex As Exception
            Exit Sub
        End Try


        ' Edit mode with drop-down is tried first; if that action throws, plain edit mode is
        ' entered instead.
        Try
            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditModeAndDropdown, False, False)
        Catch ex As Exception
            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Written by the three-argument setFocusCellUltraGrid. The Boolean parameter of
    ''' setFocusTrenLuoiUltraGrid is a separate local.
    ''' </summary>
    Private isDropDown As Boolean
    ''' <summary>
    ''' Adds a row, moves to the last row in Rows, clears the named cell to DBNull and enters edit
    ''' mode, with a drop-down when isDropdown is True. It returns True on success, while any
    ''' failure shows the exception message and returns False. It works on the grid passed in and
    ''' does not update the utg field.
    ''' </summary>
    Public Function setFocusTrenLuoiUltraGrid(ByVal utg As UltraGrid, ByVal sCellName As String, ByVal isDropdown As Boolean) As Boolean
        Dim row As UltraGridRow
        Try
            utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
            utg.DisplayLayout.Bands(0).AddNew()
            utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            ' Steps from the first row with GetSibling Rows.Count - 1 times to reach the last row,
            ' taken as the one AddNew created. For example, 4 rows means 3 steps and the row at
            ' index 3.
            row = utg.GetRow(ChildRow.First)
            For i As Integer = 1 To utg.Rows.Count - 1
                row = row.GetSibling(SiblingRow.Next)
            Next
            utg.ActiveRow = row
            utg.ActiveCell = row.Cells(sCellName)
            ' DBNull clears any default the new row gave this cell, so the editor opens empty.
            utg.ActiveRow.Cells(sCellName).Value = DBNull.Value
        Catch ex As Exception
            MessageBox.Show("xem lại tên cell: " & ex.Message)
            Return False
        End Try
        Try
            If isDropdown Then
                utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditModeAndDropdown, False, False)
            Else
                utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Activates the named cell in an existing row of the utg field and enters edit mode without a
    ''' drop-down; no row is added. The two AllowAddNew assignments leave the grid at
    ''' FixedAddRowOnTop. A bad key or an out-of-range rows is reported in a message box and
    ''' swallowed.
    ''' </summary>
    Public Sub setFocusTrenLuoiUltraGrid(ByVal sCellName As String, ByVal rows As Integer)
        Dim row As UltraGridRow
        Try
            utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
            utg.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            row = utg.GetRow(ChildRow.First)
            ' Steps forward from the first row as many times as the Index of Rows(rows): rows = 2
            ' gives two GetSibling calls and lands on the third row.
            For i As Integer = 1 To utg.Rows(rows).Index
                row = row.GetSibling(SiblingRow.Next)
            Next
            utg.ActiveRow = row
            utg.ActiveCell = row.Cells(sCellName)
            utg.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
        Catch ex As Exception
            MessageBox.Show("xem lại tên cell :" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when s is rejected: empty or a single space, or containing any character of the
    ''' set below once uppercased, so lowercase accented letters, punctuation and spaces are caught
    ''' too. "AB12" returns False, and "ab c" fails on the space. On rejection it shows a message
    ''' naming paramMess with m_sTieuDe as caption, then calls focus late-bound on the obj
    ''' parameter.
    ''' </summary>
    Public Function getKiemTraKyTuTiengViet(ByVal s As String, ByVal paramMess As String, ByVal obj As Object) As Boolean
        ' Forbidden characters, compared against each uppercased input character. Plain A to Z and
        ' the digits are not in the set, so they always pass.
        Dim sTiengViet As String = "ÁÀẠẢÃÂẤẦẬẨẪĂẮẰẶẲẴÉÈẸẺẼÊẾỀỆỂỄÓÒỌỎÕÔỐỒỘỔỖƠỚỜỢỞỠÚÙỤỦŨƯỨỪỰỬỮÍÌỊỈĨĐ,.':;~`!@#$%^&*()_+-=/ "

        ' The empty test runs first because the character loop would accept a string with no
        ' characters; two spaces pass this test but fail on the loop.
        If s = "" Or s = " " Then
            MessageBox.Show("'" & paramMess & "' không thể rỗng !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
            obj.focus()
            Return True
        End If
        For i As Integer = 0 To s.Length - 1
            If sTiengViet.Contains(s(i).ToString.ToUpper) Then
                MessageBox.Show("'" & paramMess & "' không thể chứa các ký tự đặc biệt ,khoảng trắng hoặc chữ có dấu !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                obj.focus()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Same test and return meaning as getKiemTraKyTuTiengViet. It focuses this instance's own obj,
    ''' and only in the empty case; a forbidden character just shows the message. getKiemTraLoi
    ''' calls it on each item, so obj is that item's control.
    ''' </summary>
    Public Function checkInputSpecChar(ByVal s As String, ByVal paramMess As String) As Boolean
        Dim sTiengViet As String = "ÁÀẠẢÃÂẤẦẬẨẪĂẮẰẶẲẴÉÈẸẺẼÊẾỀỆỂỄÓÒỌỎÕÔỐỒỘỔỖƠỚỜỢỞỠÚÙỤỦŨƯỨỪỰỬỮÍÌỊỈĨĐ,.':;~`!@#$%^&*()_+-=/ "

        If s = "" Or s = " " Then
            MessageBox.Show("'" & paramMess & "' không thể rỗng !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
            obj.focus()
            Return True
        End If
        For i As Integer = 0 To s.Length - 1
            If sTiengViet.Contains(s(i).ToString.ToUpper) Then
                MessageBox.Show("'" & paramMess & "' không thể chứa các ký tự đặc biệt ,khoảng trắng hoặc chữ có dấu !!!", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return True
            End If
        Next

        Return False
    End Function
    ''' <summary>
    ''' Validates items in list order and stops at the first failure, which has already shown a
    ''' message and usually focused the control, returning False. True means every checked item
    ''' passed. The meaning is inverted relative to the character checks, which return True on
    ''' rejection. Items with codes not tested below are not checked.
    ''' </summary>
    Public Function getKiemTraLoi() As Boolean
        For i As Integer = 0 To lst.Count - 1
            If CType(lst(i), ObjUtils).getObjectType = _UltraTextEditor Then
                stxt = CType(CType(lst(i), ObjUtils).getObject, UltraTextEditor)

                ' Text of a _Ma item must be non-empty and free of the forbidden characters.
                If CType(lst(i), ObjUtils).getTypeCheck() = _Ma Then
                    If CType(lst(i), ObjUtils).checkInputSpecChar(stxt.Text, CType(lst(i), ObjUtils).getsMess) Then
                        Return False
                    End If
                End If

                ' Each of the four string codes requires text other than "" or a single space.
                If CType(lst(i), ObjUtils).getTypeCheck() = _String Or CType(lst(i), ObjUtils).getTypeCheck() = _String_default Or CType(lst(i), ObjUtils).getTypeCheck() = _String_got_focus Or CType(lst(i), ObjUtils).getTypeCheck() = _String_got_focus_default Then
                    If stxt.Text = " " Or IsDBNull(stxt.Text) Or stxt.Text = "" Then
                        MessageBox.Show("'" & CType(lst(i), ObjUtils).getsMess & "' không thể rỗng !", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        stxt.Focus()
                        Return False
                    End If
                End If
            End If
            If CType(lst(i), ObjUtils).getObjectType = _UltraNumericEditor Then
                ntxt = CType(CType(lst(i), ObjUtils).getObject, UltraNumericEditor)

                If CType(lst(i), ObjUtils).getTypeCheck() = _Ma Then
                    If (CType(lst(i), ObjUtils).checkInputSpecChar(ntxt.Text, CType(lst(i), ObjUtils).getsMess)) Then
                        Return False
                    End If
                End If

                ' IsNumeric is applied to the displayed text, so an empty editor fails.
                If CType(lst(i), ObjUtils).getTypeCheck() = _Numeric Or CType(lst(i), ObjUtils).getTypeCheck() = _Numeric_default Or CType(lst(i), ObjUtils).getTypeCheck() = _Numeric_got_focus Or CType(lst(i), ObjUtils).getTypeCheck() = _Numeric_got_focus_default Then
                    If Not IsNumeric(ntxt.Text) Then
                        MessageBox.Show("'" & CType(lst(i), ObjUtils).getsMess & "' phải là kiểu số !", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ntxt.Focus()
                        Return False
                    End If
                End If
            End If

            If CType(lst(i), ObjUtils).getObjectType = _UltraCombo Then
                cbo = CType(CType(lst(i), ObjUtils).getObject, UltraCombo)
                ' Only the _String type is validated for a combo. The text must be non-empty. The
                ' combo's Value must also equal, ignoring case, the ValueMember column of some row in
                ' the table given to the constructor.
                If CType(lst(i), ObjUtils).getTypeCheck() = _String Then
                    ' Checks the displayed Text, while the lookup below checks Value, so typed
                    ' text that is not on the list passes this test but fails the next.
                    If cbo.Text = " " Or IsDBNull(cbo.Text) Or cbo.Text = "" Then
                        MessageBox.Show("'" & CType(lst(i), ObjUtils).getsMess & "' không thể rỗng !", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        cbo.Focus()
                        Return False
                    End If
                    ' Convert.ToString turns a Nothing Value into an empty string, which matches
                    ' no row unless the ValueMember column holds an empty value.
                    If Not getKiemTraItemTrongDatatable(CType(lst(i), ObjUtils).getObj_datatable(), Convert.ToString(cbo.Value), cbo.ValueMember) Then
                        MessageBox.Show("'" & CType(lst(i), ObjUtils).getsMess & "' chưa có trong hệ thống !", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        cbo.Focus()
                        Return False
                    End If
                End If
            End If
            If CType(lst(i), ObjUtils).getObjectType = _UltraCalendarCombo Then
                dtp = CType(CType(lst(i), ObjUtils).getObject, UltraCalendarCombo)

                If CType(lst(i), ObjUtils).getTypeCheck() = _Date Then
                    ' IsDate accepts a Date or a string that parses as one; an empty calendar
                    ' combo fails.
                    If Not IsDate(dtp.Value) Then
                        MessageBox.Show("'" & CType(lst(i), ObjUtils).getsMess & "' phải là kiểu ngày tháng năm (dd/MM/yyyy)", m_sTieuDe, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dtp.Focus()
                        Return False
                    End If
                End If

            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Case-insensitive linear search: it returns True as soon as a row's columnName value, as
    ''' text, equals item after both are uppercased, so "abc" matches a row holding "ABC". An empty
    ''' table gives False. A missing column, or an object without Rows, throws inside the Try, shows
    ''' the message and also gives False.
    ''' </summary>
    Public Function getKiemTraItemTrongDatatable(ByVal datatable As Object, ByVal item As String, ByVal columnName As String) As Boolean
        Try
            For Each row As DataRow In datatable.Rows
                If (item.ToUpper() = UCase(row.Item(columnName).ToString())) Then
                    Return True
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Right-aligns cell text of DateTime, Double, Decimal, Int16, Int32 and Int64 columns in the
    ''' root band. This is the same type list the filter setup uses; other columns keep their
    ''' alignment.
    ''' </summary>
    Private Sub setFormatUltraGrid(ByVal utg As UltraGrid)
        For i As Integer = 0 To utg.Rows.Band.Columns.Count - 1
            Dim sDataType As String
            ' DataType.ToString yields the full type name such as System.Int32, matching the
            ' FullName comparison in setTimKiemTrenCotUltraGrid.
            sDataType = utg.Rows.Band.Columns(i).DataType.ToString
            If sDataType = "System.DateTime" Or sDataType = "System.Double" Or sDataType = "System.Decimal" Or sDataType = "System.Int16" Or sDataType = "System.Int32" Or sDataType = "System.Int64" Then
                utg.Rows.Band.Columns(i).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same right-alignment for a drop-down, whose columns are reached the same way through
    ''' Rows.Band.
    ''' </summary>
    Private Sub setFormatUltraGrid(ByVal udd As UltraDropDown)
        For i As Integer = 0 To udd.Rows.Band.Columns.Count - 1
            Dim sDataType As String
            sDataType = udd.Rows.Band.Columns(i).DataType.ToString
            If sDataType = "System.DateTime" Or sDataType = "System.Double" Or sDataType = "System.Decimal" Or sDataType = "System.Int16" Or sDataType = "System.Int32" Or sDataType = "System.Int64" Then
                udd.Rows.Band.Columns(i).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parameterless event. RaiseMyEvent fires it synchronously on the caller's thread for all
    ''' attached handlers and does nothing when none are attached.
    ''' </summary>
    Public Event MyEvent()

    Public Sub RaiseMyEvent()
        RaiseEvent MyEvent()
    End Sub
End Class
End Namespace
