''' <summary>
''' Merges score rows from a source table into a destination table, matching rows by class and name,
''' on a form with two grids. On load, the subject names read from table KM become the destination
''' grid's columns and are also kept in newkimda. Button1 fills the source grid, Button2 replaces
''' the destination grid, Button3 runs gosumdata over both grids' tables, and Button4 exports the
''' destination. gosumdata changes the destination table in place, so DataGridView2.DataSource is
''' the state shared by every button. Load must run before any merge, because newkimda supplies the
''' list of subjects that gosumdata copies.
''' </summary>
Public Class SCRFR1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim datest As New DataTable
        datest = newOPEXCELGODATATAB()
        ' An empty table leaves the grid's current source in place.
        If datest.Rows.Count = 0 Then
            Exit Sub
        End If

        DataGridView1.DataSource = datest
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim datest As New DataTable
        datest = newOPEXCELGODATATAB()
        If datest.Rows.Count = 0 Then
            Exit Sub
        End If
        datest.Dispose()
        DataGridView2.DataSource = Nothing

        DataGridView2.DataSource = repldatanej(datest)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If IsNothing(DataGridView2.DataSource) = True Then
            MsgBox("无数据导出")
            Exit Sub
        End If
        Dim excuxdata As DataTable = DataGridView2.DataSource

        newdatatabgotoexcel2(excuxdata, "新成绩数据", "")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            If IsNothing(DataGridView1.DataSource) = True Then
                MsgBox("请打开需导入源数据文件")

                Exit Sub
            End If

            If IsNothing(DataGridView2.DataSource) = True Then
                MsgBox("请打开目的地数据文件")

                Exit Sub
            End If

            Dim INDB As DataTable = DataGridView1.DataSource
            Dim GODB As DataTable = DataGridView2.DataSource
            ' Both tables must hold rows, so the empty table built by Load is refused here, even
            ' though gosumdata itself could append rows to it.
            If INDB.Rows.Count = 0 Or GODB.Rows.Count = 0 Then
                MsgBox("请打开需导入和导出的数据文件")
                Exit Sub
            End If
            ' gosumdata returns the same table it was given, so the grid's source is cleared first
            ' to make it rebind and show the changed rows.
            DataGridView2.DataSource = Nothing
            DataGridView2.DataSource = gosumdata(INDB, GODB)
            MsgBox("成功汇总")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs after success or failure, so the bar is hidden even when gosumdata throws
        ' partway through.
        ProgressBar1.Visible = False

    End Sub

    Private Sub SCRFR1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        DataGridView2.DataSource = Nothing
        DataGridView1.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Until Load runs this table has no rows, so no subject values would be copied.
    ''' </summary>
    Dim newkimda As New DataTable("newkim")
    Private Sub SCRFR1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bengodt As DataTable
        my_sql = "SELECT * FROM KM "
        bengodt = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim newma As New DataTable
        newma.Columns.Add("姓名", GetType(String))
        newma.Columns.Add("班别", GetType(String))
        For I = 0 To bengodt.Rows.Count - 1
            ' Each trimmed subject name becomes a string column after 姓名 and 班别; for example,
            ' three KM rows give five columns.
            newma.Columns.Add(Trim(bengodt.Rows(I).Item("科目")), GetType(String))
        Next

        DataGridView2.DataSource = newma
        newkimda = bengodt
    End Sub

    Public Function gosumdata(ByVal INDARE As DataTable, ByVal GODARE As DataTable) As DataTable
        Try
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            For I = 0 To INDARE.Rows.Count - 1
                ' The integer property takes the rounded Double, so three source rows give 0, 33
                ' and 67 before the final 100.
                ProgressBar1.Value = 100 / INDARE.Rows.Count * I
                Dim bbie As String = Trim(INDARE.Rows(I).Item("班别"))
                Dim bname As String = Trim(INDARE.Rows(I).Item("姓名"))
                Dim isnewblag As Boolean = False
                If GODARE.Rows.Count > 0 Then

                    ' Rows appended for earlier source rows are scanned too, so a class and name
                    ' repeated in the source updates one row rather than adding two.
                    For II = 0 To GODARE.Rows.Count - 1
                        Dim bbie1 As String = Trim(GODARE.Rows(II).Item("班别"))
                        Dim bname1 As String = Trim(GODARE.Rows(II).Item("姓名"))
                        Dim isnew As Boolean = False
                        ' A match on the trimmed class and name clears isnewblag, and because
                        ' isnew stays False the scan ends at this first matching row.
                        If bbie1 = bbie And bname1 = bname Then
                            isnewblag = False

                            ' Only subjects that are also source columns are touched, and a null
                            ' or blank source cell keeps the destination's current value.
                            For III = 0 To newkimda.Rows.Count - 1
                                Dim colreakm As String = Trim(newkimda.Rows(III).Item("科目"))

                                For IIII = 0 To INDARE.Columns.Count - 1
                                    If colreakm = Trim(INDARE.Columns(IIII).ColumnName) Then
                                        If IsDBNull(INDARE.Rows(I).Item(colreakm)) = False Then

                                            If Trim(INDARE.Rows(I).Item(colreakm)) <> "" Then
                                                GODARE.Rows(II).Item(colreakm) = (INDARE.Rows(I).Item(colreakm))

                                            End If

                                        End If
                                        isnew = False
                                        isnewblag = False
                                        Exit For
                                    End If

                                Next
                            Next
                        Else
                            ' A match exits the loop, so the flag is still True after the loop
                            ' only when no row matched.
                            isnew = True
                            isnewblag = True
                        End If

                        If isnew = False Then
                            Exit For
                        End If

                    Next
                Else
                    isnewblag = True

                End If

                ' The new row gets the class, the name and every non-null subject value, including
                ' blank strings, which the update path skips.
                If isnewblag = True Then ''新增一行数据 
                    Dim icfdr As DataRow
                    icfdr = GODARE.Rows.Add()
                    icfdr.Item("班别") = bbie
                    icfdr.Item("姓名") = bname

                    For III = 0 To newkimda.Rows.Count - 1
                        Dim colreakm As String = Trim(newkimda.Rows(III).Item("科目"))
                        For IIII = 0 To INDARE.Columns.Count - 1
                            If colreakm = Trim(INDARE.Columns(IIII).ColumnName) Then
                                If IsDBNull(INDARE.Rows(I).Item(colreakm)) = False Then
                                    icfdr.Item(colreakm) = (INDARE.Rows(I).Item(colreakm))

                                End If

                                Exit For
                            End If


                        Next
                    Next
                    isnewblag = False
                End If
            Next
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            ' The returned table is the GODARE object itself, changed in place.
            Return GODARE
        Catch ex As Exception
            ' On error, the exception is passed on to the caller, which shows its message.
            Throw

        End Try
        Return GODARE
    End Function

End Class
