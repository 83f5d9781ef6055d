''' <summary>
''' A patch panel that lists stored SQL patches from a MySQL PatchMaster table and runs the ticked
''' ones against SQL Server databases. Refresh builds a filtered query from the text boxes and fills
''' the grid. Run Patch asks for a server in a dialog, then hands the grid's ticked rows to
''' patchDatabaseUpdations, which writes progress into each row's Status cell and shows the
''' collected results in a dialog. Opening the patch editor, by Ctrl+Shift+N or by double-clicking a
''' row, needs a password whose SHA-256 hex digest matches the PatchPassword app setting.
''' </summary>
Public Class frmPanelPatch

    Public cls As New Connection

    ''' <summary>
    ''' The enum order must match the order of the AddGridCol calls in Load, because the grid is
    ''' indexed by these values as column numbers.
    ''' </summary>
    Private Enum cols
        colSNo
        colSelect
        colPatchTitle
        colTabelView
        colSQL
        colCreatedOn
        colPatchID
        colStatus
    End Enum

    Private Sub frmPanelPatch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            If e.Shift = True And e.KeyCode = Keys.N Then
                Dim Pass As String = InputBox("Enter Password", "Password")
                If Pass = "" Then Exit Sub
                ' Only the hash of the typed password is compared, against the PatchPassword
                ' setting, and any mismatch silently returns.
                If cls.Sha256Hex(Pass) <> ConfigurationManager.AppSettings("PatchPassword") Then
                    Exit Sub
                End If
                With frmPatchMaster
                    .MdiParent = MDI
                    .Show()
                    .Focus()
                End With
            End If
        End If

    End Sub

    Private Sub frmPanelPatch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = MDI
        cls.CenterMe(Me)

        cls.AddGridCol(grd, cols.colSNo.ToString, "SNo", 30, True, DataGridViewColumnSortMode.NotSortable, True, False, DataGridViewContentAlignment.MiddleLeft)
        cls.AddGridCol(grd, cols.colSelect.ToString, "", 30, False, DataGridViewColumnSortMode.NotSortable, True, True, DataGridViewContentAlignment.MiddleLeft)
        cls.AddGridCol(grd, cols.colPatchTitle.ToString, "Patch Title", 180, True, DataGridViewColumnSortMode.NotSortable, True, False, DataGridViewContentAlignment.MiddleLeft)
        cls.AddGridCol(grd, cols.colTabelView.ToString, "Table / View", 180, True, DataGridViewColumnSortMode.NotSortable, True, False, DataGridViewContentAlignment.MiddleLeft)
        cls.AddGridCol(grd, cols.colSQL.ToString, "sql Query", 350, True, DataGridViewColumnSortMode.NotSortable, True, False, DataGridViewContentAlignment.MiddleLeft)
        cls.AddGridCol(grd, cols.colCreatedOn.ToString, "Dated", 170, True, DataGridViewColumnSortMode.NotSortable, True, False, DataGridViewContentAlignment.MiddleLeft)
        cls.AddGridCol(grd, cols.colPatchID.ToString, "PatchID", 60, True, DataGridViewColumnSortMode.NotSortable, True, False, DataGridViewContentAlignment.MiddleCenter)

        cls.AddGridCol(grd, cols.colStatus.ToString, "Status", 250, True, DataGridViewColumnSortMode.NotSortable, True, False, DataGridViewContentAlignment.MiddleLeft)

        ' Wrapping works with AllCells row sizing below, so long status text makes a row taller
        ' instead of being cut off.
        grd.Columns(cols.colStatus).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        grd.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        cls.Grid_Standered_Setting(Me, grd, Connection.GridRowStyleColor.Panels)

    End Sub

    Private Sub cmdNewPatch_Click(sender As Object, e As EventArgs)
        With frmPatchMaster
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Try
            ' "Where 1 = 1" lets every filter below be appended the same way, whether or not an
            ' earlier filter added anything.
            Dim sql As String = "Select * from PatchMaster Where 1 = 1 "
            sql = sql & " " & cls.getSQL("PatchID", txtPatchID)
            sql &= " " & cls.getWildCardSQL("Sql_", txtSql)
            sql &= " " & cls.getWildCardSQL("dbObject", txtTableView)
            sql &= " " & cls.getWildCardSQL("PatchTitle", txtPatchTitle)

            ' With the box unticked there is no ordering or limit, so every matching patch is
            ' listed; ticked, only the ten highest PatchIDs appear, newest first.
            If chkLastTenOnly.Checked Then
                sql &= " Order By PatchID Desc Limit 10"
            End If
            Dim ds As DataSet
            cls.OpenConnection_Mysql()
            ds = cls.Return_DataSet_Mysql(sql)

            grd.Rows.Clear()
            ' The grid is disabled while it is filled and enabled again on both the success and
            ' the error path.
            grd.Enabled = False

            For rr As Integer = 0 To ds.Tables(0).Rows.Count - 1
                grd.Rows.Add()
                ' SNo is a 1-based display counter, so row rr of the result shows rr + 1, unlike
                ' PatchID, which comes from the table.
                grd(cols.colSNo, grd.Rows.Count - 1).Value = rr + 1
                grd(cols.colPatchTitle, grd.Rows.Count - 1).Value = ds.Tables(0).Rows(rr)!PatchTitle
                grd(cols.colSQL, grd.Rows.Count - 1).Value = ds.Tables(0).Rows(rr)!Sql_
                grd(cols.colTabelView, grd.Rows.Count - 1).Value = ds.Tables(0).Rows(rr)!dbObject
                grd(cols.colCreatedOn, grd.Rows.Count - 1).Value = ds.Tables(0).Rows(rr)!Dated
                grd(cols.colPatchID, grd.Rows.Count - 1).Value = ds.Tables(0).Rows(rr)!PatchID
            Next

            cls.CloseConnection_Mysql()

            MDI.lblStatus.Text = "Ready"
            Application.DoEvents()
            grd.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
            cls.CloseConnection_Mysql()
            MDI.lblStatus.Text = "Ready"
            Application.DoEvents()
            grd.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' Each row's tick is flipped rather than set, so pressing this inverts the current selection:
    ''' two ticked rows out of five leave the other three ticked.
    ''' </summary>
    Private Sub cmdCheckaAll_Click(sender As Object, e As EventArgs) Handles cmdCheckaAll.Click
        For rr As Integer = 0 To grd.Rows.Count - 1
            If grd(cols.colSelect, rr).Value = True Then
                grd(cols.colSelect, rr).Value = False
            ElseIf grd(cols.colSelect, rr).Value = False Then
                grd(cols.colSelect, rr).Value = True
            End If
        Next
    End Sub

    Private Sub cmdRunPatch_Click(sender As Object, e As EventArgs) Handles cmdRunPatch.Click
        Dim vServer As String = ""
        Dim vSqlUser As String = ""
        Dim vSqlPass As String = ""
        Dim vSqlDB As String = ""

        With frmServerSelection
            .ShowDialog()
            vServer = .propServerName
            vSqlUser = .PROPSERVER_SQL_USER_NAME
            vSqlPass = .PROPSERVER_SQL_USER_PASS
            vSqlDB = .PROPSERVER_SQL_DATABASE
        End With
        ' Close empties the server name; an empty Data Source would reach the local default server.
        If vServer = "" Then Exit Sub
        patchDatabaseUpdations(vServer, vSqlUser, vSqlPass, vSqlDB)
    End Sub

    Private Function patchDatabaseUpdations(ByVal vServerName As String, ByVal vsqlU As String, ByVal vsqlP As String, ByVal vsqlDB As String) As Boolean
        Try


            Dim Result As String = ""

            ' An empty database name means every database on the server is a candidate: sp_helpdb
            ' is run on master and each ticked patch is tried against each qualifying database.
            If vsqlDB = "" Then
                cls.openConnection_sql(vServerName, "Master", vsqlU, vsqlP)
                Dim sql As String = "Sp_helpDB"
                Dim ds As DataSet


                ds = cls.Return_DataSet_Sql(sql)
                For r As Integer = 0 To grd.Rows.Count - 1
                    If grd(cols.colSelect, r).Value = True Then
                        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1

                            ' A database qualifies when the number in its last four characters is
                            ' above 2010, or its name is ELRIRIO in any case; for example,
                            ' "Sales2015" gives Val("2015") = 2015 and qualifies, while
                            ' "Sales2009" does not.
                            If Val(Microsoft.VisualBasic.Right(ds.Tables(0).Rows(i)!Name, 4)) > 2010 Or UCase(ds.Tables(0).Rows(i)!Name) = "ELRIRIO" Then
                                grd(cols.colStatus, r).Value = "Watching data for DataBase: " & ds.Tables(0).Rows(i)!Name

                                ' Each run appends one line naming the database, followed by
                                ' whatever Patch_Execute_sql returns, and these lines make up the
                                ' text shown in the result dialog.
                                Result = Result & " DataBase: " & ds.Tables(0).Rows(i)!Name & " " & cls.Patch_Execute_sql(grd(cols.colSQL, r).Value, vServerName, ds.Tables(0).Rows(i)!Name, vsqlU, vsqlP) & vbCrLf
                                grd(cols.colStatus, r).Value = "Done"
                            End If
                        Next
                    End If
                Next
            Else
                ' With a named database, only that one database is checked against the same name
                ' rule, once for each ticked row.
                For r As Integer = 0 To grd.Rows.Count - 1
                    If grd(cols.colSelect, r).Value = True Then
                        If Val(Microsoft.VisualBasic.Right(vsqlDB, 4)) > 2010 Or UCase(vsqlDB) = "ELRIRIO" Then

                            grd(cols.colStatus, r).Value = "Watching data for DataBase: " & vsqlDB

                            Result = Result & " DataBase: " & vsqlDB & " " & cls.Patch_Execute_sql(grd(cols.colSQL, r).Value, vServerName, vsqlDB, vsqlU, vsqlP) & vbCrLf
                            grd(cols.colStatus, r).Value = "Done"


                        End If
                    End If
                Next
            End If
            cls.CloseConnection_Sql(vServerName, "Master")

            ' True is set before the result dialog opens, so the return value reflects only that
            ' no exception was raised.
            patchDatabaseUpdations = True

            MDI.lblStatus.Text = "Ready"
            Application.DoEvents()

            With frmResult
                .txtResult.Clear()
                .txtResult.Text = Result
                .ShowDialog()
            End With

        Catch ex As Exception
            ' On an exception, rows already marked Done keep that status, and the partial Result
            ' text is discarded without being shown.
            patchDatabaseUpdations = False
            cls.CloseConnection_Sql(vServerName, "Master")
            MDI.lblStatus.Text = "Ready"
            Application.DoEvents()
            MsgBox(ex.Message)
        End Try

    End Function

    Private Sub grd_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellDoubleClick
        ' A header double-click gives RowIndex -1, so it is ignored before the password prompt
        ' appears.
        If e.RowIndex < 0 Then Exit Sub
        Dim Pass As String = InputBox("Enter Password", "Password", "")
        If Pass = "" Then Exit Sub
        If cls.Sha256Hex(Pass) <> ConfigurationManager.AppSettings("PatchPassword") Then
            Exit Sub
        End If
        With frmPatchMaster
            .MdiParent = MDI
            .Show()
            ' The editor is shown first and then given the PatchID of the clicked row to load for
            ' editing.
            .Edit(grd(cols.colPatchID, e.RowIndex).Value)
            .Focus()
        End With
    End Sub


End Class
