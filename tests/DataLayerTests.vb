''' <summary>The error paths of DBFunctions, which every job's reads and writes rest on.</summary>
Public Class DataLayerTests
    <Fact>
    Public Sub Errors_AreShownWithTheQueryForReadsAndReturnedForStatements()
        StartSession()
        Dim table As DataTable = Nothing
        Dim messages As List(Of String) = Answering(Sub() table = getdata(dsnCompType, dsnCompStr, "select * from zz_missing"))
        Assert.EndsWith(" - select * from zz_missing", messages.Single())
        Assert.Equal(0, table.Rows.Count)
        Assert.Contains("zz_missing", exec_sql(dsnCompType, dsnCompStr, "update zz_missing set itemcode=1"))
    End Sub
End Class
