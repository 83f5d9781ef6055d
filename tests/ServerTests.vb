Imports System.Data.SqlClient

''' <summary>Choosing a server and company, running patches, pick lists; through the stand-in.</summary>
Public Module ServerTests
    ''' <summary>
    ''' Token makes every database name, CompanyDetails row and patch title unique to this run, for
    ''' example "t" followed by the tick count. Names such as Token &amp; "2011" therefore never
    ''' meet an earlier run, and CleanUp can find its rows by that prefix.
    ''' </summary>
    Private ReadOnly Token As String = "t" & Now.Ticks
    ''' <summary>
    ''' prepared makes Prepare do its setup only once. It also tells CleanUp whether there are
    ''' databases to drop.
    ''' </summary>
    Private prepared As Boolean

    ''' <summary>
    ''' Each call opens a new connection to the named database on localhost and returns the first
    ''' column of the first row. The Using block closes the connection when the call ends.
    ''' </summary>
    Private Function Sql(database As String, text As String) As Object
        Using con As New SqlConnection("Data Source=localhost;Initial Catalog=" & database & ";User ID=SA;Password=x")
            con.Open()
            Return New SqlCommand(text, con).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Company databases ending in 2009, 2011 and 2012 (this one without the table marker), listed in Elririo.</summary>
    Private Sub Prepare()
        ' Returning early on later calls keeps the three databases and their CompanyDetails rows
        ' from being created twice.
        If prepared Then Return
        Sql("master", "create database if not exists Elririo")
        Sql("Elririo", "create table if not exists CompanyDetails (id int primary key, DatabaseName varchar(100))")
        For Each suffix In {"2009", "2011", "2012"}
            Sql("master", "create database " & Token & suffix)
            ' The 2012 database gets no marker table, so a patch that inserts into marker must
            ' fail there and report an error.
            If suffix <> "2012" Then Sql(Token & suffix, "create table marker (id int)")
            ' The new id is one past the current maximum, so an empty CompanyDetails table gives
            ' id 1.
            Sql("Elririo", "insert into CompanyDetails select coalesce(max(id), 0) + 1, '" & Token & suffix & "' from CompanyDetails")
        Next
        prepared = True
    End Sub

    Friend Sub CleanUp()
        ' The patch row is removed before the prepared check, so it goes whether or not any
        ' databases were made.
        Mysql("delete from PatchMaster where PatchTitle = @0", "run " & Token)
        If Not prepared Then Return
        For Each suffix In {"2009", "2011", "2012"}
            Sql("master", "drop database " & Token & suffix)
        Next
        ' The like pattern matches exactly the names built from Token and a suffix.
        Sql("Elririo", "delete from CompanyDetails where DatabaseName like '" & Token & "%'")
    End Sub

    Private Function Marks(year As String) As Integer
        ' Counts the rows holding 7, the value the test patch inserts, so each run of the patch on
        ' that database adds one.
        Return CInt(Sql(Token & year, "select count(*) from marker where id = 7"))
    End Function

    ''' <summary>
    ''' Returns a handler for the server dialog. It picks localhost, types the company (blank means
    ''' none) and submits.
    ''' </summary>
    Private Function ChooseServer(company As String) As Action(Of Form)
        Return Sub(dialog)
                   With DirectCast(dialog, frmServerSelection)
                       .cboServerList.SelectedIndex = .cboServerList.Items.IndexOf("localhost")
                       .txtCompSelection.Text = company
                       .cmdSubmit.PerformClick()
                   End With
               End Sub
    End Function

    ''' <summary>Lists a new patch that marks each database and ticks it.</summary>
    Private Function TickPatch() As DataGridView
        Prepare()
        Dim id = AddPatches(1, "run " & Token)
        ' The patch SQL inserts 7 into marker, which is what Marks counts.
        Mysql("update PatchMaster set Sql_ = 'insert into marker values (7)' where PatchID = @0", id)
        Refresh("", id:=CStr(id))
        ' Ticks the first grid row, which the refresh by this id is expected to leave as the new
        ' patch.
        Forms.frmPanelPatch.grd.Rows(0).Cells("colSelect").Value = True
        Return Forms.frmPanelPatch.grd
    End Function

    ''' <summary>Runs a ticked patch through the dialogs given; returns frmResult's text.</summary>
    Private Function RunPatch(ParamArray dialogs As Action(Of Form)()) As String
        Dim grd = TickPatch()
        Dim result = ""
        ' The given handlers answer the dialogs in order. One more handler then reads frmResult's
        ' text and closes it with OK.
        WithDialogs(Sub() Forms.frmPanelPatch.cmdRunPatch.PerformClick(), dialogs.Concat({Sub(d)
                                                                                              result = DirectCast(d, frmResult).txtResult.Text
                                                                                              DirectCast(d, frmResult).cmdOk.PerformClick()
                                                                                          End Sub}).ToArray())
        Same("Done", grd.Rows(0).Cells("colStatus").Value, "status")
        Check(Forms.MDI.Enabled And Not Forms.frmResult.Visible, "frmResult still open or MDI disabled")
        Return result
    End Function

    Public Sub RunWithCompanyPatchesOnlyThatDatabase()
        ' Choosing the 2011 company must mark that database alone; 2009 stays at 0.
        Dim result = RunPatch(ChooseServer(Token & "2011"))
        Check(result.Contains("DataBase: " & Token & "2011 "), result)
        Same(1, Marks("2011"), "company patched")
        Same(0, Marks("2009"), "other database")
    End Sub

    Public Sub RunWithoutCompanyPatchesYearDatabasesAndShowsEachError()
        Prepare()
        ' Marks are read first because an earlier test may already have marked 2011.
        Dim before = Marks("2011")
        Dim result = RunPatch(ChooseServer(""))
        Same(before + 1, Marks("2011"), "2011 patched")
        Same(0, Marks("2009"), "2009 left alone")
        ' The 2012 database has no marker table, so its line must carry the missing-table error.
        ' 2009 must not appear in the result at all.
        Check(result.Contains("DataBase: " & Token & "2012 Error: Table '" & Token & "2012.marker' doesn't exist"), result)
        Check(Not result.Contains(Token & "2009"), result)
    End Sub

    Public Sub ServerChoice_BlankServerIsRefusedAndCloseChangesNothing()
        Dim messages As New List(Of String)
        TickPatch()
        Dim before = Marks("2011")
        WithDialogs(Sub() Forms.frmPanelPatch.cmdRunPatch.PerformClick(),
                    Sub(dialog)
                        With DirectCast(dialog, frmServerSelection)
                            ' An empty server must bring one message. Close afterwards must leave
                            ' the marks unchanged.
                            .cboServerList.Text = ""
                            WithDialogs(Sub() .cmdSubmit.PerformClick(), Ok(messages))
                            .cmdClose.PerformClick()
                        End With
                    End Sub)
        Same("Please select valid data type.", messages.Single(), "blank server")
        Same(before, Marks("2011"), "marks after Close")
    End Sub

    Public Sub CompanyListFindsAndPicksWithEnterDoubleClickOrEscape()
        Prepare()
        Dim messages As New List(Of String)
        Dim picked As New List(Of String)
        ' pick opens the company list with F2 in the company box and hands the list form to the
        ' given action.
        Dim pick = Sub(how As Action(Of frmListofValues)) WithDialogs(Sub() Press(Forms.frmServerSelection.txtCompSelection, Keys.F2), Sub(d) how(DirectCast(d, frmListofValues)))
        WithDialogs(Sub() Forms.frmServerSelection.ShowDialog(),
                    Sub(dialog)
                        With DirectCast(dialog, frmServerSelection)
                            .cboServerList.SelectedIndex = .cboServerList.Items.IndexOf("localhost")
                            pick(Sub(list)
                                     list.txtSearch.Text = Token & "2012"
                                     Press(list, Keys.Enter)
                                 End Sub)
                            picked.Add(.txtCompSelection.Text)
                            pick(Sub(list)
                                     list.lstItems.SelectedIndex = list.lstItems.FindStringExact(Token & "2011")
                                     Invoke(list.lstItems, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                                 End Sub)
                            picked.Add(.txtCompSelection.Text)
                            pick(Sub(list)
                                     ' Enter with nothing chosen must show exactly one message.
                                     ' After Escape the company box is expected to be empty, which
                                     ' gives the trailing blank in the joined result.
                                     WithDialogs(Sub() Press(list, Keys.Enter), Ok(messages))
                                     Press(list, Keys.Escape)
                                 End Sub)
                            picked.Add(.txtCompSelection.Text)
                            .cmdClose.PerformClick()
                        End With
                    End Sub)
        Same(Token & "2012|" & Token & "2011|", String.Join("|", picked), "picked")
        Same(1, messages.Count, "error for Enter with nothing chosen")
        ' Opening the dialog more than once must still list localhost only once.
        Same(1, Forms.frmServerSelection.cboServerList.Items.Count, "servers listed once")
    End Sub

    Public Sub PickListFromAnySqlOnMaster()
        Prepare()
        Connection.SERVER_NAME = "localhost"
        ' Any query can fill the list. This one should return exactly the three databases whose
        ' names start with Token.
        Forms.frmListofValues.AddListOfValuesForm("select SCHEMA_NAME from information_schema.SCHEMATA where SCHEMA_NAME like '" & Token & "%'")
        Same(3, Forms.frmListofValues.lstItems.Items.Count, "databases listed")
    End Sub
End Module
