Option Strict Off

Public Class frmListofValues
    Public cls As New Connection

    ''' <summary>
    ''' Holds the chosen row's display text for the caller to read after the form closes; Escape
    ''' clears it to "" and the ID to 0, and the ID also stays 0 when the list has no value column.
    ''' </summary>
    Public ListOfValueItem As String
    Public ListOfValueItemID As Long
    ''' <summary>
    ''' Enter confirms the selection only while this is True.
    ''' </summary>
    Private shouldmove As Boolean = True

    Private Sub frmListofValues_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSearch.Focus()
        ' Puts the caret after any existing text so that typing appends to the search.
        txtSearch.SelectionStart = txtSearch.TextLength + 1
    End Sub


    Private Sub frmListofValues_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Any failure in the Enter branch is shown in a message box and the form stays open.
        ' Examples are Enter with nothing selected, where SelectedIndex is -1, or a value column
        ' that CLng cannot convert.
        On Error GoTo Err_Clear
        If e.KeyCode = Keys.Escape Then
            ListOfValueItem = ""
            ListOfValueItemID = 0
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter And shouldmove Then
            Dim drv As DataRowView
            Dim dr As DataRow
            Dim displayText, valueText As String
            drv = Me.lstItems.Items(Me.lstItems.SelectedIndex)
            dr = drv.Row
            displayText = dr(Me.lstItems.DisplayMember).ToString()

            valueText = ""
            If Me.lstItems.ValueMember <> "" Then
                valueText = dr(Me.lstItems.ValueMember).ToString()
            End If

            ListOfValueItem = ""
            ListOfValueItemID = 0
            ListOfValueItem = displayText

            If Me.lstItems.ValueMember <> "" Then
                ListOfValueItemID = CLng(valueText)
            End If
            Me.Close()
        End If
        Exit Sub
Err_Clear:
        MsgBox(Err.Description, vbCritical, Err.Number)
    End Sub

    ''' <summary>
    ''' Builds the query from its parts unless vsql is given, in which case vsql runs verbatim.
    ''' Example: TableName "Items", ItemData "ID", ItemName "Name", WHERE "where Active=1", ORDERBY
    ''' "Name" gives "SELECT  Name ,ID FROM Items where Active=1 order by Name". WHERE must carry
    ''' its own keyword.
    ''' </summary>
    Public Sub AddListOfValuesForm(ByVal TableName As String, ByVal ItemData As String, ByVal ItemName As String, ByVal WHERE As String, ByVal ORDERBY As String, Optional ByVal vDistinctRecord As Boolean = False, Optional ByVal vMultiPleField As Boolean = False, Optional vsql As String = "")
        Dim ssql As String
        If vsql = "" Then
            ssql = "SELECT " & IIf(vDistinctRecord = True, " DISTINCT ", " ") & ItemName
            If vMultiPleField Then
                ' The alias lets ItemName be an expression over several columns while the list
                ' still displays a column named ItemName.
                ssql = ssql + " AS ItemName"
            End If

            If ItemData <> "" Then
                ssql = ssql & " ," & ItemData
            End If


            ssql = ssql & " FROM " & TableName & " " & WHERE


            If ORDERBY <> "" Then
                ssql = ssql & " order by " & ORDERBY
            End If
        Else
            ssql = vsql
        End If

        ' Opens the connection against "Elririo" with credentials from the application settings.
        ' The single-argument overload uses "Master" instead.
        Me.cls.openConnection_sql(cls.SERVER_NAME, "Elririo", ConfigurationManager.AppSettings("SqlUser"), ConfigurationManager.AppSettings("SqlPassword"))
        Dim vDs As DataSet
        vDs = cls.Return_DataSet_Sql(ssql)

        Me.lstItems.DataSource = vDs.Tables(0)

        ' These members are set even when vsql is used, so ItemData and ItemName must name columns
        ' that vsql returns.
        If ItemData <> "" Then
            Me.lstItems.ValueMember = ItemData
        End If

        If vMultiPleField Then
            Me.lstItems.DisplayMember = "ItemName"
        ElseIf vMultiPleField = False Then
            Me.lstItems.DisplayMember = ItemName
        End If

        Me.lstItems.Refresh()
        If (Me.lstItems.Items.Count > 0) Then
            ' Nothing is selected until the user types a match, presses an arrow key or clicks.
            Me.lstItems.SelectedIndex = -1
        End If
        vDs = Nothing
    End Sub

    ''' <summary>
    ''' Runs vsql as given and leaves DisplayMember and ValueMember as they were before the call.
    ''' </summary>
    Public Sub AddListOfValuesForm(ByVal vsql As String)
        Dim vDs As DataSet
        Me.cls.openConnection_sql(cls.SERVER_NAME, "Master", ConfigurationManager.AppSettings("SqlUser"), ConfigurationManager.AppSettings("SqlPassword"))

        vDs = cls.Return_DataSet_Sql(vsql)

        Me.lstItems.DataSource = vDs.Tables(0)
        Me.lstItems.Refresh()
        If (Me.lstItems.Items.Count > 0) Then
            Me.lstItems.SelectedIndex = -1
        End If
        vDs = Nothing
    End Sub

    ''' <summary>
    ''' The arrow keys move the list selection while focus stays in the search box. Down from -1
    ''' selects row 0, and Up stops at row 0.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            If Me.lstItems.SelectedIndex < (Me.lstItems.Items.Count - 1) Then
                Me.lstItems.SelectedIndex = Me.lstItems.SelectedIndex + 1
                ' Scrolls the list so the selected row is the top visible row.
                Me.lstItems.TopIndex = Me.lstItems.SelectedIndex
            End If
            Me.txtSearch.SelectionStart = Me.txtSearch.TextLength
        ElseIf e.KeyCode = Keys.Up Then
            If Me.lstItems.SelectedIndex > 0 Then
                Me.lstItems.SelectedIndex = Me.lstItems.SelectedIndex - 1
                Me.lstItems.TopIndex = Me.lstItems.SelectedIndex
            End If
            Me.txtSearch.SelectionStart = Me.txtSearch.TextLength + 1
        End If
    End Sub

    ''' <summary>
    ''' Selects the first row whose display text starts with the search text, ignoring case, and
    ''' stores its text and ID. Example: with rows "Apple" and "Banana", typing "b" fails on
    ''' "Apple", matches "Banana" and selects index 1.
    ''' </summary>
    Public Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If Trim(txtSearch.Text) = "" Then
            Exit Sub
        End If

        Dim i As Integer
        Dim matched As Integer
        ' Starts at 1, so if every row is shorter than the search text the text is kept. Otherwise
        ' it ends at 0 whenever no row matched.
        matched = 1
        With Me.lstItems

            For i = 0 To (.Items.Count - 1)
                Dim drv As DataRowView
                Dim dr As DataRow
                Dim valueText As String = ""
                drv = DirectCast(.Items(i), DataRowView)
                dr = drv.Row
                Dim displayText As String
                displayText = dr(.DisplayMember).ToString()

                If Me.lstItems.ValueMember <> "" Then
                    valueText = dr(.ValueMember).ToString()
                End If
                ' Rows shorter than the search text are skipped without changing matched.
                If Not displayText.Length < txtSearch.TextLength Then
                    If UCase(displayText.Substring(0, Me.txtSearch.TextLength)) = UCase(Me.txtSearch.Text) Then
                        ListOfValueItem = ""
                        ListOfValueItemID = 0

                        .DrawMode = DrawMode.Normal
                        .SelectedIndex = i
                        .TopIndex = i

                        ListOfValueItem = displayText
                        If Me.lstItems.ValueMember <> "" Then
                            ListOfValueItemID = CLng(valueText)
                        End If
                        matched = 1
                        Exit For
                    Else : matched = 0 : End If
                End If
            Next
        End With

        If Me.txtSearch.TextLength > 0 And matched = 0 Then
            ' Example: "bz" matches nothing, so it is cut back to "b". This change raises
            ' TextChanged again, and the search re-runs on the shorter text.
            Me.txtSearch.Text = Me.txtSearch.Text.Substring(0, Me.txtSearch.TextLength - 1)
        End If

        Me.txtSearch.SelectionStart = Me.txtSearch.TextLength

    End Sub

    ''' <summary>
    ''' Returns the same result as Enter, but ignores a double-click when no row is selected.
    ''' </summary>
    Private Sub lstItems_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstItems.MouseDoubleClick
        If Me.lstItems.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim drv As DataRowView
        Dim dr As DataRow
        Dim displayText, valueText As String
        drv = Me.lstItems.Items(Me.lstItems.SelectedIndex)
        dr = drv.Row
        displayText = dr(Me.lstItems.DisplayMember).ToString()

        valueText = ""
        If Me.lstItems.ValueMember <> "" Then
            valueText = dr(Me.lstItems.ValueMember).ToString()
        End If

        ListOfValueItem = ""
        ListOfValueItemID = 0
        ListOfValueItem = displayText

        If Me.lstItems.ValueMember <> "" Then
            ListOfValueItemID = CLng(valueText)
        End If
        Me.Close()
    End Sub

End Class
