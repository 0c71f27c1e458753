Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KECHBI3DataTable
        Inherits Global.System.Data.TypedTableBase(Of KECHBI3Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.column学年度 = New Global.System.Data.DataColumn("学年度", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学年度)
            Me.column学期 = New Global.System.Data.DataColumn("学期", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学期)
            Me.column姓名 = New Global.System.Data.DataColumn("姓名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column姓名)
            Me.column星期10 = New Global.System.Data.DataColumn("星期10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期10)
            Me.column星期11 = New Global.System.Data.DataColumn("星期11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期11)
            Me.column星期12 = New Global.System.Data.DataColumn("星期12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期12)
            Me.column星期13 = New Global.System.Data.DataColumn("星期13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期13)
            Me.column星期14 = New Global.System.Data.DataColumn("星期14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期14)
            Me.column星期15 = New Global.System.Data.DataColumn("星期15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期15)
            Me.column星期16 = New Global.System.Data.DataColumn("星期16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期16)
            Me.column星期17 = New Global.System.Data.DataColumn("星期17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期17)
            Me.column星期18 = New Global.System.Data.DataColumn("星期18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期18)
            Me.column星期19 = New Global.System.Data.DataColumn("星期19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期19)
            Me.column星期20 = New Global.System.Data.DataColumn("星期20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期20)
            Me.column星期21 = New Global.System.Data.DataColumn("星期21", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期21)
            Me.column星期22 = New Global.System.Data.DataColumn("星期22", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期22)
            Me.column星期23 = New Global.System.Data.DataColumn("星期23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期23)
            Me.column星期24 = New Global.System.Data.DataColumn("星期24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期24)
            Me.column星期25 = New Global.System.Data.DataColumn("星期25", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期25)
            Me.column星期26 = New Global.System.Data.DataColumn("星期26", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期26)
            Me.column星期27 = New Global.System.Data.DataColumn("星期27", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期27)
            Me.column星期28 = New Global.System.Data.DataColumn("星期28", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期28)
            Me.column星期29 = New Global.System.Data.DataColumn("星期29", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期29)
            Me.column星期30 = New Global.System.Data.DataColumn("星期30", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期30)
            Me.column星期31 = New Global.System.Data.DataColumn("星期31", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期31)
            Me.column星期32 = New Global.System.Data.DataColumn("星期32", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期32)
            Me.column星期33 = New Global.System.Data.DataColumn("星期33", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期33)
            Me.column星期34 = New Global.System.Data.DataColumn("星期34", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期34)
            Me.column星期35 = New Global.System.Data.DataColumn("星期35", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期35)
            Me.column星期36 = New Global.System.Data.DataColumn("星期36", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期36)
            Me.column星期37 = New Global.System.Data.DataColumn("星期37", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期37)
            Me.column星期38 = New Global.System.Data.DataColumn("星期38", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期38)
            Me.column星期39 = New Global.System.Data.DataColumn("星期39", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期39)
            Me.column星期40 = New Global.System.Data.DataColumn("星期40", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期40)
            Me.column星期41 = New Global.System.Data.DataColumn("星期41", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期41)
            Me.column星期42 = New Global.System.Data.DataColumn("星期42", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期42)
            Me.column星期43 = New Global.System.Data.DataColumn("星期43", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期43)
            Me.column星期44 = New Global.System.Data.DataColumn("星期44", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期44)
            Me.column星期45 = New Global.System.Data.DataColumn("星期45", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期45)
            Me.column星期46 = New Global.System.Data.DataColumn("星期46", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期46)
            Me.column星期47 = New Global.System.Data.DataColumn("星期47", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期47)
            Me.column星期48 = New Global.System.Data.DataColumn("星期48", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期48)
            Me.column星期49 = New Global.System.Data.DataColumn("星期49", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期49)
            Me.column星期50 = New Global.System.Data.DataColumn("星期50", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期50)
            Me.column星期51 = New Global.System.Data.DataColumn("星期51", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期51)
            Me.column星期52 = New Global.System.Data.DataColumn("星期52", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期52)
            Me.column星期53 = New Global.System.Data.DataColumn("星期53", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期53)
            Me.column星期54 = New Global.System.Data.DataColumn("星期54", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期54)
            Me.column星期55 = New Global.System.Data.DataColumn("星期55", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期55)
            Me.column星期56 = New Global.System.Data.DataColumn("星期56", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期56)
            Me.column星期57 = New Global.System.Data.DataColumn("星期57", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期57)
            Me.column星期58 = New Global.System.Data.DataColumn("星期58", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期58)
            Me.column星期59 = New Global.System.Data.DataColumn("星期59", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期59)
            Me.column星期60 = New Global.System.Data.DataColumn("星期60", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期60)
            Me.column星期61 = New Global.System.Data.DataColumn("星期61", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期61)
            Me.column星期62 = New Global.System.Data.DataColumn("星期62", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期62)
            Me.column星期63 = New Global.System.Data.DataColumn("星期63", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期63)
            Me.column星期64 = New Global.System.Data.DataColumn("星期64", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期64)
            Me.column星期65 = New Global.System.Data.DataColumn("星期65", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期65)
            Me.column星期66 = New Global.System.Data.DataColumn("星期66", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期66)
            Me.column星期67 = New Global.System.Data.DataColumn("星期67", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期67)
            Me.column星期68 = New Global.System.Data.DataColumn("星期68", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期68)
            Me.column星期69 = New Global.System.Data.DataColumn("星期69", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期69)
            Me.column星期70 = New Global.System.Data.DataColumn("星期70", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期70)
            Me.column星期71 = New Global.System.Data.DataColumn("星期71", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期71)
            Me.column星期72 = New Global.System.Data.DataColumn("星期72", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期72)
            Me.column星期73 = New Global.System.Data.DataColumn("星期73", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期73)
            Me.column星期74 = New Global.System.Data.DataColumn("星期74", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期74)
            Me.column星期75 = New Global.System.Data.DataColumn("星期75", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期75)
            Me.column星期76 = New Global.System.Data.DataColumn("星期76", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期76)
            Me.column星期77 = New Global.System.Data.DataColumn("星期77", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期77)
            Me.column星期78 = New Global.System.Data.DataColumn("星期78", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期78)
            Me.column星期79 = New Global.System.Data.DataColumn("星期79", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column星期79)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.column班别 = New Global.System.Data.DataColumn("班别", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column班别)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.column学年度.MaxLength = 9
            Me.column学期.MaxLength = 8
            Me.column姓名.MaxLength = 20
            Me.column星期10.MaxLength = 24
            Me.column星期11.MaxLength = 24
            Me.column星期12.MaxLength = 24
            Me.column星期13.MaxLength = 24
            Me.column星期14.MaxLength = 24
            Me.column星期15.MaxLength = 24
            Me.column星期16.MaxLength = 24
            Me.column星期17.MaxLength = 24
            Me.column星期18.MaxLength = 24
            Me.column星期19.MaxLength = 24
            Me.column星期20.MaxLength = 24
            Me.column星期21.MaxLength = 24
            Me.column星期22.MaxLength = 24
            Me.column星期23.MaxLength = 24
            Me.column星期24.MaxLength = 24
            Me.column星期25.MaxLength = 24
            Me.column星期26.MaxLength = 24
            Me.column星期27.MaxLength = 24
            Me.column星期28.MaxLength = 24
            Me.column星期29.MaxLength = 24
            Me.column星期30.MaxLength = 24
            Me.column星期31.MaxLength = 24
            Me.column星期32.MaxLength = 24
            Me.column星期33.MaxLength = 24
            Me.column星期34.MaxLength = 24
            Me.column星期35.MaxLength = 24
            Me.column星期36.MaxLength = 24
            Me.column星期37.MaxLength = 24
            Me.column星期38.MaxLength = 24
            Me.column星期39.MaxLength = 24
            Me.column星期40.MaxLength = 24
            Me.column星期41.MaxLength = 24
            Me.column星期42.MaxLength = 24
            Me.column星期43.MaxLength = 24
            Me.column星期44.MaxLength = 24
            Me.column星期45.MaxLength = 24
            Me.column星期46.MaxLength = 24
            Me.column星期47.MaxLength = 24
            Me.column星期48.MaxLength = 24
            Me.column星期49.MaxLength = 24
            Me.column星期50.MaxLength = 24
            Me.column星期51.MaxLength = 24
            Me.column星期52.MaxLength = 24
            Me.column星期53.MaxLength = 24
            Me.column星期54.MaxLength = 24
            Me.column星期55.MaxLength = 24
            Me.column星期56.MaxLength = 24
            Me.column星期57.MaxLength = 24
            Me.column星期58.MaxLength = 24
            Me.column星期59.MaxLength = 24
            Me.column星期60.MaxLength = 24
            Me.column星期61.MaxLength = 24
            Me.column星期62.MaxLength = 24
            Me.column星期63.MaxLength = 24
            Me.column星期64.MaxLength = 24
            Me.column星期65.MaxLength = 24
            Me.column星期66.MaxLength = 24
            Me.column星期67.MaxLength = 24
            Me.column星期68.MaxLength = 24
            Me.column星期69.MaxLength = 24
            Me.column星期70.MaxLength = 24
            Me.column星期71.MaxLength = 24
            Me.column星期72.MaxLength = 24
            Me.column星期73.MaxLength = 24
            Me.column星期74.MaxLength = 24
            Me.column星期75.MaxLength = 24
            Me.column星期76.MaxLength = 24
            Me.column星期77.MaxLength = 24
            Me.column星期78.MaxLength = 24
            Me.column星期79.MaxLength = 24
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.column班别.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewKECHBI3Row() As KECHBI3Row
            Return CType(Me.NewRow,KECHBI3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KECHBI3Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KECHBI3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent KECHBI3RowChanged(Me, New KECHBI3RowChangeEvent(CType(e.Row,KECHBI3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent KECHBI3RowChanging(Me, New KECHBI3RowChangeEvent(CType(e.Row,KECHBI3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent KECHBI3RowDeleted(Me, New KECHBI3RowChangeEvent(CType(e.Row,KECHBI3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent KECHBI3RowDeleting(Me, New KECHBI3RowChangeEvent(CType(e.Row,KECHBI3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveKECHBI3Row(ByVal row As KECHBI3Row)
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
            attribute2.FixedValue = "KECHBI3DataTable"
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
    Partial Public Class JSDANGANDataTable
        Inherits Global.System.Data.TypedTableBase(Of JSDANGANRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private column学年度 As Global.System.Data.DataColumn
        
        Private column学期 As Global.System.Data.DataColumn
        
        Private column姓名 As Global.System.Data.DataColumn
        
        Private column科目 As Global.System.Data.DataColumn
        
        Private column任教班级 As Global.System.Data.DataColumn
        
        Private column学生人数 As Global.System.Data.DataColumn
        
        Private column班主任 As Global.System.Data.DataColumn
        
        Private column科级长 As Global.System.Data.DataColumn
        
        Private column上课节数 As Global.System.Data.DataColumn
        
        Private column平均 As Global.System.Data.DataColumn
        
        Private column合格率 As Global.System.Data.DataColumn
        
        Private column优秀率 As Global.System.Data.DataColumn
        
        Private column学困率 As Global.System.Data.DataColumn
        
        Private column校平均 As Global.System.Data.DataColumn
        
        Private column校合格率 As Global.System.Data.DataColumn
        
        Private column校优秀率 As Global.System.Data.DataColumn
        
        Private column校学困率 As Global.System.Data.DataColumn
        
        Private column平均对比 As Global.System.Data.DataColumn
        
        Private column合格对比 As Global.System.Data.DataColumn
        
        Private column优秀对比 As Global.System.Data.DataColumn
        
        Private column学困对比 As Global.System.Data.DataColumn
        
        Private column年度考核 As Global.System.Data.DataColumn
        
        Private column教学计划 As Global.System.Data.DataColumn
        
        Private column教学总结 As Global.System.Data.DataColumn
        
        Private column公开课 As Global.System.Data.DataColumn
        
        Private column教师获奖 As Global.System.Data.DataColumn
        
        Private column指导学生 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "JSDANGAN"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学年度Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学年度
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学期Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学期
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 姓名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column姓名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 科目Column() As Global.System.Data.DataColumn
            Get
                Return Me.column科目
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 任教班级Column() As Global.System.Data.DataColumn
            Get
                Return Me.column任教班级
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学生人数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学生人数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 班主任Column() As Global.System.Data.DataColumn
            Get
                Return Me.column班主任
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 科级长Column() As Global.System.Data.DataColumn
            Get
                Return Me.column科级长
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 上课节数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column上课节数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 平均Column() As Global.System.Data.DataColumn
            Get
                Return Me.column平均
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 合格率Column() As Global.System.Data.DataColumn
            Get
                Return Me.column合格率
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
        Public ReadOnly Property 学困率Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学困率
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 校平均Column() As Global.System.Data.DataColumn
            Get
                Return Me.column校平均
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 校合格率Column() As Global.System.Data.DataColumn
            Get
                Return Me.column校合格率
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 校优秀率Column() As Global.System.Data.DataColumn
            Get
                Return Me.column校优秀率
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 校学困率Column() As Global.System.Data.DataColumn
            Get
                Return Me.column校学困率
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSDANGANRowChanging As JSDANGANRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSDANGANRowChanged As JSDANGANRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSDANGANRowDeleting As JSDANGANRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event JSDANGANRowDeleted As JSDANGANRowChangeEventHandler
        
    End Class
    
End Class
