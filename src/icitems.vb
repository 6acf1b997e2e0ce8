' Maintains item master records on a Windows form, in the table named icitems followed by
' sYearTag, with lookup names drawn from the item type, brand, category, control and manufacturer
' tables. Two integers drive the screen: AddMode (browse or edit) and CurRec (whether a stored
' record is loaded). Handlers set them, then call RefrForm to fill the fields and ActiForm to
' decide what can be typed and clicked. Load binds the lookup combos, runs a first search and
' clears the form; a grid row loads an item, New or Edit enters edit mode, and Save writes the row
' and returns to browse. Picture buttons and an HTML item report sit alongside.
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.IO
Imports System.Text
Imports MySql.Data.MySqlClient
Public Class icitems
    ''' <summary>
    ''' The mode fields are small integers. AddMode 1 means add or edit mode and 0 means browse.
    ''' CurRec 1 means an existing record is loaded and 0 means none or a new one. Tests such as
    ''' "AddMode &gt;= 1" rely on these two values.
    ''' </summary>
    Dim ActiInit, CurRec, AddMode, misErrors As Integer
    ''' <summary>
    ''' Shared SQL text used by most handlers; each builds its query here just before running it, so
    ''' the value means something only right after it is assigned.
    ''' </summary>
    Dim mQuery As String
    ''' <summary>
    ''' cmdsav_Click declares its own local CurrCode, so the next item code it works out is not
    ''' stored in this field.
    ''' </summary>
    Dim MaxCode, CurrCode As Integer
    ''' <summary>
    ''' Holds the rows of the latest search; its DefaultView is the grid's data source.
    ''' </summary>
    Dim dtFindHelpData As DataTable
    Dim mFindQuery As String
    Dim mErrMessage As String
    ''' <summary>
    ''' Add, edit, delete and print rights, read from the first four characters of sAccess when the
    ''' form loads.
    ''' </summary>
    Dim AlowAdd, AlowEdt, AlowDel, AlowPrnt As Boolean
    ''' <summary>
    ''' Row limit put into the search query; it is "top 50" for the first search after load and is
    ''' emptied afterwards, so later searches return every match.
    ''' </summary>
    Dim CondTop As String = ""
    ''' <summary>
    ''' Set to 1 by the picture handlers and back to 0 by RefrForm.
    ''' </summary>
    Dim mpictchanged As Integer = 0
    ''' <summary>
    ''' Rows for the printed report, filled by cmdPrnt_Click and read by ConvertToHtmlFile, so the
    ''' report builder depends on that fill happening first.
    ''' </summary>
    Dim dtTable As DataTable

    ''' <summary>
    ''' Turns Enter into Tab for text boxes, combo boxes and date pickers, so data entry moves on to
    ''' the next control; other controls and other keys get the normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The key is read from the message's WParam rather than from keyData, so holding a
        ' modifier key with Enter does not change the match.
        Select Case CType(msg.WParam.ToInt32(), Keys)
            Case Keys.Enter
                ' The match is on the exact runtime type name, so a control of a derived class
                ' with another name falls through to the default handling.
                Dim vControl As String = Me.ActiveControl.GetType().Name.Trim().ToUpper()
                If vControl = "TextBox".ToUpper() Then
                    SendKeys.Send("{tab}")
                    ' Returning True marks the key as handled, so the form does not process Enter
                    ' a second time.
                    Return True
                ElseIf vControl = "ComboBox".ToUpper() Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf vControl = "DateTimePicker".ToUpper() Then
                    SendKeys.Send("{tab}")
                    Return True
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function
    ''' <summary>
    ''' Sets the title and rights, binds the lookup lists, shows the first 50 items and leaves an
    ''' empty form in browse mode.
    ''' </summary>
    Private Sub ICItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Len(Trim(scompnameprint)) <= 0 Then
            Me.Text = sMenudesc
        Else
            Me.Text = sMenudesc
        End If
        ' Each right is one character of sAccess, in the order add, edit, delete, print; for
        ' example "1101" grants add, edit and print but not delete, and a shorter string leaves
        ' the missing rights off.
        AlowAdd = Mid(sAccess, 1, 1) = "1"
        AlowEdt = Mid(sAccess, 2, 1) = "1"
        AlowDel = Mid(sAccess, 3, 1) = "1"
        AlowPrnt = Mid(sAccess, 4, 1) = "1"
        CondTop = "top 50"
        ' The combos are bound before FindNow and RefrForm, because FindNow reads
        ' ctrldesc.SelectedValue and RefrForm sets the combos' text.
        binditemCtrl()
        BindBrands()
        BindCategories()
        BindItemTypes()
        BindManuf()
        BindPkngUnits()
        BindMeasUnits()
        ' Starting in browse mode with no record and item code 0 makes RefrForm clear every field.
        ActiInit = 0
        CurRec = 0
        AddMode = 0
        itemcode.Text = 0
        FindNow()
        RefrForm()
        ActiForm()
    End Sub
    Private Sub BindPkngUnits()
        Dim dtUnits As DataTable
        dtUnits = getdata(dsnCompType, dsnCompStr, "select itemunitcode,itemunitdesc from icitemunits where (iscancel is null or iscancel<=0) order by itemunitdesc")
        pkngunit.DisplayMember = "itemunitdesc"
        ' Value and display are both the description, so the unit saved with an item is its
        ' description text and not itemunitcode.
        pkngunit.ValueMember = "itemunitdesc"
        pkngunit.DataSource = dtUnits.DefaultView
        ' An empty list gets SelectedIndex -1, because setting index 0 on a combo with no items
        ' throws.
        If dtUnits.Rows.Count <= 0 Then
            pkngunit.SelectedIndex = -1
        Else
            pkngunit.SelectedIndex = 0
        End If
    End Sub
    Private Sub BindMeasUnits()
        Dim dtUnits As DataTable
        dtUnits = getdata(dsnCompType, dsnCompStr, "select itemunitcode,itemunitdesc from icitemunits where (iscancel is null or iscancel<=0) order by itemunitdesc")
        measunit.DisplayMember = "itemunitdesc"
        measunit.ValueMember = "itemunitdesc"
        measunit.DataSource = dtUnits.DefaultView
        If dtUnits.Rows.Count <= 0 Then
            measunit.SelectedIndex = -1
        Else
            measunit.SelectedIndex = 0
        End If
    End Sub
    Private Sub BindItemTypes()
        Dim dtTypes As DataTable
        dtTypes = getdata(dsnCompType, dsnCompStr, "select itemtypecode,itemtypedesc from icitemtypes where (iscancel is null or iscancel<=0) order by itemtypedesc")
        itemtypedesc.DisplayMember = "itemtypedesc"
        ' The value is the type code, which cmdsav_Click and itemtypedesc_TextChanged copy into
        ' itemtypecode.
        itemtypedesc.ValueMember = "itemtypecode"
        itemtypedesc.DataSource = dtTypes.DefaultView
        If dtTypes.Rows.Count <= 0 Then
            itemtypedesc.SelectedIndex = -1
        Else
            itemtypedesc.SelectedIndex = 0
        End If
    End Sub
    Private Sub BindCategories()
        Dim dtCate As DataTable
        dtCate = GetCategories()
        catedesc.DisplayMember = "catedesc"
        catedesc.ValueMember = "catecode"
        catedesc.DataSource = dtCate.DefaultView
        If dtCate.Rows.Count <= 0 Then
            catedesc.SelectedIndex = -1
        Else
            catedesc.SelectedIndex = 0
        End If
    End Sub
    Private Sub binditemCtrl()
        Dim dtCtrl As DataTable
        dtCtrl = GetItemCtrls()
        ctrldesc.DisplayMember = "ctrldesc"
        ctrldesc.ValueMember = "ctrlcode"
        ctrldesc.DataSource = dtCtrl.DefaultView
        If dtCtrl.Rows.Count <= 0 Then
            ctrldesc.SelectedIndex = -1
        Else
            ctrldesc.SelectedIndex = 0
        End If
    End Sub
    Private Sub BindBrands()
        Dim dtbrands As DataTable
        dtbrands = GetBrands()
        branddesc.DisplayMember = "branddesc"
        branddesc.ValueMember = "brandcode"
        branddesc.DataSource = dtbrands.DefaultView
        If dtbrands.Rows.Count <= 0 Then
            branddesc.SelectedIndex = -1
        Else
            branddesc.SelectedIndex = 0
        End If
    End Sub
    Private Sub BindManuf()
        Dim dtManuf As DataTable
        dtManuf = GetManuf()
        manufdesc.DisplayMember = "manufdesc"
        manufdesc.ValueMember = "manufcode"
        manufdesc.DataSource = dtManuf.DefaultView
        If dtManuf.Rows.Count <= 0 Then
            manufdesc.SelectedIndex = -1
        Else
            manufdesc.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Fills the fields according to AddMode, CurRec and the item code text, then resolves the
    ''' lookup names from the code boxes.
    ''' </summary>
    Private Sub RefrForm()
        Dim dtMain As DataTable
        Dim cFlds As String

        ' In browse mode, or when adding a new item, the fields are reset first; when editing a
        ' loaded record (AddMode 1, CurRec 1) this block is skipped, so typed values survive.
        If AddMode = 0 Or (AddMode = 1 And CurRec = 0) Then
            itemdesc.Text = ""
            purcprice.Text = 0
            saleprice.Text = 0
            Inactive.Checked = False
            itempict.Image = Nothing
            staxpct.Text = 0
            Inactive.Checked = False
            ' Setting Text on a bound combo selects the matching item if the list has one; "COILS"
            ' and "MTRS" are the defaults for a new item.
            pkngunit.Text = "COILS"
            measunit.Text = "MTRS"
            packsize.Text = 1
            minstock.Text = 0
            maxstock.Text = 0
            reordlevel.Text = 0
            staxpct.Text = 0
            brandcode.Text = 0
            branddesc.Text = " "
            catecode.Text = 0
            catedesc.Text = ""
            itemtypecode.Text = 0
            itemtypedesc.Text = ""
            ctrlcode.Text = ""
            ctrldesc.Text = ""
            manufcode.Text = 0
            manufdesc.Text = ""
            ' With no loaded record, a new one included, the defaults stay; otherwise the row is
            ' read by the numeric value of the item code.
            If CurRec <= 0 Then
            Else
                ' Val turns the text into a number, so "**NEW**" or blank text becomes 0.
                mQuery = "Select * from icitems" & sYearTag & " where itemcode=" & Val(itemcode.Text) & ""
                dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
                If dtMain.Rows.Count >= 1 Then
                    ' A null, zero or negative value leaves the box unchecked; any positive value
                    ' checks it.
                    If IsDBNull(dtMain.Rows(0).Item("inactive")) Then
                        Inactive.Checked = False
                    Else
                        If dtMain.Rows(0).Item("inactive") <= 0 Then
                            Inactive.Checked = False
                        Else
                            Inactive.Checked = True
                        End If
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("inactive")) Then
                        Inactive.Checked = False
                    Else
                        If dtMain.Rows(0).Item("inactive") <= 0 Then
                            Inactive.Checked = False
                        Else
                            Inactive.Checked = True
                        End If
                    End If
                    inactuser.Text = IIf(IsDBNull(dtMain.Rows(0).Item("inactuser")), "", dtMain.Rows(0).Item("inactuser"))
                    inactdate.Text = IIf(IsDBNull(dtMain.Rows(0).Item("inactdate")), "", dtMain.Rows(0).Item("inactdate"))
                    itemdesc.Text = IIf(IsDBNull(dtMain.Rows(0).Item("itemdesc")), "", dtMain.Rows(0).Item("itemdesc"))
                    staxpct.Text = IIf(IsDBNull(dtMain.Rows(0).Item("staxpct")), 0, dtMain.Rows(0).Item("staxpct"))
                    ' A null column leaves the default set above in place instead of overwriting
                    ' it.
                    If IsDBNull(dtMain.Rows(0).Item("packsize")) Then
                    Else
                        packsize.Text = Val(dtMain.Rows(0).Item("packsize"))
                    End If
                    ' Errors while setting the two unit combos are skipped, and loading goes on
                    ' with the next statement; On Error GoTo 0 below restores normal error
                    ' handling for the rest.
                    On Error Resume Next
                    If IsDBNull(dtMain.Rows(0).Item("measunit")) Then
                    Else
                        measunit.Text = Trim(dtMain.Rows(0).Item("measunit"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("pkngunit")) Then
                    Else
                        pkngunit.Text = Trim(dtMain.Rows(0).Item("pkngunit"))
                    End If
                    On Error GoTo 0
                    If IsDBNull(dtMain.Rows(0).Item("staxpct")) Then
                    Else
                        staxpct.Text = Val(dtMain.Rows(0).Item("staxpct"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("purcprice")) Then
                    Else
                        purcprice.Text = Val(dtMain.Rows(0).Item("purcprice"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("saleprice")) Then
                    Else
                        saleprice.Text = Val(dtMain.Rows(0).Item("saleprice"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("minstock")) Then
                    Else
                        minstock.Text = Val(dtMain.Rows(0).Item("minstock"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("maxstock")) Then
                    Else
                        maxstock.Text = Val(dtMain.Rows(0).Item("maxstock"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("reordlevel")) Then
                    Else
                        reordlevel.Text = Val(dtMain.Rows(0).Item("reordlevel"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("itemtypecode")) Then
                    Else
                        itemtypecode.Text = Val(dtMain.Rows(0).Item("itemtypecode"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("ctrlcode")) Then
                    Else
                        ctrlcode.Text = Trim(dtMain.Rows(0).Item("ctrlcode"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("catecode")) Then
                    Else
                        catecode.Text = Val(dtMain.Rows(0).Item("catecode"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("brandcode")) Then
                    Else
                        brandcode.Text = Val(dtMain.Rows(0).Item("brandcode"))
                    End If
                    If IsDBNull(dtMain.Rows(0).Item("manufcode")) Then
                    Else
                        manufcode.Text = Val(dtMain.Rows(0).Item("manufcode"))
                    End If
                End If
            End If
        End If

        ' These lookups run in every mode and replace each combo's text with the name stored for
        ' its code; when no row matches, such as code 0 on a cleared form, the text is left as it
        ' was.
        mQuery = "Select * from icitemtypes where itemtypecode=" & Val(itemtypecode.Text) & ""
        dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
        If dtMain.Rows.Count < 1 Then
        Else
            itemtypedesc.Text = IIf(IsDBNull(dtMain.Rows(0).Item("itemtypedesc")), "", dtMain.Rows(0).Item("itemtypedesc"))
        End If

        mQuery = "Select * from icitembrands where brandcode=" & Val(brandcode.Text) & ""
        dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
        If dtMain.Rows.Count < 1 Then
        Else
            branddesc.Text = IIf(IsDBNull(dtMain.Rows(0).Item("branddesc")), "", dtMain.Rows(0).Item("branddesc"))
        End If

        mQuery = "Select * from ICItemCate where catecode=" & Val(catecode.Text) & ""
        dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
        If dtMain.Rows.Count < 1 Then
        Else
            catedesc.Text = IIf(IsDBNull(dtMain.Rows(0).Item("catedesc")), "", dtMain.Rows(0).Item("catedesc"))
        End If

        ' The control code is text, so it is quoted with apostrophes doubled, unlike the numeric
        ' codes around it.
        mQuery = "Select * from ICItemCtrl where ctrlcode='" & Replace(Trim(ctrlcode.Text), "'", "''") & "'"
        dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
        If dtMain.Rows.Count < 1 Then
        Else
            ctrldesc.Text = IIf(IsDBNull(dtMain.Rows(0).Item("ctrldesc")), "", dtMain.Rows(0).Item("ctrldesc"))
        End If

        mQuery = "Select * from ICItemManuf where manufcode=" & Val(manufcode.Text) & ""
        dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
        If dtMain.Rows.Count < 1 Then
        Else
            manufdesc.Text = IIf(IsDBNull(dtMain.Rows(0).Item("manufdesc")), "", dtMain.Rows(0).Item("manufdesc"))
        End If
        ' Marks the picture as unchanged after each refresh.
        mpictchanged = 0
        If IsDBNull(itemcode.Text) Then
            cFlds = ""
        Else
            cFlds = Trim(itemcode.Text)
        End If
        cFlds = Replace(cFlds, " ", "")
        cFlds = Replace(cFlds, "/", "")
        cFlds = Replace(cFlds, Chr(13) & Chr(10), "")
    End Sub
    ''' <summary>
    ''' Sets which controls accept input, from AddMode and CurRec; in browse mode every data field
    ''' is read-only or disabled, while picture download stays available.
    ''' </summary>
    Private Sub ActiForm()
        ButtRefr()
        PictPaste.Enabled = AddMode >= 1
        PictPick.Enabled = AddMode >= 1
        PictDownload.Enabled = True
        PictClear.Enabled = AddMode >= 1
        packsize.ReadOnly = AddMode < 1
        pkngunit.Enabled = AddMode >= 1
        catedesc.Enabled = AddMode >= 1
        branddesc.Enabled = AddMode >= 1
        itemcode.ReadOnly = True
        itemtypedesc.Enabled = AddMode >= 1
        pkngunit.Enabled = AddMode >= 1

        measunit.Enabled = AddMode >= 1
        itemdesc.ReadOnly = AddMode < 1
        purcprice.ReadOnly = AddMode < 1
        saleprice.ReadOnly = AddMode < 1
        Inactive.Enabled = AddMode >= 1
        minstock.ReadOnly = AddMode < 1
        maxstock.ReadOnly = AddMode < 1
        reordlevel.ReadOnly = AddMode < 1
        staxpct.ReadOnly = AddMode < 1
        manufdesc.Enabled = AddMode >= 1
        ctrldesc.Enabled = AddMode >= 1
        ' The item code can be typed only while adding with no stored record, which is the state
        ' cmdNew_Click sets up; a loaded record keeps its code.
        If AddMode <= 0 Then
            itemcode.ReadOnly = True
            itemcode.BackColor = Color.WhiteSmoke
        Else
            If CurRec <= 0 Then
                itemcode.ReadOnly = False
                itemcode.BackColor = Color.White
            Else
                itemcode.ReadOnly = True
                itemcode.BackColor = Color.WhiteSmoke
            End If
        End If
        ' Focus goes to the item code when it is editable, and to the description otherwise.
        If AddMode = 0 Then
            Cntr.Enabled = True
        Else
            Cntr.Enabled = True
            If Not itemcode.ReadOnly Then
                itemcode.Focus()
            Else
                itemdesc.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' In browse mode, New needs the add right, and Edit and Delete need their rights and a loaded record.
    ''' In edit mode only Save and Cancel are offered, with Close always available.
    ''' </summary>
    Private Sub ButtRefr()
        ' Everything is switched off first, so each branch below only turns on the buttons that
        ' apply.
        cmdNew.Enabled = False
        cmdEdt.Enabled = False
        cmdSav.Enabled = False
        cmdRev.Enabled = False
        cmdDel.Enabled = False
        cmdExt.Enabled = True
        If AddMode = 0 Then
            cmdNew.Enabled = AlowAdd
            cmdEdt.Enabled = AlowEdt And CurRec > 0
            cmdDel.Enabled = AlowDel And CurRec > 0
            cmdSav.Enabled = False
            cmdRev.Enabled = False
            cmdExt.Enabled = True
        Else
            cmdSav.Enabled = True
            cmdRev.Enabled = True
        End If
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' "**NEW**" is a marker: its Val is 0, so cmdsav_Click assigns the next free code when it
        ' saves.
        itemcode.Text = "**NEW**"
        CurRec = 0
        ' AddMode 1 with CurRec 0 makes RefrForm reset the fields to new-item defaults and makes
        ' ActiForm unlock the item code.
        AddMode = 1
        RefrForm()
        ActiForm()
    End Sub
    Private Sub cmdEdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdt.Click
        ' RefrForm is not called, so the loaded record's values stay in the fields for editing;
        ' CurRec 1 keeps the item code locked.
        AddMode = 1
        CurRec = 1
        ActiForm()
    End Sub
    ''' <summary>
    ''' Validates the entry, assigns a code to a new item, inserts a bare row when none exists, then
    ''' writes every field with one Update and returns to browse mode.
    ''' </summary>
    Private Sub cmdsav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSav.Click
        Dim dtCodes, dtMain As DataTable
        Dim CurrCode As Double
        Dim mSuccess As Boolean
        Dim Result As MsgBoxResult
        ' The code boxes are taken from the combos' selected values, so what is saved matches what
        ' is shown; the control code is kept as text, and the other codes pass through Val.
        ctrlcode.Text = ctrldesc.SelectedValue
        brandcode.Text = Val(branddesc.SelectedValue)
        catecode.Text = Val(catedesc.SelectedValue)
        itemtypecode.Text = Val(itemtypedesc.SelectedValue)
        manufcode.Text = Val(manufdesc.SelectedValue)
        ' A pack size of zero or less, or non-numeric text, becomes 1.
        If Val(packsize.Text) <= 0 Then
            packsize.Text = 1
        End If
        misErrors = 0
        ' Each check runs only while misErrors is 0, so a save shows at most one warning.
        If misErrors <= 0 And Len(Trim(itemdesc.Text)) <= 0 Then
            Result = MsgBox("Descripton not properly entered!", MsgBoxStyle.OkOnly, "WARNING")
            misErrors = misErrors + 1
        End If
        If misErrors <= 0 And (Len(Trim(measunit.Text)) <= 0 Or Len(Trim(pkngunit.Text)) <= 0 Or Val(packsize.Text) <= 0) Then
            Result = MsgBox("Invalid Packing Unit is defined!", MsgBoxStyle.OkOnly, "WARNING")
            misErrors = misErrors + 1
        End If

        If misErrors > 0 Then
            itemdesc.Focus()
            Exit Sub
        End If
        ' A new code is the largest stored code plus one: if the highest is 41 the item gets 42,
        ' and an empty table (a null maximum) gives 1.
        If Val(itemcode.Text) <= 0 Or Trim(itemcode.Text) = "**NEW**" Then
            CurrCode = 0
            mQuery = "Select max(isnull(itemcode,0)) as MaxCode From icitems" & sYearTag & " "
            dtCodes = getdata(dsnCompType, dsnCompStr, mQuery)
            If dtCodes.Rows.Count >= 1 Then
                If IsDBNull(dtCodes.Rows(0).Item("MaxCode")) Then
                Else
                    CurrCode = Val(dtCodes.Rows(0).Item("MaxCode"))
                End If
            End If
            itemcode.Text = CurrCode + 1
        End If
        mSuccess = True
        ' For a new record the code must not already exist; a clash shows a warning and resets the
        ' code to 0, so the next save allocates a code again.
        If CurRec <= 0 Then
            mQuery = "Select itemcode from icitems" & sYearTag & " where itemcode=" & Val(itemcode.Text) & " "
            dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
            If dtMain.Rows.Count <= 0 Then
            Else
                Result = MsgBox("Item Code already exist, Please enter a new One!", MsgBoxStyle.OkOnly, "WARNING")

                misErrors = misErrors + 1
                itemcode.Text = 0
            End If
        End If

        If misErrors > 0 Then
            itemdesc.Focus()
            Exit Sub
        End If

        ' When no row exists, only the key, item number, cancel fields and entry user and time are
        ' inserted; the Update below then fills the remaining columns for new and existing items
        ' alike.
        mQuery = "Select itemcode from icitems" & sYearTag & " where itemcode=" & Val(itemcode.Text) & " "
        dtMain = getdata(dsnCompType, dsnCompStr, mQuery)
        If dtMain.Rows.Count <= 0 Then
            mQuery = "Insert Into icitems" & sYearTag & ""
            mQuery = mQuery & "(itemcode,itemnumber,iscancel,cancuser,cancdate,entruser,entrdate) "
            mQuery = mQuery & "values(" & Val(itemcode.Text) & ","
            mQuery = mQuery & Val(itemcode.Text) & ","
            ' Entry and update times are written as text in yyyy/MM/dd HH:mm form, with a 24-hour
            ' clock and no seconds.
            mQuery = mQuery & "0,'',null,'" & sUserId & "','" & Format(Now, "yyyy/MM/dd HH:mm") & "'"
            mQuery = mQuery & ")"
            ' exec_sql returns text that is treated as an error message when it is not blank; the
            ' message is shown with the SQL that failed, and the save stops.
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) > 0 Then
                mSuccess = False
                MsgBox(mErrMessage & " - " & mQuery)
                Exit Sub
            End If
        End If
        If mSuccess Then
            mQuery = "Update icitems" & sYearTag & " Set "
            ' Apostrophes are removed from the description, so "Men's cap" is saved as "Mens cap",
            ' while the other text fields keep theirs by doubling them.
            mQuery = mQuery & "itemdesc='" & Trim(Replace(itemdesc.Text, "'", "")) & "',"
            mQuery = mQuery & "ctrlcode='" & Replace(Trim(ctrlcode.Text), "'", "''") & "',"
            mQuery = mQuery & "ctrldesc='" & Replace(Trim(ctrldesc.Text), "'", "''") & "',"
            mQuery = mQuery & "itemtypecode=" & Val(itemtypecode.Text) & ","
            mQuery = mQuery & "itemtypedesc='" & Replace(Trim(itemtypedesc.Text), "'", "''") & "',"
            mQuery = mQuery & "brandcode=" & Val(brandcode.Text) & ","
            mQuery = mQuery & "branddesc='" & Replace(Trim(branddesc.Text), "'", "''") & "',"
            mQuery = mQuery & "catecode=" & Val(catecode.Text) & ","
            mQuery = mQuery & "catedesc='" & Replace(Trim(catedesc.Text), "'", "''") & "',"
            mQuery = mQuery & "manufcode=" & Val(manufcode.Text) & ","
            mQuery = mQuery & "manufdesc='" & Replace(Trim(manufdesc.Text), "'", "''") & "',"
            mQuery = mQuery & "pkngunit='" & Replace(Trim(pkngunit.Text), "'", "''") & "',"
            mQuery = mQuery & "packsize=" & IIf(Val(packsize.Text) <= 0, 1, Val(packsize.Text)) & ","
            mQuery = mQuery & "measunit='" & Replace(Trim(measunit.Text), "'", "''") & "',"
            mQuery = mQuery & "staxpct=" & Val(staxpct.Text) & ","
            mQuery = mQuery & "purcprice=" & Val(purcprice.Text) & ","
            mQuery = mQuery & "saleprice=" & Val(saleprice.Text) & ","
            mQuery = mQuery & "minstock=" & Val(minstock.Text) & ","
            mQuery = mQuery & "maxstock=" & Val(maxstock.Text) & ","
            mQuery = mQuery & "reordlevel=" & Val(reordlevel.Text) & ","
            ' Inactive is stored both as 1 or 0 and as the status text INACTIVE or ACTIVE; the
            ' inactive user and date are kept only for an inactive item and are set to null
            ' otherwise.
            mQuery = mQuery & "inactive=" & IIf(Inactive.Checked, "1", "0") & ","
            If Inactive.Checked Then
                mQuery = mQuery & "itemstatus='INACTIVE',"
                mQuery = mQuery & "inactuser='" & Replace(inactuser.Text, "'", "''") & "',inactdate='" & Replace(inactdate.Text, "'", "''") & "',"
            Else
                mQuery = mQuery & "itemstatus='ACTIVE',"
                mQuery = mQuery & "inactuser=null,inactdate=null,"
            End If
            ' Every save also clears the cancel flag, user and date, and stamps the updating user
            ' and time.
            mQuery = mQuery & "iscancel=0,cancuser='',cancdate=null,"
            mQuery = mQuery & "updtuser='" & sUserId & "',"
            mQuery = mQuery & "updtdate='" & Format(Now, "yyyy/MM/dd HH:mm") & "' "
            mQuery = mQuery & "Where itemcode=" & Val(itemcode.Text) & " "
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) > 0 Then
                mSuccess = False
                MsgBox(mErrMessage & " - " & mQuery)
                Exit Sub
            End If
        End If
        If Not mSuccess Then
            Exit Sub
        End If
        ' After a save the form goes back to browse with item code 0, so RefrForm clears the
        ' fields.
        AddMode = 0
        CurRec = 0
        itemcode.Text = 0
        RefrForm()
        ActiForm()
    End Sub
    Private Sub cmdrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRev.Click
        ' Discards the entry by returning to browse with no record; nothing is written.
        CurRec = 0
        AddMode = 0
        itemcode.Text = 0
        RefrForm()
        ActiForm()
    End Sub
    ''' <summary>
    ''' Loads a picture file chosen by the user into the picture box, with the dialog starting in
    ''' the images folder under sStartupPath; the file itself is not copied anywhere.
    ''' </summary>
    Private Sub PickPict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictPick.Click
        Dim fne As OpenFileDialog
        mpictchanged = 1
        ' Only blank item code text stops the pick; "0" or "**NEW**" pass.
        If Len(Trim(itemcode.Text)) <= 0 Then
            MsgBox("Invalid Item Code, please enter itemcode first!")
            Exit Sub
        End If
        fne = New OpenFileDialog
        fne.InitialDirectory = sStartupPath & "\images"
        If fne.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            itempict.Image = System.Drawing.Image.FromFile(fne.FileName)
        End If
        fne.Dispose()
    End Sub
    ''' <summary>
    ''' Puts a clipboard image into the picture box and writes it to a file named after the item
    ''' code.
    ''' </summary>
    Private Sub PastePict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictPaste.Click
        Dim imgToAdd As Image
        Dim cFlds As String
        mpictchanged = 1
        ' From here on any error moves on to the next statement, so a failed save or reload shows
        ' no message.
        On Error Resume Next
        imgToAdd = Clipboard.GetImage()
        ' GetImage returns Nothing when the clipboard holds no image, which ends the handler with
        ' only the flag changed.
        If imgToAdd Is Nothing Then Exit Sub
        itempict.Image = imgToAdd
        cFlds = ""
        ' The file name is the item code with spaces, hyphens, slashes, line breaks and asterisks
        ' removed. For example, "AB-12/3" becomes "AB123.jpg" in the pictures folder.
        cFlds = Trim(itemcode.Text)
        cFlds = Trim(Replace(cFlds, " ", ""))
        cFlds = Trim(Replace(cFlds, "-", ""))
        cFlds = Trim(Replace(cFlds, "/", ""))
        cFlds = Trim(Replace(cFlds, Chr(13) & Chr(10), ""))
        ' For the new-item marker "**NEW**", the file name becomes "NEW".
        cFlds = Trim(Replace(cFlds, "*", ""))
        imgToAdd.Save(sStartupPath & "\pictures\" & cFlds & ".jpg")
        ' The picture is reloaded from the saved file, so the box shows what was written. A copy is
        ' shown, so that the file is not kept open and a later paste can write it again.
        Using savedPict As Image = System.Drawing.Image.FromFile(sStartupPath & "\pictures\" & cFlds & ".jpg")
            itempict.Image = New Bitmap(savedPict)
        End Using
    End Sub
    ''' <summary>
    ''' Deletes the loaded item, in browse mode only, after checking that no transaction rows refer
    ''' to it.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Dim tries As Integer
        Dim Result As Object
        If AddMode = 0 Then
            tries = 0
            tries = 0
            mQuery = "itemcode=" & Val(itemcode.Text) & " "
            ' The check receives the table name ictran plus sYearTag and the condition text
            ' "itemcode=N"; a true result means the item is in use, and the delete is refused.
            If check_tranexist(dsnCompType, dsnCompStr, "ictran" & sYearTag & "", mQuery) Then
                tries = tries + 1
            End If
            If Not tries = 0 Then
                MsgBox("Item is in used, cannot be deleted!")
                Exit Sub
            End If
            ' The row is removed only on Yes; No leaves everything unchanged.
            Result = MsgBox("Are You Sure, Delete this Item ?", MsgBoxStyle.YesNo, "Question")
            If Result = MsgBoxResult.Yes Then
                misErrors = 0
                mErrMessage = ""

                mQuery = "delete from icitems" & sYearTag & " where itemcode=" & Val(itemcode.Text) & " "
                mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
                If Len(Trim(mErrMessage)) > 0 Then
                    misErrors = misErrors + 1
                    MsgBox("Cancellation Failed ...... " & Trim(mErrMessage))
                    Exit Sub
                Else
                    MsgBox("Code deleted Seccessfully!")
                    itemcode.Text = 0
                End If
            End If
        End If
    End Sub
    Private Sub Find_Now_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Find_Now.Click
        FindNow()
    End Sub
    ''' <summary>
    ''' Builds the search from the three filter boxes, adding each one only when it is not blank,
    ''' and binds the result to the grid.
    ''' </summary>
    Private Sub FindNow()
        ctrlcode.Text = ctrldesc.SelectedValue
        mFindQuery = "select " & CondTop & " a.itemcode,a.itemdesc,b.branddesc "
        ' The left join keeps items without a brand in the list, but a brand filter drops them,
        ' since a null name never matches LIKE.
        mFindQuery = mFindQuery & "from (icitems" & sYearTag & " a left join icitembrands b on b.brandcode=a.brandcode) "
        mFindQuery = mFindQuery & "where (a.iscancel is null or a.iscancel<=0) "
        If Not Len(Trim(findbrand.Text)) = 0 Then
            mFindQuery = mFindQuery & "and b.branddesc like '%" & Replace(Trim(findbrand.Text), "'", "''") & "%' "
        End If
        If Not Len(Trim(finditem.Text)) = 0 Then
            ' The code is matched by pattern, so "12" finds 12, 112 and 1203.
            mFindQuery = mFindQuery & "and a.itemcode like '%" & Replace(Trim(finditem.Text), "'", "''") & "%' "
        End If
        If Not Len(Trim(FindStr.Text)) = 0 Then
            mFindQuery = mFindQuery & "and a.itemdesc like '%" & Replace(Trim(FindStr.Text), "'", "''") & "%' "
        End If
        mFindQuery = mFindQuery & "order by a.itemcode "
        ' Cleared after use, so only the search run from Load is limited to 50 rows.
        CondTop = ""
        dtFindHelpData = New DataTable("FindHelpData")
        dtFindHelpData = getdata(dsnCompType, dsnCompStr, mFindQuery)
        GridFind.DataSource = dtFindHelpData.DefaultView
        SetupGridFindView()
    End Sub
    ''' <summary>
    ''' Styles the grid and sets the widths of its first three columns, which the search query
    ''' returns as code, description and brand.
    ''' </summary>
    Private Sub SetupGridFindView()
        With GridFind.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font(GridFind.Font, FontStyle.Bold)
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With GridFind
            .ReadOnly = True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .GridColor = Color.Black
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = True
            .Columns(0).Width = 70
            .Columns(0).DefaultCellStyle.BackColor = Color.Lavender
            .Columns(1).Width = 150
            .Columns(1).DefaultCellStyle.BackColor = Color.Lavender
            .Columns(2).Width = 100
            .Columns(2).DefaultCellStyle.BackColor = Color.Lavender
        End With
    End Sub
    ''' <summary>
    ''' Each change in a filter box reruns the whole search against the database.
    ''' </summary>
    Private Sub Findstr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindStr.TextChanged
        FindNow()
    End Sub
    Private Sub gridfind_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFind.DoubleClick
        ' A row is taken only when it is in SelectedRows and is not the grid's last row; the form
        ' then reloads whatever item code the box holds.
        If GridFind.SelectedRows.Count > 0 AndAlso GridFind.SelectedRows(0).Index <> GridFind.Rows.Count - 1 Then
            With GridFind
                If IsDBNull(.SelectedRows(0).Cells(0).Value) Then
                Else
                    itemcode.Text = .SelectedRows(0).Cells(0).Value
                End If
            End With
        End If
        If Not Len(Trim(itemcode.Text)) = 0 Then
            CurRec = 1
            AddMode = 0
            RefrForm()
            ActiForm()
        End If
    End Sub
    Private Sub finditem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finditem.TextChanged
        FindNow()
    End Sub
    Private Sub findbrand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findbrand.TextChanged
        FindNow()
    End Sub

    Private Sub ExitToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub cmdext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' While editing, checking the box stamps the current user and time into the inactive fields
    ''' and unchecking clears them; in browse mode the stored values are left alone.
    ''' </summary>
    Private Sub Inactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inactive.CheckedChanged
        If AddMode >= 1 Then
            If Inactive.Checked Then
                inactuser.Text = sUserId
                inactdate.Text = Now
            Else
                inactuser.Text = ""
                inactdate.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the picture shown to a file the user chooses; nothing happens when the box is empty.
    ''' </summary>
    Private Sub DownLoadPict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictDownload.Click
        If itempict.Image Is Nothing Then
            Exit Sub
        End If
        SaveFileDialog1.CreatePrompt = True
        SaveFileDialog1.DefaultExt = "jpg"
        SaveFileDialog1.Filter = "File Images (*.jpg;*.jpeg;) | *.jpg;*.jpeg; |PNG Images | *.png |GIF Images | *.GIF"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The encoder follows the chosen filter: JPEG, PNG or GIF.
            Dim pictFormat As System.Drawing.Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Jpeg
            If SaveFileDialog1.FilterIndex = 2 Then pictFormat = System.Drawing.Imaging.ImageFormat.Png
            If SaveFileDialog1.FilterIndex = 3 Then pictFormat = System.Drawing.Imaging.ImageFormat.Gif
            itempict.Image.Save(SaveFileDialog1.FileName, pictFormat)
        End If
    End Sub
    Private Sub PictClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictClear.Click
        mpictchanged = 1
        itempict.Image = Nothing
    End Sub

    ''' <summary>
    ''' In edit mode the code box follows the chosen type, so code and name stay in step; in browse
    ''' mode the code is left to RefrForm.
    ''' </summary>
    Private Sub itemtypedesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemtypedesc.TextChanged
        If AddMode >= 1 Then
            itemtypecode.Text = itemtypedesc.SelectedValue
        End If
    End Sub
    Private Sub catedesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles catedesc.TextChanged
        If AddMode >= 1 Then
            catecode.Text = catedesc.SelectedValue
        End If
    End Sub
    Private Sub branddesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles branddesc.TextChanged
        If AddMode >= 1 Then
            brandcode.Text = branddesc.SelectedValue
        End If
    End Sub
    ''' <summary>
    ''' Entering any grid cell loads that row's item and forces browse mode, so it also leaves edit
    ''' mode without saving.
    ''' </summary>
    Private Sub GridFind_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridFind.CellEnter
        ' This And evaluates both sides; e.RowIndex is -1 for header cells, which are ignored.
        If GridFind.Rows.Count > 0 And e.RowIndex >= 0 Then
            With GridFind
                If IsDBNull(.Rows(e.RowIndex).Cells(0).Value) Then
                Else
                    itemcode.Text = .Rows(e.RowIndex).Cells(0).Value
                End If
            End With
        End If
        If Not Len(Trim(itemcode.Text)) = 0 Then
            CurRec = 1
            AddMode = 0
            RefrForm()
            ActiForm()
        End If
    End Sub

    Private Sub catedesc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles catedesc.SelectedIndexChanged
    End Sub

    Private Sub manufdesc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles manufdesc.SelectedIndexChanged
    End Sub
    Private Sub manufdesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles manufdesc.TextChanged
        If AddMode >= 1 Then
            manufcode.Text = manufdesc.SelectedValue
        End If
    End Sub
    Private Sub ctrldesc_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctrldesc.SelectedIndexChanged
    End Sub
    Private Sub ctrldesc_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctrldesc.TextChanged
        If AddMode >= 1 Then
            ctrlcode.Text = ctrldesc.SelectedValue
        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Lists every non-cancelled item as HTML in a modal report window; the grid's row count only
    ''' decides whether the report runs, not which items it lists.
    ''' </summary>
    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrvw.Click
        sIsErrors = 0
        If sIsErrors > 0 Then
            Exit Sub
        End If

        If GridFind.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        mQuery = "select a.ItemTypeDesc,a.CateDesc,a.BrandDesc,a.ItemCode,a.ItemDesc,a.PkngUnit,a.PackSize,a.MeasUnit,"
        mQuery = mQuery & "a.CostPrice,a.SalePrice,a.MinStock,a.MaxStock,a.ReordLevel "
        mQuery = mQuery & "from icitems" & sYearTag & " a "
        mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) "
        mQuery = mQuery & "order by a.itemcode "

        ' The rows go into the dtTable field because ConvertToHtmlFile reads them from there.
        dtTable = getdataseq(dsnCompType, dsnCompStr, mQuery)
        If dtTable.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        Else
            Me.Cursor = Cursors.Default
            Dim html As String = ""
            html = ConvertToHtmlFile()

            Me.Cursor = Cursors.Default
            Dim fReportView As New ShowHTMLRpt

            With fReportView
                .WebBrowser1.DocumentText = html
                ' ShowDialog blocks until the report window is closed.
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Turns dtTable into an HTML page: a heading with the company name and title, one header cell
    ''' per column name in upper case, then one table row per record.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String
        Dim html As String = ""
        Dim rptTable As New StringBuilder()
        rptTable.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
        rptTable.Append("<head>")
        rptTable.Append("<title>")
        rptTable.Append("</title>")
        rptTable.Append("<style>")
        rptTable.Append("p.ex1 {")
        rptTable.Append("padding-bottom: 25px;")
        rptTable.Append("}")
        rptTable.Append("</style>")
        rptTable.Append("</head>")
        rptTable.Append("<body>")
        rptTable.Append("<br />")
        rptTable.Append("<center><h1>" & scompnameprint & "</center></h1>")
        rptTable.Append("<center><h3>" & "Chart of Items" & "</center></h3>")
        rptTable.Append("<br />")
        Dim strCaptionsFields As String
        Dim strNonCaptionsFields As String
        strCaptionsFields = ""
        strNonCaptionsFields = ""
        strCaptionsFields = "ROWID,ItemTypeDesc,CateDesc,BrandDesc,ItemCode,ItemDesc,PkngUnit,PackSize,MeasUnit,"
        strCaptionsFields = strCaptionsFields & "CostPrice,SalePrice,MinStock,MaxStock,ReordLevel "
        strCaptionsFields = UCase(strCaptionsFields)
        ' Columns whose upper-case names appear in this list are right-aligned; the test is a
        ' substring match on the list text, which PACKSIZE and the price and stock columns pass.
        strNonCaptionsFields = "ROWID,PackSize,CostPrice,SalePrice,MinStock,MaxStock,ReordLevel "
        strNonCaptionsFields = UCase(strNonCaptionsFields)
        rptTable.Append("<p class='ex1'>")
        rptTable.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        rptTable.Append("style='border: solid 1px blue; font-size: x-small;'>")
        rptTable.Append("<tr align='center' valign='top'>")
        Dim counter1 As Integer
        For counter1 = 0 To dtTable.Columns.Count - 1
            Dim checkExistence As Boolean = False
            If checkExistence = True Then
            Else
                rptTable.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                rptTable.Append(dtTable.Columns(counter1).ColumnName.ToUpper())
                rptTable.Append("</td>")
            End If
        Next
        rptTable.Append("</tr>")
        Dim coun1 As Integer
        For coun1 = 0 To dtTable.Rows.Count - 1
            rptTable.Append("<tr align='left' valign='top'>")
            Dim counter2 As Integer
            For counter2 = 0 To dtTable.Columns.Count - 1
                Dim checkExistence As Boolean = False
                If checkExistence = True Then
                Else
                    If strNonCaptionsFields.ToUpper().Contains(dtTable.Columns(counter2).ColumnName.ToUpper()) Then
                        rptTable.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        ' A null or blank value becomes a non-breaking space, so the cell still
                        ' shows its border.
                        If IsDBNull(dtTable.Rows(coun1).Item(counter2)) Then
                            rptTable.Append("&nbsp")
                        ElseIf Len(Trim(dtTable.Rows(coun1).Item(counter2))) <= 0 Then
                            rptTable.Append("&nbsp")
                        Else
                            rptTable.Append(dtTable.Rows(coun1).Item(counter2))
                        End If
                        rptTable.Append("</td>")
                    Else
                        rptTable.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(dtTable.Rows(coun1).Item(counter2)) Then
                            rptTable.Append("&nbsp")
                        ElseIf Len(Trim(dtTable.Rows(coun1).Item(counter2))) <= 0 Then
                            rptTable.Append("&nbsp")
                        Else
                            rptTable.Append(dtTable.Rows(coun1).Item(counter2))
                        End If
                        rptTable.Append("</td>")
                    End If
                End If
            Next
            rptTable.Append("</tr>")
        Next
        rptTable.Append("</table>")
        rptTable.Append("</p>")
        rptTable.Append("</body>")
        rptTable.Append("</html>")
        html = rptTable.ToString()
        Return html
    End Function

    Private Sub staxpct_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles staxpct.TextChanged

    End Sub

    Private Sub purcprice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles purcprice.TextChanged

    End Sub

    Private Sub saleprice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saleprice.TextChanged

    End Sub
End Class
