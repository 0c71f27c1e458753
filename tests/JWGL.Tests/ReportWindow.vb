Imports Microsoft.Reporting.WinForms

' The report window a print button opens (MY_REPORT), for the print tests.
Public Module ReportWindow
    ' Clicks the form's print button and closes the report window it opens (ShowDialog is modal);
    ' gives that window's viewer, or Nothing when none opened.
    Public Function Print(ByVal form As Form, ByVal button As Button) As ReportViewer
        Dim viewer As ReportViewer = Nothing
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each shown As MY_REPORT In Application.OpenForms.OfType(Of MY_REPORT)().Where(Function(f) f.Visible).ToList()
                                        viewer = shown.ReportViewer2
                                        shown.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            Dialogs.Answering(Sub() button.PerformClick())
        Finally
            closer.Dispose()
            form.Dispose()
        End Try
        Return viewer
    End Function

    ' The viewer's parameter line and the values of one field in its rows.
    Public Function Got(ByVal viewer As ReportViewer, ByVal field As String) As String
        Dim rows As DataTable = viewer.Controls.OfType(Of DataGridView)().Single().DataSource
        Return viewer.Controls.OfType(Of Label)().Single().Text & " | " & String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) r(field)))
    End Function
End Module
