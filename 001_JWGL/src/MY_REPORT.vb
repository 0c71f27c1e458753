' Shows one of several embedded RDLC reports in ReportViewer2, chosen by the shared
' MY_PRINT_ROPOTR_NAME value. On load the form picks the report resource, fills a single
' SCHOOLNAME parameter from shared values (schoolname, xydstr, xqstr, QUZH), binds PRINTDATATAB as
' DataSet1 and renders in print layout. The selector is cleared after each load, so callers must
' set it again before every opening. Resize applies the same sizing rule as load.
Imports Microsoft.Reporting.WinForms

Public Class MY_REPORT

    Private Sub MY_REPORT_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub MY_REPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Same 5-pixel sizing as the Resize handler, applied once at load.
        ReportViewer2.Width = Me.ClientSize.Width - ReportViewer2.Left - 5
        ReportViewer2.Height = Me.ClientSize.Height - ReportViewer2.Top - 5
        Me.ReportViewer2.LocalReport.DataSources.Clear()
        Me.ReportViewer2.RefreshReport()
        ' The name "DataSet1" has to match the dataset name used inside the chosen RDLC, or the
        ' report gets no rows.
        Dim datatable As New Microsoft.Reporting.WinForms.ReportDataSource
        datatable.Name = "DataSet1"
        datatable.Value = PRINTDATATAB
        ' The parameter is built for every report, but only the course and teacher cases give it
        ' values; the first four reports get it with none.
        Dim rptparam As New ReportParameter
        rptparam.Name = "SCHOOLNAME"
        Select Case MY_PRINT_ROPOTR_NAME
            Case "学生校卡报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.学生卡.rdlc"
            Case "学生基本信息报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.学生基本信息.rdlc"
            Case "教师基本信息报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.教师信息.rdlc"
            Case "毕业学生基本信息报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.毕业生信息.rdlc"
            Case "班级课程报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.班级课程表.rdlc"
                ' Add appends a placeholder, and the next line overwrites index 0, so the literal
                ' "SCHOOLNAME" is never kept as a value.
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(0) = schoolname & xydstr & xqstr
            Case "教师课程报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.教师课程表.rdlc"
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(0) = xydstr & xqstr & " "
            Case "全校课程报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.全校课总表.rdlc"
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(0) = schoolname & xydstr & xqstr & " 课程总表"
            Case "教师业务档案表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.教师业务表.rdlc"
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(0) = schoolname
            Case "教师量化考核信息报表"
                ReportViewer2.LocalReport.ReportEmbeddedResource = "JWGL.教师业务量化表.rdlc"
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(0) = schoolname
                Dim i As Integer
                ' Copies QUZH(0) to QUZH(30) into indexes 1 to 31, shifted by one because index 0
                ' holds schoolname; for example, i = 0 fills index 1.
                For i = 0 To 30
                    rptparam.Values.Add("SCHOOLNAME")
                    rptparam.Values(i + 1) = QUZH(i)
                Next
                rptparam.Values.Add("SCHOOLNAME")
                ' Indexes 32 to 35 hold group totals of QUZH 0-2, 3-10, 11-16 and 17-20. Val turns
                ' non-numeric text into 0, so "2", "3", "x" sums to 5.
                rptparam.Values(32) = Val(QUZH(0)) + Val(QUZH(1)) + Val(QUZH(2))
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(33) = Val(QUZH(3)) + Val(QUZH(4)) + Val(QUZH(5)) + Val(QUZH(6)) + Val(QUZH(7)) + Val(QUZH(8)) + Val(QUZH(9)) + Val(QUZH(10))
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(34) = Val(QUZH(11)) + Val(QUZH(12)) + Val(QUZH(13)) + Val(QUZH(14)) + Val(QUZH(15)) + Val(QUZH(16))
                rptparam.Values.Add("SCHOOLNAME")
                rptparam.Values(35) = Val(QUZH(17)) + Val(QUZH(18)) + Val(QUZH(19)) + Val(QUZH(20))
        End Select
        ' After this is cleared, a later load with no new name matches no Case and leaves the
        ' report resource as it was.
        MY_PRINT_ROPOTR_NAME = ""
        ' This runs after the Select so the values go to the report definition chosen above.
        ReportViewer2.LocalReport.SetParameters(rptparam)
        Me.ReportViewer2.LocalReport.DataSources.Clear()
        ' The data source is cleared again before binding, so only DataSet1 is attached when the
        ' report renders.
        Me.ReportViewer2.LocalReport.DataSources.Add(datatable)
        Me.ReportViewer2.RefreshReport()
        ReportViewer2.ShowPrintButton = True
        ReportViewer2.ShowContextMenu = True
        ReportViewer2.ShowDocumentMapButton = True
        ReportViewer2.ShowExportButton = True
        ReportViewer2.ShowFindControls = True
        ReportViewer2.ShowPageNavigationControls = True
        ReportViewer2.ShowParameterPrompts = True
        ReportViewer2.ShowPromptAreaButton = True
        ReportViewer2.ShowRefreshButton = True
        ReportViewer2.ShowStopButton = True
        ReportViewer2.ShowToolBar = True
        ReportViewer2.ShowStopButton = True
        ReportViewer2.ShowZoomControl = True
        ' Print layout shows the report as the pages would print.
        ReportViewer2.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer2.ShowProgress = True

        ReportViewer2.Show()
    End Sub

    Private Sub MY_REPORT_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the viewer 5 pixels inside the form's client area on the right and bottom.
        ReportViewer2.Width = Me.ClientSize.Width - ReportViewer2.Left - 5
        ReportViewer2.Height = Me.ClientSize.Height - ReportViewer2.Top - 5
    End Sub
End Class
