Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class JSDANGANDataTable
        Inherits Global.System.Data.TypedTableBase(Of JSDANGANRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 平均对比Column() As Global.System.Data.DataColumn
            Get
                Return Me.column平均对比
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 合格对比Column() As Global.System.Data.DataColumn
            Get
                Return Me.column合格对比
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 优秀对比Column() As Global.System.Data.DataColumn
            Get
                Return Me.column优秀对比
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学困对比Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学困对比
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 年度考核Column() As Global.System.Data.DataColumn
            Get
                Return Me.column年度考核
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 教学计划Column() As Global.System.Data.DataColumn
            Get
                Return Me.column教学计划
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 教学总结Column() As Global.System.Data.DataColumn
            Get
                Return Me.column教学总结
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 公开课Column() As Global.System.Data.DataColumn
            Get
                Return Me.column公开课
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 教师获奖Column() As Global.System.Data.DataColumn
            Get
                Return Me.column教师获奖
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 指导学生Column() As Global.System.Data.DataColumn
            Get
                Return Me.column指导学生
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As JSDANGANRow
            Get
                Return CType(Me.Rows(index),JSDANGANRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddJSDANGANRow(ByVal row As JSDANGANRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddJSDANGANRow(ByVal 学年度 As String, ByVal 学期 As String, ByVal 姓名 As String, ByVal 科目 As String, ByVal 任教班级 As String, ByVal 学生人数 As Integer, ByVal 班主任 As String, ByVal 科级长 As String, ByVal 上课节数 As Integer,  _
                    ByVal 平均 As Double, ByVal 合格率 As Double, ByVal 优秀率 As Double, ByVal 学困率 As Double, ByVal 校平均 As Double, ByVal 校合格率 As Double, ByVal 校优秀率 As Double, ByVal 校学困率 As Double, ByVal 平均对比 As Double, ByVal 合格对比 As Double,  _
                    ByVal 优秀对比 As Double, ByVal 学困对比 As Double, ByVal 年度考核 As String, ByVal 教学计划() As Byte, ByVal 教学总结() As Byte, ByVal 公开课 As String, ByVal 教师获奖 As String, ByVal 指导学生 As String) As JSDANGANRow
            Dim rowJSDANGANRow As JSDANGANRow = CType(Me.NewRow,JSDANGANRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, 学年度, 学期, 姓名, 科目, 任教班级, 学生人数, 班主任, 科级长, 上课节数, 平均, 合格率, 优秀率, 学困率, 校平均, 校合格率, 校优秀率, 校学困率, 平均对比, 合格对比, 优秀对比, 学困对比, 年度考核, 教学计划, 教学总结, 公开课, 教师获奖, 指导学生}
            rowJSDANGANRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowJSDANGANRow)
            Return rowJSDANGANRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As JSDANGANRow
            Return CType(Me.Rows.Find(New Object() {ID}),JSDANGANRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As JSDANGANDataTable = CType(MyBase.Clone,JSDANGANDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New JSDANGANDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.column学年度 = MyBase.Columns("学年度")
            Me.column学期 = MyBase.Columns("学期")
            Me.column姓名 = MyBase.Columns("姓名")
            Me.column科目 = MyBase.Columns("科目")
            Me.column任教班级 = MyBase.Columns("任教班级")
            Me.column学生人数 = MyBase.Columns("学生人数")
            Me.column班主任 = MyBase.Columns("班主任")
            Me.column科级长 = MyBase.Columns("科级长")
            Me.column上课节数 = MyBase.Columns("上课节数")
            Me.column平均 = MyBase.Columns("平均")
            Me.column合格率 = MyBase.Columns("合格率")
            Me.column优秀率 = MyBase.Columns("优秀率")
            Me.column学困率 = MyBase.Columns("学困率")
            Me.column校平均 = MyBase.Columns("校平均")
            Me.column校合格率 = MyBase.Columns("校合格率")
            Me.column校优秀率 = MyBase.Columns("校优秀率")
            Me.column校学困率 = MyBase.Columns("校学困率")
            Me.column平均对比 = MyBase.Columns("平均对比")
            Me.column合格对比 = MyBase.Columns("合格对比")
            Me.column优秀对比 = MyBase.Columns("优秀对比")
            Me.column学困对比 = MyBase.Columns("学困对比")
            Me.column年度考核 = MyBase.Columns("年度考核")
            Me.column教学计划 = MyBase.Columns("教学计划")
            Me.column教学总结 = MyBase.Columns("教学总结")
            Me.column公开课 = MyBase.Columns("公开课")
            Me.column教师获奖 = MyBase.Columns("教师获奖")
            Me.column指导学生 = MyBase.Columns("指导学生")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.column学年度 = New Global.System.Data.DataColumn("学年度", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学年度)
            Me.column学期 = New Global.System.Data.DataColumn("学期", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学期)
            Me.column姓名 = New Global.System.Data.DataColumn("姓名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column姓名)
            Me.column科目 = New Global.System.Data.DataColumn("科目", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column科目)
            Me.column任教班级 = New Global.System.Data.DataColumn("任教班级", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column任教班级)
            Me.column学生人数 = New Global.System.Data.DataColumn("学生人数", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学生人数)
            Me.column班主任 = New Global.System.Data.DataColumn("班主任", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column班主任)
            Me.column科级长 = New Global.System.Data.DataColumn("科级长", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column科级长)
            Me.column上课节数 = New Global.System.Data.DataColumn("上课节数", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column上课节数)
            Me.column平均 = New Global.System.Data.DataColumn("平均", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column平均)
            Me.column合格率 = New Global.System.Data.DataColumn("合格率", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column合格率)
            Me.column优秀率 = New Global.System.Data.DataColumn("优秀率", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column优秀率)
            Me.column学困率 = New Global.System.Data.DataColumn("学困率", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学困率)
            Me.column校平均 = New Global.System.Data.DataColumn("校平均", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column校平均)
            Me.column校合格率 = New Global.System.Data.DataColumn("校合格率", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column校合格率)
            Me.column校优秀率 = New Global.System.Data.DataColumn("校优秀率", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column校优秀率)
            Me.column校学困率 = New Global.System.Data.DataColumn("校学困率", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column校学困率)
            Me.column平均对比 = New Global.System.Data.DataColumn("平均对比", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column平均对比)
            Me.column合格对比 = New Global.System.Data.DataColumn("合格对比", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column合格对比)
            Me.column优秀对比 = New Global.System.Data.DataColumn("优秀对比", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column优秀对比)
            Me.column学困对比 = New Global.System.Data.DataColumn("学困对比", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学困对比)
            Me.column年度考核 = New Global.System.Data.DataColumn("年度考核", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column年度考核)
            Me.column教学计划 = New Global.System.Data.DataColumn("教学计划", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column教学计划)
            Me.column教学总结 = New Global.System.Data.DataColumn("教学总结", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column教学总结)
            Me.column公开课 = New Global.System.Data.DataColumn("公开课", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column公开课)
            Me.column教师获奖 = New Global.System.Data.DataColumn("教师获奖", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column教师获奖)
            Me.column指导学生 = New Global.System.Data.DataColumn("指导学生", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column指导学生)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.column学年度.MaxLength = 9
            Me.column学期.MaxLength = 8
            Me.column姓名.MaxLength = 20
            Me.column科目.MaxLength = 4
            Me.column任教班级.MaxLength = 50
            Me.column班主任.MaxLength = 20
            Me.column科级长.MaxLength = 20
            Me.column年度考核.MaxLength = 8
            Me.column公开课.MaxLength = 100
            Me.column教师获奖.MaxLength = 536870911
            Me.column指导学生.MaxLength = 536870911
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewJSDANGANRow() As JSDANGANRow
            Return CType(Me.NewRow,JSDANGANRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New JSDANGANRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(JSDANGANRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent JSDANGANRowChanged(Me, New JSDANGANRowChangeEvent(CType(e.Row,JSDANGANRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent JSDANGANRowChanging(Me, New JSDANGANRowChangeEvent(CType(e.Row,JSDANGANRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent JSDANGANRowDeleted(Me, New JSDANGANRowChangeEvent(CType(e.Row,JSDANGANRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent JSDANGANRowDeleting(Me, New JSDANGANRowChangeEvent(CType(e.Row,JSDANGANRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveJSDANGANRow(ByVal row As JSDANGANRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet1 = New DataSet1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "JSDANGANDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class JSYWKHDataTable
        Inherits Global.System.Data.TypedTableBase(Of JSYWKHRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private column学年度 As Global.System.Data.DataColumn
        
        Private column学期 As Global.System.Data.DataColumn
        
        Private column姓名 As Global.System.Data.DataColumn
        
        Private column全年总分 As Global.System.Data.DataColumn
        
        Private column全年排名 As Global.System.Data.DataColumn
        
        Private column全年等级 As Global.System.Data.DataColumn
        
        Private column思想政治 As Global.System.Data.DataColumn
        
        Private column思政分 As Global.System.Data.DataColumn
        
        Private column师德师风 As Global.System.Data.DataColumn
        
        Private column师德分 As Global.System.Data.DataColumn
        
        Private column遵纪守法 As Global.System.Data.DataColumn
        
        Private column遵纪分 As Global.System.Data.DataColumn
        
        Private column德计分 As Global.System.Data.DataColumn
        
        Private column年级类型 As Global.System.Data.DataColumn
        
        Private column年类分 As Global.System.Data.DataColumn
        
        Private column社会工作 As Global.System.Data.DataColumn
        
        Private column社会分 As Global.System.Data.DataColumn
        
        Private column公开课质 As Global.System.Data.DataColumn
        
        Private column公开分 As Global.System.Data.DataColumn
        
        Private column班主任能 As Global.System.Data.DataColumn
        
        Private column班任分 As Global.System.Data.DataColumn
        
        Private column上课计量 As Global.System.Data.DataColumn
        
        Private column上课分 As Global.System.Data.DataColumn
        
        Private column备课情况 As Global.System.Data.DataColumn
        
        Private column备课分 As Global.System.Data.DataColumn
        
        Private column第二课堂 As Global.System.Data.DataColumn
        
        Private column第二分 As Global.System.Data.DataColumn
        
        Private column教研情况 As Global.System.Data.DataColumn
        
        Private column教研分 As Global.System.Data.DataColumn
        
        Private column能计分 As Global.System.Data.DataColumn
        
        Private column出勤情况 As Global.System.Data.DataColumn
        
        Private column出勤分 As Global.System.Data.DataColumn
        
        Private column科组评价 As Global.System.Data.DataColumn
        
        Private column科评分 As Global.System.Data.DataColumn
        
        Private column级组评价 As Global.System.Data.DataColumn
        
        Private column组评分 As Global.System.Data.DataColumn
        
        Private column领导评价 As Global.System.Data.DataColumn
        
        Private column领评分 As Global.System.Data.DataColumn
        
        Private column学生评价 As Global.System.Data.DataColumn
        
        Private column学评分 As Global.System.Data.DataColumn
        
        Private column培优补差 As Global.System.Data.DataColumn
        
        Private column培优分 As Global.System.Data.DataColumn
        
        Private column勤计分 As Global.System.Data.DataColumn
        
        Private column均分情况 As Global.System.Data.DataColumn
        
        Private column均分分 As Global.System.Data.DataColumn
        
        Private column优秀率 As Global.System.Data.DataColumn
        
        Private column优率分 As Global.System.Data.DataColumn
        
        Private column合格率 As Global.System.Data.DataColumn
        
        Private column合率分 As Global.System.Data.DataColumn
        
        Private column学困率 As Global.System.Data.DataColumn
        
        Private column困率分 As Global.System.Data.DataColumn
        
        Private column论文情况 As Global.System.Data.DataColumn
        
        Private column论文分 As Global.System.Data.DataColumn
        
        Private column竞赛情况 As Global.System.Data.DataColumn
        
        Private column竞赛分 As Global.System.Data.DataColumn
        
        Private column其他分 As Global.System.Data.DataColumn
        
        Private column绩计分 As Global.System.Data.DataColumn
        
        Private column学期总分 As Global.System.Data.DataColumn
        
        Private column学期排名 As Global.System.Data.DataColumn
        
        Private column学期等级 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 师德分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column师德分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 遵纪守法Column() As Global.System.Data.DataColumn
            Get
                Return Me.column遵纪守法
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 遵纪分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column遵纪分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 德计分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column德计分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 年级类型Column() As Global.System.Data.DataColumn
            Get
                Return Me.column年级类型
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 年类分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column年类分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 社会工作Column() As Global.System.Data.DataColumn
            Get
                Return Me.column社会工作
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 社会分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column社会分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 公开课质Column() As Global.System.Data.DataColumn
            Get
                Return Me.column公开课质
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 公开分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column公开分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 班主任能Column() As Global.System.Data.DataColumn
            Get
                Return Me.column班主任能
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 班任分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column班任分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 上课计量Column() As Global.System.Data.DataColumn
            Get
                Return Me.column上课计量
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 上课分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column上课分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 备课情况Column() As Global.System.Data.DataColumn
            Get
                Return Me.column备课情况
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 备课分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column备课分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 第二课堂Column() As Global.System.Data.DataColumn
            Get
                Return Me.column第二课堂
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 第二分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column第二分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 教研情况Column() As Global.System.Data.DataColumn
            Get
                Return Me.column教研情况
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 教研分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column教研分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 能计分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column能计分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 出勤情况Column() As Global.System.Data.DataColumn
            Get
                Return Me.column出勤情况
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 出勤分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column出勤分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 科组评价Column() As Global.System.Data.DataColumn
            Get
                Return Me.column科组评价
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 科评分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column科评分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 级组评价Column() As Global.System.Data.DataColumn
            Get
                Return Me.column级组评价
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 组评分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column组评分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 领导评价Column() As Global.System.Data.DataColumn
            Get
                Return Me.column领导评价
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 领评分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column领评分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学生评价Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学生评价
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学评分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学评分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 培优补差Column() As Global.System.Data.DataColumn
            Get
                Return Me.column培优补差
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 培优分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column培优分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 勤计分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column勤计分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 均分情况Column() As Global.System.Data.DataColumn
            Get
                Return Me.column均分情况
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 均分分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column均分分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 优秀率Column() As Global.System.Data.DataColumn
            Get
                Return Me.column优秀率
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 优率分Column() As Global.System.Data.DataColumn
            Get
                Return Me.column优率分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 合格率Column() As Global.System.Data.DataColumn
            Get
                Return Me.column合格率
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSYWKHRowChanging As JSYWKHRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSYWKHRowChanged As JSYWKHRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSYWKHRowDeleting As JSYWKHRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSYWKHRowDeleted As JSYWKHRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "JSYWKH"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
