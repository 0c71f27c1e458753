Imports System.Reflection

' Answers the message boxes and file dialogs that the program's code opens (under Mono they are modal
' forms) and keeps the messages' texts, so a test can run a job through its own buttons.
Public Module Dialogs
    Public ReadOnly Shown As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private chosen As String
    Private WithEvents ticker As Timer

    ' Runs body; each message box it opens is answered with the next of answers, then with OK.
    Public Sub Answering(ByVal body As Action, ByVal ParamArray answerList() As DialogResult)
        Shown.Clear()
        answers.Clear()
        For Each a As DialogResult In answerList
            answers.Enqueue(a)
        Next
        ticker = New Timer With {.Interval = 50}
        ticker.Start()
        Try
            body()
        Finally
            ticker.Stop()
            ticker.Dispose()
        End Try
    End Sub

    ' As Answering; the Open/Save file dialog that body opens is given file through the dialog's own
    ' file name box and Open/Save button.
    Public Sub Choosing(ByVal file As String, ByVal body As Action, ByVal ParamArray answerList() As DialogResult)
        ' Mono's file dialog reopens the last folder it kept in ~/.mono/mwf_config and hangs on
        ' its own question when that folder is gone: it starts afresh.
        IO.File.Delete(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono", "mwf_config"))
        chosen = file
        Try
            Answering(body, answerList)
        Finally
            chosen = Nothing
        End Try
    End Sub

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim open As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        Dim fileDialog As Form = open.FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
        Dim box As Form = open.FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        If box IsNot Nothing AndAlso fileDialog IsNot Nothing Then
            ' The file dialog's own question (a missing folder, overwrite the file): its first button.
            CType(box.GetType().GetField("buttons", flags).GetValue(box), Button())(0).PerformClick()
        ElseIf box IsNot Nothing Then
            Shown.Add(CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box)))
            box.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
        ElseIf fileDialog IsNot Nothing AndAlso chosen IsNot Nothing Then
            ' Mono's file dialog rewrites ~/.recently-used in place without truncating it, so the
            ' file is unreadable once it shrinks and the next choice throws.
            IO.File.Delete(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used"))
            Dim dialog As Object = fileDialog.GetType().GetField("owner", flags).GetValue(fileDialog)
            CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = chosen
            ' Clicked after this tick, so that a question it asks is answered by the next one.
            fileDialog.BeginInvoke(New MethodInvoker(AddressOf CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick))
        End If
    End Sub
End Module
