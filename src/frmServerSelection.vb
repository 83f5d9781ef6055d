Imports System.IO
Imports System.Net
''' <summary>
''' Both buttons end the dialog through DialogResult, which hides it without disposing it, so the
''' public fields stay readable on this instance (Hide alone leaves the other windows disabled under
''' Mono). Close clears propServerName.
''' </summary>
Public Class frmServerSelection
    Public cls As New Connection
    Public propServerName As String
    Public PROPSERVER_SQL_USER_NAME As String
    Public PROPSERVER_SQL_USER_PASS As String
    Public PROPSERVER_SQL_DATABASE As String
    Private Sub cmdSubmit_Click(sender As Object, e As EventArgs) Handles cmdSubmit.Click
        ' Only empty text is rejected; any typed server name is accepted.
        If cboServerList.Text = "" Then
            MsgBox("Please select valid data type.", vbCritical, "Data type")
            cboServerList.Focus()
        Else
            propServerName = cboServerList.Text
            ' Names over 30 characters take the admin login. A host name like "PC01" (4
            ' characters) takes the SA login.
            If propServerName.Length > 30 Then
                PROPSERVER_SQL_USER_NAME = "admin"
                PROPSERVER_SQL_USER_PASS = "<REMOTE_SQL_PASSWORD>"
                PROPSERVER_SQL_DATABASE = txtCompSelection.Text
            Else
                PROPSERVER_SQL_USER_NAME = "SA"
                PROPSERVER_SQL_USER_PASS = "<LOCAL_SQL_PASSWORD>"
                PROPSERVER_SQL_DATABASE = txtCompSelection.Text
            End If
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub frmServerSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each line of Elririo.txt becomes one server entry. Mono raises Load at each ShowDialog, so the
        ' list is filled anew.
        cboServerList.Items.Clear()
        If File.Exists(Application.StartupPath & "\Elririo.txt") Then
            cboServerList.Items.AddRange(File.ReadAllLines(Application.StartupPath & "\Elririo.txt"))
        End If

        ' Adding items selects none, so the local host name becomes the default.
        If cboServerList.Text = "" Then
            cboServerList.Text = Dns.GetHostName
        End If
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        propServerName = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub txtCompSelection_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCompSelection.KeyDown
        If e.KeyCode = Keys.F2 Then
            With frmListofValues
                .AddListOfValuesForm("CompanyDetails", "id", "DatabaseName", "", "DatabaseName", True, False, "")
                .txtSearch.Clear()
                ' Seeds the search with "F2", the name of the key pressed.
                .txtSearch.Text = e.KeyCode.ToString
                .ShowDialog()
                .Close()
                txtCompSelection.Text = .ListOfValueItem
            End With
        End If
    End Sub

    ''' <summary>
    ''' Typed text that matches no entry never reaches cls.SERVER_NAME.
    ''' </summary>
    Private Sub cboServerList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboServerList.SelectedIndexChanged
        cls.SERVER_NAME = cboServerList.Text
    End Sub
End Class
