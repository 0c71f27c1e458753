Imports System.Text

' The registration dialog, the about box and the own-password change, run through their
' buttons on a fresh database.
Public Class RegistrationTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own database from
    ''' TestDatabase.Fresh. Globals such as getval, schoolname and okBOOL_doupf are not reset this
    ''' way, so each test sets the ones it reads.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()
    ''' <summary>
    ''' SCHTAB holds its values as bytes. Strings go in with GetBytes and come out with GetString
    ''' through this same encoding, so the Chinese school name round-trips.
    ''' </summary>
    Private ReadOnly n As Encoding = Encoding.Default

    ' The trial row as frmLogin seeds it (through SCHTAB_TABL), here after seven starts.
    Private Sub SeedTrialRow()
        ' SCHTAB is read here only for its columns. NewRow then carries the table's schema.
        Dim table As DataTable = READTABLE("SELECT * FROM SCHTAB ", conn)
        Dim row As DataRow = table.NewRow
        row("SCHNAME") = n.GetBytes("XX市XX学校") : row("SCHID") = n.GetBytes("535934")
        row("SCHAD") = n.GetBytes("0") : row("SCHCOUN") = n.GetBytes("7")
        table.Rows.Add(row)
        ' True is the flag used for a new row, as XSXJ_TABL takes True to add and False to edit in
        ' ServerTests.
        Assert.True(SCHTAB_TABL(table, conn, True))
        ' The globals get the same code and name the row holds, so the dialog agrees with the row
        ' whichever of the two it reads.
        getval = 535934 : schoolname = "XX市XX学校"
    End Sub

    <Fact>
    Public Sub RegisteringStoresTheTypedSchoolNameAndCode()
        SeedTrialRow()
        Using form As New newDialog
            form.Show()
            ' The dialog opens with the seeded code and name already filled in.
            Assert.Equal("535934", form.TextBox1.Text)
            Assert.Equal("XX市XX学校", form.TextBox2.Text)
            ' The text typed into TextBox3 ends up in SCHAD, as the assertions below check.
            form.TextBox2.Text = "示范中学" : form.TextBox3.Text = "12345"
            ' The click runs inside Dialogs.Answering, like every click in these tests that may
            ' raise a message box.
            Dialogs.Answering(Sub() form.OK_Button.PerformClick())
        End Using
        Dim row As DataRow = READTABLE("SELECT * FROM SCHTAB ", conn).Rows(0)
        Assert.Equal("示范中学", n.GetString(row("SCHNAME")))
        Assert.Equal("12345", n.GetString(row("SCHAD")))
        Assert.Equal("535934", n.GetString(row("SCHID")))
        ' SCHID and the start count SCHCOUN keep their seeded values. Registering rewrites only
        ' SCHNAME and SCHAD.
        Assert.Equal("7", n.GetString(row("SCHCOUN")))
        ' Saving updates the global schoolname as well as the row.
        Assert.Equal("示范中学", schoolname)
    End Sub

    <Fact>
    Public Sub DialogTellsRegisteredRefusedOrTrial()
        SeedTrialRow()
        ' Each call sets both flags and then builds a new dialog, so Label4 reflects only the
        ' flags set just before it.
        Dim state = Function(ok As Boolean, refused As Boolean) As String
                        okBOOL_doupf = ok : BOOL_doupf = refused
                        Using form As New newDialog
                            form.Show()
                            Return form.Label4.Text
                        End Using
                    End Function
        Assert.Equal("本系统已注册", state(True, False))
        ' The refused flag without ok gives the wrong-code text. Both flags false gives the
        ' unregistered text on the next line.
        Assert.Contains("注册码不正确", state(False, True))
        Assert.Contains("未注册", state(False, False))
    End Sub

    <Fact>
    Public Sub AboutShowsVersionSchoolAndState()
        ' frmAbout reads schoolname and okBOOL_doupf when it is shown, so both are set first.
        schoolname = "示范中学" : okBOOL_doupf = False
        Using form As New frmAbout
            form.Show()
            Assert.Equal("V2024版", form.Label2.Text)
            Assert.Contains("示范中学", form.Label3.Text)
            Assert.Contains("未注册", form.Label4.Text)
            form.OKButton.PerformClick()
            ' OK hides the box. Disposal is left to the Using block.
            Assert.False(form.Visible)
        End Using
    End Sub

    ' Logs in as the seeded admin (password admin), types into MY_USE1 and saves; gives admin's
    ' password afterwards.
    Private Function ChangePassword(ByVal oldPass As String, ByVal newPass As String, ByVal repeat As String) As String
        ' MY_USE1 works on the user whose ID is MYLOCAUSEMID. The next test shows this by leaving
        ' 李四, who has the same password, unchanged.
        MYLOCAUSEMID = READTABLE("SELECT * FROM USEM WHERE NAME='admin'", conn).Rows(0)("ID")
        MYLOCAUSEMNAME = "admin"
        Using form As New MY_USE1
            form.Show()
            form.Text1.Text = oldPass : form.Text2.Text = newPass : form.Text3.Text = repeat
            Dialogs.Answering(Sub() form.MY_SAVE.PerformClick())
        End Using
        ' PASSE is read again after the form is gone, so the result is what was saved.
        Return READTABLE("SELECT * FROM USEM WHERE NAME='admin'", conn).Rows(0)("PASSE")
    End Function

    <Fact>
    Public Sub PasswordChangesForTheLoggedInUserOnly()
        ' This second user also has the password admin, so only the user ID can separate the two
        ' rows.
        Assert.True(INSERTTABLE("INSERT INTO USEM (NAME,PASSE,USECHECK) VALUES ('李四','admin',0)", conn))
        Assert.Equal("new1", ChangePassword("admin", "new1", "new1"))
        Assert.Equal("admin", READTABLE("SELECT * FROM USEM WHERE NAME='李四'", conn).Rows(0)("PASSE"))
    End Sub

    <Fact>
    Public Sub PasswordStaysWithAWrongOldPasswordOrADifferingRepeat()
        ' A failed save leaves admin's password as admin, so the second call below again starts
        ' from admin.
        Assert.Equal("admin", ChangePassword("wrong", "new1", "new1"))
        ' Dialogs.Shown is checked right after the failed save.
        Assert.Contains("旧密码不正确", Dialogs.Shown)
        Assert.Equal("admin", ChangePassword("admin", "new1", "new2"))
        Assert.Contains("两次输入的新密码不一致", Dialogs.Shown)
    End Sub
End Class
