Imports System.Configuration
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

''' <summary>
''' Database work of the forms: the patch library in MySQL and the company databases on SQL Server,
''' one connection of each kind per instance, and the common form and grid helpers.
''' </summary>
Public Class Connection
    Public Enum GridRowStyleColor
        Panels
    End Enum

    ''' <summary>The SQL Server picked in frmServerSelection, one for the whole program.</summary>
    Public Shared SERVER_NAME As String

    Private conMysql As New MySqlConnection(ConfigurationManager.ConnectionStrings("Mysql").ConnectionString)
    Private conSql As SqlConnection
    ' Values of the conditions made by getSQL and getWildCardSQL, passed with the next Return_DataSet_Mysql
    ' or dropped by CloseConnection_Mysql.
    Private mysqlParameters As New List(Of MySqlParameter)

    Public Function checkBlankTextBox(ByVal txt As TextBox, ByVal message As String) As Boolean
        If Trim(txt.Text) = "" Then
            MsgBox(message, vbCritical, "Blank")
            txt.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>The SHA-256 of text's UTF-8 bytes in lower-case hex, as MySQL's SHA2(text, 256) gives it.</summary>
    Public Function Sha256Hex(ByVal text As String) As String
        Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))).Replace("-", "").ToLower()
        End Using
    End Function

    Public Sub OpenConnection_Mysql()
        If conMysql.State <> ConnectionState.Open Then conMysql.Open()
    End Sub

    Public Sub CloseConnection_Mysql()
        mysqlParameters.Clear()
        conMysql.Close()
    End Sub

    Public Function Return_DataSet_Mysql(ByVal sql As String) As DataSet
        Dim ds As New DataSet
        Dim cmd As New MySqlCommand(sql, conMysql)
        cmd.Parameters.AddRange(mysqlParameters.ToArray())
        mysqlParameters.Clear()
        Call New MySqlDataAdapter(cmd).Fill(ds)
        Return ds
    End Function

    Public Sub Execute_Mysql(ByVal sql As String)
        Dim wasClosed As Boolean = conMysql.State <> ConnectionState.Open
        If wasClosed Then conMysql.Open()
        Try
            Call New MySqlCommand(sql, conMysql).ExecuteNonQuery()
        Finally
            If wasClosed Then conMysql.Close()
        End Try
    End Sub

    ''' <summary>An exact condition on field for the text of txt; "" when the box is blank.</summary>
    Public Function getSQL(ByVal field As String, ByVal txt As TextBox) As String
        If Trim(txt.Text) = "" Then Return ""
        mysqlParameters.Add(New MySqlParameter("@" & field, Trim(txt.Text)))
        Return " and " & field & " = @" & field
    End Function

    ''' <summary>A condition matching the text of txt anywhere in field; "" when the box is blank.</summary>
    Public Function getWildCardSQL(ByVal field As String, ByVal txt As TextBox) As String
        If Trim(txt.Text) = "" Then Return ""
        mysqlParameters.Add(New MySqlParameter("@" & field, "%" & Trim(txt.Text) & "%"))
        Return " and " & field & " like @" & field
    End Function

    Public Sub openConnection_sql(ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String)
        conSql = New SqlConnection(SqlConnectionString(server, database, user, password))
        conSql.Open()
    End Sub

    Public Function Return_DataSet_Sql(ByVal sql As String) As DataSet
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, conSql).Fill(ds)
        Return ds
    End Function

    Public Sub CloseConnection_Sql(ByVal server As String, ByVal database As String)
        If conSql IsNot Nothing Then conSql.Close()
    End Sub

    ''' <summary>Runs a patch on its own connection to database; returns the outcome, or the server's error.</summary>
    Public Function Patch_Execute_sql(ByVal sql As String, ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String) As String
        Try
            Using con As New SqlConnection(SqlConnectionString(server, database, user, password))
                con.Open()
                Call New SqlCommand(sql, con).ExecuteNonQuery()
            End Using
            Return "Patch executed successfully"
        Catch ex As Exception
            Return "Error: " & ex.Message
        End Try
    End Function

    Private Function SqlConnectionString(ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String) As String
        Dim builder As New SqlConnectionStringBuilder
        builder.DataSource = server
        builder.InitialCatalog = database
        builder.UserID = user
        builder.Password = password
        Return builder.ConnectionString
    End Function

    ''' <summary>Centres an MDI child in its parent's client area.</summary>
    Public Sub CenterMe(ByVal frm As Form)
        frm.StartPosition = FormStartPosition.Manual
        frm.Location = New Point(Math.Max(0, (frm.MdiParent.ClientSize.Width - frm.Width) \ 2), Math.Max(0, (frm.MdiParent.ClientSize.Height - frm.Height) \ 2))
    End Sub

    Public Sub AddGridCol(ByVal grd As DataGridView, ByVal name As String, ByVal header As String, ByVal width As Integer, ByVal isReadOnly As Boolean, ByVal sortMode As DataGridViewColumnSortMode, ByVal visible As Boolean, ByVal isCheckBox As Boolean, ByVal alignment As DataGridViewContentAlignment)
        Dim col As DataGridViewColumn
        If isCheckBox Then
            col = New DataGridViewCheckBoxColumn
        Else
            col = New DataGridViewTextBoxColumn
        End If
        col.Name = name
        col.HeaderText = header
        col.Width = width
        col.ReadOnly = isReadOnly
        col.SortMode = sortMode
        col.Visible = visible
        col.DefaultCellStyle.Alignment = alignment
        grd.Columns.Add(col)
    End Sub

    Public Sub Grid_Standered_Setting(ByVal frm As Form, ByVal grd As DataGridView, ByVal style As GridRowStyleColor)
        grd.RowHeadersVisible = False
        grd.AllowUserToAddRows = False
        grd.AllowUserToResizeRows = False
        grd.BackgroundColor = Color.White
        If style = GridRowStyleColor.Panels Then
            grd.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        End If
    End Sub
End Class
