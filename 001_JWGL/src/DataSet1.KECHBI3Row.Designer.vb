Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KECHBI3Row
        Inherits Global.System.Data.DataRow
        
        Private tableKECHBI3 As KECHBI3DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKECHBI3 = CType(Me.Table,KECHBI3DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 学期() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.学期Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““学期””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.学期Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 姓名() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.姓名Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““姓名””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.姓名Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期10() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期10””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期11() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期11””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期12() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期12””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期13() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期13””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期14() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期14””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期15() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期15””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期16() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期16””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期17() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期17””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期18() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期18””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期19() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期19””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期20() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期20””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期21() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期21””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期22() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期22””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期23() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期23””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期24() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期24””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期25() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期25””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期26() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期26””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期27() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期27Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期27””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期28() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期28””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期29() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期29Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期29””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期30() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期30Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期30””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期31() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期31Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期31””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期32() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期32Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期32””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期33() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期33Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期33””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期34() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期34””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期35() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期35Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期35””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期36() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期36Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期36””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期37() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期37Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期37””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期38() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期38Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期38””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期39() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期39Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期39””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期40() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期40Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期40””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期41() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期41Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期41””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期42() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期42Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期42””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期43() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期43Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期43””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期43Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期44() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期44Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期44””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期44Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期45() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期45Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期45””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期46() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期46Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““KECHBI3””中列““星期46””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期46Column) = value
            End Set
        End Property
        
    End Class
    
End Class
