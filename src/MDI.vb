Public Class MDI

    Private Sub mnuPatchPanel_Click(sender As Object, e As EventArgs) Handles mnuPatchPanel.Click
        ' Mono takes a form into an MDI parent only before its window is made.
        frmPanelPatch.MdiParent = Me
        frmPanelPatch.Show()
        frmPanelPatch.Focus()
    End Sub

    ' frmLogin only hides itself, so the program ends with the main window.
    Private Sub MDI_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
