' Session values and data calls that the program's menu holds for the forms it opens.
Imports MySql.Data.MySqlClient

''' <summary>
''' Session values that a caller must fill before opening a form, as example/Start.vb does from its
''' arguments and the tests' Open does with fixed values.
''' </summary>
Public Module GLGlobal
    Public sUserId As String
    Public sAccess As String
    Public sBranCode As String
    Public sCompName As String
    Public sMenudesc As String
    Public sComponentPath As String
    Public dsnCompType As String
    Public dsnCompStr As String

    ''' <summary>
    ''' Runs the query with MySqlHelper on the connection string and returns only the first table of
    ''' the resulting dataset.
    ''' </summary>
    Public Function getdata(ByVal sCompType As String, ByVal sCompStr As String, ByVal sQuery As String, ByVal ParamArray sParams() As MySqlParameter) As DataTable
        Return MySqlHelper.ExecuteDataset(sCompStr, sQuery, sParams).Tables(0)
    End Function

    ''' <summary>
    ''' Reports failure through the return value: an empty string on success, otherwise the
    ''' exception's message, so callers test the text rather than catch.
    ''' </summary>
    Public Function exec_sql(ByVal sCompType As String, ByVal sCompStr As String, ByVal sQuery As String, ByVal ParamArray sParams() As MySqlParameter) As String
        Try
            MySqlHelper.ExecuteNonQuery(sCompStr, sQuery, sParams)
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Builds "select 1 from &lt;table&gt; where &lt;cond&gt; limit 1" and is true when a row comes
    ''' back; sCond is appended as written, so it must be a complete SQL condition.
    ''' </summary>
    Public Function check_tranexist(ByVal sCompType As String, ByVal sCompStr As String, ByVal sTable As String, ByVal sCond As String) As Boolean
        Return getdata(sCompType, sCompStr, "select 1 from " & sTable & " where " & sCond & " limit 1").Rows.Count > 0
    End Function
End Module
