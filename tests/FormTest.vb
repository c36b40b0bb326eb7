''' <summary>
''' Shows the program's default Form1 for a test, answers the modal dialogs that its code opens and
''' closes every form afterwards. Folder is a new empty folder for the test's files.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Protected ReadOnly Form As Form1 = My.MyProject.Forms.Form1
    Protected ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>The captions of the dialogs answered so far, in order.</summary>
    Protected ReadOnly Captions As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private WithEvents Timer As New Timer With {.Interval = 200}

    Protected Sub New()
        Form.Show()
        Timer.Start()
    End Sub

    ''' <summary>
    ''' Queues the answers to the next dialogs: a button's text clicks that button, any other text
    ''' is typed into the dialog's text field before its accept button is clicked. A dialog with no
    ''' answer left is cancelled, and its caption still shows in Captions.
    ''' </summary>
    Protected Sub Answer(ParamArray replies As String())
        For Each reply In replies
            Answers.Enqueue(reply)
        Next
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Return
        Captions.Add(dialog.Text)
        If Answers.Count = 0 Then
            dialog.DialogResult = DialogResult.Cancel
            Return
        End If
        Dim reply = Answers.Dequeue()
        Dim button = dialog.Controls.OfType(Of Button).FirstOrDefault(Function(b) reply <> "" AndAlso b.Text = reply)
        If button Is Nothing Then
            dialog.Controls.OfType(Of Control).First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = reply
            button = dialog.AcceptButton
        End If
        button.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
        For Each shown In Application.OpenForms.Cast(Of Form).ToArray()
            shown.Close()
            shown.Dispose()
        Next
        Directory.Delete(Folder, True)
    End Sub
End Class
