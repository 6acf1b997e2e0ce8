''' <summary>
''' Turns a lookup key into a branch-filtered SQL listing, opens a FindWind dialog over it and hands
''' the picked value back to the caller. HelpShow writes every piece of the lookup into the module's
''' public fields: the caption, column widths, query parts, the finished statement in sHelpRSet, the
''' caller's current value and the return column. Those fields are shared state between the caller,
''' this function and the dialog. Order matters: the fields are reset and filled before the dialog
''' opens, and sHelpSele and sHelpText are read only after ShowDialog returns. A key with no
''' matching case opens no dialog and leaves the current value in place.
''' </summary>
Module HelpModule
    ''' <summary>
    ''' Read after the dialog closes, and only when it is True does HelpShow return sHelpText
    ''' instead of the caller's value. It is reset to False on each call so a selection from an
    ''' earlier lookup cannot carry into the next one.
    ''' </summary>
    Public sHelpSele As Boolean
    ''' <summary>
    ''' Set True only by a matched Case, and it alone decides whether the dialog is opened.
    ''' </summary>
    Public sHelpExst As Boolean
    ''' <summary>
    ''' Declared without As, so it is typed Object; HelpShow returns it when a selection was made.
    ''' </summary>
    Public sHelpText
    Public sHelpCapt
    ''' <summary>
    ''' Complete SQL statement for the current lookup, built as query, "where", first condition,
    ''' second condition and "order by"; it is emptied at the start of each call.
    ''' </summary>
    Public sHelpRSet
    Public sshelptext
    ''' <summary>
    ''' Comma-separated width list; every case here sets "20,60," with its trailing comma.
    ''' </summary>
    Public sHelpColWidth As String
    Public sHelpCol As Integer
    Public sHelpDescCol As Integer
    ''' <summary>
    ''' These parts are kept separately beside the finished sHelpRSet; every case in HelpShow leaves
    ''' sHelpCond2 empty, and none sets sHelpQuery2.
    ''' </summary>
    Public sHelpQuery As String
    Public sHelpCond1 As String
    Public sHelpCond2 As String
    Public sHelpQuery2 As String
    Public sHelpOrder As String
    ''' <summary>
    ''' Copy of the caller's currValu, stored before the dialog opens.
    ''' </summary>
    Public sHelpCurrValu
    Public sHelpColName As String
    Public sHelpRetuCol As String

    ''' <summary>
    ''' Returns the chosen value, or currValu unchanged when nothing is chosen or memVar matches no
    ''' case. memVar is uppercased first, so "custcode" and "CUSTCODE" select the same lookup.
    ''' </summary>
    Public Function HelpShow(memVar As String, progName As String, currValu As String, retuCol As String) As String
        Dim inpForm As FindWind
        ' Doubles each single quote so the branch code stays inside the quoted SQL literal; for
        ' example A'1 becomes brancode='A''1'.
        Dim branCode As String = Replace(sBranCode, "'", "''")
        memVar = UCase(memVar)
        progName = UCase(progName)
        ' The shared fields are reset here so a lookup does not inherit settings from the previous
        ' call, and sHelpCapt falls back to the key itself until a case replaces it.
        sHelpSele = False
        sHelpText = ""
        sHelpExst = False
        sHelpCapt = memVar
        sHelpRSet = ""
        sHelpCurrValu = currValu
        sHelpCol = 0
        sHelpRetuCol = retuCol
        sHelpCond1 = ""
        sHelpCond2 = ""
        sHelpQuery2 = ""

        ' Every case fills the same fields and then joins them into sHelpRSet with one pattern, so
        ' adding a key means copying a case and keeping that pattern.
        Select Case memVar
            Case "PRTYCODE"
                sHelpCapt = "Find : Parties"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                ' A row qualifies when iscancel is null or not positive, inactive is null or not
                ' positive, ctrldetl equals 2 and the type is one of the three listed; each
                ' glaccts case repeats the first three tests.
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 and accttype in('CUSTOMERS','PARTIES','VENDORS') "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "VTYPECODE"
                sHelpCapt = "Find : Visa Types"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select vtypecode,vtypedesc from opvisatype "
                sHelpCond1 = "(iscancel is null or iscancel<=0) "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "vtypedesc"
                sHelpColName = "vtypedesc"
                ' For branch 01 this yields "select vtypecode,vtypedesc from opvisatype where
                ' (iscancel is null or iscancel<=0) and brancode='01'   order by vtypedesc". The
                ' blank sHelpCond2 only adds spaces.
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "PACKAGE"
                sHelpCapt = "Find : Packages"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select distinct package from glmast "
                ' Trimming before the length test drops packages that are empty or only spaces,
                ' and distinct collapses repeats across glmast rows.
                sHelpCond1 = "(iscancel is null or iscancel<=0) and len(ltrim(rtrim(isnull(package,''))))>0 "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "package"
                sHelpColName = "package"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "PASSNAME"
                sHelpCapt = "Find : Passenger Names"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                ' Distinct applies to all four columns, so one name with two passport numbers
                ' yields two rows.
                sHelpQuery = "select distinct passname,passportno,passfather,nationality from glmast "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and len(ltrim(rtrim(isnull(passname,''))))>0 "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "passname"
                sHelpColName = "passname"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "FLIGHTNO"
                sHelpCapt = "Find : Flight Numbers"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                ' Pick-up and drop legs are merged in a derived table. The inner union all keeps
                ' duplicates between the two arms, and the outer distinct removes them. The second
                ' arm's dropto column takes the name Port from the first arm.
                sHelpQuery = "select distinct flightno,port from ("
                sHelpQuery += "select distinct pickflight as flightno,pickfrom as Port from glmast "
                sHelpQuery += "where (iscancel is null or iscancel<=0) and len(ltrim(rtrim(isnull(pickflight,''))))>0 "
                sHelpQuery += "and brancode='" & branCode & "' "
                sHelpQuery += "union all "
                sHelpQuery += "select distinct dropflight as flightno,dropto from glmast "
                sHelpQuery += "where (iscancel is null or iscancel<=0) and len(ltrim(rtrim(isnull(dropflight,''))))>0 "
                ' The branch filter sits inside both arms because the derived table exposes only
                ' flightno and Port, so the outer query has no brancode to filter on.
                sHelpQuery += "and brancode='" & branCode & "' "
                sHelpQuery += ") dt "
                ' 1=1 keeps the shared "where ... order by" concatenation valid when all filtering
                ' is already inside the derived table.
                sHelpCond1 = "1=1 "
                sHelpCond2 = ""
                sHelpOrder = "flightno"
                sHelpColName = "flightno"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "PORT"
                sHelpCapt = "Find : Pick Port (Pick/Drop Destination)"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select distinct port,flightno from ("
                sHelpQuery += "select distinct pickflight as flightno,pickfrom as Port from glmast "
                ' Same union as FLIGHTNO, but each arm keeps rows by a non-empty port (pickfrom or
                ' dropto) instead of a non-empty flight, and the result sorts by port.
                sHelpQuery += "where (iscancel is null or iscancel<=0) and len(ltrim(rtrim(isnull(pickfrom,''))))>0 "
                sHelpQuery += "and brancode='" & branCode & "' "
                sHelpQuery += "union all "
                sHelpQuery += "select distinct dropflight as flightno,dropto from glmast "
                sHelpQuery += "where (iscancel is null or iscancel<=0) and len(ltrim(rtrim(isnull(dropto,''))))>0 "
                sHelpQuery += "and brancode='" & branCode & "' "
                sHelpQuery += ") dt "
                sHelpCond1 = "1=1 "
                sHelpCond2 = ""
                sHelpOrder = "port"
                sHelpColName = "port"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "TICKETNO"
                sHelpCapt = "Find : Tickets"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select distinct ticketno,passname,sector from glmast "
                ' Unlike the trimmed-length tests above, this rejects only null ticket numbers, so
                ' an empty string can still be listed; PASSPORTNO below follows the same rule.
                sHelpCond1 = "(iscancel is null or iscancel<=0) and (ticketno is not null) "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "ticketno"
                sHelpColName = "ticketno"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "PASSPORTNO"
                sHelpCapt = "Find : Passport"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select distinct passportno,passname,passfather,nationality from glmast "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and (passportno is not null) "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "passportno"
                sHelpColName = "passportno"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "CUSTCODE"
                sHelpCapt = "Find : Customers"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 and accttype in('CUSTOMERS','PARTIES') "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "VENDCODE"
                sHelpCapt = "Find : Vendors"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 and accttype in('PARTIES','VENDORS') "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            ' Same filter as CUSTCODE; only the key differs.
            Case "MNG_CUSTCODE"
                sHelpCapt = "Find : Customers"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 and accttype in('CUSTOMERS','PARTIES') "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            ' Matches VENDCODE except for the caption.
            Case "MNG_VENDCODE"
                sHelpCapt = "Find : MNG Vendors"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 and accttype in('PARTIES','VENDORS') "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "ACCTCODE"
                sHelpCapt = "Find : Accounts"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                ' No accttype filter, so every active detail account of the branch is listed.
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "CASHCODE"
                sHelpCapt = "Find : Cash Accounts"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 "
                sHelpCond1 += "and brancode='" & branCode & "' "
                ' LIKE with % on both sides accepts any type containing CASH or BANK; BANKCODE and
                ' PETTYCASH below use this same filter.
                sHelpCond1 += "and (accttype like '%CASH%' or accttype like '%BANK%') "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "BANKCODE"
                sHelpCapt = "Find : Bank Accounts"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond1 += "and (accttype like '%CASH%' or accttype like '%BANK%') "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

            Case "PETTYCASH"
                sHelpCapt = "Find : PETTYCASH Accounts"
                sHelpExst = True
                sHelpColWidth = "20,60,"
                sHelpCol = 0
                sHelpDescCol = 1
                sHelpQuery = "select acctcode,acctdesc from glaccts "
                sHelpCond1 = "(iscancel is null or iscancel<=0) and isnull(inactive,0)<=0 and ctrldetl=2 "
                sHelpCond1 += "and brancode='" & branCode & "' "
                sHelpCond1 += "and (accttype like '%CASH%' or accttype like '%BANK%') "
                sHelpCond2 = ""
                sHelpOrder = "acctdesc"
                sHelpColName = "acctdesc"
                sHelpRSet = sHelpQuery & "where " & sHelpCond1 & " " & sHelpCond2 & " order by " & sHelpOrder

        End Select

        ' Only a matched key reaches the dialog. ShowDialog blocks until the dialog closes, and
        ' Dispose is called afterwards because a form shown modally is not disposed when it
        ' closes.
        If sHelpExst = True Then
            inpForm = New FindWind

            inpForm.ShowDialog()
            inpForm.Dispose()

        End If

        HelpShow = sHelpSele

        ' The result depends on sHelpSele as read after the dialog. With no matched key or no
        ' selection it stays False, and currValu comes back as given.
        If sHelpSele = True Then
            HelpShow = sHelpText

        Else
            HelpShow = currValu

        End If
    End Function
End Module
