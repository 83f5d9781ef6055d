''' <summary>
''' Shows a result window that closes itself when OK is clicked.
''' </summary>
Public Class frmResult

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
