Partial Class MY_JSYWKHQZ
    ''' <summary>
    ''' The 31 weight boxes in QUZH's index order (MY_JSYWKH_Load reads them by name in this order).
    ''' </summary>
    Private Function QZTEXT() As TextBox()
        Return {D1, D2, D3, N1, N2, N3, N4, N5, N6, N7, N8, Q1, Q2, Q3, Q4, Q5, Q6, C1, C2, C3, C4, F1, F2, F3, F4, X1, X2, J1, J2, J3, J4}
    End Function

    ''' <summary>
    ''' Shows the saved weights; with no file the boxes keep their designer values, which are then
    ''' the weights MY_JSYWKH uses.
    ''' </summary>
    Private Sub MY_JSYWKHQZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim QUZHDATA As String = Application.StartupPath + "\JWGLQUZH.998"
        If IO.File.Exists(QUZHDATA) = True Then
            Dim QZLINES() As String = IO.File.ReadAllLines(QUZHDATA)
            For i As Integer = 0 To 30
                QZTEXT()(i).Text = QZLINES(i)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the 31 weights one a line, the file MY_JSYWKH_Load reads, and puts them into QUZH.
    ''' </summary>
    Private Sub MY_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MY_SAVE.Click
        Dim QUZHDATA As String = Application.StartupPath + "\JWGLQUZH.998"
        Dim QZVALUES(30) As String
        For i As Integer = 0 To 30
            QZVALUES(i) = Trim(QZTEXT()(i).Text)
        Next
        Try
            IO.File.WriteAllLines(QUZHDATA, QZVALUES)
            QUZH = QZVALUES
            MsgBox("权重参数成功保存", MsgBoxStyle.OkOnly, "成功")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
