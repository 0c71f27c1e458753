''' <summary>
''' Lets the user view and maintain one 班数 value in table PBJ. LOADTYPE reads the table, shows the
''' first row, keeps its ID and enables Add for an empty table or Edit otherwise. Add or Edit sets
''' MY_addiw and unlocks the box. Save checks for an integer, then runs an INSERT, or an UPDATE on
''' the kept ID, through INSERTTABLE and reloads.
''' </summary>
Friend Class MY_PBJNEW
	Inherits System.Windows.Forms.Form
	Private PBJCOUNID As Integer
	Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		LOADTYPE()
	End Sub
	
	Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
		Text2.Enabled = True
		MY_addiw = True
		MY_SAVE.Enabled = True
		MY_EDIT.Enabled = False
		MY_ADD.Enabled = False
		MY_CLEA.Enabled = True
		Text2.Text = ""
	End Sub
	Sub LOADTYPE()
		my_sql = "SELECT * FROM PBJ "
		adonej = READTABLE(my_sql, SQLDATACONNSTRING)
		' With no rows only Add is offered; otherwise Edit, and PBJCOUNID keeps the first row's ID
		' for the UPDATE in Save.
		If adonej.Rows.Count = 0 Then
			MY_EDIT.Enabled = False
			MY_ADD.Enabled = True
			Text2.Text = ""
		Else
			Text2.Text = adonej.Rows(0).Item("班数")
			PBJCOUNID = adonej.Rows(0).Item("ID")
			MY_ADD.Enabled = False
			MY_EDIT.Enabled = True
		End If
	End Sub
	
	Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
		MY_EDIT.Enabled = False
		MY_CLEA.Enabled = False
		MY_ADD.Enabled = True
		Text2.Enabled = False
		MY_SAVE.Enabled = False
		' Reloading puts the stored value back over unsaved text and resets Add/Edit to match the
		' table.
		LOADTYPE()
	End Sub
	
	Private Sub MY_EDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_EDIT.Click
		Text2.Enabled = True
		MY_addiw = False
		MY_SAVE.Enabled = True
		MY_ADD.Enabled = False
		MY_EDIT.Enabled = False
		MY_CLEA.Enabled = True
	End Sub
	
	Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
		Dim xiaoshu As Integer
		' Each early exit below unlocks the box again and leaves Save enabled, so the user can
		' correct the value.
		Text2.Enabled = False
		If Trim(Text2.Text) = "" Then
			MsgBox("没有输入班数")
			Text2.Enabled = True
			Exit Sub
		Else
			Try
				' Implicit conversion: "abc" throws InvalidCastException, "99999999999"
				' OverflowException, and "2.5" is rounded to 2, not rejected.
				xiaoshu = Trim(Text2.Text)
			Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
				MsgBox("班数必须是整数")
				Text2.Enabled = True
				Exit Sub
			End Try
			If MY_addiw Then
				my_sql = "INSERT INTO PBJ (班数)VALUES (" & xiaoshu & ")"
				If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
					MsgBox("新增 班数 成功", MsgBoxStyle.OkOnly, "成功存库")
					LOADTYPE()
				Else
					MsgBox("新增 班数 不成功", MsgBoxStyle.OkOnly, "错误")
				End If
			Else
				my_sql = "UPDATE PBJ SET 班数=" & xiaoshu & "   WHERE ID=" & PBJCOUNID
				If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
					MsgBox("编辑 班数 成功", MsgBoxStyle.OkOnly, "成功存库")
					LOADTYPE()
				Else
					MsgBox("编辑 班数 不成功", MsgBoxStyle.OkOnly, "错误")
				End If
			End If
		End If
		' Reached after either database result, so after a failed save only Cancel is left.
		MY_SAVE.Enabled = False
	End Sub

    ''' <summary>
    ''' True if any character is "$"; the loop always scans to the end, and an empty string gives
    ''' False.
    ''' </summary>
    Function checkstr(ByVal tystr As String) As Boolean

        Dim mystr As String
        checkstr = False
        For ii = 0 To tystr.Length - 1
            mystr = ""
            mystr = Mid(tystr, ii + 1, 1)
            If mystr = "$" Then
                checkstr = True
            End If
        Next ii

    End Function
End Class
