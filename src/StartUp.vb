''' <summary>
''' The start of the program and the session values that the windows read. In the ERP the sign-in
''' and the company choice set these; this program stands them in from its App.config.
''' </summary>
Module StartUp
    Public sYearTag As String
    Public sAccess As String
    Public sUserId As String
    Public sStartupPath As String
    Public scompnameprint As String
    Public sMenudesc As String
    Public sIsErrors As Integer
    Public sBranCode As String

    Sub Main()
        LoadSession()
        Application.Run(New icitems)
    End Sub

    ''' <summary>
    ''' The connection string comes from My Settings' MyConnStr, the client kind and the session
    ''' values from the appSettings of App.config.
    ''' </summary>
    Public Sub LoadSession()
        Dim appSettings As Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
        dsnCompStr = My.MySettings.Default.MyConnStr
        dsnCompType = appSettings("dsnCompType")
        sUserId = appSettings("sUserId")
        sAccess = appSettings("sAccess")
        sYearTag = appSettings("sYearTag")
        sBranCode = appSettings("sBranCode")
        scompnameprint = appSettings("scompnameprint")
        sMenudesc = appSettings("sMenudesc")
        sStartupPath = Application.StartupPath
        sIsErrors = 0
    End Sub
End Module
