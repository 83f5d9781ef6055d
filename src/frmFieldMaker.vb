''' <summary>
''' Both buttons end the dialog through DialogResult, as frmServerSelection does, so the public fields
''' stay readable on this instance. Each field holds its part of the statement as it stands, or ""
''' where nothing was given.
''' </summary>
Public Class frmFieldMaker
    Public propTable As String
    Public propColumn As String
    Public propDataType As String
    Public propFieldSize As String
    Public propNotNull As String
    Public propDefaultValue As String

    Private Sub cmdSubmit_Click(sender As Object, e As EventArgs) Handles cmdSubmit.Click
        If cboDataType.Text = "" Then
            MsgBox("Please select valid data type.", vbCritical, "Data type")
            cboDataType.Focus()
        Else
            propTable = Trim(txtTable.Text)
            propColumn = Trim(txtColumn.Text)
            propDataType = cboDataType.Text
            propFieldSize = IIf(Trim(txtFieldSize.Text) = "", "", "(" & Trim(txtFieldSize.Text) & ")")
            propNotNull = IIf(chkNotNull.Checked, "not null", "")
            propDefaultValue = IIf(Trim(txtDefaultValue.Text) = "", "", "default " & Trim(txtDefaultValue.Text))
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        propTable = ""
        propColumn = ""
        propDataType = ""
        propFieldSize = ""
        propNotNull = ""
        propDefaultValue = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
