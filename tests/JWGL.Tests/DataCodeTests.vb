' The program's own data code in Module1 against a fresh database.
Public Class DataCodeTests
    ''' <summary>
    ''' Each instance works on its own fresh database.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()

    <Fact>
    Public Sub ReadTableOfAnEmptyTableGivesTypedColumns()
        ' ID=0 matches no row, but READTABLE still returns the columns. Their types follow the
        ' table: text as String, binary as Byte(), int as Integer, bit as Boolean.
        Dim table As DataTable = READTABLE("SELECT * FROM XSXJ WHERE ID=0", conn)
        Assert.Equal(0, table.Rows.Count)
        Assert.Equal(GetType(String), table.Columns("姓名").DataType)
        Assert.Equal(GetType(Byte()), table.Columns("相片").DataType)
        Assert.Equal(GetType(Integer), table.Columns("类别").DataType)
        Assert.Equal(GetType(Boolean), READTABLE("SELECT * FROM USEM", conn).Columns("USECHECK").DataType)
    End Sub

    <Fact>
    Public Sub InsertTableTellsWhetherARowChanged()
        ' The result is True when a row was affected. An UPDATE that matches nothing gives False
        ' instead of failing.
        Assert.True(INSERTTABLE("INSERT INTO NEJ (年级)VALUES ('初一')", conn))
        Assert.Equal("初一", READTABLE("SELECT * FROM NEJ", conn).Rows(0)("年级"))
        Assert.False(INSERTTABLE("UPDATE NEJ SET 年级='初二' WHERE ID=999", conn))
    End Sub

    <Fact>
    Public Sub AlterTableBootAddsAndDropsASubjectColumn()
        ' A float column comes back as Double.
        Assert.True(ALTERTABLEBOOT("ALTER TABLE XSQS ADD 语文 float null ", conn))
        Assert.Equal(GetType(Double), READTABLE("SELECT * FROM XSQS", conn).Columns("语文").DataType)
        Assert.True(ALTERTABLEBOOT("ALTER TABLE XSQS DROP COLUMN 语文", conn))
        Assert.False(READTABLE("SELECT * FROM XSQS", conn).Columns.Contains("语文"))
    End Sub

    <Fact>
    Public Sub NewXsxjInsertsAndUpdatesAStudentWithAPhoto()
        ' The zero-row read is used as an empty template carrying the schema, and newXSXJ inserts
        ' from it. The photo bytes include 0 and 255 so the check covers exact byte
        ' round-tripping.
        Dim row As DataTable = READTABLE("SELECT * FROM XSXJ WHERE ID=0", conn)
        Dim photo() As Byte = {1, 2, 3, 0, 255}
        row.Rows.Add(row.NewRow())
        row.Rows(0)("姓名") = "张三" : row.Rows(0)("班别") = "初一(1)" : row.Rows(0)("类别") = 0
        row.Rows(0)("相片") = photo
        Assert.True(newXSXJ(row, conn, True))
        Dim stored As DataTable = READTABLE("SELECT * FROM XSXJ", conn)
        Assert.Equal(photo, stored.Rows(0)("相片"))
        stored.Rows(0)("住址") = "北京" : stored.Rows(0)("相片") = New Byte() {9}
        ' With False the stored row is updated: changed columns are written, and 班别, which was
        ' left alone, keeps its value.
        Assert.True(newXSXJ(stored, conn, False))
        Dim again As DataRow = READTABLE("SELECT * FROM XSXJ", conn).Rows(0)
        Assert.Equal("北京", again("住址"))
        Assert.Equal(New Byte() {9}, again("相片"))
        Assert.Equal("初一(1)", again("班别"))
    End Sub

    <Fact>
    Public Sub NewSchtabRoundTripsTheTrialRow()
        ' SCHTAB columns hold bytes, so text is encoded and decoded with the same encoding on both
        ' sides.
        Dim n As System.Text.Encoding = System.Text.Encoding.Default
        Dim table As DataTable = READTABLE("SELECT * FROM SCHTAB ", conn)
        table.Rows.Add(table.NewRow())
        table.Rows(0)("SCHNAME") = n.GetBytes("XX市XX学校") : table.Rows(0)("SCHID") = n.GetBytes("535934")
        table.Rows(0)("SCHAD") = n.GetBytes("0") : table.Rows(0)("SCHCOUN") = n.GetBytes("1")
        Assert.True(newSCHTAB(table, conn, True))
        Dim stored As DataTable = READTABLE("SELECT * FROM SCHTAB ", conn)
        Assert.Equal("XX市XX学校", n.GetString(stored.Rows(0)("SCHNAME")))
        stored.Rows(0)("SCHCOUN") = n.GetBytes("2")
        ' This update changes only SCHCOUN; the SCHID check shows the other columns survive.
        Assert.True(newSCHTAB(stored, conn, False))
        Dim again As DataRow = READTABLE("SELECT * FROM SCHTAB ", conn).Rows(0)
        Assert.Equal("535934", n.GetString(again("SCHID")))
        Assert.Equal("2", n.GetString(again("SCHCOUN")))
    End Sub
End Class
