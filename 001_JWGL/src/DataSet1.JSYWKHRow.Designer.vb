Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class JSYWKHRow
        Inherits Global.System.Data.DataRow
        
        Private tableJSYWKH As JSYWKHDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableJSYWKH = CType(Me.Table,JSYWKHDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 师德分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.师德分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""师德分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.师德分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 遵纪守法() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.遵纪守法Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""遵纪守法""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.遵纪守法Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 遵纪分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.遵纪分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""遵纪分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.遵纪分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 德计分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.德计分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""德计分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.德计分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 年级类型() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.年级类型Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""年级类型""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.年级类型Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 年类分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.年类分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""年类分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.年类分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 社会工作() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.社会工作Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""社会工作""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.社会工作Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 社会分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.社会分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""社会分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.社会分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 公开课质() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.公开课质Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""公开课质""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.公开课质Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 公开分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.公开分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""公开分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.公开分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 班主任能() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.班主任能Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""班主任能""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.班主任能Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 班任分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.班任分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""班任分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.班任分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 上课计量() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.上课计量Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""上课计量""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.上课计量Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 上课分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.上课分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""上课分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.上课分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 备课情况() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.备课情况Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""备课情况""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.备课情况Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 备课分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.备课分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""备课分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.备课分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 第二课堂() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.第二课堂Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""第二课堂""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.第二课堂Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 第二分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.第二分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""第二分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.第二分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 教研情况() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.教研情况Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""教研情况""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.教研情况Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 教研分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.教研分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""教研分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.教研分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 能计分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.能计分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""能计分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.能计分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 出勤情况() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.出勤情况Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""出勤情况""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.出勤情况Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 出勤分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.出勤分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""出勤分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.出勤分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 科组评价() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.科组评价Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""科组评价""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.科组评价Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 科评分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.科评分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""科评分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.科评分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 级组评价() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.级组评价Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""级组评价""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.级组评价Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 组评分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.组评分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""组评分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.组评分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 领导评价() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.领导评价Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""领导评价""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.领导评价Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 领评分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.领评分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""领评分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.领评分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 学生评价() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.学生评价Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""学生评价""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.学生评价Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 学评分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.学评分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""学评分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.学评分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 培优补差() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.培优补差Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""培优补差""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.培优补差Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 培优分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.培优分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""培优分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.培优分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 勤计分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.勤计分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""勤计分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.勤计分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 均分情况() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.均分情况Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""均分情况""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.均分情况Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 均分分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.均分分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""均分分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.均分分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 优秀率() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.优秀率Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""优秀率""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.优秀率Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 优率分() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.优率分Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""优率分""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.优率分Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 合格率() As String
            Get
                Try 
                    Return CType(Me(Me.tableJSYWKH.合格率Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""JSYWKH""中列""合格率""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableJSYWKH.合格率Column) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class JSDATARowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As JSDATARow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As JSDATARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class XSXJRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As XSXJRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As XSXJRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class KECHBI3RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As KECHBI3Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As KECHBI3Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class JSDANGANRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As JSDANGANRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As JSDANGANRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class JSYWKHRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As JSYWKHRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As JSYWKHRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
End Class
