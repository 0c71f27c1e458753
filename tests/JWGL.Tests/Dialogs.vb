Imports System.Collections.Generic
Imports System.Reflection

' Answers the message boxes that the program's code opens (under Mono MsgBox is a modal form) and
' keeps their texts, so a test can run a job through its own buttons.
Public Module Dialogs
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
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

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each form As Form In Application.OpenForms
            If form.GetType().Name = "MessageBoxForm" AndAlso form.Visible Then
                Shown.Add(CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)))
                form.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
                Exit For
            End If
        Next
    End Sub
End Module
