Imports System.Data.OleDb

Module ICModule
    ''' <summary>
    ''' Module-level query text shared by the module, though only GetManuf sets it; each call
    ''' overwrites it before use.
    ''' </summary>
    Dim MQuery As String = ""
    ''' <summary>
    ''' Returns every column of every icitems row ordered by description, with no iscancel filter,
    ''' unlike the lookups below.
    ''' </summary>
    Public Function GetItemCode() As DataTable
        Return DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select * from icitems order by itemdesc")
    End Function
    ''' <summary>
    ''' Returns only the itemgroup column, unfiltered, so cancelled groups (if tracked) still
    ''' appear.
    ''' </summary>
    Public Function GetItemGroup() As DataTable
        Return DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select itemgroup from icitemgroup order by itemgroup")
    End Function
    Public Function GetItemCtrls() As DataTable
        ' Rows with a null or non-positive iscancel count as active, so only cancelled controls
        ' are left out.
        Return DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select ctrlcode,ctrldesc from icitemctrl where (iscancel is null or iscancel<=0) order by ctrldesc")
    End Function
    ''' <summary>
    ''' Categories and brands follow the same active-row rule, each returning a code and description
    ''' pair ordered by description.
    ''' </summary>
    Public Function GetCategories() As DataTable
        Return DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select catecode,catedesc from ICItemCate where (iscancel is null or iscancel<=0) order by catedesc")
    End Function
    Public Function GetBrands() As DataTable
        Return DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select brandcode,branddesc from icitembrands where (iscancel is null or iscancel<=0) order by branddesc")
    End Function
    Function GetManuf() As DataTable
        ' Same active rule as GetItemCtrls: a null iscancel counts as zero.
        MQuery = "select manufcode,manufdesc from ICItemManuf where isnull(iscancel,0)<=0 order by manufdesc "
        ' Like every function here, passes DBFunctions' company type and connection string along
        ' with the query.
        Return DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, MQuery)
    End Function
End Module
