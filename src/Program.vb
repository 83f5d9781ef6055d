''' <summary>
''' Runs the login form's message loop; the program ends when it returns.
''' </summary>
Module Program
    Sub Main()
        Application.Run(frmLogin)
    End Sub
End Module
