Imports System.Configuration
Imports System.Reflection
Imports System.Runtime.ExceptionServices

' The windows share the session globals, the display and one database, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows as its start does, answers their dialogs, and makes and removes the
''' test rows (item codes from 9000, descriptions starting "ZZ", master codes 9000 to 9002).
''' </summary>
Friend Module TestHelpers
    Const AnyMember As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ReadOnly Masters As String()() = {
        New String() {"icitemctrl", "ctrlcode", "ctrldesc"}, New String() {"icitemmanuf", "manufcode", "manufdesc"},
        New String() {"icitemtypes", "itemtypecode", "itemtypedesc"}, New String() {"icitemcate", "catecode", "catedesc"},
        New String() {"icitembrands", "brandcode", "branddesc"}, New String() {"icitemunits", "itemunitcode", "itemunitdesc"}}

    ''' <summary>
    ''' The start's LoadSession. Mono's settings provider reads the test host's own config, so the
    ''' MyConnStr of this assembly's copy of App.config is handed to My Settings first.
    ''' </summary>
    Sub StartSession()
        Dim section As ClientSettingsSection = ConfigurationManager.GetSection("applicationSettings/ICITEMS_IXDEFEN.My.MySettings")
        ICITEMS_IXDEFEN.My.MySettings.Default("MyConnStr") = section.Settings.Get("MyConnStr").Value.ValueXml.InnerText
        LoadSession()
    End Sub

    ''' <summary>
    ''' Runs the Chart of Items window in Application.Run, as Sub Main does, and takes each step on a
    ''' tick of its message loop; then the window closes.
    ''' </summary>
    Sub RunWindow(ParamArray steps As Action(Of icitems)())
        StartSession()
        RunForm(New icitems, steps)
    End Sub

    Sub RunForm(window As icitems, ParamArray steps As Action(Of icitems)())
        Dim failure As Exception = Nothing
        Dim nextStep As Integer = 0
        Dim waits As Integer = 0
        Dim ticker As New Timer With {.Interval = 250}
        AddHandler ticker.Tick, Sub()
                                    ' The steps begin once the window is active, so that the keys they send reach it.
                                    waits += 1
                                    If nextStep = 0 AndAlso Form.ActiveForm IsNot window AndAlso waits < 12 Then Return
                                    ticker.Stop()
                                    Try
                                        steps(nextStep)(window)
                                        nextStep += 1
                                    Catch ex As Exception
                                        failure = ex
                                        nextStep = steps.Length
                                    End Try
                                    If nextStep < steps.Length Then
                                        ticker.Start()
                                    ElseIf Not window.IsDisposed Then
                                        window.Close()
                                    End If
                                End Sub
        ticker.Start()
        Application.Run(window)
        ticker.Dispose()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs an action while a timer hands each visible window of type T to the handler; returns
    ''' what the handler read from them.
    ''' </summary>
    Function WhileOpen(Of T As Form)(action As Action, handler As Func(Of T, String)) As List(Of String)
        Dim seen As New List(Of String)
        Dim failure As Exception = Nothing
        Dim waited As New Dictionary(Of Form, Integer)
        Dim ticker As New Timer With {.Interval = 150}
        AddHandler ticker.Tick, Sub()
                                    ticker.Stop()
                                    Try
                                        For Each openForm As T In Application.OpenForms.OfType(Of T)().ToList()
                                            ' Each window is handled once, when it is active (keys reach it) or after 3 s.
                                            Dim ticks As Integer = If(waited.ContainsKey(openForm), waited(openForm), 0)
                                            If ticks >= 0 AndAlso openForm.Visible Then
                                                waited(openForm) = ticks + 1
                                                If Form.ActiveForm Is openForm OrElse ticks > 20 Then
                                                    waited(openForm) = -1
                                                    Dim text As String = handler(openForm)
                                                    If text IsNot Nothing Then seen.Add(text)
                                                End If
                                            End If
                                        Next
                                    Catch ex As Exception
                                        failure = If(failure, ex)
                                    End Try
                                    ticker.Start()
                                End Sub
        ticker.Start()
        Try
            action()
        Finally
            ticker.Dispose()
        End Try
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        Return seen
    End Function

    ''' <summary>
    ''' Runs an action and answers each message box it shows with the button named answer, else
    ''' its first button; returns the messages.
    ''' </summary>
    Function Answering(action As Action, Optional answer As String = "OK") As List(Of String)
        Return WhileOpen(Of Form)(action,
            Function(box)
                If box.GetType().Name <> "MessageBoxForm" Then Return Nothing
                Dim buttons As Button() = box.GetType().GetField("buttons", AnyMember).GetValue(box)
                Dim answered As Button = Array.Find(buttons, Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = answer)
                Call If(answered, buttons(0)).PerformClick()
                Return box.GetType().GetField("msgbox_text", AnyMember).GetValue(box)
            End Function)
    End Function

    Function CallPrivate(target As Object, name As String) As Object
        Return target.GetType().GetMethod(name, AnyMember).Invoke(target, Nothing)
    End Function

    ''' <summary>Moves the grid to the item's row, as a user's click does.</summary>
    Sub ShowItem(window As icitems, code As Integer)
        Dim row As DataGridViewRow = window.GridFind.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = code)
        window.GridFind.CurrentCell = Nothing
        window.GridFind.CurrentCell = row.Cells(1)
        Assert.Equal(CStr(code), window.itemcode.Text)
    End Sub

    Function GridCodes(window As icitems) As List(Of Integer)
        Return window.GridFind.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)).ToList()
    End Function

    Function Rows(query As String) As DataTable
        Return getdata(dsnCompType, dsnCompStr, query)
    End Function

    Function Item(code As Integer) As DataRow
        Return Rows("select * from icitems where itemcode=" & code).Rows(0)
    End Function

    Sub Exec(query As String)
        Assert.Equal("", exec_sql(dsnCompType, dsnCompStr, query))
    End Sub

    ''' <summary>
    ''' Each master gets an active row 9000 (ZZ A), a row 9001 with a null iscancel (ZZ B) and a
    ''' cancelled row 9002 (ZZ C); the units are named ZZ Unit A, B and C.
    ''' </summary>
    Sub AddMasters()
        For Each master As String() In Masters
            Dim name As String = If(master(0) = "icitemunits", "ZZ Unit ", "ZZ " & master(0) & " ")
            Exec("insert into " & master(0) & " (" & master(1) & "," & master(2) & ",iscancel) values " &
                 "('9000','" & name & "A',0),('9001','" & name & "B',null),('9002','" & name & "C',1)")
        Next
    End Sub

    ''' <summary>An active item whose codes name the masters' A rows, with other stored descriptions.</summary>
    Sub AddItem(code As Integer, desc As String)
        Exec("insert into icitems (itemcode,itemdesc,ctrlcode,ctrldesc,itemtypecode,brandcode,branddesc,catecode,manufcode,pkngunit,packsize,measunit,saleprice,iscancel) " &
             "values (" & code & ",'" & desc.Replace("'", "''") & "','9000','Stored',9000,9000,'Stored',9000,9000,'ZZ Unit A',10,'ZZ Unit B',25,0)")
    End Sub

    ''' <summary>Removes every test row, so that each test starts from the sample data.</summary>
    Sub RemoveTestRows()
        StartSession()
        Exec("delete from icitems where itemcode>=9000 or itemdesc like 'ZZ%'")
        Exec("delete from ictran where itemcode>=9000")
        For Each master As String() In Masters
            Exec("delete from " & master(0) & " where " & master(1) & " in ('9000','9001','9002')")
        Next
        Exec("delete from icitemgroup where itemgroup like 'ZZ%'")
        Exec("delete from glaccts where acctcode like 'T%'")
        Exec("delete from glmast where brancode like 'T%'")
    End Sub
End Module
