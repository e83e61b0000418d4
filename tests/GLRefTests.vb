' Each test opens GLRef on the test database glref_test, as example/Start.vb opens it, and works it as a user would.
Public Class GLRefTests
    Implements IDisposable
    ''' <summary>
    ''' Test database that both the form and the helpers below read and write.
    ''' </summary>
    Const Conn As String = "server=localhost;user id=glref;password=glref;database=glref_test;sslmode=none"
    ''' <summary>
    ''' Form under test; each test creates it through Open, and Dispose releases it.
    ''' </summary>
    Private f As GLREF.GLRef

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts from the same four rows.
    ''' </summary>
    Public Sub New()
        exec_sql("MYSQL", Conn, "delete from glref")
        ' Codes 1 and 4 are live (4 is inactive), and 2 and 9 are cancelled; 9 is the highest
        ' code, which NewStoresTheHighestCodePlusOne relies on.
        exec_sql("MYSQL", Conn, "insert into glref(brancode,refcode,refdesc,inactive,iscancel,entruser) values(1,1,'Rent',0,0,'clerk'),(1,2,'Petty cash',0,1,'clerk'),(1,4,'Cash sales',1,0,'clerk'),(1,9,'Old stock',0,1,'clerk')")
    End Sub

    ''' <summary>
    ''' The session values are set before New, and OpenListsItemsNotCancelled checks the menu text,
    ''' company and user in the form's title; access "0000" turns every flag off.
    ''' </summary>
    Private Sub Open(Optional ByVal access As String = "1111")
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
        ' Processes the messages queued by Show before a test inspects the form.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs after each test; f stays Nothing if the test never opened the form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Dispose()
    End Sub

    Private Function GridCodes() As String
        ' Joins the first-column values in grid order, e.g. "1,4" for the two live rows the
        ' constructor writes.
        Return String.Join(",", f.GridFind.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
    End Function

    Private Function Items() As DataRow()
        ' Reads straight from the database, cancelled rows included, so the fixture counts as 4
        ' rows.
        Return getdata(dsnCompType, Conn, "select * from glref").Select()
    End Function

    Private Function Row(ByVal code As Integer) As DataRow
        ' Throws if no row has the code, since First finds no match.
        Return Items().First(Function(r) r("refcode") = code)
    End Function

    ' Double-clicks the grid row that lists the given code.
    Private Sub View(ByVal code As Integer)
        Dim r = f.GridFind.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells(0).Value = code)
        ' OnCellDoubleClick is protected, so reflection calls it to raise CellDoubleClick on
        ' column 0 of that row, as a user's double-click would.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.GridFind, {New DataGridViewCellEventArgs(0, r.Index)})
    End Sub

    ' Clicks the button and answers each message box it shows with the button named reply, or OK; returns their texts.
    Private Function Answer(ByVal button As ToolStripButton, Optional ByVal reply As String = "OK") As List(Of String)
        Dim said As New List(Of String)
        ' Holds the last box answered, so a box that has not closed yet is not read or clicked
        ' twice.
        Dim last As Form = Nothing
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box IsNot f AndAlso box IsNot last Then
                                           last = box
                                           ' Reads the box's private msgbox_text field, so each
                                           ' box must be a form type that has it.
                                           said.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                           ' Picks the button whose text, without its access-key
                                           ' "&", equals reply, else the OK button; Exit Sub
                                           ' answers one box per tick.
                                           box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = reply OrElse b.Text = "OK").PerformClick()
                                           Exit Sub
                                       End If
                                   Next
                               End Sub
            t.Start()
            ' PerformClick returns only after every box closes; the timer still ticks inside their
            ' modal loops, so said is complete here.
            button.PerformClick()
        End Using
        Return said
    End Function

    <Fact>
    Public Sub OpenListsItemsNotCancelled()
        Open()
        Assert.Equal("Reference Items @ Test Co (tester) Rel. 1.0.0.0", f.Text)
        Assert.Equal("1", f.brancode.Text)
        ' Codes 2 and 9 are hidden as cancelled; 4 is listed although inactive.
        Assert.Equal("1,4", GridCodes())
        Assert.True(f.cmdNew.Enabled)
        Assert.False(f.cmdEdt.Enabled Or f.cmdSav.Enabled Or f.cmddel.Enabled)
    End Sub

    <Fact>
    Public Sub AccessFlagsZeroLeaveNewEditDeleteOff()
        Open("0000")
        View(1)
        Assert.False(f.cmdNew.Enabled Or f.cmdEdt.Enabled Or f.cmddel.Enabled)
    End Sub

    <Fact>
    Public Sub FindNarrowsTheGridByDescription()
        Open()
        ' "cash" matches "Cash sales" regardless of case, while "Petty cash" stays out because it
        ' is cancelled.
        f.FindStr.Text = "cash"
        Assert.Equal("4", GridCodes())
        f.FindStr.Text = ""
        Assert.Equal("1,4", GridCodes())
        exec_sql(dsnCompType, Conn, "insert into glref(refcode,refdesc,iscancel) values(5,'Wages',0)")
        ' Find_Now is clicked so the list is read again and now shows code 5.
        f.Find_Now.PerformClick()
        Assert.Equal("1,4,5", GridCodes())
    End Sub

    <Fact>
    Public Sub ViewShowsTheItem()
        Open()
        View(4)
        Assert.Equal("4", f.refcode.Text)
        Assert.Equal("Cash sales", f.refdesc.Text)
        Assert.True(f.Inactive.Checked)
        Assert.Equal("clerk", f.entruser.Text)
        ' isCancel shows only for a cancelled item, and such an item cannot be edited.
        Assert.False(f.isCancel.Visible)
        Assert.True(f.cmdEdt.Enabled And f.cmddel.Enabled)
        ' The grid still lists code 1, so View can open it after it is cancelled in the database.
        exec_sql(dsnCompType, Conn, "update glref set iscancel=1 where refcode=1")
        View(1)
        Assert.True(f.isCancel.Visible)
        Assert.False(f.cmdEdt.Enabled)
    End Sub

    <Fact>
    Public Sub NewStoresTheHighestCodePlusOne()
        Open()
        f.cmdNew.PerformClick()
        f.refdesc.Text = "Bank charges"
        f.cmdSav.PerformClick()
        ' Highest stored code 9 plus one gives 10, even though 9 is cancelled.
        Dim r = Row(10)
        Assert.Equal("Bank charges", r("refdesc"))
        Assert.Equal(1, r("brancode"))
        Assert.Equal(0, r("inactive"))
        Assert.Equal("tester", r("entruser"))
        Assert.Equal("tester", r("updtuser"))
        Assert.NotEqual("", r("entrdttm"))
        Assert.NotEqual("", r("updtdttm"))
        Assert.Equal("1,4,10", GridCodes())
    End Sub

    <Fact>
    Public Sub SaveWithEmptyDescriptionWarnsAndStoresNothing()
        Open()
        f.cmdNew.PerformClick()
        ' One warning, nothing written, and Save stays enabled so the user can correct the field.
        Assert.Equal({"Descripton not properly entered!"}, Answer(f.cmdSav))
        Assert.Equal(4, Items().Length)
        Assert.True(f.cmdSav.Enabled)
    End Sub

    <Fact>
    Public Sub EditUpdatesTheShownItem()
        Open()
        View(1)
        f.cmdEdt.PerformClick()
        f.FindStr.Text = "rent"
        ' The trailing backslash checks that the text is stored and shown unchanged.
        f.refdesc.Text = "Office rent\"
        Assert.Empty(Answer(f.cmdSav))
        Assert.Equal("1", f.refcode.Text)
        Assert.Equal("Office rent\", f.refdesc.Text)
        Dim r = Row(1)
        Assert.Equal("Office rent\", r("refdesc"))
        Assert.Equal("clerk", r("entruser"))
        Assert.Equal("tester", r("updtuser"))
        Assert.NotEqual("", r("updtdttm"))
        Assert.Equal(4, Items().Length)
    End Sub

    <Fact>
    Public Sub InactiveFillsAndClearsUserAndTimeAndSaveStoresThem()
        Open()
        View(1)
        f.cmdEdt.PerformClick()
        ' Checking Inactive fills the user and time; unchecking clears both; saving stores the
        ' time exactly as shown.
        f.Inactive.Checked = True
        Assert.Equal("tester", f.inactuser.Text)
        Assert.NotEqual("", f.inactdttm.Text)
        f.Inactive.Checked = False
        Assert.Equal("", f.inactuser.Text & f.inactdttm.Text)
        f.Inactive.Checked = True
        Dim shown = f.inactdttm.Text
        f.cmdSav.PerformClick()
        Dim r = Row(1)
        Assert.Equal(1, r("inactive"))
        Assert.Equal("tester", r("inactuser"))
        Assert.Equal(shown, r("inactdttm"))
    End Sub

    <Fact>
    Public Sub UndoDiscardsTheEdit()
        Open()
        View(1)
        f.cmdEdt.PerformClick()
        f.refdesc.Text = "Office rent"
        ' Undo writes nothing, clears and locks the fields and leaves the list as it was.
        f.cmdRev.PerformClick()
        Assert.Equal("Rent", Row(1)("refdesc"))
        Assert.Equal("", f.refdesc.Text)
        Assert.True(f.refdesc.ReadOnly)
        Assert.False(f.cmdSav.Enabled)
        Assert.Equal("1,4", GridCodes())
    End Sub

    <Fact>
    Public Sub DeleteAnsweredYesCancelsTheItem()
        Open()
        View(4)
        ' Delete marks the row cancelled rather than removing it, so Row(4) still finds it.
        Assert.Equal({"Are You Sure, Delete this Item ?", "Code deleted Seccessfully!"}, Answer(f.cmddel, "Yes"))
        Dim r = Row(4)
        Assert.Equal(1, r("iscancel"))
        Assert.Equal("tester", r("cancuser"))
        Assert.NotEqual("", r("cancdttm"))
        Assert.Equal("1", GridCodes())
        Assert.Equal("", f.refdesc.Text)
        Assert.False(f.cmdEdt.Enabled)
    End Sub

    <Fact>
    Public Sub DeleteAnsweredNoChangesNothing()
        Open()
        View(4)
        ' Answering No shows only the question and leaves the row live.
        Assert.Equal({"Are You Sure, Delete this Item ?"}, Answer(f.cmddel, "No"))
        Assert.Equal(0, Row(4)("iscancel"))
    End Sub

    <Fact>
    Public Sub PreviousAndNextSkipCancelledAndStopAtTheEnds()
        Open()
        ' From an empty form Next shows the first live item, then skips cancelled code 2, and both
        ' ends hold their place.
        f.cmdNext.PerformClick()
        Assert.Equal("Rent", f.refdesc.Text)
        f.cmdNext.PerformClick()
        Assert.Equal("4", f.refcode.Text)
        Assert.Equal("Cash sales", f.refdesc.Text)
        f.cmdNext.PerformClick()
        Assert.Equal("4", f.refcode.Text)
        f.cmdPrev.PerformClick()
        Assert.Equal("1", f.refcode.Text)
        f.cmdPrev.PerformClick()
        Assert.Equal("1", f.refcode.Text)
        Assert.Equal("Rent", f.refdesc.Text)
    End Sub

    <Fact>
    Public Sub CloseClosesTheForm()
        Open()
        f.cmdExt.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextField()
        Open()
        ' The form shown by Open is dropped, and a new one is run with ShowDialog.
        f.Dispose()
        ' Keys reach ProcessCmdKey and SendKeys only in a modal loop of the active window.
        f = New GLREF.GLRef
        Dim moved As Control = Nothing
        ' The first tick focuses FindStr and sends Enter; the next tick records the focused
        ' control and closes the form, which ends ShowDialog.
        Using t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   If moved Is Nothing Then
                                       moved = f.FindStr
                                       f.FindStr.Focus()
                                       SendKeys.Send("{ENTER}")
                                   Else
                                       moved = f.ActiveControl
                                       f.Close()
                                   End If
                               End Sub
            t.Start()
            f.ShowDialog()
        End Using
        Assert.Same(f.Find_Now, moved)
    End Sub

    <Fact>
    Public Sub ResizeKeepsTheFormCentred()
        Open()
        ' The resize must recentre the form in its screen's working area.
        f.Width += 100
        Dim rect = Screen.FromControl(f).WorkingArea
        ' For example, a 1920-wide area at 0 and a 900-wide form give Left = 0 + CInt(960 - 450) =
        ' 510.
        Assert.Equal(rect.Left + CInt(rect.Width / 2 - f.Width / 2), f.Left)
        Assert.Equal(rect.Top + CInt(rect.Height / 2 - f.Height / 2), f.Top)
    End Sub
End Class
