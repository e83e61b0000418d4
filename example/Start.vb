' Stand-in for the program's menu: sets the session values that it hands GLRef, then opens the form.
' Arguments: connection string, user id, access flags, branch code, company name, menu text.
Module Start
    Sub Main(ByVal args() As String)
        dsnCompStr = args(0)
        sUserId = args(1)
        sAccess = args(2)
        sBranCode = args(3)
        sCompName = args(4)
        sMenudesc = args(5)
        sComponentPath = System.Windows.Forms.Application.StartupPath
        dsnCompType = "MYSQL"
        System.Windows.Forms.Application.Run(New GLREF.GLRef)
    End Sub
End Module
