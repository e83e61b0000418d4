Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

''' <summary>
''' Windows form for maintaining glref reference codes. Each code has a description, an inactive
''' flag, and user and time stamps for entry, update, inactivation and cancellation. A search grid,
''' Prev/Next buttons and double-click selection load a record into the form. New, Edit, Save,
''' Revert and Delete change the record. Delete only sets iscancel, and cancelled rows are left out
''' of the grid and of navigation.
''' </summary>
Public Class GLRef
    Dim ActiInit As VariantType
    ''' <summary>
    ''' Record state, stored as VariantType values: Nothing converts to 0 and vbNull is 1. A value
    ''' of 0 means no record is chosen, so FindNow clears refcode and RefrForm stops after blanking
    ''' the fields. A value of 1 means refcode holds a chosen or saved record.
    ''' </summary>
    Dim CurRec As VariantType
    ''' <summary>
    ''' Mode flag using the same 0/1 coding: 0 is browse mode with read-only fields, and 1 is add or
    ''' edit mode. ActiForm, ButtRefr and Inactive_CheckedChanged all branch on it.
    ''' </summary>
    Dim AddMode As VariantType
    Dim misErrors As VariantType
    Dim mQuery As String
    Dim MaxCode As VariantType
    Dim CurrCode As VariantType
    ''' <summary>
    ''' Result of the last search. Its DefaultView is bound to GridFind, so the grid columns follow
    ''' the two aliased columns of the find query.
    ''' </summary>
    Dim dtFindHelpData As DataTable
    Dim mFindQuery As String
    Dim mFindCond As String
    Dim mErrMessage As String
    ''' <summary>
    ''' Permission flags filled from sAccess in GLRef_Load. ButtRefr reads them to enable buttons,
    ''' and cmddel checks AlowDel again before deleting.
    ''' </summary>
    Dim AlowAdd As Boolean
    Dim AlowEdt As Boolean
    Dim AlowDel As Boolean
    Dim AlowPrnt As Boolean

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter on a TextBox, ComboBox or DateTimePicker is turned into Tab so focus moves to the
        ' next field, and True is returned so the form does not handle the key further. The check
        ' compares the exact runtime type name, so a control subclassed under another name keeps
        ' its normal Enter behaviour.
        Dim keyPressed As System.Windows.Forms.Keys = CType(msg.WParam.ToInt32(), System.Windows.Forms.Keys)
        Select Case keyPressed
            Case System.Windows.Forms.Keys.Enter
                Dim ctlName = Me.ActiveControl.GetType().Name.Trim().ToUpper()
                If ctlName = "TextBox".ToUpper() Then
                    System.Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                End If

                If ctlName = "ComboBox".ToUpper() Then
                    System.Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                End If

                If ctlName = "DateTimePicker".ToUpper() Then
                    System.Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                End If
                Return MyBase.ProcessCmdKey(msg, keyData)
            Case Else

                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub GLRef_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Re-centres the form in the working area of its screen after every resize. For example, a
        ' 1920x1040 area at 0,0 and an 800x600 form give Top 220 and Left 560.
        Dim rect As Rectangle = Screen.FromControl(Me).WorkingArea
        Me.Top = rect.Top + CInt((rect.Height / 2) - (Me.Height / 2))
        Me.Left = rect.Left + CInt((rect.Width / 2) - (Me.Width / 2))
    End Sub

    Private Sub GLRef_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mhFileInfo As Object
        Dim mhVersion As String = ""
        Dim sFileName As String

        sFileName = Me.GetType.Assembly.GetName.Name
        sFileName = sFileName & ".dll"

        ' The title shows the file version of the assembly's .dll in sComponentPath. If the file
        ' is missing, the version part stays blank.
        If System.IO.File.Exists(sComponentPath & "\" & sFileName) Then
            mhFileInfo = FileVersionInfo.GetVersionInfo(sComponentPath & "\" & sFileName)
            mhVersion = mhFileInfo.FileVersion().ToString()
        End If

        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") Rel. " & mhVersion
        ' Each of the first four characters of sAccess grants one right when it is "1": add, edit,
        ' delete and print, in that order. For example, "1101" allows add, edit and print but not
        ' delete.
        AlowAdd = Mid(sAccess, 1, 1) = "1"
        AlowEdt = Mid(sAccess, 2, 1) = "1"
        AlowDel = Mid(sAccess, 3, 1) = "1"
        AlowPrnt = Mid(sAccess, 4, 1) = "1"

        brancode.Text = sBranCode
        ' Start in browse mode with no record. FindNow then clears refcode and fills the grid, and
        ' RefrForm only blanks the fields because CurRec is 0.
        ActiInit = Nothing
        CurRec = Nothing
        AddMode = Nothing

        FindNow()

        refcode.Text = 0
        RefrForm()
        ActiForm()
    End Sub

    Private Sub RefrForm()
        Dim Rs As DataTable
        ' The fields are cleared and reloaded in browse mode, and for a new record (AddMode 1,
        ' CurRec 0). In edit mode (AddMode 1, CurRec 1) the condition is false, so the user's
        ' entries stay on screen.
        If AddMode = Nothing Or (AddMode = vbNull And CurRec = Nothing) Then
            isCancel.Visible = False
            islocked.Visible = False
            refdesc.Text = ""
            Inactive.Checked = False

            ' A new record or an empty form stops here with blank fields and no query.
            If CurRec <= 0 Then Exit Sub
            mQuery = "select * from glref where refcode=" & Val(refcode.Text) & " "
            Rs = getdata(dsnCompType, dsnCompStr, mQuery)
            If Rs.Rows.Count >= 1 Then

                ' A NULL, zero or negative isCancel counts as not cancelled. Only a positive value
                ' shows the cancelled indicator, and that also disables Edit in ButtRefr.
                If IsDBNull(Rs.Rows(0)("isCancel")) Then
                    isCancel.Visible = False
                ElseIf Rs.Rows(0)("isCancel") <= 0 Then
                    isCancel.Visible = False
                Else
                    isCancel.Visible = True
                End If


                If IsDBNull(Rs.Rows(0)("inactive")) Then
                    Inactive.Checked = False
                ElseIf Rs.Rows(0)("inactive") <= 0 Then
                    Inactive.Checked = False
                Else
                    Inactive.Checked = True
                End If
                ' Each audit column is copied as text, and NULL becomes an empty string.
                inactuser.Text = IIf(IsDBNull(Rs.Rows(0)("inactuser")), "", Rs.Rows(0)("inactuser"))
                inactdttm.Text = IIf(IsDBNull(Rs.Rows(0)("inactdttm")), "", Rs.Rows(0)("inactdttm"))
                entruser.Text = IIf(IsDBNull(Rs.Rows(0)("entruser")), "", Rs.Rows(0)("entruser"))
                entrdttm.Text = IIf(IsDBNull(Rs.Rows(0)("entrdttm")), "", Rs.Rows(0)("entrdttm"))
                updtuser.Text = IIf(IsDBNull(Rs.Rows(0)("updtuser")), "", Rs.Rows(0)("updtuser"))
                updtdttm.Text = IIf(IsDBNull(Rs.Rows(0)("updtdttm")), "", Rs.Rows(0)("updtdttm"))
                cancuser.Text = IIf(IsDBNull(Rs.Rows(0)("cancuser")), "", Rs.Rows(0)("cancuser"))
                cancdttm.Text = IIf(IsDBNull(Rs.Rows(0)("cancdttm")), "", Rs.Rows(0)("cancdttm"))

                refdesc.Text = IIf(IsDBNull(Rs.Rows(0)("refdesc")), "", Rs.Rows(0)("refdesc"))
            End If
        End If
    End Sub

    Private Sub ActiForm()
        ' Buttons are set first and then field editability. In add or edit mode refcode stays
        ' read-only because Save generates or keeps the code, and focus moves to the description.
        ButtRefr()

        If AddMode = Nothing Then
            Cntr.Enabled = True
            refcode.ReadOnly = True
            refdesc.ReadOnly = True
            Inactive.Enabled = False
        Else
            Cntr.Enabled = True
            refcode.ReadOnly = True
            refcode.TabStop = False
            refdesc.ReadOnly = False
            Inactive.Enabled = True
            refdesc.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Everything except Exit is disabled first, and then the current mode re-enables buttons. In
    ''' browse mode, Delete needs a loaded record. Edit also needs both the cancelled and locked
    ''' indicators hidden. In add or edit mode only Save and Revert are available.
    ''' </summary>
    Private Sub ButtRefr()
        cmdNew.Enabled = False
        cmdEdt.Enabled = False
        cmdSav.Enabled = False
        cmdRev.Enabled = False
        cmddel.Enabled = False
        cmdExt.Enabled = True


        If AddMode = Nothing Then
            cmdNew.Enabled = AlowAdd
            cmddel.Enabled = AlowDel And CurRec > 0
            cmdEdt.Enabled = AlowEdt And CurRec > 0 And isCancel.Visible = False And islocked.Visible = False
            cmdSav.Enabled = False
            cmdRev.Enabled = False
            cmdExt.Enabled = True
        Else
            cmdSav.Enabled = True
            cmdRev.Enabled = True
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' The "**NEW**" placeholder makes Save generate a fresh code, and CurRec 0 makes RefrForm
        ' blank the fields.
        refcode.Text = "**NEW**"
        CurRec = Nothing
        AddMode = vbNull
        RefrForm()
        ActiForm()
    End Sub

    Private Sub cmdEdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdt.Click
        ' Edit keeps the loaded values on screen because RefrForm is not called. ActiForm only
        ' unlocks the description and the inactive flag.
        AddMode = vbNull
        CurRec = vbNull
        ActiForm()
    End Sub

    Private Sub cmdsav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSav.Click
        ' The error count and message start at 0 and empty for each save attempt. Any failed check
        ' stops the save with focus back on the description.
        misErrors = Nothing
        mErrMessage = ""
        If misErrors <= 0 And Len(Trim(refdesc.Text)) <= 0 Then
            MsgBox("Descripton not properly entered!", vbOKOnly, "WARNING")
            misErrors += 1
        End If

        If misErrors > 0 Then
            refdesc.Focus()
            Exit Sub
        End If

        ' A new code is the highest existing refcode plus one, counting cancelled rows too. For
        ' example, a maximum of 17 gives 18. On an empty table MAX is NULL, the text stays "", and
        ' Val gives 0 + 1 = 1.
        If Val(refcode.Text) <= 0 Or refcode.Text = "**NEW**" Then
            Dim MyRs As DataTable

            refcode.Text = ""
            mQuery = "Select max(refcode) as MaxCode From glref "
            MyRs = getdata(dsnCompType, dsnCompStr, mQuery)
            If MyRs.Rows.Count >= 1 Then
                If Not IsDBNull(MyRs.Rows(0)("MaxCode")) Then
                    refcode.Text = MyRs.Rows(0)("MaxCode")
                End If
            End If
            refcode.Text = Val(refcode.Text) + 1
        End If

        If misErrors <= 0 And Val(refcode.Text) <= 0 Then
            MsgBox("Code not properly generated!", vbOKOnly, "WARNING")
            misErrors += 1
        End If

        If misErrors > 0 Then
            refdesc.Focus()
            Exit Sub
        End If

        mQuery = "refcode=" & Val(refcode.Text) & " "
        ' When the code is not yet in glref, a skeleton row is inserted first with branch, code
        ' and entry stamps. The UPDATE below then writes the editable columns, so new and existing
        ' records share one code path.
        If check_tranexist(dsnCompType, dsnCompStr, "glref", mQuery) = True Then
        Else
            mQuery = "Insert Into glref(brancode,refcode,"
            mQuery = mQuery & "iscancel,cancuser,cancdttm,entruser,entrdttm) "
            mQuery = mQuery & "Values(" & Val(brancode.Text) & "," & Val(refcode.Text) & ","
            mQuery = mQuery & "0,'','','" & sUserId & "','" & Format(Now, "yyyy/MM/dd HH:mm") & "'"
            mQuery = mQuery & ")"

            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) <= 0 Then
                CurRec = vbNull
            Else
                MsgBox(mErrMessage)
                Exit Sub
            End If
        End If

        ' mErrMessage is empty here when the row already existed (reset at the start) and when the
        ' insert succeeded.
        If Len(Trim(mErrMessage)) <= 0 Then
            mQuery = "Update glref Set "
            mQuery = mQuery & "refdesc=@refdesc,"
            mQuery = mQuery & "brancode=" & Val(brancode.Text) & ","
            ' The inactive stamps come from the text boxes filled by Inactive_CheckedChanged.
            ' Unchecking the flag blanks them.
            mQuery = mQuery & "inactive=" & IIf(Inactive.Checked, "1", "0") & ","
            If Inactive.Checked = True Then
                mQuery = mQuery & "inactuser='" & inactuser.Text & "',inactdttm='" & inactdttm.Text & "',"
            Else
                mQuery = mQuery & "inactuser='',inactdttm='',"
            End If
            ' Saving always clears the cancellation columns, so a saved record shows as not
            ' cancelled.
            mQuery = mQuery & "iscancel=0,cancuser='',cancdttm='',"
            mQuery = mQuery & "updtuser='" & sUserId & "',updtdttm='" & Format(Now, "yyyy/MM/dd HH:mm") & "' "
            mQuery = mQuery & "Where refcode=" & Val(refcode.Text) & " "

            ' The description goes in as a parameter after apostrophes are removed and the text is
            ' trimmed.
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery, New MySqlParameter("@refdesc", Trim(Replace(refdesc.Text, "'", ""))))
            If Len(Trim(mErrMessage)) > 0 Then
                MsgBox(mErrMessage)
                Exit Sub
            End If
        End If

        ' Back to browse mode with CurRec 1, so FindNow keeps the saved code and RefrForm reloads
        ' it from the database.
        AddMode = Nothing
        CurRec = vbNull
        FindNow()
        RefrForm()
        ActiForm()
    End Sub

    Private Sub cmdrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRev.Click
        ' Revert drops any unsaved input and returns to the same empty browse state as GLRef_Load.
        CurRec = Nothing
        AddMode = Nothing
        refcode.Text = 0
        FindNow()
        RefrForm()
        ActiForm()
    End Sub

    Private Sub Find_Now_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Find_Now.Click
        FindNow()
    End Sub

    Private Sub FindNow()
        ' The code is cleared only when no record is chosen, so a refresh after save or a search
        ' keeps the current record.
        If CurRec = Nothing Then refcode.Text = ""

        mFindQuery = "select refcode as RefCode,refdesc as Ref_Description from glref "
        ' Cancelled rows (iscancel positive) are left out, and NULL or zero counts as active. The
        ' optional filter matches the search text anywhere in refdesc. For example, "cash" becomes
        ' "%cash%".
        mFindQuery = mFindQuery & "where (iscancel is null or iscancel<=0) "
        mFindCond = Trim(FindStr.Text)

        If Len(Trim(mFindCond)) <> 0 Then
            mFindQuery = mFindQuery & "and refdesc like @findcond "
        End If

        mFindQuery = mFindQuery & "order by refcode "
        dtFindHelpData = getdata(dsnCompType, dsnCompStr, mFindQuery, New MySqlParameter("@findcond", "%" & mFindCond & "%"))

        GridFind.DataSource = dtFindHelpData.DefaultView
        SetupGridFindView()
    End Sub

    ''' <summary>
    ''' Styles the find grid as read-only with cell selection. Column indexes 0 and 1 are the
    ''' RefCode and Ref_Description columns produced by FindNow's query.
    ''' </summary>
    Private Sub SetupGridFindView()
        With GridFind.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font(GridFind.Font, FontStyle.Bold)
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        With GridFind
            .ReadOnly = True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .GridColor = Color.Black
            .RowHeadersVisible = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = True
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = True
            .AllowUserToOrderColumns = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False

            .Columns(0).Width = 70
            .Columns(0).DefaultCellStyle.BackColor = Color.Lavender
            .Columns(1).Width = 250
            .Columns(1).DefaultCellStyle.BackColor = Color.Lavender
        End With
    End Sub

    Private Sub Findstr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindStr.TextChanged
        ' Each keystroke in the search box runs the query again.
        FindNow()
    End Sub

    Private Sub GridFind_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridFind.CellDoubleClick
        ' e.RowIndex is -1 for a header click. A NULL code cell leaves refcode unchanged.
        If GridFind.Rows.Count > 0 And e.RowIndex >= 0 Then
            With GridFind
                If IsDBNull(.Rows(e.RowIndex).Cells(0).Value) Then
                Else
                    refcode.Text = Val(.Rows(e.RowIndex).Cells(0).Value)
                End If
            End With
        End If

        ' Choosing a row sets browse mode with CurRec 1, so RefrForm loads that code.
        If Val(refcode.Text) <> 0 Then
            CurRec = vbNull
            AddMode = Nothing
            RefrForm()
            ActiForm()
        End If
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        ' The previous record is the largest non-cancelled code below the current one. For
        ' example, with codes 3, 5 and 9 and current code 5, this gives 3.
        mQuery = "select max(refcode) as refcode From glref Where (iscancel is null or iscancel<=0) and refcode<" & Val(refcode.Text) & " "

        Dim MyRs As DataTable
        MyRs = getdata(dsnCompType, dsnCompStr, mQuery)

        If MyRs.Rows.Count <= 0 Then
        Else
            ' MAX over no rows still returns one row with NULL, so at the first record refcode
            ' keeps its value and the same record is reloaded.
            refcode.Text = IIf(IsDBNull(MyRs.Rows(0)("refcode")), refcode.Text, MyRs.Rows(0)("refcode"))
        End If

        If Val(refcode.Text) <> 0 Then
            CurRec = vbNull
            AddMode = Nothing
            RefrForm()
            ActiForm()
        End If
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' The next record is the smallest non-cancelled code above the current one. From an empty
        ' code (Val 0) this moves to the first record.
        mQuery = "select min(refcode) as refcode From glref Where (iscancel is null or iscancel<=0) and refcode>" & Val(refcode.Text) & " "

        Dim MyRs As DataTable
        MyRs = getdata(dsnCompType, dsnCompStr, mQuery)

        If MyRs.Rows.Count <= 0 Then
        Else
            refcode.Text = IIf(IsDBNull(MyRs.Rows(0)("refcode")), refcode.Text, MyRs.Rows(0)("refcode"))
        End If

        If Val(refcode.Text) <> 0 Then
            CurRec = vbNull
            AddMode = Nothing
            RefrForm()
            ActiForm()
        End If
    End Sub

    Private Sub Inactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inactive.CheckedChanged
        ' Stamps are only written in add or edit mode (AddMode 1). When RefrForm sets the checkbox
        ' in browse mode, the loaded inactuser and inactdttm values are kept.
        If AddMode >= vbNull Then
            If Inactive.Checked Then
                inactuser.Text = sUserId
                ' The time is stored as the text form of Now() in the current culture. Save writes
                ' that text into inactdttm as it stands.
                inactdttm.Text = Now()
            Else
                inactuser.Text = ""
                inactdttm.Text = ""
            End If
        End If
    End Sub

    Private Sub cmdext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub GridFind_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridFind.CellContentClick

    End Sub

    Private Sub TabPage0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub opnstkdr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmddel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddel.Click
        ' Deletion is a soft cancel: iscancel is set to 1 with the user and time, and the row is
        ' kept. This hides the row from the grid and from Prev/Next, but Save's MAX still counts
        ' it when generating new codes.
        If AddMode = Nothing AndAlso AlowDel Then
            Dim UserResponse As Object = MsgBox("Are You Sure, Delete this Item ?", MsgBoxStyle.YesNo, "Question")
            If UserResponse = MsgBoxResult.Yes Then
                misErrors = Nothing
                mErrMessage = ""
                mQuery = "update glref set iscancel=1,cancuser='" & sUserId & "',cancdttm='" & Format(Now, "yyyy/MM/dd HH:mm") & "' where refcode=" & Val(refcode.Text) & " "
                mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
                If Len(Trim(mErrMessage)) > 0 Then
                    misErrors += 1
                    MsgBox("Cancellation Failed ...... " & Trim(mErrMessage))
                    Exit Sub
                Else
                    MsgBox("Code deleted Seccessfully!")
                    ' After a successful cancel, Revert's handler resets the form to an empty
                    ' browse state and refreshes the grid.
                    cmdrev_Click(sender, e)
                End If
            End If

        End If
    End Sub

End Class
