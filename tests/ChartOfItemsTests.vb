''' <summary>The jobs of the Chart of Items window and the rules they rest on.</summary>
Public Class ChartOfItemsTests
    Implements IDisposable

    Public Sub New()
        RemoveTestRows()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveTestRows()
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance of this class for each Fact and calls Dispose after it, so
    ''' RemoveTestRows runs both before and after every test here.
    ''' </summary>
    <Fact>
    Public Sub Start_ListsActiveItemsAndMastersAndShowsTheFirstItemInBrowseMode()
        AddMasters()
        ' Item 9001 has no cancel flag and item 9002 has iscancel 1, so the grid must list the
        ' first and leave out the second.
        AddItem(9001, "ZZ Listed")
        Exec("insert into icitems (itemcode,itemdesc,iscancel) values (9002,'ZZ Cancelled',1)")
        RunWindow(Sub(window)
                      Assert.Equal("Chart of Items", window.Text)
                      ' Every master combo must offer the ZZ entries ending in A and B but none
                      ' ending in C, so each lookup leaves some masters out.
                      For Each combo As ComboBox In {window.ctrldesc, window.manufdesc, window.itemtypedesc, window.catedesc, window.branddesc, window.pkngunit, window.measunit}
                          Dim texts = combo.Items.Cast(Of Object)().Select(Function(entry) combo.GetItemText(entry)).ToList()
                          Assert.Contains(texts, Function(text) text.StartsWith("ZZ") And text.EndsWith(" A"))
                          Assert.Contains(texts, Function(text) text.StartsWith("ZZ") And text.EndsWith(" B"))
                          Assert.DoesNotContain(texts, Function(text) text.StartsWith("ZZ") And text.EndsWith(" C"))
                      Next
                      Dim codes = GridCodes(window)
                      Assert.Contains(9001, codes)
                      Assert.DoesNotContain(9002, codes)
                      ' Comparing the codes with a sorted copy of themselves proves the first list
                      ' comes in ascending item code order.
                      Assert.Equal(codes.OrderBy(Function(code) code), codes)
                      Assert.Equal(3, window.GridFind.Columns.Count)
                      ' The first row of the grid is loaded into the fields when the window opens,
                      ' so the shown code and description are those of the first grid row.
                      Assert.Equal(CStr(codes(0)), window.itemcode.Text)
                      Assert.Equal(Item(codes(0))("itemdesc"), window.itemdesc.Text)
                      ' Browse mode means read-only text, disabled combos, New and Edit on, and
                      ' Save off until New or Edit is pressed.
                      Assert.True(window.itemdesc.ReadOnly)
                      Assert.False(window.branddesc.Enabled)
                      Assert.True(window.cmdNew.Enabled)
                      Assert.True(window.cmdEdt.Enabled)
                      Assert.False(window.cmdSav.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Rights_EnableNewEditAndDeleteByTheirCharacterOfAccess()
        StartSession()
        ' Each character of sAccess switches one command. With "001", the two zeros turn New and
        ' Edit off and the third character turns Delete on. It is set after StartSession, so the
        ' window reads this value.
        sAccess = "001"
        RunForm(New icitems, Sub(window)
                                 Assert.False(window.cmdNew.Enabled)
                                 Assert.False(window.cmdEdt.Enabled)
                                 Assert.True(window.cmdDel.Enabled)
                             End Sub)
        StartSession()
        ' "11" has no third character, so Delete stays off: a short access string counts as no
        ' right for the missing positions.
        sAccess = "11"
        RunForm(New icitems, Sub(window)
                                 Assert.True(window.cmdNew.Enabled)
                                 Assert.True(window.cmdEdt.Enabled)
                                 Assert.False(window.cmdDel.Enabled)
                             End Sub)
    End Sub

    <Fact>
    Public Sub Search_ListsItemsMatchingEveryFilledBox()
        AddMasters()
        AddItem(9001, "ZZ Bob's Widget")
        AddItem(9002, "ZZ Bob's Gadget")
        ' Brand 9001 is the master whose description contains "icitembrands B", as the saved
        ' branddesc in the new-item test shows, so only item 9002 carries that brand.
        Exec("update icitems set brandcode=9001 where itemcode=9002")
        RunWindow(Sub(window)
                      ' The quote in "Bob's" must reach the search as text: both items are found,
                      ' and no SQL error is raised.
                      window.FindStr.Text = "Bob's"
                      Assert.Equal({9001, 9002}, GridCodes(window))
                      window.findbrand.Text = "icitembrands B"
                      Assert.Equal({9002}, GridCodes(window))
                      ' The filled boxes are combined with AND: code 9001 together with brand B
                      ' matches no row.
                      window.finditem.Text = "9001"
                      Assert.Empty(GridCodes(window))
                      window.findbrand.Text = ""
                      ' After the brand box is cleared, Find_Now runs the search again with the
                      ' code box alone, which gives just 9001.
                      window.Find_Now.PerformClick()
                      Assert.Equal({9001}, GridCodes(window))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Search_FirstListIsLimitedToFiftyAndLaterSearchesAreNot()
        ' The query inserts 55 active items, 9001 to 9055, so the capped first list cannot show
        ' them all.
        Exec("insert into icitems (itemcode,itemdesc,iscancel) select 9000+seq,concat('ZZ Bulk ',seq),0 from seq_1_to_55")
        RunWindow(Sub(window)
                      ' The list shown when the window opens stops at 50 rows even though at least
                      ' 55 active items exist.
                      Assert.Equal(50, window.GridFind.Rows.Count)
                      window.Find_Now.PerformClick()
                      ' A search started with Find_Now has no cap, so the last bulk code appears
                      ' and the count goes past the 55 inserted rows.
                      Assert.Contains(9055, GridCodes(window))
                      Assert.True(window.GridFind.Rows.Count > 55)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ShowItem_FillsTheFieldsWithDescriptionsFromTheMasters()
        AddMasters()
        AddItem(9001, "ZZ Shown")
        RunWindow(Sub(window)
                      ' A picture is set first so that the Null check proves ShowItem clears the
                      ' image of an earlier item rather than leaving it in place.
                      window.itempict.Image = New Drawing.Bitmap(1, 1)
                      ShowItem(window, 9001)
                      Assert.Null(window.itempict.Image)
                      Assert.Equal("ZZ Shown", window.itemdesc.Text)
                      ' Pack size 10 and sale price 25 are the values stored for item 9001. The
                      ' combos show master descriptions, not the stored codes.
                      Assert.Equal("10", window.packsize.Text)
                      Assert.Equal("25", window.saleprice.Text)
                      Assert.Equal("ZZ Unit A", window.pkngunit.Text)
                      Assert.Equal("ZZ Unit B", window.measunit.Text)
                      Assert.Equal("ZZ icitembrands A", window.branddesc.Text)
                      Assert.Equal("ZZ icitemcate A", window.catedesc.Text)
                      Assert.Equal("ZZ icitemtypes A", window.itemtypedesc.Text)
                      Assert.Equal("ZZ icitemmanuf A", window.manufdesc.Text)
                      Assert.Equal("ZZ icitemctrl A", window.ctrldesc.Text)
                      Assert.True(window.itemdesc.ReadOnly)
                      Assert.True(window.cmdEdt.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub NewItem_GetsTheNextCodeAndEveryField()
        AddMasters()
        StartSession()
        ' The expected code is read before the window opens: one more than the highest existing
        ' itemcode, e.g. a table topping out at 9001 gives 9002.
        Dim expected As Integer = CInt(Rows("select max(itemcode) as maxcode from icitems").Rows(0)("maxcode")) + 1
        Dim messages As List(Of String) = Nothing
        RunWindow(Sub(window)
                      window.cmdNew.PerformClick()
                      Assert.False(window.itemdesc.ReadOnly)
                      window.itemdesc.Text = "ZZ New"
                      ' Brand, category, type and manufacturer take numeric codes, while the
                      ' control combo takes the string "9001" and the unit combos take the unit
                      ' description itself as their value.
                      window.branddesc.SelectedValue = 9001
                      window.catedesc.SelectedValue = 9001
                      window.itemtypedesc.SelectedValue = 9001
                      window.manufdesc.SelectedValue = 9001
                      window.ctrldesc.SelectedValue = "9001"
                      window.pkngunit.SelectedValue = "ZZ Unit B"
                      window.measunit.SelectedValue = "ZZ Unit A"
                      window.packsize.Text = "12"
                      window.saleprice.Text = "40"
                      window.reordlevel.Text = "7"
                      ' Answering collects any message boxes shown during the save; an empty list
                      ' means the save passed every check.
                      messages = Answering(Sub() window.cmdSav.PerformClick())
                      ' After a save the window resets the code box to "0" and returns to browse
                      ' mode instead of showing the saved item.
                      Assert.Equal("0", window.itemcode.Text)
                      Assert.True(window.itemdesc.ReadOnly)
                      Assert.True(window.cmdNew.Enabled)
                  End Sub)
        Assert.Empty(messages)
        Dim saved As DataRow = Item(expected)
        Assert.Equal("ZZ New", saved("itemdesc"))
        ' itemnumber is saved with the same value as the new itemcode.
        Assert.Equal(expected, saved("itemnumber"))
        Assert.Equal({9001, 9001, 9001, 9001}, {saved("brandcode"), saved("catecode"), saved("itemtypecode"), saved("manufcode")})
        ' The brand description is stored next to its code, and the unit columns store the
        ' descriptions picked in the combos.
        Assert.Equal({"9001", "ZZ icitembrands B", "ZZ Unit B", "ZZ Unit A"}, {saved("ctrlcode"), saved("branddesc"), saved("pkngunit"), saved("measunit")})
        Assert.Equal({12D, 40D, 7D}, {saved("packsize"), saved("saleprice"), saved("reordlevel")})
        ' A new item is saved ACTIVE, with the same user in entruser and updtuser, and inactive is
        ' 0.
        Assert.Equal({"ACTIVE", "ADMIN", "ADMIN"}, {saved("itemstatus"), saved("entruser"), saved("updtuser")})
        Assert.Equal(0, saved("inactive"))
    End Sub

    <Fact>
    Public Sub NewItem_OnAnEmptyTableGetsCodeOne()
        StartSession()
        ' The empty copy icitemszz stands as a year-tagged table, and with sYearTag "zz" the
        ' window saves into it.
        Exec("create table icitemszz like icitems")
        Try
            RunWindow(Sub(window)
                          ' The tag is set inside the window step before New is pressed, so the
                          ' next-code lookup and the insert both use icitemszz.
                          sYearTag = "zz"
                          window.cmdNew.PerformClick()
                          window.itemdesc.Text = "ZZ First"
                          Assert.Empty(Answering(Sub() window.cmdSav.PerformClick()))
                      End Sub)
            ' On an empty table the highest code is missing, so it counts as 0 and the first item
            ' gets code 1.
            Assert.Equal("ZZ First", Rows("select itemdesc from icitemszz where itemcode=1").Rows(0)(0))
        Finally
            ' The table is dropped in Finally so that a failed assertion does not leave it behind
            ' and make the next create table fail.
            Exec("drop table icitemszz")
        End Try
    End Sub

    <Fact>
    Public Sub Save_RefusesAMissingDescriptionOrUnitAndATakenCode()
        AddMasters()
        AddItem(9001, "ZZ Taken")
        RunWindow(Sub(window)
                      window.cmdNew.PerformClick()
                      ' The checks run in a fixed order: description first, then packing unit,
                      ' then a taken code. Each refusal shows exactly one message with this exact
                      ' text.
                      Assert.Equal({"Descripton not properly entered!"}, Answering(Sub() window.cmdSav.PerformClick()))
                      window.itemdesc.Text = "ZZ Refused"
                      ' Index -1 leaves no packing unit selected, which is refused once a
                      ' description is present.
                      window.pkngunit.SelectedIndex = -1
                      Assert.Equal({"Invalid Packing Unit is defined!"}, Answering(Sub() window.cmdSav.PerformClick()))
                      window.pkngunit.SelectedIndex = 0
                      window.itemcode.Text = "9001"
                      ' Entering the code of an existing item is refused. The box is then reset to
                      ' "0" and Save stays enabled, so the user can save again under a new code.
                      Assert.Equal({"Item Code already exist, Please enter a new One!"}, Answering(Sub() window.cmdSav.PerformClick()))
                      Assert.Equal("0", window.itemcode.Text)
                      Assert.True(window.cmdSav.Enabled)
                  End Sub)
        ' None of the refused attempts wrote a row, and the item that owns code 9001 is left
        ' unchanged.
        Assert.Equal(0, Rows("select * from icitems where itemdesc='ZZ Refused'").Rows.Count)
        Assert.Equal("ZZ Taken", Item(9001)("itemdesc"))
    End Sub

    <Fact>
    Public Sub EditItem_UpdatesTheRowWithEachComboCode()
        AddMasters()
        AddItem(9001, "ZZ Before")
        RunWindow(Sub(window)
                      ShowItem(window, 9001)
                      window.cmdEdt.PerformClick()
                      ' In edit mode the code box is read-only, so an edit cannot move the row to
                      ' another key.
                      Assert.True(window.itemcode.ReadOnly)
                      window.itemdesc.Text = "ZZ After"
                      window.branddesc.SelectedValue = 9001
                      window.catedesc.SelectedValue = 9001
                      window.itemtypedesc.SelectedValue = 9001
                      window.manufdesc.SelectedValue = 9001
                      window.ctrldesc.SelectedValue = "9001"
                      Assert.Empty(Answering(Sub() window.cmdSav.PerformClick()))
                  End Sub)
        Dim saved As DataRow = Item(9001)
        Assert.Equal("ZZ After", saved("itemdesc"))
        Assert.Equal({9001, 9001, 9001, 9001}, {saved("brandcode"), saved("catecode"), saved("itemtypecode"), saved("manufcode")})
        Assert.Equal("9001", saved("ctrlcode"))
        ' A single ZZ row afterwards shows that the save updated item 9001 and did not insert a
        ' second row.
        Assert.Equal(1, Rows("select * from icitems where itemdesc like 'ZZ%'").Rows.Count)
    End Sub

    <Fact>
    Public Sub Cancel_WritesNothingAndReturnsToBrowseMode()
        AddMasters()
        AddItem(9001, "ZZ Kept")
        RunWindow(Sub(window)
                      window.cmdNew.PerformClick()
                      window.itemdesc.Text = "ZZ Dropped"
                      ' Cancel in new mode empties the fields, resets the code to "0" and returns
                      ' to browse mode with Save off.
                      window.cmdRev.PerformClick()
                      Assert.Equal("0", window.itemcode.Text)
                      Assert.Equal("", window.itemdesc.Text)
                      Assert.True(window.itemdesc.ReadOnly)
                      Assert.False(window.cmdSav.Enabled)
                      ShowItem(window, 9001)
                      window.cmdEdt.PerformClick()
                      window.itemdesc.Text = "ZZ Changed"
                      ' Cancel in edit mode drops the changed description, as the row read
                      ' afterwards still holds "ZZ Kept".
                      window.cmdRev.PerformClick()
                  End Sub)
        Assert.Equal(1, Rows("select * from icitems where itemdesc like 'ZZ%'").Rows.Count)
        Assert.Equal("ZZ Kept", Item(9001)("itemdesc"))
    End Sub

    <Fact>
    Public Sub Inactive_IsStampedAndSavedThenCleared()
        AddMasters()
        AddItem(9001, "ZZ Sleeper")
        RunWindow(Sub(window)
                      ShowItem(window, 9001)
                      window.cmdEdt.PerformClick()
                      ' Ticking Inactive fills in the current user and a date right away, before
                      ' the save.
                      window.Inactive.Checked = True
                      Assert.Equal("ADMIN", window.inactuser.Text)
                      Assert.NotEqual("", window.inactdate.Text)
                      window.cmdSav.PerformClick()
                  End Sub,
                  Sub(window)
                      ' The row is read in a later step, so the first save has finished. It holds
                      ' inactive 1, status INACTIVE and the user who made the item inactive.
                      Dim saved As DataRow = Item(9001)
                      Assert.Equal({1, "INACTIVE", "ADMIN"}, {saved("inactive"), saved("itemstatus"), saved("inactuser")})
                      Assert.False(IsDBNull(saved("inactdate")))
                      ShowItem(window, 9001)
                      Assert.True(window.Inactive.Checked)
                      window.cmdEdt.PerformClick()
                      ' Unticking clears the user box, and the save then writes NULL into
                      ' inactuser and inactdate and sets the status back to ACTIVE.
                      window.Inactive.Checked = False
                      Assert.Equal("", window.inactuser.Text)
                      window.cmdSav.PerformClick()
                  End Sub)
        Dim cleared As DataRow = Item(9001)
        Assert.Equal({0, "ACTIVE"}, {cleared("inactive"), cleared("itemstatus")})
        Assert.True(IsDBNull(cleared("inactuser")) And IsDBNull(cleared("inactdate")))
    End Sub

    <Fact>
    Public Sub DeleteItem_AsksThenDeletesTheRow()
        AddItem(9001, "ZZ Doomed")
        Dim messages As List(Of String) = Nothing
        RunWindow(Sub(window)
                      ShowItem(window, 9001)
                      Assert.True(window.cmdDel.Enabled)
                      ' "Yes" answers the confirmation. The two expected messages prove the
                      ' question comes first and the success notice second.
                      messages = Answering(Sub() window.cmdDel.PerformClick(), "Yes")
                  End Sub)
        Assert.Equal({"Are You Sure, Delete this Item ?", "Code deleted Seccessfully!"}, messages)
        Assert.Equal(0, Rows("select * from icitems where itemcode=9001").Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteItem_IsRefusedWhenUsedAndKeptOnNo()
        AddItem(9001, "ZZ Used")
        AddItem(9002, "ZZ Spared")
        ' A row in ictran that points at item 9001 marks the item as in use.
        Exec("insert into ictran (itemcode) values (9001)")
        RunWindow(Sub(window)
                      ShowItem(window, 9001)
                      ' An item in use is refused with one message and no question, even though
                      ' "Yes" is supplied.
                      Assert.Equal({"Item is in used, cannot be deleted!"}, Answering(Sub() window.cmdDel.PerformClick(), "Yes"))
                      ShowItem(window, 9002)
                      ' Answering "No" to the question shows nothing more and keeps the row.
                      Assert.Equal({"Are You Sure, Delete this Item ?"}, Answering(Sub() window.cmdDel.PerformClick(), "No"))
                      window.cmdEdt.PerformClick()
                      ' Delete is turned off while the window is in edit mode.
                      Assert.False(window.cmdDel.Enabled)
                  End Sub)
        Assert.Equal(2, Rows("select * from icitems where itemcode in (9001,9002)").Rows.Count)
    End Sub

    <Fact>
    Public Sub Preview_OpensTheReportOfEveryActiveItem()
        AddItem(9001, "ZZ Reported")
        Exec("insert into icitems (itemcode,itemdesc,iscancel) values (9002,'ZZ Not Reported',1)")
        Dim html As String = Nothing
        Dim preview As Action(Of icitems) = Sub(window)
                                                ' Single requires exactly one report window to open.
                                                ' The report is closed and the HTML is read from the
                                                ' private ConvertToHtmlFile of the item window.
                                                html = WhileOpen(Of ShowHTMLRpt)(Sub() window.cmdPrvw.PerformClick(),
                                                    Function(report)
                                                        report.Close()
                                                        Return CallPrivate(window, "ConvertToHtmlFile")
                                                    End Function).Single()
                                            End Sub
        RunWindow(preview)
        ' Active items are those whose iscancel is null or not above 0, the same rule that hid the
        ' cancelled item from the grid.
        Dim active As Integer = Rows("select * from icitems where iscancel is null or iscancel<=0").Rows.Count
        Assert.Contains("<h1>" & scompnameprint, html)
        Assert.Contains("<h3>Chart of Items", html)
        ' ROWID comes before every data column, as getdataseq places it at position 0 of the
        ' table.
        Assert.Contains(">ROWID</td><td align='center' valign='top' style='border: solid 1px blue;'>ITEMTYPEDESC<", html)
        For Each column As String In {"CATEDESC", "BRANDDESC", "ITEMCODE", "ITEMDESC", "PKNGUNIT", "PACKSIZE", "MEASUNIT", "COSTPRICE", "SALEPRICE", "MINSTOCK", "MAXSTOCK", "REORDLEVEL"}
            Assert.Contains(">" & column & "</td>", html)
        Next
        ' Splitting on "<tr " gives one more piece than there are rows, so the expected value is
        ' one header row plus one row per active item; with 3 active items the split gives 5
        ' pieces, which counts 4 rows.
        Assert.Equal(active + 1, html.Split({"<tr "}, StringSplitOptions.None).Length - 1)
        ' getdataseq numbers the rows 1 to n, so the last ROWID cell holds the number of active
        ' items.
        Assert.Contains(">" & active & "</td>", html)
        Assert.Contains("ZZ Reported", html)
        Assert.DoesNotContain("ZZ Not Reported", html)
        ' With a year tag, the report reads the tagged table that the window saves to.
        Exec("create table icitemszz like icitems")
        Try
            Exec("insert into icitemszz (itemcode,itemdesc,iscancel) values (1,'ZZ Tagged',0)")
            ' The first step sets the year tag and the second runs the same preview, which
            ' overwrites html with the report read from icitemszz.
            RunWindow(Sub(window) sYearTag = "zz", preview)
            Assert.Contains("ZZ Tagged", html)
        Finally
            Exec("drop table icitemszz")
        End Try
    End Sub

    <Fact>
    Public Sub Preview_WithAnEmptyGridSaysThereIsNoData()
        RunWindow(Sub(window)
                      ' No item matches this text, so the grid behind the preview is empty.
                      window.FindStr.Text = "ZZ no such item"
                      Dim reports = WhileOpen(Of ShowHTMLRpt)(
                          Sub() Assert.Equal({"Data not exist for selected criteria"}, Answering(Sub() window.cmdPrvw.PerformClick())),
                          Function(report) report.Text)
                      ' Pressing Preview on an empty grid shows the no-data message and opens no
                      ' report window.
                      Assert.Empty(reports)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Close_EachCloseCommandClosesTheWindow()
        ' Each of the four close commands gets a fresh window, and IsDisposed confirms that the
        ' window really closed.
        For Each command As Action(Of icitems) In {
                Sub(window As icitems) window.cmdExt.PerformClick(), Sub(window As icitems) window.ToolStripButton5.PerformClick(),
                Sub(window As icitems) window.ExitToolStripMenuItem2.PerformClick(), Sub(window As icitems) window.ExitToolStripMenuItem.PerformClick()}
            RunWindow(Sub(window)
                          command(window)
                          Assert.True(window.IsDisposed)
                      End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Enter_MovesFocusFromATextBoxOrComboToTheNextField()
        RunWindow(Sub(window)
                      window.cmdEdt.PerformClick()
                      Assert.Same(window.itemdesc, window.ActiveControl)
                      ' The key is sent in one step and checked in the next, so it has been
                      ' handled by then.
                      SendKeys.Send("{ENTER}")
                  End Sub,
                  Sub(window)
                      Assert.NotSame(window.itemdesc, window.ActiveControl)
                      ' Enter in the description box moves the focus on and adds no line break to
                      ' the text.
                      Assert.DoesNotContain(vbLf, window.itemdesc.Text)
                      window.catedesc.Focus()
                      ' A combo also passes the focus on when Enter is pressed.
                      SendKeys.Send("{ENTER}")
                  End Sub,
                  Sub(window)
                      Assert.NotSame(window.catedesc, window.ActiveControl)
                  End Sub)
    End Sub
End Class
