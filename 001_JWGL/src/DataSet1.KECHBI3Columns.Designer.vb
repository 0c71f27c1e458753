Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KECHBI3DataTable
        Inherits Global.System.Data.TypedTableBase(Of KECHBI3Row)
        
        Private column学年度 As Global.System.Data.DataColumn
        
        Private column学期 As Global.System.Data.DataColumn
        
        Private column姓名 As Global.System.Data.DataColumn
        
        Private column星期10 As Global.System.Data.DataColumn
        
        Private column星期11 As Global.System.Data.DataColumn
        
        Private column星期12 As Global.System.Data.DataColumn
        
        Private column星期13 As Global.System.Data.DataColumn
        
        Private column星期14 As Global.System.Data.DataColumn
        
        Private column星期15 As Global.System.Data.DataColumn
        
        Private column星期16 As Global.System.Data.DataColumn
        
        Private column星期17 As Global.System.Data.DataColumn
        
        Private column星期18 As Global.System.Data.DataColumn
        
        Private column星期19 As Global.System.Data.DataColumn
        
        Private column星期20 As Global.System.Data.DataColumn
        
        Private column星期21 As Global.System.Data.DataColumn
        
        Private column星期22 As Global.System.Data.DataColumn
        
        Private column星期23 As Global.System.Data.DataColumn
        
        Private column星期24 As Global.System.Data.DataColumn
        
        Private column星期25 As Global.System.Data.DataColumn
        
        Private column星期26 As Global.System.Data.DataColumn
        
        Private column星期27 As Global.System.Data.DataColumn
        
        Private column星期28 As Global.System.Data.DataColumn
        
        Private column星期29 As Global.System.Data.DataColumn
        
        Private column星期30 As Global.System.Data.DataColumn
        
        Private column星期31 As Global.System.Data.DataColumn
        
        Private column星期32 As Global.System.Data.DataColumn
        
        Private column星期33 As Global.System.Data.DataColumn
        
        Private column星期34 As Global.System.Data.DataColumn
        
        Private column星期35 As Global.System.Data.DataColumn
        
        Private column星期36 As Global.System.Data.DataColumn
        
        Private column星期37 As Global.System.Data.DataColumn
        
        Private column星期38 As Global.System.Data.DataColumn
        
        Private column星期39 As Global.System.Data.DataColumn
        
        Private column星期40 As Global.System.Data.DataColumn
        
        Private column星期41 As Global.System.Data.DataColumn
        
        Private column星期42 As Global.System.Data.DataColumn
        
        Private column星期43 As Global.System.Data.DataColumn
        
        Private column星期44 As Global.System.Data.DataColumn
        
        Private column星期45 As Global.System.Data.DataColumn
        
        Private column星期46 As Global.System.Data.DataColumn
        
        Private column星期47 As Global.System.Data.DataColumn
        
        Private column星期48 As Global.System.Data.DataColumn
        
        Private column星期49 As Global.System.Data.DataColumn
        
        Private column星期50 As Global.System.Data.DataColumn
        
        Private column星期51 As Global.System.Data.DataColumn
        
        Private column星期52 As Global.System.Data.DataColumn
        
        Private column星期53 As Global.System.Data.DataColumn
        
        Private column星期54 As Global.System.Data.DataColumn
        
        Private column星期55 As Global.System.Data.DataColumn
        
        Private column星期56 As Global.System.Data.DataColumn
        
        Private column星期57 As Global.System.Data.DataColumn
        
        Private column星期58 As Global.System.Data.DataColumn
        
        Private column星期59 As Global.System.Data.DataColumn
        
        Private column星期60 As Global.System.Data.DataColumn
        
        Private column星期61 As Global.System.Data.DataColumn
        
        Private column星期62 As Global.System.Data.DataColumn
        
        Private column星期63 As Global.System.Data.DataColumn
        
        Private column星期64 As Global.System.Data.DataColumn
        
        Private column星期65 As Global.System.Data.DataColumn
        
        Private column星期66 As Global.System.Data.DataColumn
        
        Private column星期67 As Global.System.Data.DataColumn
        
        Private column星期68 As Global.System.Data.DataColumn
        
        Private column星期69 As Global.System.Data.DataColumn
        
        Private column星期70 As Global.System.Data.DataColumn
        
        Private column星期71 As Global.System.Data.DataColumn
        
        Private column星期72 As Global.System.Data.DataColumn
        
        Private column星期73 As Global.System.Data.DataColumn
        
        Private column星期74 As Global.System.Data.DataColumn
        
        Private column星期75 As Global.System.Data.DataColumn
        
        Private column星期76 As Global.System.Data.DataColumn
        
        Private column星期77 As Global.System.Data.DataColumn
        
        Private column星期78 As Global.System.Data.DataColumn
        
        Private column星期79 As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private column班别 As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event KECHBI3RowChanging As KECHBI3RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event KECHBI3RowChanged As KECHBI3RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event KECHBI3RowDeleting As KECHBI3RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event KECHBI3RowDeleted As KECHBI3RowChangeEventHandler
        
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
        Public ReadOnly Property 星期10Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期11Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期12Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期13Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期14Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期15Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期16Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期17Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期18Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期19Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期20Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期21Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期22Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期23Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期24Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期25Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期26Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期27Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期28Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期28
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期29Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期29
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期30Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期30
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期31Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期31
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期32Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期32
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期33Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期33
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期34Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期35Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期35
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期36Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期36
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期37Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期37
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期38Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期38
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期39Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期39
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期40Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期40
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期41Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期41
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期42Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期42
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期43Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期43
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期44Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期44
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期45Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期45
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期46Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期46
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期47Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期47
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期48Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期48
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期49Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期49
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期50Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期50
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期51Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期51
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期52Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期52
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期53Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期53
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期54Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期54
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期55Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期55
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期56Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期56
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期57Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期57
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期58Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期58
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期59Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期59
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期60Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期60
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期61Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期61
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期62Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期62
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期63Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期63
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期64Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期64
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期65Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期65
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期66Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期66
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期67Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期67
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期68Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期68
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期69Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期69
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期70Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期70
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期71Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期71
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期72Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期72
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期73Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期73
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期74Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期74
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期75Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期75
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期76Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期76
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期77Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期77
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期78Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期78
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 星期79Column() As Global.System.Data.DataColumn
            Get
                Return Me.column星期79
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 班别Column() As Global.System.Data.DataColumn
            Get
                Return Me.column班别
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As KECHBI3Row
            Get
                Return CType(Me.Rows(index),KECHBI3Row)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddKECHBI3Row(ByVal row As KECHBI3Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddKECHBI3Row(ByVal 学年度 As String, ByVal 学期 As String, ByVal 姓名 As String, ByVal 星期10 As String, ByVal 星期11 As String, ByVal 星期12 As String, ByVal 星期13 As String, ByVal 星期14 As String, ByVal 星期15 As String, ByVal 星期16 As String, ByVal 星期17 As String, ByVal 星期18 As String, ByVal 星期19 As String, ByVal 星期20 As String, ByVal 星期21 As String, ByVal 星期22 As String, ByVal 星期23 As String, ByVal 星期24 As String, ByVal 星期25 As String, ByVal 星期26 As String, ByVal 星期27 As String, ByVal 星期28 As String, ByVal 星期29 As String, ByVal 星期30 As String, ByVal 星期31 As String, ByVal 星期32 As String, ByVal 星期33 As String, ByVal 星期34 As String, ByVal 星期35 As String, ByVal 星期36 As String, ByVal 星期37 As String, ByVal 星期38 As String, ByVal 星期39 As String, ByVal 星期40 As String, ByVal 星期41 As String, ByVal 星期42 As String, ByVal 星期43 As String, ByVal 星期44 As String, ByVal 星期45 As String, ByVal 星期46 As String, ByVal 星期47 As String, ByVal 星期48 As String, ByVal 星期49 As String, ByVal 星期50 As String, ByVal 星期51 As String, ByVal 星期52 As String, ByVal 星期53 As String, ByVal 星期54 As String, ByVal 星期55 As String, ByVal 星期56 As String, ByVal 星期57 As String, ByVal 星期58 As String, ByVal 星期59 As String, ByVal 星期60 As String, ByVal 星期61 As String, ByVal 星期62 As String, ByVal 星期63 As String, ByVal 星期64 As String, ByVal 星期65 As String, ByVal 星期66 As String, ByVal 星期67 As String, ByVal 星期68 As String, ByVal 星期69 As String, ByVal 星期70 As String, ByVal 星期71 As String, ByVal 星期72 As String, ByVal 星期73 As String, ByVal 星期74 As String, ByVal 星期75 As String, ByVal 星期76 As String, ByVal 星期77 As String, ByVal 星期78 As String, ByVal 星期79 As String, ByVal 班别 As String) As KECHBI3Row
            Dim rowKECHBI3Row As KECHBI3Row = CType(Me.NewRow,KECHBI3Row)
            Dim columnValuesArray() As Object = New Object() {学年度, 学期, 姓名, 星期10, 星期11, 星期12, 星期13, 星期14, 星期15, 星期16, 星期17, 星期18, 星期19, 星期20, 星期21, 星期22, 星期23, 星期24, 星期25, 星期26, 星期27, 星期28, 星期29, 星期30, 星期31, 星期32, 星期33, 星期34, 星期35, 星期36, 星期37, 星期38, 星期39, 星期40, 星期41, 星期42, 星期43, 星期44, 星期45, 星期46, 星期47, 星期48, 星期49, 星期50, 星期51, 星期52, 星期53, 星期54, 星期55, 星期56, 星期57, 星期58, 星期59, 星期60, 星期61, 星期62, 星期63, 星期64, 星期65, 星期66, 星期67, 星期68, 星期69, 星期70, 星期71, 星期72, 星期73, 星期74, 星期75, 星期76, 星期77, 星期78, 星期79, Nothing, 班别}
            rowKECHBI3Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowKECHBI3Row)
            Return rowKECHBI3Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As KECHBI3Row
            Return CType(Me.Rows.Find(New Object() {ID}),KECHBI3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As KECHBI3DataTable = CType(MyBase.Clone,KECHBI3DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New KECHBI3DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.column学年度 = MyBase.Columns("学年度")
            Me.column学期 = MyBase.Columns("学期")
            Me.column姓名 = MyBase.Columns("姓名")
            Me.column星期10 = MyBase.Columns("星期10")
            Me.column星期11 = MyBase.Columns("星期11")
            Me.column星期12 = MyBase.Columns("星期12")
            Me.column星期13 = MyBase.Columns("星期13")
            Me.column星期14 = MyBase.Columns("星期14")
            Me.column星期15 = MyBase.Columns("星期15")
            Me.column星期16 = MyBase.Columns("星期16")
            Me.column星期17 = MyBase.Columns("星期17")
            Me.column星期18 = MyBase.Columns("星期18")
            Me.column星期19 = MyBase.Columns("星期19")
            Me.column星期20 = MyBase.Columns("星期20")
            Me.column星期21 = MyBase.Columns("星期21")
            Me.column星期22 = MyBase.Columns("星期22")
            Me.column星期23 = MyBase.Columns("星期23")
            Me.column星期24 = MyBase.Columns("星期24")
            Me.column星期25 = MyBase.Columns("星期25")
            Me.column星期26 = MyBase.Columns("星期26")
            Me.column星期27 = MyBase.Columns("星期27")
            Me.column星期28 = MyBase.Columns("星期28")
            Me.column星期29 = MyBase.Columns("星期29")
            Me.column星期30 = MyBase.Columns("星期30")
            Me.column星期31 = MyBase.Columns("星期31")
            Me.column星期32 = MyBase.Columns("星期32")
            Me.column星期33 = MyBase.Columns("星期33")
            Me.column星期34 = MyBase.Columns("星期34")
            Me.column星期35 = MyBase.Columns("星期35")
            Me.column星期36 = MyBase.Columns("星期36")
            Me.column星期37 = MyBase.Columns("星期37")
            Me.column星期38 = MyBase.Columns("星期38")
            Me.column星期39 = MyBase.Columns("星期39")
            Me.column星期40 = MyBase.Columns("星期40")
            Me.column星期41 = MyBase.Columns("星期41")
            Me.column星期42 = MyBase.Columns("星期42")
            Me.column星期43 = MyBase.Columns("星期43")
            Me.column星期44 = MyBase.Columns("星期44")
            Me.column星期45 = MyBase.Columns("星期45")
            Me.column星期46 = MyBase.Columns("星期46")
            Me.column星期47 = MyBase.Columns("星期47")
            Me.column星期48 = MyBase.Columns("星期48")
            Me.column星期49 = MyBase.Columns("星期49")
            Me.column星期50 = MyBase.Columns("星期50")
            Me.column星期51 = MyBase.Columns("星期51")
            Me.column星期52 = MyBase.Columns("星期52")
            Me.column星期53 = MyBase.Columns("星期53")
            Me.column星期54 = MyBase.Columns("星期54")
            Me.column星期55 = MyBase.Columns("星期55")
            Me.column星期56 = MyBase.Columns("星期56")
            Me.column星期57 = MyBase.Columns("星期57")
            Me.column星期58 = MyBase.Columns("星期58")
            Me.column星期59 = MyBase.Columns("星期59")
            Me.column星期60 = MyBase.Columns("星期60")
            Me.column星期61 = MyBase.Columns("星期61")
            Me.column星期62 = MyBase.Columns("星期62")
            Me.column星期63 = MyBase.Columns("星期63")
            Me.column星期64 = MyBase.Columns("星期64")
            Me.column星期65 = MyBase.Columns("星期65")
            Me.column星期66 = MyBase.Columns("星期66")
            Me.column星期67 = MyBase.Columns("星期67")
            Me.column星期68 = MyBase.Columns("星期68")
            Me.column星期69 = MyBase.Columns("星期69")
            Me.column星期70 = MyBase.Columns("星期70")
            Me.column星期71 = MyBase.Columns("星期71")
            Me.column星期72 = MyBase.Columns("星期72")
            Me.column星期73 = MyBase.Columns("星期73")
            Me.column星期74 = MyBase.Columns("星期74")
            Me.column星期75 = MyBase.Columns("星期75")
            Me.column星期76 = MyBase.Columns("星期76")
            Me.column星期77 = MyBase.Columns("星期77")
            Me.column星期78 = MyBase.Columns("星期78")
            Me.column星期79 = MyBase.Columns("星期79")
            Me.columnID = MyBase.Columns("ID")
            Me.column班别 = MyBase.Columns("班别")
        End Sub
        
    End Class
    
End Class
