' Each test opens GLRef on the test database glref_test, as example/Start.vb opens it, and works it as a user would.
Public Class GLRefTests
    Implements IDisposable
    Const Conn As String = "server=localhost;user id=glref;password=glref;database=glref_test;sslmode=none"
    Private f As GLREF.GLRef

    Public Sub New()
        exec_sql("MYSQL", Conn, "delete from glref")
        exec_sql("MYSQL", Conn, "insert into glref(brancode,refcode,refdesc,inactive,iscancel) values(1,1,'Rent',0,0),(1,2,'Petty cash',0,1),(1,3,'Cash sales',1,0)")
    End Sub

    Private Function Open(Optional ByVal access As String = "1111") As GLREF.GLRef
        dsnCompStr = Conn
        sUserId = "tester"
        sAccess = access
        sBranCode = "1"
        sCompName = "Test Co"
        sMenudesc = "Reference Items"
        sComponentPath = IO.Path.GetDirectoryName(GetType(GLREF.GLRef).Assembly.Location)
        dsnCompType = "MYSQL"
        f = New GLREF.GLRef
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Function GridCodes() As String
        Return String.Join(",", f.GridFind.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Dispose()
    End Sub

    <Fact>
    Public Sub OpenListsItemsNotCancelled()
        Open()
        Assert.Equal("Reference Items @ Test Co (tester) Rel. 1.0.0.0", f.Text)
        Assert.Equal("1", f.brancode.Text)
        Assert.Equal("1,3", GridCodes())
    End Sub
End Class
