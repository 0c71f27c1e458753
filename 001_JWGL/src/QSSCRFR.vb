' Partial Windows Forms form holding the event-bound controls, shared fields with starting values,
' a constructor and the Dispose override. The constructor must call InitializeComponent first,
' since the control fields stay Nothing until then.
Imports JWGL.SqlServerDAL
Imports JWGL.Help
Imports JWGL.INIFile
Imports JWGL.MyExcel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind handlers, and assigning another control to the field
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents XYDCOMM As System.Windows.Forms.ComboBox
    Friend WithEvents xqcass As System.Windows.Forms.ComboBox
    Friend WithEvents kscass As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    Dim myexceltype As String = "Excel 8.0"
    Dim maxrec As Integer
    ''' <summary>
    ''' A VB bound of 12 gives indices 0 through 12, so thirteen elements.
    ''' </summary>
    Dim MYPPPSTRING(12) As String
    Dim MYPPPDATA(12) As Double

    Dim ALL_PJF As Double = 1
    Dim ALL_HGL As Double = 1
    Dim ALL_ISL As Double = 1
    Dim ALL_ZXR As Double = 1
    Dim kimcoun As Integer = 1

    ''' <summary>
    ''' Single narrows these literals, so 0.85 is stored only approximately.
    ''' </summary>
    Dim MFB1 As Single = 0.85
    Dim MFB2 As Single = 0.75
    Dim MFB3 As Single = 0.6
    Dim MFB4 As Single = 0.3
    Dim djfh1 As Single = 15
    Dim djfh2 As Single = 45
    Dim djfh3 As Single = 75
    Dim djfh4 As Single = 95

    Dim publdatatab As New System.Data.DataTable("QSNEWNPOT")

    Dim DKKIMNAME As String
    ''' <summary>
    ''' Declared without bounds, these arrays are Nothing until ReDim or assignment.
    ''' </summary>
    Dim BALL_PJF() As Double
    Dim BALL_HGL() As Double
    Dim BALL_ISL() As Double
    Dim BALL_ZXR() As Double
    Dim BALL_QSKZCOUN() As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing components throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
