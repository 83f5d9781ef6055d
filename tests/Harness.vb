Imports System.Reflection
Imports MySql.Data.MySqlClient

''' <summary>
''' Runs every public Sub of the test modules in order on this one UI thread, answers the modal
''' dialogs that the forms open, and prints "N passed, N failed".
''' </summary>
Public Module Harness
    Friend ReadOnly Property Forms As online.My.MyProject.MyForms
        Get
            Return online.My.MyProject.Forms
        End Get
    End Property

    <STAThread>
    Function Main(args As String()) As Integer
        Dim passed, failed As Integer
        For Each t In {GetType(LoginTests), GetType(PatchTests), GetType(ServerTests)}
            For Each m In t.GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly).OrderBy(Function(x) x.MetadataToken)
                If args.Length > 0 AndAlso Not m.Name.Contains(args(0)) Then Continue For
                Try
                    m.Invoke(Nothing, Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & m.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & m.Name & ": " & ex.InnerException.ToString())
                End Try
            Next
        Next
        LoginTests.CleanUp()
        PatchTests.CleanUp()
        ServerTests.CleanUp()
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Sub Check(condition As Boolean, what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    Sub Same(expected As Object, actual As Object, what As String)
        If Not Equals(expected, actual) Then Throw New Exception(what & ": expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
    End Sub

    ''' <summary>Runs action while each modal dialog that opens is handed to the next handler, in order; others fail.</summary>
    Sub WithDialogs(action As Action, ParamArray handlers As Action(Of Form)())
        Dim queue As New Queue(Of Action(Of Form))(handlers)
        Dim handled As New HashSet(Of Form)
        Dim unexpected As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f))
                                   ' Under a window manager, a dialog takes its clicks once it is the active window.
                                   If dialog Is Nothing OrElse (Form.ActiveForm IsNot Nothing AndAlso Form.ActiveForm IsNot dialog) Then Return
                                   handled.Add(dialog)
                                   If queue.Count > 0 Then queue.Dequeue()(dialog) Else unexpected.Add(dialog.Text & " " & MessageText(dialog)) : dialog.Close()
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Check(queue.Count = 0, queue.Count & " expected dialog(s) did not open")
        Check(unexpected.Count = 0, "unexpected dialog(s): " & String.Join(", ", unexpected))
    End Sub

    ''' <summary>Answers a message box with its first button, adding its text to messages.</summary>
    Function Ok(messages As List(Of String)) As Action(Of Form)
        Return Sub(box)
                   messages.Add(MessageText(box))
                   box.Controls.OfType(Of Button).First().PerformClick()
               End Sub
    End Function

    ''' <summary>The text of a Mono message box; Nothing for other forms.</summary>
    Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box))
    End Function

    ''' <summary>Answers an InputBox with text.</summary>
    Function Reply(text As String) As Action(Of Form)
        Return Sub(box)
                   box.Controls.OfType(Of TextBox).First().Text = text
                   box.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>The password that opens the patch editor, whose SHA-256 src/App.config holds.</summary>
    Public Const PatchPassword As String = "patches"

    Sub Press(target As Control, key As Keys)
        Invoke(target, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Sub Invoke(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Function Mysql(sql As String, ParamArray values As Object()) As DataTable
        Using con As New MySqlConnection(Configuration.ConfigurationManager.ConnectionStrings("Mysql").ConnectionString)
            Dim cmd As New MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@" & i, values(i))
            Next
            Dim table As New DataTable
            Call New MySqlDataAdapter(cmd).Fill(table)
            Return table
        End Using
    End Function
End Module
