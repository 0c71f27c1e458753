Imports System.Drawing.Printing
Imports System.Reflection

' 报表打印查询 (MY_PRINT) prints a class list through the grid printer (MYP), before and
' after a preview. Printing needs a printer (CUPS with the cups-pdf queue, as .ci/run sets up).
Public Class PrintListTests
    Private ReadOnly conn As String = TestDatabase.Fresh()

    ' Prints as to the printer, on Mono's PostScript page, and keeps that page in a file; its text
    ' is read back with ghostscript's ps2ascii.
    Private Class Recorder
        Inherits StandardPrintController
        Public ReadOnly File As String = IO.Path.Combine(IO.Path.GetTempPath(), "jwgl-打印.ps")

        Public Overrides Sub OnStartPrint(ByVal document As PrintDocument, ByVal e As PrintEventArgs)
            IO.File.Delete(File)
            document.PrinterSettings.PrintToFile = True
            document.PrinterSettings.PrintFileName = File
            MyBase.OnStartPrint(document, e)
            document.PrinterSettings.PrintToFile = False
        End Sub

        Public Function Text() As String
            If Not IO.File.Exists(File) Then Return ""
            Dim ps2ascii As Process = Process.Start(New ProcessStartInfo("ps2ascii", File) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim printed As String = ps2ascii.StandardOutput.ReadToEnd()
            ps2ascii.WaitForExit()
            IO.File.Delete(File)
            Return printed
        End Function
    End Class

    <Fact>
    Public Sub TheClassListReachesThePrinterBeforeAndAfterAPreview()
        For Each sql As String In {"INSERT INTO NEJ (年级)VALUES ('初一')", "INSERT INTO PBJ (班数)VALUES (1)",
                                   "INSERT INTO XSXJ (姓名,班别,类别)VALUES ('张三','初一(1)',0)", "INSERT INTO XSXJ (姓名,班别,类别)VALUES ('李四','初一(1)',0)"}
            INSERTTABLE(sql, conn)
        Next
        Dim document As PrintDocument = GetType(previewgrid).GetField("_PrintDocument1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(MYP)
        Dim before As PrintController = document.PrintController
        Dim recorder As New Recorder
        document.PrintController = recorder
        Dim closer As New Timer With {.Interval = 50}
        Dim ticks As Integer = 0
        AddHandler closer.Tick, Sub()
                                    ' Closed once the preview has drawn its pages (with its own controller).
                                    ticks += 1
                                    If document.PrintController Is recorder AndAlso ticks < 40 Then Exit Sub
                                    For Each preview As PrintPreviewDialog In Application.OpenForms.OfType(Of PrintPreviewDialog)().Where(Function(f) f.Visible).ToList()
                                        preview.Close()
                                    Next
                                End Sub
        Try
            Using f As New MY_PRINT
                f.Show()
                f.Button1.PerformClick()
                f.Button2.PerformClick()
                Dim printed As String = recorder.Text()
                Assert.Contains("张三", printed)
                Assert.Contains("李四", printed)
                closer.Start()
                f.Button16.PerformClick()
                closer.Stop()
                f.Button2.PerformClick()
                Assert.Contains("李四", recorder.Text())
            End Using
        Finally
            closer.Dispose()
            document.PrintController = before
        End Try
    End Sub
End Class
