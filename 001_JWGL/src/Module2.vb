' The code both programs compile: JWGL and its data server 教务管理服务器 (002_part/src/part.vbproj
' includes this file).
Imports System.Data.SqlServerCe
Imports System.IO.Compression
Imports System.IO

Module Module2
    ''' <summary>
    ''' Shared SQL text that forms set before calling READTABLE. newJSDATA, newJSDANGAN and newXSXJ
    ''' also assign their statements to it. After any of them runs, it holds that INSERT or UPDATE
    ''' rather than what the caller last set.
    ''' </summary>
    Public my_sql As String = ""
    Public CONNVIT As Integer = 4096

    ''' <summary>
    ''' Gzip-compresses the whole input into a new array. The compressing stream is opened with
    ''' leaveOpen True, so closing it, which writes the last compressed block and the gzip trailer,
    ''' still leaves objStreamDef readable. Reading before that Close would give an incomplete
    ''' result.
    ''' </summary>
    Public Function byteCompress(ByVal bytes As Byte()) As Byte()
        Dim objStreamSource As MemoryStream = Nothing
        Dim objStreamDef As MemoryStream = Nothing
        Dim objStreamZip As GZipStream = Nothing
        Try
            '原码放入内存
            objStreamSource = New MemoryStream
            '建立压缩后内存
            objStreamDef = New MemoryStream
            '压缩内存对象
            objStreamZip = New GZipStream(objStreamDef, CompressionMode.Compress, True)
            '把原码压缩到压缩内存
            objStreamZip.Write(bytes, 0, bytes.Length)
            '关闭压缩内存对象
            objStreamZip.Close()
            ' Cleared so the Finally block does not close it a second time.
            objStreamZip = Nothing
            '初始化返回值
            Dim ret_ByteToPara(objStreamDef.Length - 1) As Byte
            '把压缩后内存读取到返回值
            objStreamDef.Position = 0
            ' Position was reset to 0 just above; otherwise Read would start at the end and return
            ' 0. The Long length is narrowed to Integer for the count.
            Dim intRead As Integer = objStreamDef.Read(ret_ByteToPara, 0, objStreamDef.Length)
            '如果返回值的数量和压缩后的内存数量不一样则引发异常
            If intRead <> ret_ByteToPara.Length Then Throw New Exception()
            objStreamDef.Close()
            objStreamDef = Nothing
            '返回压缩好的内存
            Return ret_ByteToPara
        Catch ex As Exception

            ' Rethrown to the caller. The Finally block still closes whichever streams remain set.
            Throw ex
        Finally
            ' On success, objStreamZip and objStreamDef are already Nothing, so only
            ' objStreamSource is closed here.
            If objStreamZip IsNot Nothing Then objStreamZip.Close()
            If objStreamSource IsNot Nothing Then objStreamSource.Close()
            If objStreamDef IsNot Nothing Then objStreamDef.Close()
        End Try
    End Function

    ' Receives count bytes into buffer at offset, over as many reads as TCP hands them over in;
    ' fewer only when the other side closes. Gives the number received.
    Public Function RECEIVEALL(ByVal socket As System.Net.Sockets.Socket, ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
        ' got is how many bytes have arrived so far. Each Receive asks only for the rest.
        Dim got As Integer = 0
        Do While got < count
            ' Receive blocks until at least one byte arrives, and offset + got places each piece
            ' right after the last. Example with count 10: a first read of 6 is followed by a
            ' request for 4 at offset + 6.
            Dim n As Integer = socket.Receive(buffer, offset + got, count - got, System.Net.Sockets.SocketFlags.None)
            ' A return of 0 means the peer closed the connection. The loop stops and the short
            ' count is returned, so callers must compare the result with count. Socket errors are
            ' not caught here and reach the caller.
            If n = 0 Then Exit Do
            got += n
        Loop
        Return got
    End Function

    ''' <summary>
    ''' Reverses byteCompress: takes gzip bytes and returns the original bytes. Corrupt input makes
    ''' GZipStream throw, and the exception is rethrown after the streams are closed.
    ''' </summary>
    Public Function byteDecompress(ByVal ret_ByteToPara As Byte()) As Byte()

        Dim objStreamSource As MemoryStream = Nothing
        Dim objStreamDef As MemoryStream = Nothing
        Dim objStreamZip As GZipStream = Nothing
        Try
            '原始压缩字节码流
            objStreamSource = New MemoryStream(ret_ByteToPara.Length)
            '存放解压好的字节码流
            objStreamDef = New MemoryStream
            '写入压缩字节码流
            objStreamSource.Write(ret_ByteToPara, 0, ret_ByteToPara.Length)
            ' The Write leaves the position at the end. It is moved back to 0 so the decompressor
            ' reads from the first byte.
            objStreamSource.Seek(0, SeekOrigin.Begin)
            '从压缩流里解压出来
            objStreamZip = New GZipStream(objStreamSource, CompressionMode.Decompress)
            '开始解压放入内存
            Copy(objStreamZip, objStreamDef)
            ' Rewound so the Read below starts at the first decompressed byte.
            objStreamDef.Position = 0
            '初始化返回值（原码）字节码
            Dim objPlang As Byte()
            ' Sized to exactly Length bytes. Empty output gives ReDim (−1), which is an empty
            ' array.
            ReDim objPlang(objStreamDef.Length - 1)
            objStreamDef.Read(objPlang, 0, objPlang.Length)
            Return objPlang
        Catch ex As Exception
            Throw ex
        Finally
            If objStreamZip IsNot Nothing Then objStreamZip.Close()
            If objStreamSource IsNot Nothing Then objStreamSource.Close()
            If objStreamDef IsNot Nothing Then objStreamDef.Close()

        End Try
    End Function
    '拷贝流
    Private Sub Copy(ByRef objSourceStream As Stream, ByRef objDestStream As Stream)

        Dim intTotalLen As Integer = 0
        Dim intLen As Integer = 0
        Do
            Dim bytFromSource(4095) As Byte
            intLen = objSourceStream.Read(bytFromSource, 0, 4096)
            If intLen = 0 Then Exit Do
            objDestStream.Write(bytFromSource, 0, intLen)
            intTotalLen = intTotalLen + intLen
            intLen = intLen + intLen
        Loop

    End Sub

    ''' <summary>
    ''' Writes the first row of NEWJXROW to SCHTAB. It runs an INSERT when myadddata is True, and
    ''' otherwise an UPDATE of the row whose ID matches. Returns True only when at least one row
    ''' changed. Database errors give False with no message, unlike the other three writers in this
    ''' module.
    ''' </summary>
    Public Function newSCHTAB(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        Dim mysqlstr As String = ""
        Dim sqlconn As New SqlCeConnection(adoconnidstr)
        If myadddata = True Then
            mysqlstr = "INSERT INTO SCHTAB (SCHNAME,SCHID,SCHAD,SCHCOUN) VALUES (@SCHNAME,@SCHID,@SCHAD,@SCHCOUN)"
        Else
            mysqlstr = "UPDATE SCHTAB SET SCHNAME=@SCHNAME,SCHID=@SCHID,SCHAD=@SCHAD,SCHCOUN=@SCHCOUN WHERE ID=@ID"

        End If
        Dim sqlcommand As New SqlCeCommand(mysqlstr, sqlconn)
        Dim param1 As New SqlCeParameter
        ' The four school fields are bound as VarBinary with size 0. Each value is taken from row
        ' 0 unchanged, and DBNull.Value is sent as NULL.
        param1 = New SqlCeParameter("@SCHNAME", SqlDbType.VarBinary, 0, "SCHNAME")
        ' Rows(0) is read before the Try, so an empty table throws to the caller instead of
        ' returning False.
        param1.Value = NEWJXROW.Rows(0).Item("SCHNAME")
        sqlcommand.Parameters.Add(param1)

        Dim param2 As New SqlCeParameter
        param2 = New SqlCeParameter("@SCHID", SqlDbType.VarBinary, 0, "SCHID")
        param2.Value = NEWJXROW.Rows(0).Item("SCHID")
        sqlcommand.Parameters.Add(param2)

        Dim param3 As New SqlCeParameter
        param3 = New SqlCeParameter("@SCHAD", SqlDbType.VarBinary, 0, "SCHAD")
        param3.Value = NEWJXROW.Rows(0).Item("SCHAD")

        sqlcommand.Parameters.Add(param3)

        Dim param4 As New SqlCeParameter
        param4 = New SqlCeParameter("@SCHCOUN", SqlDbType.VarBinary, 0, "SCHCOUN")
        param4.Value = NEWJXROW.Rows(0).Item("SCHCOUN")
        sqlcommand.Parameters.Add(param4)

        ' Only the UPDATE text has an @ID placeholder, so the ID parameter is added only in that
        ' mode.
        If myadddata = False Then
            Dim param11 As New SqlCeParameter
            param11 = New SqlCeParameter("@ID", SqlDbType.Int, 0, "ID")
            param11.Value = NEWJXROW.Rows(0).Item("ID")
            sqlcommand.Parameters.Add(param11)
        End If
        Try
            sqlconn.Open()
            ' An UPDATE whose ID matches no row changes 0 rows and returns False.
            If sqlcommand.ExecuteNonQuery() > 0 Then
                Return True
            Else
                Return False

            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as newSCHTAB for the teacher table JSDATA, with fifteen fields.
    ''' Database errors are shown in a message box and then give False. The statement text is kept
    ''' in the shared my_sql.
    ''' </summary>
    Public Function newJSDATA(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        Dim sqlconn As New SqlCeConnection(adoconnidstr)
        If myadddata = True Then
            my_sql = "INSERT INTO JSDATA (姓名,性别,学历,出生,住址,电话,相片,职称,毕业院校,教学时间,专业,身份证号,科组,帐号,密码) VALUES (@姓名,@性别,@学历,@出生,@住址,@电话,@相片,@职称,@毕业院校,@教学时间,@专业,@身份证号,@科组,@帐号,@密码)"
        Else
            my_sql = "UPDATE JSDATA SET 姓名=@姓名,性别=@性别,学历=@学历,出生=@出生,住址=@住址,电话=@电话,相片=@相片,职称=@职称,毕业院校=@毕业院校,教学时间=@教学时间,专业=@专业,身份证号=@身份证号,科组=@科组,帐号=@帐号,密码=@密码  WHERE ID=@ID"

        End If

        Dim sqlcommand As New SqlCeCommand(my_sql, sqlconn)
        Dim param1 As New SqlCeParameter
        param1 = New SqlCeParameter("@姓名", SqlDbType.NVarChar, 0, "姓名")
        ' Row 0 is read outside the Try, so an empty table throws to the caller rather than
        ' returning False.
        param1.Value = NEWJXROW.Rows(0).Item("姓名")

        sqlcommand.Parameters.Add(param1)

        Dim param2 As New SqlCeParameter
        param2 = New SqlCeParameter("@性别", SqlDbType.NVarChar, 0, "性别")
        param2.Value = NEWJXROW.Rows(0).Item("性别")

        sqlcommand.Parameters.Add(param2)

        Dim param3 As New SqlCeParameter
        param3 = New SqlCeParameter("@出生", SqlDbType.NVarChar, 0, "出生")
        param3.Value = NEWJXROW.Rows(0).Item("出生")

        sqlcommand.Parameters.Add(param3)

        Dim param4 As New SqlCeParameter
        param4 = New SqlCeParameter("@住址", SqlDbType.NVarChar, 0, "住址")
        param4.Value = NEWJXROW.Rows(0).Item("住址")

        sqlcommand.Parameters.Add(param4)

        Dim param5 As New SqlCeParameter
        param5 = New SqlCeParameter("@学历", SqlDbType.NVarChar, 0, "学历")
        param5.Value = NEWJXROW.Rows(0).Item("学历")

        sqlcommand.Parameters.Add(param5)

        Dim param6 As New SqlCeParameter
        ' The photo is bound as Image, a binary type. The other teacher fields are NVarChar text.
        param6 = New SqlCeParameter("@相片", SqlDbType.Image, 0, "相片")
        param6.Value = NEWJXROW.Rows(0).Item("相片")

        sqlcommand.Parameters.Add(param6)

        Dim param7 As New SqlCeParameter
        param7 = New SqlCeParameter("@电话", SqlDbType.NVarChar, 0, "电话")
        param7.Value = NEWJXROW.Rows(0).Item("电话")

        sqlcommand.Parameters.Add(param7)

        Dim param8 As New SqlCeParameter
        param8 = New SqlCeParameter("@职称", SqlDbType.NVarChar, 0, "职称")
        param8.Value = NEWJXROW.Rows(0).Item("职称")

        sqlcommand.Parameters.Add(param8)

        Dim param9 As New SqlCeParameter
        param9 = New SqlCeParameter("@毕业院校", SqlDbType.NVarChar, 0, "毕业院校")
        param9.Value = NEWJXROW.Rows(0).Item("毕业院校")

        sqlcommand.Parameters.Add(param9)

        Dim param10 As New SqlCeParameter
        param10 = New SqlCeParameter("@教学时间", SqlDbType.NVarChar, 0, "教学时间")
        param10.Value = NEWJXROW.Rows(0).Item("教学时间")

        sqlcommand.Parameters.Add(param10)

        Dim param18 As New SqlCeParameter
        param18 = New SqlCeParameter("@科组", SqlDbType.NVarChar, 0, "科组")
        param18.Value = NEWJXROW.Rows(0).Item("科组")

        sqlcommand.Parameters.Add(param18)

        Dim param11 As New SqlCeParameter
        param11 = New SqlCeParameter("@专业", SqlDbType.NVarChar, 0, "专业")
        param11.Value = NEWJXROW.Rows(0).Item("专业")

        sqlcommand.Parameters.Add(param11)

        Dim param12 As New SqlCeParameter
        param12 = New SqlCeParameter("@身份证号", SqlDbType.NVarChar, 0, "身份证号")
        param12.Value = NEWJXROW.Rows(0).Item("身份证号")

        sqlcommand.Parameters.Add(param12)

        Dim param16 As New SqlCeParameter
        param16 = New SqlCeParameter("@帐号", SqlDbType.NVarChar, 0, "帐号")
        param16.Value = NEWJXROW.Rows(0).Item("帐号")

        sqlcommand.Parameters.Add(param16)

        Dim param17 As New SqlCeParameter
        param17 = New SqlCeParameter("@密码", SqlDbType.NVarChar, 0, "密码")
        param17.Value = NEWJXROW.Rows(0).Item("密码")

        sqlcommand.Parameters.Add(param17)


        ' The ID parameter is added only for the UPDATE, whose WHERE clause needs it.
        If myadddata = False Then
            Dim param14 As New SqlCeParameter
            param14 = New SqlCeParameter("@ID", SqlDbType.Int, 0, "ID")
            param14.Value = NEWJXROW.Rows(0).Item("ID")

            sqlcommand.Parameters.Add(param14)
        End If

        Try
            sqlconn.Open()
            ' At least one changed row gives True. An UPDATE whose ID matches nothing gives False
            ' without a message.
            If sqlcommand.ExecuteNonQuery() > 0 Then
                Return True
            Else
                Return False

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Writes one teacher's record for a school year and term to JSDANGAN. It inserts 27 fields, or
    ''' updates the same 27 on the row whose ID matches. The true/false result and the error message
    ''' box follow newJSDATA.
    ''' </summary>
    Public Function newJSDANGAN(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        Dim sqlconn As New SqlCeConnection(adoconnidstr)
        If myadddata = True Then
            my_sql = "INSERT INTO JSDANGAN (学年度,学期,姓名,科目,任教班级,学生人数,班主任,科级长,上课节数,平均,合格率,优秀率,学困率,校平均,校合格率,校优秀率,校学困率,平均对比,合格对比,优秀对比,学困对比,年度考核,教师获奖,指导学生,教学计划,教学总结,公开课)   VALUES (@学年度,@学期,@姓名,@科目,@任教班级,@学生人数,@班主任,@科级长,@上课节数,@平均,@合格率,@优秀率,@学困率,@校平均,@校合格率,@校优秀率,@校学困率,@平均对比,@合格对比,@优秀对比,@学困对比,@年度考核,@教师获奖,@指导学生,@教学计划,@教学总结,@公开课)"
        Else
            my_sql = "UPDATE JSDANGAN SET 学年度=@学年度,学期=@学期,姓名=@姓名,科目=@科目,任教班级=@任教班级,学生人数=@学生人数,班主任=@班主任,科级长=@科级长,上课节数=@上课节数,平均=@平均,合格率=@合格率,优秀率=@优秀率,学困率=@学困率,校平均=@校平均,校合格率=@校合格率,校优秀率=@校优秀率,校学困率=@校学困率,平均对比=@平均对比,合格对比=@合格对比,优秀对比=@优秀对比,学困对比=@学困对比,年度考核=@年度考核,教师获奖=@教师获奖,指导学生=@指导学生,教学计划=@教学计划,教学总结=@教学总结,公开课=@公开课  WHERE ID=@ID"
        End If

        Dim sqlcommand As New SqlCeCommand(my_sql, sqlconn)
        Dim param1 As New SqlCeParameter
        param1 = New SqlCeParameter("@姓名", SqlDbType.NVarChar, 0, "姓名")
        param1.Value = NEWJXROW.Rows(0).Item("姓名")

        sqlcommand.Parameters.Add(param1)

        Dim param17 As New SqlCeParameter
        param17 = New SqlCeParameter("@学年度", SqlDbType.NVarChar, 0, "学年度")
        param17.Value = NEWJXROW.Rows(0).Item("学年度")
        sqlcommand.Parameters.Add(param17)

        Dim param18 As New SqlCeParameter
        param18 = New SqlCeParameter("@学期", SqlDbType.NVarChar, 0, "学期")
        param18.Value = NEWJXROW.Rows(0).Item("学期")
        sqlcommand.Parameters.Add(param18)

        Dim param2 As New SqlCeParameter
        param2 = New SqlCeParameter("@科目", SqlDbType.NVarChar, 0, "科目")
        param2.Value = NEWJXROW.Rows(0).Item("科目")

        sqlcommand.Parameters.Add(param2)

        Dim param3 As New SqlCeParameter
        param3 = New SqlCeParameter("@任教班级", SqlDbType.NVarChar, 0, "任教班级")
        param3.Value = NEWJXROW.Rows(0).Item("任教班级")

        sqlcommand.Parameters.Add(param3)

        Dim param4 As New SqlCeParameter
        ' The counts 学生人数 and 上课节数 are Int, and the scores, rates and comparisons below are Float.
        ' Row values must convert to those types, or the command fails inside the Try and the
        ' error is shown.
        param4 = New SqlCeParameter("@学生人数", SqlDbType.Int, 0, "学生人数")
        param4.Value = NEWJXROW.Rows(0).Item("学生人数")

        sqlcommand.Parameters.Add(param4)

        Dim param14 As New SqlCeParameter
        param14 = New SqlCeParameter("@班主任", SqlDbType.NVarChar, 0, "班主任")
        param14.Value = NEWJXROW.Rows(0).Item("班主任")

        sqlcommand.Parameters.Add(param14)

        Dim param15 As New SqlCeParameter
        param15 = New SqlCeParameter("@科级长", SqlDbType.NVarChar, 0, "科级长")
        param15.Value = NEWJXROW.Rows(0).Item("科级长")

        sqlcommand.Parameters.Add(param15)

        Dim param5 As New SqlCeParameter
        param5 = New SqlCeParameter("@上课节数", SqlDbType.Int, 0, "上课节数")
        param5.Value = NEWJXROW.Rows(0).Item("上课节数")

        sqlcommand.Parameters.Add(param5)

        Dim param6 As New SqlCeParameter
        param6 = New SqlCeParameter("@平均", SqlDbType.Float, 0, "平均")
        param6.Value = NEWJXROW.Rows(0).Item("平均")

        sqlcommand.Parameters.Add(param6)

        Dim param7 As New SqlCeParameter
        param7 = New SqlCeParameter("@合格率", SqlDbType.Float, 0, "合格率")
        param7.Value = NEWJXROW.Rows(0).Item("合格率")

        sqlcommand.Parameters.Add(param7)

        Dim param8 As New SqlCeParameter
        param8 = New SqlCeParameter("@优秀率", SqlDbType.Float, 0, "优秀率")
        param8.Value = NEWJXROW.Rows(0).Item("优秀率")

        sqlcommand.Parameters.Add(param8)

        Dim param9 As New SqlCeParameter
        param9 = New SqlCeParameter("@学困率", SqlDbType.Float, 0, "学困率")
        param9.Value = NEWJXROW.Rows(0).Item("学困率")

        sqlcommand.Parameters.Add(param9)

        Dim param10 As New SqlCeParameter
        param10 = New SqlCeParameter("@校平均", SqlDbType.Float, 0, "校平均")
        param10.Value = NEWJXROW.Rows(0).Item("校平均")

        sqlcommand.Parameters.Add(param10)

        Dim param11 As New SqlCeParameter
        param11 = New SqlCeParameter("@校合格率", SqlDbType.Float, 0, "校合格率")
        param11.Value = NEWJXROW.Rows(0).Item("校合格率")

        sqlcommand.Parameters.Add(param11)

        Dim param12 As New SqlCeParameter
        param12 = New SqlCeParameter("@校优秀率", SqlDbType.Float, 0, "校优秀率")
        param12.Value = NEWJXROW.Rows(0).Item("校优秀率")

        sqlcommand.Parameters.Add(param12)

        Dim param13 As New SqlCeParameter
        param13 = New SqlCeParameter("@校学困率", SqlDbType.Float, 0, "校学困率")
        param13.Value = NEWJXROW.Rows(0).Item("校学困率")

        sqlcommand.Parameters.Add(param13)

        Dim param19 As New SqlCeParameter
        param19 = New SqlCeParameter("@平均对比", SqlDbType.Float, 0, "平均对比")
        param19.Value = NEWJXROW.Rows(0).Item("平均对比")

        sqlcommand.Parameters.Add(param19)

        Dim param20 As New SqlCeParameter
        param20 = New SqlCeParameter("@合格对比", SqlDbType.Float, 0, "合格对比")
        param20.Value = NEWJXROW.Rows(0).Item("合格对比")

        sqlcommand.Parameters.Add(param20)

        Dim param21 As New SqlCeParameter
        param21 = New SqlCeParameter("@优秀对比", SqlDbType.Float, 0, "优秀对比")
        param21.Value = NEWJXROW.Rows(0).Item("优秀对比")

        sqlcommand.Parameters.Add(param21)

        Dim param22 As New SqlCeParameter
        param22 = New SqlCeParameter("@学困对比", SqlDbType.Float, 0, "学困对比")
        param22.Value = NEWJXROW.Rows(0).Item("学困对比")

        sqlcommand.Parameters.Add(param22)

        Dim param23 As New SqlCeParameter
        param23 = New SqlCeParameter("@年度考核", SqlDbType.NVarChar, 0, "年度考核")
        param23.Value = NEWJXROW.Rows(0).Item("年度考核")

        sqlcommand.Parameters.Add(param23)

        Dim param24 As New SqlCeParameter
        ' 教师获奖 and 指导学生 are bound as NText for long text. 教学计划 and 教学总结 below are Image, a binary
        ' type.
        param24 = New SqlCeParameter("@教师获奖", SqlDbType.NText, 0, "教师获奖")
        param24.Value = NEWJXROW.Rows(0).Item("教师获奖")

        sqlcommand.Parameters.Add(param24)

        Dim param25 As New SqlCeParameter
        param25 = New SqlCeParameter("@指导学生", SqlDbType.NText, 0, "指导学生")
        param25.Value = NEWJXROW.Rows(0).Item("指导学生")

        sqlcommand.Parameters.Add(param25)

        Dim param26 As New SqlCeParameter
        param26 = New SqlCeParameter("@教学计划", SqlDbType.Image, 0, "教学计划")
        param26.Value = NEWJXROW.Rows(0).Item("教学计划")

        sqlcommand.Parameters.Add(param26)


        Dim param27 As New SqlCeParameter
        param27 = New SqlCeParameter("@教学总结", SqlDbType.Image, 0, "教学总结")
        param27.Value = NEWJXROW.Rows(0).Item("教学总结")

        sqlcommand.Parameters.Add(param27)

        Dim param28 As New SqlCeParameter
        param28 = New SqlCeParameter("@公开课", SqlDbType.NVarChar, 0, "公开课")
        param28.Value = NEWJXROW.Rows(0).Item("公开课")

        sqlcommand.Parameters.Add(param28)
        ' The ID parameter is added only for the UPDATE.
        If myadddata = False Then
            Dim param16 As New SqlCeParameter
            param16 = New SqlCeParameter("@ID", SqlDbType.Int, 0, "ID")
            param16.Value = NEWJXROW.Rows(0).Item("ID")

            sqlcommand.Parameters.Add(param16)
        End If

        Try
            sqlconn.Open()
            If sqlcommand.ExecuteNonQuery() > 0 Then
                Return True
            Else
                Return False

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function
    Public Function newXSXJ(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        Dim sqlconn As New SqlCeConnection(adoconnidstr)
        If myadddata = True Then
            my_sql = "INSERT INTO XSXJ (姓名, 性别, 班别, 出生, 住址, 父母, 电话, 相片,类别,毕业去向,毕业时间) VALUES (@姓名, @性别, @班别, @出生, @住址, @父母, @电话, @相片,@类别,@毕业去向,@毕业时间)"
        Else
            my_sql = "UPDATE XSXJ SET 姓名=@姓名, 性别=@性别, 出生= @出生, 住址=@住址, 父母=@父母, 相片=@相片, 电话=@电话 ,类别=@类别, 毕业去向=@毕业去向,毕业时间=@毕业时间  WHERE ID=@ID"
        End If
        Dim sqlcommand As New SqlCeCommand(my_sql, sqlconn)
        Dim param1 As New SqlCeParameter
        param1 = New SqlCeParameter("@姓名", SqlDbType.NVarChar, 0, "姓名")
        param1.Value = NEWJXROW.Rows(0).Item("姓名")
        sqlcommand.Parameters.Add(param1)

        Dim param2 As New SqlCeParameter
        param2 = New SqlCeParameter("@性别", SqlDbType.NVarChar, 0, "性别")
        param2.Value = NEWJXROW.Rows(0).Item("性别")

        sqlcommand.Parameters.Add(param2)

        Dim param3 As New SqlCeParameter
        param3 = New SqlCeParameter("@出生", SqlDbType.NVarChar, 0, "出生")
        param3.Value = NEWJXROW.Rows(0).Item("出生")
        sqlcommand.Parameters.Add(param3)

        Dim param4 As New SqlCeParameter
        param4 = New SqlCeParameter("@住址", SqlDbType.NVarChar, 0, "住址")
        param4.Value = NEWJXROW.Rows(0).Item("住址")

        sqlcommand.Parameters.Add(param4)

        Dim param5 As New SqlCeParameter
        param5 = New SqlCeParameter("@父母", SqlDbType.NVarChar, 0, "父母")
        param5.Value = NEWJXROW.Rows(0).Item("父母")
        sqlcommand.Parameters.Add(param5)

        Dim param6 As New SqlCeParameter
        param6 = New SqlCeParameter("@相片", SqlDbType.Image, 0, "相片")
        param6.Value = NEWJXROW.Rows(0).Item("相片")

        sqlcommand.Parameters.Add(param6)

        Dim param7 As New SqlCeParameter
        param7 = New SqlCeParameter("@电话", SqlDbType.NVarChar, 0, "电话")
        param7.Value = NEWJXROW.Rows(0).Item("电话")

        sqlcommand.Parameters.Add(param7)


        Dim param13 As New SqlCeParameter
        param13 = New SqlCeParameter("@类别", SqlDbType.NVarChar, 0, "类别")
        param13.Value = NEWJXROW.Rows(0).Item("类别")
        sqlcommand.Parameters.Add(param13)

        Dim param14 As New SqlCeParameter
        param14 = New SqlCeParameter("@毕业去向", SqlDbType.NVarChar, 0, "毕业去向")
        param14.Value = NEWJXROW.Rows(0).Item("毕业去向")
        sqlcommand.Parameters.Add(param14)

        Dim param15 As New SqlCeParameter
        ' 毕业时间 is bound as Int, unlike the surrounding text fields.
        param15 = New SqlCeParameter("@毕业时间", SqlDbType.Int, 0, "毕业时间")
        param15.Value = NEWJXROW.Rows(0).Item("毕业时间")
        sqlcommand.Parameters.Add(param15)

        Dim param8 As New SqlCeParameter
        param8 = New SqlCeParameter("@班别", SqlDbType.NVarChar, 0, "班别")
        param8.Value = NEWJXROW.Rows(0).Item("班别")

        sqlcommand.Parameters.Add(param8)

        If myadddata = False Then
            Dim param9 As New SqlCeParameter
            param9 = New SqlCeParameter("@ID", SqlDbType.Int, 0, "ID")
            param9.Value = NEWJXROW.Rows(0).Item("ID")

            sqlcommand.Parameters.Add(param9)
        End If
        Try
            sqlconn.Open()

            If sqlcommand.ExecuteNonQuery() > 0 Then
                Return True
            Else
                Return False

            End If
        Catch ex As Exception
            ' The error is shown in a message box, and the function then gives False.
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
End Module
