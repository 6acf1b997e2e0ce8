''' <summary>HelpModule.HelpShow and its Find window, and the lookups of ICModule.</summary>
Public Class FindWindTests
    Implements IDisposable

    Public Sub New()
        RemoveTestRows()
        Dim branch As String = sBranCode.Replace("'", "''")
        ' Among the seven accounts, T002 has null flags, T003 has a quote, brackets and a percent
        ' sign in its description, and T004 to T007 are cancelled, inactive, a control account
        ' (ctrldetl 1) and another branch. The branch code has its quotes doubled for the SQL
        ' literal.
        Exec("insert into glaccts (acctcode,acctdesc,accttype,ctrldetl,inactive,iscancel,brancode) values " &
             "('T001','ZZ Customer One','CUSTOMERS',2,0,0,'" & branch & "'),('T002','ZZ Party Two','PARTIES',2,null,null,'" & branch & "')," &
             "('T003','ZZ Vendor O''Brien [50%]','VENDORS',2,0,0,'" & branch & "'),('T004','ZZ Cancelled','CUSTOMERS',2,0,1,'" & branch & "')," &
             "('T005','ZZ Inactive','CUSTOMERS',2,1,0,'" & branch & "'),('T006','ZZ Control','CUSTOMERS',1,0,0,'" & branch & "')," &
             "('T007','ZZ Other Branch','CUSTOMERS',2,0,0,'T9')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveTestRows()
    End Sub

    ''' <summary>Calls HelpShow while the handler works the Find window; returns its answer and what the handler read.</summary>
    Private Function Lookup(memVar As String, currValu As String, retuCol As String, handler As Func(Of FindWind, String), ByRef seen As List(Of String)) As String
        Dim answer As String = Nothing
        ' seen holds one handler result for each Find window that opened while HelpShow ran; an
        ' empty list means no window opened.
        seen = WhileOpen(Of FindWind)(Sub() answer = HelpShow(memVar, "", currValu, retuCol), handler)
        Return answer
    End Function

    Private Function Column(window As FindWind, index As Integer) As String
        Return String.Join(",", window.GridFind.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(index).Value)))
    End Function

    ''' <summary>
    ''' Esc as the message loop hands a key down to the focused control; Mono's SendKeys crashes
    ''' on {ESC}.
    ''' </summary>
    Private Sub PressEscape(window As FindWind)
        ' PreProcessMessage passes the key to the grid's ProcessCmdKey, which hands it up to the
        ' form's ProcessCmdKey, where FindWind closes on Escape without picking a row.
        window.GridFind.PreProcessMessage(Message.Create(window.GridFind.Handle, &H100, New IntPtr(Keys.Escape), IntPtr.Zero))
    End Sub

    ''' <summary>Lists a lookup's first column and closes the window with Esc.</summary>
    Private Function Listed(memVar As String) As String
        Dim seen As List(Of String) = Nothing
        Lookup(memVar, "", "", Function(window)
                                   PressEscape(window)
                                   Return Column(window, 0)
                               End Function, seen)
        ' Single requires that exactly one Find window opened for the lookup.
        Return seen.Single()
    End Function

    <Fact>
    Public Sub HelpShow_OpensTheFindWindowAndReturnsThePickedCode()
        Dim seen As List(Of String) = Nothing
        Dim answer As String = Lookup("acctcode", "", "", Function(window)
                                                             ' The current cell is in column 1 of row T002, yet
                                                             ' the answer is "T002". This shows PickRow reads
                                                             ' column sHelpCol of the current row, not the
                                                             ' clicked column.
                                                             window.GridFind.CurrentCell = window.GridFind.Rows(Column(window, 0).Split(","c).ToList().IndexOf("T002")).Cells(1)
                                                             SendKeys.Send("{ENTER}")
                                                             Return window.Text & "|" & Column(window, 0)
                                                         End Function, seen)
        Assert.Equal("T002", answer)
        Assert.Equal("Find : Accounts", seen.Single().Split("|"c)(0))
        Assert.Contains("T001,T002,T003", seen.Single())
    End Sub

    <Fact>
    Public Sub HelpShow_ReturnsCurrValuOnEscOrAnUnknownMemVar()
        Dim seen As List(Of String) = Nothing
        Assert.Equal("T002", Lookup("CustCode", "T002", "", Function(window)
                                                                PressEscape(window)
                                                                ' Opening with currValu "T002" makes that row
                                                                ' current. After Esc, sHelpSele stays False and
                                                                ' HelpShow returns currValu unchanged.
                                                                Return CStr(window.GridFind.CurrentRow.Cells(0).Value)
                                                            End Function, seen))
        Assert.Equal({"T002"}, seen)
        Assert.False(sHelpSele)
        ' An unknown memVar opens no window at all and returns currValu, which is why seen is
        ' empty.
        Assert.Equal("kept", Lookup("NOSUCHFIELD", "kept", "", Function(window) window.Text, seen))
        Assert.Empty(seen)
    End Sub

    <Fact>
    Public Sub HelpShow_ReturnsTheRetuColOfThePickedRow()
        Dim seen As List(Of String) = Nothing
        ' currValu "T001" makes that row current, and Enter then returns its acctdesc column
        ' because a return column was given.
        Assert.Equal("ZZ Customer One", Lookup("CUSTCODE", "T001", "acctdesc", Function(window)
                                                                                    SendKeys.Send("{ENTER}")
                                                                                    Return window.Text
                                                                                End Function, seen))
    End Sub

    <Fact>
    Public Sub FindBox_NarrowsTheRowsAndMatchesQuotesAndWildcardsAsText()
        Dim seen As List(Of String) = Nothing
        Lookup("ACCTCODE", "", "", Function(window)
                                       window.FindStr.Text = "Party"
                                       Dim party As String = Column(window, 0)
                                       ' FindStr_TextChanged doubles the quote and brackets "["
                                       ' and "%", so this text becomes O''Brien [[]50[%] in the
                                       ' filter and matches T003 literally.
                                       window.FindStr.Text = "O'Brien [50%"
                                       Dim quoted As String = Column(window, 0)
                                       ' A bracketed "*" matches only a real star, and no row
                                       ' contains one, so the list comes back empty instead of
                                       ' listing every row.
                                       window.FindStr.Text = "*"
                                       Dim star As String = Column(window, 0)
                                       PressEscape(window)
                                       Return party & "|" & quoted & "|" & star
                                   End Function, seen)
        Assert.Equal("T002|T003|", seen.Single())
    End Sub

    <Fact>
    Public Sub AccountLookups_LeaveOutCancelledInactiveOtherBranchesAndOtherTypes()
        ' Only codes starting with T are kept, so other accounts in the table do not affect the
        ' result. T002 appears in every lookup: its null flags count as not set, and PARTIES rows
        ' serve as both customers and vendors.
        Assert.Equal("T001,T002,T003", String.Join(",", Listed("ACCTCODE").Split(","c).Where(Function(code) code.StartsWith("T")).OrderBy(Function(code) code)))
        Assert.Equal("T001,T002", String.Join(",", Listed("CUSTCODE").Split(","c).Where(Function(code) code.StartsWith("T")).OrderBy(Function(code) code)))
        Assert.Equal("T002,T003", String.Join(",", Listed("VENDCODE").Split(","c).Where(Function(code) code.StartsWith("T")).OrderBy(Function(code) code)))
        Assert.Equal("T001,T002,T003", String.Join(",", Listed("PRTYCODE").Split(","c).Where(Function(code) code.StartsWith("T")).OrderBy(Function(code) code)))
    End Sub

    <Fact>
    Public Sub FlightAndPortLookups_MergePickAndDropRowsWithoutRepeatsForABranchWithAQuote()
        ' The branch code holds a quote, so the flight and port lookups must escape it to find
        ' these rows.
        sBranCode = "T'1"
        Exec("insert into glmast (pickflight,pickfrom,dropflight,dropto,iscancel,brancode) values " &
             "('ZZ100','Jeddah','ZZ200','Karachi',0,'T''1'),('ZZ200','Karachi','ZZ100','Jeddah',null,'T''1'),('ZZ300','Madinah','','',1,'T''1')")
        ' ZZ100 and ZZ200 each appear as both pick and drop flights but are listed once. ZZ300 is
        ' cancelled, while the row with null iscancel is kept.
        Assert.Equal("ZZ100,ZZ200", Listed("FLIGHTNO"))
        Assert.Equal("Jeddah,Karachi", Listed("PORT"))
    End Sub

    <Fact>
    Public Sub ICModuleLookups_ListItemsGroupsAndActiveMasters()
        AddMasters()
        AddItem(9001, "ZZ B Item")
        Exec("insert into icitems (itemcode,itemdesc,iscancel) values (9002,'ZZ A Cancelled Item',1)")
        Exec("insert into icitemgroup (itemgroup) values ('ZZ Group')")
        Dim items = GetItemCode().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("itemdesc"))).Where(Function(desc) desc.StartsWith("ZZ"))
        ' The item lookup includes the cancelled item and sorts by description, so "ZZ A Cancelled
        ' Item" comes before "ZZ B Item".
        Assert.Equal({"ZZ A Cancelled Item", "ZZ B Item"}, items)
        Assert.Contains("ZZ Group", GetItemGroup().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("itemgroup"))))
        For Each lookup As DataTable In {GetItemCtrls(), GetManuf()}
            ' Column 1 holds the description. Only the A and B masters come back, in that order,
            ' so the C master is left out.
            Dim descs = lookup.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(1))).Where(Function(desc) desc.StartsWith("ZZ")).ToList()
            Assert.Equal(2, descs.Count)
            Assert.True(descs(0).EndsWith(" A") And descs(1).EndsWith(" B"))
        Next
    End Sub
End Class
