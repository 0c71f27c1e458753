' Stand-in for the ReportViewer control (Microsoft.Reporting.WinForms), a report renderer that can't be
' had here: only the members the program calls. It reads the .rdlc report embedded in the program,
' checks the data source and the parameters against the report's DataSet and ReportParameters, and
' shows the parameter values and the data source's rows under the report's fields in a plain grid.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New StringCollection()
    End Class

    Public Class LocalReport
        Private resource As String
        Private resourceAssembly As Assembly
        Private definition As XElement
        Friend ReadOnly Parameters As New Dictionary(Of String, ReportParameter)
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)

        ' As with the real viewer, the name is looked up in the assembly that sets it.
        Public Property ReportEmbeddedResource As String
            Get
                Return resource
            End Get
            <MethodImpl(MethodImplOptions.NoInlining)>
            Set(ByVal value As String)
                resource = value
                resourceAssembly = Assembly.GetCallingAssembly()
                definition = Nothing
                Parameters.Clear()
            End Set
        End Property

        ' The elements of the report definition with this name; a report that isn't set or isn't
        ' embedded is an error.
        Friend Function Report(ByVal name As String) As IEnumerable(Of XElement)
            If definition Is Nothing Then
                Dim stream = If(resource Is Nothing, Nothing, resourceAssembly.GetManifestResourceStream(resource))
                If stream Is Nothing Then Throw New InvalidOperationException("The report definition for report '" & resource & "' has not been specified.")
                Using stream
                    definition = XElement.Load(stream)
                End Using
            End If
            Return definition.Descendants().Where(Function(e) e.Name.LocalName = name)
        End Function

        Public Sub SetParameters(ByVal parameter As ReportParameter)
            If Not Report("ReportParameter").Any(Function(p) p.@Name = parameter.Name) Then
                Throw New ArgumentException("An attempt was made to set a report parameter '" & parameter.Name & "' that is not defined in this report.")
            End If
            Parameters(parameter.Name) = parameter
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly prompt As New Label With {.Dock = DockStyle.Top, .AutoSize = True}
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoGenerateColumns = False}
        Public ReadOnly Property LocalReport As New LocalReport()
        Public Property ShowContextMenu As Boolean
        Public Property ShowDocumentMapButton As Boolean
        Public Property ShowExportButton As Boolean
        Public Property ShowFindControls As Boolean
        Public Property ShowPageNavigationControls As Boolean
        Public Property ShowParameterPrompts As Boolean
        Public Property ShowPrintButton As Boolean
        Public Property ShowProgress As Boolean
        Public Property ShowPromptAreaButton As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property ShowStopButton As Boolean
        Public Property ShowToolBar As Boolean
        Public Property ShowZoomControl As Boolean

        Public Sub New()
            Controls.Add(grid)
            Controls.Add(prompt)
            ' Mono's image cells can't show a missing photo (DBNull).
            AddHandler grid.CellFormatting, Sub(sender, e) If IsDBNull(e.Value) AndAlso TypeOf grid.Columns(e.ColumnIndex) Is DataGridViewImageColumn Then e.Value = Nothing : e.FormattingApplied = True
        End Sub

        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
        End Sub

        ' Shows the report's parameter values and its data set's rows, one column per field; as with
        ' the real viewer, an error is shown in the control instead.
        Public Sub RefreshReport()
            grid.DataSource = Nothing
            grid.Columns.Clear()
            Try
                Dim dataSet = LocalReport.Report("DataSet").First()
                Dim source = LocalReport.DataSources.FirstOrDefault(Function(s) s.Name = dataSet.@Name)
                If source Is Nothing Then Throw New InvalidOperationException("A data source instance has not been supplied for the data source '" & dataSet.@Name & "'.")
                Dim rows = CType(source.Value, DataTable)
                Dim shown As New DataTable()
                Dim fields = dataSet.Descendants().Where(Function(e) e.Name.LocalName = "Field").Select(Function(f) New With {
                    .Name = f.@Name, .DataField = f.Elements().First(Function(e) e.Name.LocalName = "DataField").Value}).ToList()
                For Each field In fields
                    Dim column = rows.Columns(field.DataField)
                    ' A photo (Byte()) is shown as a picture.
                    Dim photo = column IsNot Nothing AndAlso column.DataType Is GetType(Byte())
                    shown.Columns.Add(field.Name, If(photo, GetType(Image), If(column Is Nothing, GetType(String), column.DataType)))
                    Dim shownColumn As DataGridViewColumn = If(photo, New DataGridViewImageColumn(), New DataGridViewTextBoxColumn())
                    shownColumn.DataPropertyName = field.Name
                    shownColumn.HeaderText = field.Name
                    grid.Columns.Add(shownColumn)
                Next
                For Each row As DataRow In rows.Rows
                    shown.Rows.Add(fields.Select(Function(f) ValueOf(row, f.DataField)).ToArray())
                Next
                prompt.Text = LocalReport.ReportEmbeddedResource & "    " & String.Join("    ", LocalReport.Report("ReportParameter").Select(
                    Function(p) p.@Name & ": " & If(LocalReport.Parameters.ContainsKey(p.@Name), String.Join(" ", LocalReport.Parameters(p.@Name).Values.Cast(Of String)()), "")))
                grid.DataSource = shown
                grid.AutoResizeColumns()
                grid.AutoResizeRows()
            Catch ex As Exception
                prompt.Text = ex.Message
            End Try
        End Sub

        Private Shared Function ValueOf(ByVal row As DataRow, ByVal name As String) As Object
            If Not row.Table.Columns.Contains(name) OrElse IsDBNull(row(name)) Then Return DBNull.Value
            If TypeOf row(name) Is Byte() Then Return Image.FromStream(New IO.MemoryStream(CType(row(name), Byte())))
            Return row(name)
        End Function
    End Class

End Namespace
