''' <summary>The patch library in frmPanelPatch, frmPatchMaster and frmFieldMaker.</summary>
Public Module PatchTests
    ''' <summary>
    ''' Unique for each run, and placed in every title this module adds, so filters and CleanUp
    ''' touch only this run's rows.
    ''' </summary>
    Private ReadOnly Token As String = "tok" & Now.Ticks

    Friend Sub CleanUp()
        Mysql("delete from PatchMaster where PatchTitle like @0", "%" & Token & "%")
    End Sub

    ''' <summary>
    ''' Clicking the menu again on an open panel sets its parent, shows it and focuses it once more,
    ''' so every caller gets the visible default instance.
    ''' </summary>
    Friend Function Panel() As frmPanelPatch
        Forms.MDI.Show()
        Forms.MDI.mnuPatchPanel.PerformClick()
        Return Forms.frmPanelPatch
    End Function

    ''' <summary>
    ''' Returns the highest PatchID. The tests take the inserted rows as last-count+1 to last, in
    ''' insert order: with AddPatches(3) returning 57, titles 1, 2 and 3 sit at 55, 56 and 57.
    ''' </summary>
    Friend Function AddPatches(count As Integer, Optional title As String = Nothing) As Integer
        For i = 1 To count
            Mysql("insert into PatchMaster (PatchTitle, Sql_, dbObject, Dated) values (@0, @1, @2, now())", If(title, Token & " title " & i), "alter table t" & i & " add " & Token & " int", "Table" & i & Token)
        Next
        Return CInt(Mysql("select max(PatchID) from PatchMaster").Rows(0)(0))
    End Function

    ''' <summary>Refreshes with the given filter boxes and returns the PatchID column of the grid.</summary>
    Friend Function Refresh(title As String, Optional id As String = "", Optional table As String = "", Optional sql As String = "", Optional lastTen As Boolean = False) As List(Of Integer)
        ' Every filter box is set on each call, so a value left over from the previous call never
        ' narrows the next one.
        With Panel()
            .txtPatchTitle.Text = title
            .txtPatchID.Text = id
            .txtTableView.Text = table
            .txtSql.Text = sql
            .chkLastTenOnly.Checked = lastTen
            .cmdRefresh.PerformClick()
            Return .grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("colPatchID").Value)).ToList()
        End With
    End Function

    ''' <summary>
    ''' A visible patch form is closed first, so Visible afterwards reflects only this attempt.
    ''' Ctrl+Shift+N opens a new patch and a double-click on the row opens an edit; either way
    ''' exactly one InputBox is answered with password.
    ''' </summary>
    Private Function OpenPatchMaster(password As String, Optional row As Integer = -1) As Boolean
        If Forms.frmPatchMaster.Visible Then Forms.frmPatchMaster.Close()
        If row < 0 Then
            WithDialogs(Sub() Press(Panel(), Keys.Control Or Keys.Shift Or Keys.N), Reply(password))
        Else
            WithDialogs(Sub() Invoke(Panel().grd, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row)), Reply(password))
        End If
        Return Forms.frmPatchMaster.Visible
    End Function

    ''' <summary>
    ''' Single throws unless Save showed exactly one message box.
    ''' </summary>
    Private Function Save() As String
        Dim messages As New List(Of String)
        WithDialogs(Sub() Forms.frmPatchMaster.cmdSave.PerformClick(), Ok(messages))
        Return messages.Single()
    End Function

    Public Sub RefreshListsPatchesAndEachFilterNarrows()
        Dim last = AddPatches(3)
        Dim rows = Refresh(Token)
        Same(3, rows.Count, "rows with the title")
        With Forms.frmPanelPatch.grd.Rows(2)
            Same(3, .Cells("colSNo").Value, "SNo")
            Same(Token & " title 3", .Cells("colPatchTitle").Value, "title")
            Same("Table3" & Token, .Cells("colTabelView").Value, "table / view")
            Same("alter table t3 add " & Token & " int", .Cells("colSQL").Value, "sql")
        End With
        ' With last = 57, ID "56" gives 56, "table1" gives 55 despite the case, and "T3 ADD" gives
        ' 57 as a case-insensitive match within "alter table t3 add".
        Same(last - 1, Refresh(Token, id:=CStr(last - 1)).Single(), "by ID")
        Same(last - 2, Refresh(Token, table:="table1" & Token).Single(), "by table / view")
        Same(last, Refresh(Token, sql:="T3 ADD").Single(), "by sql")
    End Sub

    Public Sub LastTenOnlyKeepsTheTenNewest()
        Dim last = AddPatches(12)
        ' The twelve rows just added are the newest, so all ten shown belong to this run: with
        ' last = 70, rows 70 down to 61 are kept and 59 and 60 are dropped.
        Dim rows = Refresh(" title ", lastTen:=True)
        Same(10, rows.Count, "rows")
        Same(last, rows(0), "newest first")
        Same(last - 9, rows(9), "tenth newest")
    End Sub

    Public Sub FilterRules_BlankBoxesAddNoConditionAndQuotesAreFound()
        Dim quoted = AddPatches(1, "it's " & Token)
        ' A title box holding only a space must add no condition, so the grid shows as many rows
        ' as the whole table holds.
        Same(CInt(Mysql("select count(*) from PatchMaster").Rows(0)(0)), Refresh(" ").Count, "blank boxes list every patch")
        Same(quoted, Refresh("it's " & Token).Single(), "a title with a quote")
        ' The ID is given with spaces around it, and they must be trimmed before the exact match.
        Same(quoted, Refresh("", id:=" " & quoted & " ").Single(), "an ID with spaces")
    End Sub

    Public Sub SelectAllFlipsEveryTick()
        AddPatches(2)
        Refresh(Token)
        Dim grd = Forms.frmPanelPatch.grd
        grd.Rows(0).Cells("colSelect").Value = True
        Forms.frmPanelPatch.cmdCheckaAll.PerformClick()
        Dim ticks = grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells("colSelect").Value)).ToList()
        ' Row 0 starts ticked and row 1 unticked; afterwards row 0 must be clear and the others
        ' ticked, so the button inverts each tick rather than setting them all.
        Check(Not ticks(0) And ticks.Skip(1).All(Function(t) t), "ticks flipped: " & String.Join(",", ticks))
    End Sub

    Public Sub NewPatchNeedsThePasswordAndIsSaved()
        ' A password made of the date and hour must be refused; only PatchPassword may open the
        ' form.
        Check(Not OpenPatchMaster(Format(Now.Date, "ddMMyyyy") & Now.Hour), "the date and hour opened the patch form")
        Check(OpenPatchMaster(PatchPassword), "the password did not open the patch form")
        With Forms.frmPatchMaster
            .txtSql.Text = "select 1"
            .txtTableView.Text = "T" & Token
            Same("Patch tittle can't be blank", Save(), "blank title")
            .txtPatchTitle.Text = "new " & Token
            Same("New Patch Sucessfully Saved", Save(), "saved")
            Check(.txtPatchTitle.Text & .txtSql.Text & .txtTableView.Text & .txtPatchID.Text = "", "fields cleared")
        End With
        Dim row = Mysql("select * from PatchMaster where PatchTitle = @0", "new " & Token).Rows.Cast(Of DataRow).Single()
        Same("select 1", row("Sql_"), "sql saved")
        Same("T" & Token, row("dbObject"), "table saved")
    End Sub

    Public Sub FieldMakerAppendsAnAlterStatement()
        OpenPatchMaster(PatchPassword)
        Dim messages As New List(Of String)
        Forms.frmPatchMaster.txtSql.Text = "select 1"
        ' Nested dialogs: the outer handler fills the field maker, clicks Submit with no data type
        ' while an inner WithDialogs answers the warning, then completes the fields, and Submit
        ' closes the dialog with OK.
        WithDialogs(Sub() Forms.frmPatchMaster.cmdNewField.PerformClick(),
                    Sub(dialog)
                        With DirectCast(dialog, frmFieldMaker)
                            .txtTable.Text = "Orders"
                            .txtColumn.Text = "Remark"
                            WithDialogs(Sub() .cmdSubmit.PerformClick(), Ok(messages))
                            .cboDataType.SelectedItem = "nvarchar"
                            .txtFieldSize.Text = "50"
                            .chkNotNull.Checked = True
                            .txtDefaultValue.Text = "''"
                            .cmdSubmit.PerformClick()
                        End With
                    End Sub)
        Check(Forms.frmPatchMaster.Enabled, "the patch form is left disabled")
        Same("Please select valid data type.", messages.Single(), "no data type")
        ' The appended line comes from frmFieldMaker's fields: "(50)", "not null" and "default
        ' ''", joined to the rest of the statement by single spaces after a line break.
        Same("select 1" & vbCrLf & "Alter table Orders add Remark nvarchar (50) not null default ''", Forms.frmPatchMaster.txtSql.Text, "sql")
    End Sub

    Public Sub EditLoadsTheRowAndSaveUpdatesIt()
        Dim id = AddPatches(1, "edit " & Token)
        ' The grid position of the new ID is the row that the double-click targets.
        Dim row = Refresh("edit " & Token).IndexOf(id)
        Check(Not OpenPatchMaster("", row), "an empty password opened the patch form")
        Check(OpenPatchMaster(PatchPassword, row), "the patch form did not open")
        With Forms.frmPatchMaster
            Same(CStr(id), .txtPatchID.Text, "ID loaded")
            Same("edit " & Token, .txtPatchTitle.Text, "title loaded")
            .txtPatchTitle.Text = "edited " & Token
            Save()
        End With
        Same("edited " & Token, Mysql("select PatchTitle from PatchMaster where PatchID = @0", id).Rows(0)(0), "title updated")
    End Sub

    Public Sub DeleteRemovesTheLoadedPatch()
        Dim id = AddPatches(1)
        OpenPatchMaster(PatchPassword)
        ' Edit loads the patch by ID directly rather than through the grid; the delete
        ' confirmation is answered with its first button.
        Forms.frmPatchMaster.Edit(id)
        WithDialogs(Sub() Forms.frmPatchMaster.cmdDelete.PerformClick(), Ok(New List(Of String)))
        Same(0, Mysql("select * from PatchMaster where PatchID = @0", id).Rows.Count, "rows left")
        Same("", Forms.frmPatchMaster.txtPatchTitle.Text, "fields cleared")
    End Sub
End Module
