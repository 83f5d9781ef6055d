' An MDI child form for keeping schema patches, each with a title, SQL text and a database object
' name, in the PatchMaster table through the Connection helper. The field-maker dialog adds ALTER
' TABLE lines to the SQL box. Edit loads a stored row by ID, which gives Save and Delete an ID to
' work on. Save inserts while the ID box is empty or zero and updates otherwise. After a save or
' delete the boxes are cleared, so the form goes back to entering a new patch.
Imports MySql.Data.MySqlClient

Public Class frmPatchMaster
    Public cls As New Connection
    Private Sub cmdNewField_Click(sender As Object, e As EventArgs) Handles cmdNewField.Click
        With frmFieldMaker
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            ' A line break is added only when the box already has text, so the first statement
            ' starts on the first line. The dialog's values are joined with single spaces, so any
            ' empty part leaves an extra space.
            txtSql.Text = txtSql.Text & IIf(Trim(txtSql.Text) = "", "", vbCrLf) & "Alter table " & .propTable & " add " & .propColumn & " " & .propDataType & " " & .propFieldSize & " " & .propNotNull & " " & .propDefaultValue
        End With
    End Sub

    Private Sub frmPatchMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = MDI
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If txtPatchTitle.Text = "" Then
                MsgBox("Patch tittle can't be blank", MsgBoxStyle.Critical, "Blank")
                txtPatchTitle.Focus()
                Exit Sub
            End If
            If txtSql.Text = "" Then
                MsgBox("Patch sql can't be blank", MsgBoxStyle.Critical, "Blank")
                txtSql.Focus()
                Exit Sub
            End If
            If txtTableView.Text = "" Then
                MsgBox("Patch DB Object can't be blank", MsgBoxStyle.Critical, "Blank")
                txtTableView.Focus()
                Exit Sub
            End If
            MDI.lblStatus.Text = "Saving data..."
            ' DoEvents lets the status label repaint before the blocking database call.
            Application.DoEvents()
            Dim strSQL As String
            ' Val gives 0 for an empty or non-numeric ID box, which means a new row, and a
            ' positive ID means an update.
            If Val(txtPatchID.Text) = 0 Then
                ' Dated is set only on insert, so an update keeps the first save time.
                strSQL = "insert into PatchMaster (PatchTitle, Sql_, dbObject, Dated) Values ('" & MySqlHelper.EscapeString(txtPatchTitle.Text) & "', '" & MySqlHelper.EscapeString(txtSql.Text) & "','" & MySqlHelper.EscapeString(txtTableView.Text) & "','" & Format(Date.Now, "yyyy-MM-dd HH:mm") & "')"
                cls.Execute_Mysql(strSQL)
            ElseIf Val(txtPatchID.Text) > 0 Then
                strSQL = "Update PatchMaster set PatchTitle = '" & MySqlHelper.EscapeString(txtPatchTitle.Text) & "',  Sql_ = '" & MySqlHelper.EscapeString(txtSql.Text) & "',  dbObject = '" & MySqlHelper.EscapeString(txtTableView.Text) & "'  Where PatchID = " & Val(txtPatchID.Text)
                cls.Execute_Mysql(strSQL)
            End If
            txtPatchTitle.Clear()
            txtSql.Clear()
            txtTableView.Clear()
            txtPatchID.Clear()
            MsgBox("New Patch Sucessfully Saved", MsgBoxStyle.Information, "Saved")
            MDI.lblStatus.Text = "Ready"
            Application.DoEvents()
        Catch ex As Exception
            MDI.lblStatus.Text = "Ready"
            Application.DoEvents()
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub Edit(ByVal vID As Integer)
        ' The connection is opened here and closed once the boxes are filled.
        cls.OpenConnection_Mysql()
        Dim strSQL As String = "Select * from PatchMaster Where PatchID = " & vID
        Dim dtSet As DataSet
        dtSet = cls.Return_DataSet_Mysql(strSQL)
        ' If no row matches, the boxes keep what they already held.
        If dtSet.Tables(0).Rows.Count > 0 Then
            txtPatchID.Text = dtSet.Tables(0).Rows(0)("PatchID")
            txtPatchTitle.Text = dtSet.Tables(0).Rows(0)("PatchTitle")
            txtSql.Text = dtSet.Tables(0).Rows(0)("Sql_")
            txtTableView.Text = dtSet.Tables(0).Rows(0)("dbObject")
        End If
        cls.CloseConnection_Mysql()
        MDI.lblStatus.Text = "Ready"
        Application.DoEvents()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' With no patch loaded (an empty ID box reads as 0) there is nothing to delete.
        If Val(txtPatchID.Text) = 0 Then Exit Sub
        ' The ID goes through Val and is a number, so it is put into the SQL directly without
        ' quotes.
        Dim strSql As String = "Delete from PatchMaster where PatchID =" & Val(txtPatchID.Text)
        cls.Execute_Mysql(strSql)
        MsgBox("Patch Deleted", vbInformation, "Patch Delete")
        txtPatchTitle.Clear()
        txtSql.Clear()
        txtTableView.Clear()
        txtPatchID.Clear()
    End Sub
End Class
