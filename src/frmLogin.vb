Imports MySql.Data.MySqlClient

Public Class frmLogin
    Public cls As New Connection
    Public ShouldMove As Boolean = True

    ''' <summary>
    ''' Escape disposes the form. While ShouldMove is True, Enter sends Tab so focus moves to the
    ''' next control.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
        ElseIf e.KeyCode = Keys.Enter And ShouldMove Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' The MDI form is shown only after both fields are non-blank and a matching user row is found.
    ''' </summary>
    Private Sub cmdLogin_Click(sender As Object, e As EventArgs) Handles cmdLogin.Click
        If cls.checkBlankTextBox(txtUserName, "User name cannot be blank !") = False Then
            Exit Sub
        End If

        If cls.checkBlankTextBox(txtPassword, "Password cannot be blank !") = False Then
            Exit Sub
        End If

        If getUserID() = False Then
            Exit Sub
        End If
        Me.Hide()
        MDI.Show()
        MDI.Activate()
    End Sub
    Private Function getUserID() As Boolean
        Dim str As String
        Dim ds As DataSet

        ' Matches a row whose stored Password equals the SHA-256 of the stored UserName joined
        ' with the typed password, computed by MySQL. The user name is trimmed but the password is
        ' not.
        str = "select u.* from Users u where u.UserName = '" & MySqlHelper.EscapeString(Trim(txtUserName.Text)) & "' and u.Password = SHA2(CONCAT(u.UserName, '" & MySqlHelper.EscapeString(txtPassword.Text) & "'), 256) "
        cls.OpenConnection_Mysql()
        ds = cls.Return_DataSet_Mysql(str)

        ' Any returned row counts as a successful login.
        If ds.Tables(0).Rows.Count > 0 Then
            getUserID = True
        Else
            getUserID = False
            MsgBox("Invalid user name and password", vbCritical, "Invalid")
        End If
        ds = Nothing

        ' Runs on both outcomes, so the connection is closed after each attempt.
        cls.CloseConnection_Mysql()
    End Function

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Dispose()
    End Sub

End Class
