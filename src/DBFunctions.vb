Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

''' <summary>
''' The data layer that every window calls. dsnCompType names the client: "MYSQL" uses MySql.Data,
''' any other value System.Data.SqlClient. The given SQL is SQL Server's dialect; for MYSQL only,
''' isnull( becomes ifnull(, len( becomes char_length( and a leading "select top N" becomes a
''' trailing "limit N".
''' </summary>
Module DBFunctions
    Public dsnCompType As String
    Public dsnCompStr As String

    ''' <summary>
    ''' The rows of a query. On an error the message is shown with the query and an empty table
    ''' comes back, which the callers test by Rows.Count.
    ''' </summary>
    Public Function getdata(ByVal dsnType As String, ByVal dsnStr As String, ByVal query As String) As DataTable
        Dim dtData As New DataTable
        Dim dbAdapter As DbDataAdapter
        Try
            Dim dbCommand As DbCommand = NewCommand(dsnType, dsnStr, query)
            If TypeOf dbCommand Is MySqlCommand Then
                dbAdapter = New MySqlDataAdapter(dbCommand)
            Else
                dbAdapter = New SqlDataAdapter(dbCommand)
            End If
            Using dbCommand.Connection
                dbAdapter.Fill(dtData)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message & " - " & query)
            dtData = New DataTable
        End Try
        Return dtData
    End Function

    ''' <summary>
    ''' The same table as getdata with a leading column ROWID numbered 1, 2, 3 ...
    ''' </summary>
    Public Function getdataseq(ByVal dsnType As String, ByVal dsnStr As String, ByVal query As String) As DataTable
        Dim dtData As DataTable = getdata(dsnType, dsnStr, query)
        dtData.Columns.Add("ROWID", GetType(Integer)).SetOrdinal(0)
        For counter As Integer = 0 To dtData.Rows.Count - 1
            dtData.Rows(counter).Item("ROWID") = counter + 1
        Next
        Return dtData
    End Function

    ''' <summary>
    ''' Runs a statement. It returns "" on success, else the error text, which the callers show.
    ''' </summary>
    Public Function exec_sql(ByVal dsnType As String, ByVal dsnStr As String, ByVal query As String) As String
        Try
            Dim dbCommand As DbCommand = NewCommand(dsnType, dsnStr, query)
            Using dbCommand.Connection
                dbCommand.Connection.Open()
                dbCommand.ExecuteNonQuery()
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' True when a row of the table meets the condition.
    ''' </summary>
    Public Function check_tranexist(ByVal dsnType As String, ByVal dsnStr As String, ByVal tableName As String, ByVal condition As String) As Boolean
        Return getdata(dsnType, dsnStr, "select * from " & tableName & " where " & condition).Rows.Count > 0
    End Function

    Private Function NewCommand(ByVal dsnType As String, ByVal dsnStr As String, ByVal query As String) As DbCommand
        If UCase(Trim(dsnType)) = "MYSQL" Then
            query = Regex.Replace(query, "\bisnull\(", "ifnull(", RegexOptions.IgnoreCase)
            query = Regex.Replace(query, "\blen\(", "char_length(", RegexOptions.IgnoreCase)
            Dim topMatch As Match = Regex.Match(query, "^\s*select\s+top\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If topMatch.Success Then
                query = "select " & topMatch.Groups(2).Value & " limit " & topMatch.Groups(1).Value
            End If
            Return New MySqlCommand(query, New MySqlConnection(dsnStr))
        End If
        Return New SqlCommand(query, New SqlConnection(dsnStr))
    End Function
End Module
