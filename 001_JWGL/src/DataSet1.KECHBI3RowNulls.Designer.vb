Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KECHBI3Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期47() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期47Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期47""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期47Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期48() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期48Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期48""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期48Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期49() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期49Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期49""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期49Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期50() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期50Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期50""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期50Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期51() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期51Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期51""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期51Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期52() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期52Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期52""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期52Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期53() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期53Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期53""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期53Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期54() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期54Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期54""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期54Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期55() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期55Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期55""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期55Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期56() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期56Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期56""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期56Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期57() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期57Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期57""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期57Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期58() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期58Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期58""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期58Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期59() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期59Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期59""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期59Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期60() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期60Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期60""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期60Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期61() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期61Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期61""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期61Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期62() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期62Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期62""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期62Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期63() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期63Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期63""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期63Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期64() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期64Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期64""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期64Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期65() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期65Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期65""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期65Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期66() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期66Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期66""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期66Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期67() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期67Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期67""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期67Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期68() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期68Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期68""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期68Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期69() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期69Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期69""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期69Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期70() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期70Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期70""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期70Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期71() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期71Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期71""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期71Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期72() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期72Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期72""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期72Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期73() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期73Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期73""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期73Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期74() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期74Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期74""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期74Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期75() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期75Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期75""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期75Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期76() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期76Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期76""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期76Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期77() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期77Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期77""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期77Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期78() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期78Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期78""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期78Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 星期79() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.星期79Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""星期79""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.星期79Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableKECHBI3.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableKECHBI3.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 班别() As String
            Get
                Try 
                    Return CType(Me(Me.tableKECHBI3.班别Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""KECHBI3""中列""班别""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableKECHBI3.班别Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is学年度Null() As Boolean
            Return Me.IsNull(Me.tableKECHBI3.学年度Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set学年度Null()
            Me(Me.tableKECHBI3.学年度Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is学期Null() As Boolean
            Return Me.IsNull(Me.tableKECHBI3.学期Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set学期Null()
            Me(Me.tableKECHBI3.学期Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is姓名Null() As Boolean
            Return Me.IsNull(Me.tableKECHBI3.姓名Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set姓名Null()
            Me(Me.tableKECHBI3.姓名Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is星期10Null() As Boolean
            Return Me.IsNull(Me.tableKECHBI3.星期10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set星期10Null()
            Me(Me.tableKECHBI3.星期10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is星期11Null() As Boolean
            Return Me.IsNull(Me.tableKECHBI3.星期11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set星期11Null()
            Me(Me.tableKECHBI3.星期11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is星期12Null() As Boolean
            Return Me.IsNull(Me.tableKECHBI3.星期12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set星期12Null()
            Me(Me.tableKECHBI3.星期12Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class JSDANGANRow
        Inherits Global.System.Data.DataRow
        
        Private tableJSDANGAN As JSDANGANDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableJSDANGAN = CType(Me.Table,JSDANGANDataTable)
        End Sub
    End Class
    
End Class
