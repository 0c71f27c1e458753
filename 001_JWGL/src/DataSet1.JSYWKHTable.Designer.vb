Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class JSYWKHDataTable
        Inherits Global.System.Data.TypedTableBase(Of JSYWKHRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.column学年度 = MyBase.Columns("学年度")
            Me.column学期 = MyBase.Columns("学期")
            Me.column姓名 = MyBase.Columns("姓名")
            Me.column全年总分 = MyBase.Columns("全年总分")
            Me.column全年排名 = MyBase.Columns("全年排名")
            Me.column全年等级 = MyBase.Columns("全年等级")
            Me.column思想政治 = MyBase.Columns("思想政治")
            Me.column思政分 = MyBase.Columns("思政分")
            Me.column师德师风 = MyBase.Columns("师德师风")
            Me.column师德分 = MyBase.Columns("师德分")
            Me.column遵纪守法 = MyBase.Columns("遵纪守法")
            Me.column遵纪分 = MyBase.Columns("遵纪分")
            Me.column德计分 = MyBase.Columns("德计分")
            Me.column年级类型 = MyBase.Columns("年级类型")
            Me.column年类分 = MyBase.Columns("年类分")
            Me.column社会工作 = MyBase.Columns("社会工作")
            Me.column社会分 = MyBase.Columns("社会分")
            Me.column公开课质 = MyBase.Columns("公开课质")
            Me.column公开分 = MyBase.Columns("公开分")
            Me.column班主任能 = MyBase.Columns("班主任能")
            Me.column班任分 = MyBase.Columns("班任分")
            Me.column上课计量 = MyBase.Columns("上课计量")
            Me.column上课分 = MyBase.Columns("上课分")
            Me.column备课情况 = MyBase.Columns("备课情况")
            Me.column备课分 = MyBase.Columns("备课分")
            Me.column第二课堂 = MyBase.Columns("第二课堂")
            Me.column第二分 = MyBase.Columns("第二分")
            Me.column教研情况 = MyBase.Columns("教研情况")
            Me.column教研分 = MyBase.Columns("教研分")
            Me.column能计分 = MyBase.Columns("能计分")
            Me.column出勤情况 = MyBase.Columns("出勤情况")
            Me.column出勤分 = MyBase.Columns("出勤分")
            Me.column科组评价 = MyBase.Columns("科组评价")
            Me.column科评分 = MyBase.Columns("科评分")
            Me.column级组评价 = MyBase.Columns("级组评价")
            Me.column组评分 = MyBase.Columns("组评分")
            Me.column领导评价 = MyBase.Columns("领导评价")
            Me.column领评分 = MyBase.Columns("领评分")
            Me.column学生评价 = MyBase.Columns("学生评价")
            Me.column学评分 = MyBase.Columns("学评分")
            Me.column培优补差 = MyBase.Columns("培优补差")
            Me.column培优分 = MyBase.Columns("培优分")
            Me.column勤计分 = MyBase.Columns("勤计分")
            Me.column均分情况 = MyBase.Columns("均分情况")
            Me.column均分分 = MyBase.Columns("均分分")
            Me.column优秀率 = MyBase.Columns("优秀率")
            Me.column优率分 = MyBase.Columns("优率分")
            Me.column合格率 = MyBase.Columns("合格率")
            Me.column合率分 = MyBase.Columns("合率分")
            Me.column学困率 = MyBase.Columns("学困率")
            Me.column困率分 = MyBase.Columns("困率分")
            Me.column论文情况 = MyBase.Columns("论文情况")
            Me.column论文分 = MyBase.Columns("论文分")
            Me.column竞赛情况 = MyBase.Columns("竞赛情况")
            Me.column竞赛分 = MyBase.Columns("竞赛分")
            Me.column其他分 = MyBase.Columns("其他分")
            Me.column绩计分 = MyBase.Columns("绩计分")
            Me.column学期总分 = MyBase.Columns("学期总分")
            Me.column学期排名 = MyBase.Columns("学期排名")
            Me.column学期等级 = MyBase.Columns("学期等级")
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
            Me.column全年总分 = New Global.System.Data.DataColumn("全年总分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column全年总分)
            Me.column全年排名 = New Global.System.Data.DataColumn("全年排名", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column全年排名)
            Me.column全年等级 = New Global.System.Data.DataColumn("全年等级", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column全年等级)
            Me.column思想政治 = New Global.System.Data.DataColumn("思想政治", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column思想政治)
            Me.column思政分 = New Global.System.Data.DataColumn("思政分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column思政分)
            Me.column师德师风 = New Global.System.Data.DataColumn("师德师风", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column师德师风)
            Me.column师德分 = New Global.System.Data.DataColumn("师德分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column师德分)
            Me.column遵纪守法 = New Global.System.Data.DataColumn("遵纪守法", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column遵纪守法)
            Me.column遵纪分 = New Global.System.Data.DataColumn("遵纪分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column遵纪分)
            Me.column德计分 = New Global.System.Data.DataColumn("德计分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column德计分)
            Me.column年级类型 = New Global.System.Data.DataColumn("年级类型", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column年级类型)
            Me.column年类分 = New Global.System.Data.DataColumn("年类分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column年类分)
            Me.column社会工作 = New Global.System.Data.DataColumn("社会工作", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column社会工作)
            Me.column社会分 = New Global.System.Data.DataColumn("社会分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column社会分)
            Me.column公开课质 = New Global.System.Data.DataColumn("公开课质", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column公开课质)
            Me.column公开分 = New Global.System.Data.DataColumn("公开分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column公开分)
            Me.column班主任能 = New Global.System.Data.DataColumn("班主任能", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column班主任能)
            Me.column班任分 = New Global.System.Data.DataColumn("班任分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column班任分)
            Me.column上课计量 = New Global.System.Data.DataColumn("上课计量", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column上课计量)
            Me.column上课分 = New Global.System.Data.DataColumn("上课分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column上课分)
            Me.column备课情况 = New Global.System.Data.DataColumn("备课情况", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column备课情况)
            Me.column备课分 = New Global.System.Data.DataColumn("备课分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column备课分)
            Me.column第二课堂 = New Global.System.Data.DataColumn("第二课堂", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column第二课堂)
            Me.column第二分 = New Global.System.Data.DataColumn("第二分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column第二分)
            Me.column教研情况 = New Global.System.Data.DataColumn("教研情况", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column教研情况)
            Me.column教研分 = New Global.System.Data.DataColumn("教研分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column教研分)
            Me.column能计分 = New Global.System.Data.DataColumn("能计分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column能计分)
            Me.column出勤情况 = New Global.System.Data.DataColumn("出勤情况", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column出勤情况)
            Me.column出勤分 = New Global.System.Data.DataColumn("出勤分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column出勤分)
            Me.column科组评价 = New Global.System.Data.DataColumn("科组评价", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column科组评价)
            Me.column科评分 = New Global.System.Data.DataColumn("科评分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column科评分)
            Me.column级组评价 = New Global.System.Data.DataColumn("级组评价", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column级组评价)
            Me.column组评分 = New Global.System.Data.DataColumn("组评分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column组评分)
            Me.column领导评价 = New Global.System.Data.DataColumn("领导评价", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column领导评价)
            Me.column领评分 = New Global.System.Data.DataColumn("领评分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column领评分)
            Me.column学生评价 = New Global.System.Data.DataColumn("学生评价", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学生评价)
            Me.column学评分 = New Global.System.Data.DataColumn("学评分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学评分)
            Me.column培优补差 = New Global.System.Data.DataColumn("培优补差", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column培优补差)
            Me.column培优分 = New Global.System.Data.DataColumn("培优分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column培优分)
            Me.column勤计分 = New Global.System.Data.DataColumn("勤计分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column勤计分)
            Me.column均分情况 = New Global.System.Data.DataColumn("均分情况", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column均分情况)
            Me.column均分分 = New Global.System.Data.DataColumn("均分分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column均分分)
            Me.column优秀率 = New Global.System.Data.DataColumn("优秀率", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column优秀率)
            Me.column优率分 = New Global.System.Data.DataColumn("优率分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column优率分)
            Me.column合格率 = New Global.System.Data.DataColumn("合格率", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column合格率)
            Me.column合率分 = New Global.System.Data.DataColumn("合率分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column合率分)
            Me.column学困率 = New Global.System.Data.DataColumn("学困率", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学困率)
            Me.column困率分 = New Global.System.Data.DataColumn("困率分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column困率分)
            Me.column论文情况 = New Global.System.Data.DataColumn("论文情况", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column论文情况)
            Me.column论文分 = New Global.System.Data.DataColumn("论文分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column论文分)
            Me.column竞赛情况 = New Global.System.Data.DataColumn("竞赛情况", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column竞赛情况)
            Me.column竞赛分 = New Global.System.Data.DataColumn("竞赛分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column竞赛分)
            Me.column其他分 = New Global.System.Data.DataColumn("其他分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column其他分)
            Me.column绩计分 = New Global.System.Data.DataColumn("绩计分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column绩计分)
            Me.column学期总分 = New Global.System.Data.DataColumn("学期总分", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学期总分)
            Me.column学期排名 = New Global.System.Data.DataColumn("学期排名", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学期排名)
            Me.column学期等级 = New Global.System.Data.DataColumn("学期等级", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学期等级)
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
            Me.column全年等级.MaxLength = 6
            Me.column思想政治.MaxLength = 10
            Me.column师德师风.MaxLength = 10
            Me.column遵纪守法.MaxLength = 10
            Me.column年级类型.MaxLength = 10
            Me.column社会工作.MaxLength = 10
            Me.column公开课质.MaxLength = 10
            Me.column班主任能.MaxLength = 10
            Me.column上课计量.MaxLength = 10
            Me.column备课情况.MaxLength = 10
            Me.column第二课堂.MaxLength = 10
            Me.column教研情况.MaxLength = 10
            Me.column出勤情况.MaxLength = 10
            Me.column科组评价.MaxLength = 10
            Me.column级组评价.MaxLength = 10
            Me.column领导评价.MaxLength = 10
            Me.column学生评价.MaxLength = 10
            Me.column培优补差.MaxLength = 10
            Me.column均分情况.MaxLength = 10
            Me.column优秀率.MaxLength = 10
            Me.column合格率.MaxLength = 10
            Me.column学困率.MaxLength = 10
            Me.column论文情况.MaxLength = 10
            Me.column竞赛情况.MaxLength = 10
            Me.column学期等级.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewJSYWKHRow() As JSYWKHRow
            Return CType(Me.NewRow,JSYWKHRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New JSYWKHRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(JSYWKHRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.JSYWKHRowChangedEvent) Is Nothing) Then
                RaiseEvent JSYWKHRowChanged(Me, New JSYWKHRowChangeEvent(CType(e.Row,JSYWKHRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.JSYWKHRowChangingEvent) Is Nothing) Then
                RaiseEvent JSYWKHRowChanging(Me, New JSYWKHRowChangeEvent(CType(e.Row,JSYWKHRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.JSYWKHRowDeletedEvent) Is Nothing) Then
                RaiseEvent JSYWKHRowDeleted(Me, New JSYWKHRowChangeEvent(CType(e.Row,JSYWKHRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.JSYWKHRowDeletingEvent) Is Nothing) Then
                RaiseEvent JSYWKHRowDeleting(Me, New JSYWKHRowChangeEvent(CType(e.Row,JSYWKHRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveJSYWKHRow(ByVal row As JSYWKHRow)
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
            attribute2.FixedValue = "JSYWKHDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class JSDATARow
        Inherits Global.System.Data.DataRow
        
        Private tableJSDATA As JSDATADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableJSDATA = CType(Me.Table,JSDATADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableJSDATA.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableJSDATA.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 姓名() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.姓名Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""姓名""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.姓名Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 性别() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.性别Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""性别""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.性别Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 出生() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.出生Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""出生""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.出生Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 学历() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.学历Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""学历""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.学历Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 职称() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.职称Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""职称""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.职称Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 专业() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.专业Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""专业""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.专业Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 毕业院校() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.毕业院校Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""毕业院校""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.毕业院校Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 教学时间() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.教学时间Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""教学时间""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.教学时间Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 相片() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.相片Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""相片""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.相片Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 身份证号() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.身份证号Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""身份证号""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.身份证号Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 住址() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSDATA.住址Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSDATA""中列""住址""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSDATA.住址Column) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class XSXJRow
        Inherits Global.System.Data.DataRow
        
        Private tableXSXJ As XSXJDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableXSXJ = CType(Me.Table,XSXJDataTable)
        End Sub
    End Class
    
End Class
