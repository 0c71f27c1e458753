' Holds the controls and per-instance working state of a Windows Forms form, builds the controls
' through InitializeComponent when the form is constructed, and frees its component container on
' disposal. The BALL_ arrays start unsized, so they must be sized before use.
Imports System.Data.SqlClient
Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents XYDCOMM As System.Windows.Forms.ComboBox
    Friend WithEvents xqcass As System.Windows.Forms.ComboBox

    Dim myexceltype As String = "Excel 8.0"
    Dim maxrec As Integer
    ''' <summary>
    ''' Both arrays are declared with an upper bound of 12, so each has thirteen slots, indexed 0
    ''' through 12.
    ''' </summary>
    Dim MYPPPSTRING(12) As String
    Dim MYPPPDATA(12) As Double
    Dim ALL_PJF As Double = 1
    Dim ALL_HGL As Double = 1
    Dim ALL_ISL As Double = 1
    Dim ALL_ZXR As Double = 1
    Dim kimcoun As Integer = 1
    Dim MFB1 As Single = 0.85
    Dim MFB2 As Single = 0.75
    Dim MFB3 As Single = 0.6
    Dim MFB4 As Single = 0.3
    Dim djfh1 As Single = 15
    Dim djfh2 As Single = 45
    Dim djfh3 As Single = 75
    Dim djfh4 As Single = 95

    Dim publdatatab As New DataTable("QSNEWNPOT")

    Dim DKKIMNAME As String
    ''' <summary>
    ''' These arrays stay Nothing until they are sized, so indexing one before a ReDim throws
    ''' NullReferenceException.
    ''' </summary>
    Dim BALL_PJF() As Double
    Dim BALL_HGL() As Double
    Dim BALL_ISL() As Double
    Dim BALL_ZXR() As Double
    Dim BALL_QSKZCOUN() As Integer

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Managed components are released only on an explicit Dispose call, not when the
            ' finalizer calls this with disposing False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
