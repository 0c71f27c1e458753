' Prints or previews the rows of a DataGridView as a ruled table, in one of two layouts.
' previewgrid draws one title over a grid holding as many rows as fit on each page, while
' previewgrid2 repeats a title, a header row and a single data row as a block for each record,
' with a dashed line between blocks. In both classes the constructor attaches pd_PrintMain to a
' private PrintDocument, so Print or PrintPreview makes the framework call it once per page. Each
' call measures natural column widths, shrinks them by one common percentage until they fit the
' margin width, and derives the row height from that percentage. The shared fields hi and pNo
' carry the next row and the page number from one call to the next, and go back to 0 and 1 once
' every row has been drawn.
Imports System.Drawing.Printing

Public Class previewgrid

    Private WithEvents PrintDocument1 As New Printing.PrintDocument
    Private WithEvents PageSetupDialog1 As New PageSetupDialog
    Private WithEvents FontDialog1 As New FontDialog
    Private WithEvents PrintPreviewDialog1 As New PrintPreviewDialog
    Private WithEvents printnameobj As New System.Windows.Forms.PrintDialog

    ''' <summary>
    ''' Must be assigned before Print or PrintPreview, because each page call reads its columns and
    ''' rows directly.
    ''' </summary>
    Private DGV As DataGridView
    Private strTitle As String
    Private tsiDisplayStyle As System.Windows.Forms.ToolStripItemDisplayStyle = ToolStripItemDisplayStyle.Image
    Private tirTextImageRelation As System.Windows.Forms.TextImageRelation = TextImageRelation.ImageAboveText
    ''' <summary>
    ''' Horizontal padding: one wInc per column is added when fitting widths, and it sets the left
    ''' inset of header text.
    ''' </summary>
    Private wInc As Single = 5
    ''' <summary>
    ''' Vertical padding: it is added to the fitted row height and sets the top inset of header
    ''' text.
    ''' </summary>
    Private hInc As Single = 5
    Private MainStartHeigth As Single
    Private StartHeigth As Single
    Private StartPos As Single
    ''' <summary>
    ''' Measures and draws headers, cells and page numbers; its size plus 5 gives the title size.
    ''' PrintPreviewFont can replace it.
    ''' </summary>
    Private PrintFont As Font = New System.Drawing.Font("宋体", 9)
    ''' <summary>
    ''' Scaled widths used for drawing, filled in by GetFitWidthOfColumn on every page.
    ''' </summary>
    Private ColumnsWidth() As Single
    ''' <summary>
    ''' Natural widths before scaling; entries for hidden columns stay 0.
    ''' </summary>
    Private orgColumnsWidth() As Single
    Private RowHeigth As Single
    ''' <summary>
    ''' Compared with the fit scale in GetFitHeightOfRow, so larger values give taller rows.
    ''' </summary>
    Private RowHeigthzoom As Integer = 100
    Public Property MyDataGridView() As DataGridView
        Get
            Return DGV
        End Get
        Set(ByVal Value As DataGridView)
            DGV = Value


        End Set
    End Property
    Public Property Rowzoom() As Integer
        Get
            Return RowHeigthzoom
        End Get
        Set(ByVal Value As Integer)
            RowHeigthzoom = Value


        End Set
    End Property
    Public Property Title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal Value As String)
            strTitle = Value


        End Set
    End Property
    ''' <summary>
    ''' Recomputes natural widths on every page: each visible column takes the larger of its header
    ''' cell width and 1.8 times its widest measured cell text, skipping Nothing and DBNull cells.
    ''' Hidden columns keep 0 after the ReDim, so they scale to zero width. RowHeigth is reset here
    ''' to the measured header text height, with each visible column overwriting it so the last one
    ''' wins. That reset keeps the multiplication in GetFitHeightOfRow from compounding from page to
    ''' page.
    ''' </summary>
    Private Sub GetLargestWidthOfColumn(ByVal g As Graphics)
        ReDim ColumnsWidth(DGV.Columns.Count - 1)
        ReDim orgColumnsWidth(DGV.Columns.Count - 1)
        Dim j, i As Integer
        For i = 0 To DGV.Columns.Count - 1
            If DGV.Columns(i).Visible Then
                ' These grid widths are overwritten by GetFitWidthOfColumn before anything is
                ' drawn.
                ColumnsWidth(i) = DGV.Columns(i).Width
            End If
        Next
        For j = 0 To DGV.Columns.Count - 1
            If DGV.Columns(j).Visible Then
                With DGV.Columns(j)
                    Dim nWidth As SizeF = g.MeasureString(.HeaderText, PrintFont)
                    orgColumnsWidth(j) = .HeaderCell.Size.Width
                    RowHeigth = nWidth.Height
                    Dim r As Integer
                    For r = 0 To DGV.Rows.Count - 1
                        With DGV.Rows(r)
                            If Not .Cells(j).Value Is Nothing Then
                                If Not IsDBNull(.Cells(j).Value) Then
                                    nWidth = g.MeasureString(.Cells(j).Value.ToString, PrintFont)
                                    If orgColumnsWidth(j) < nWidth.Width * 1.8 Then
                                        orgColumnsWidth(j) = nWidth.Width * 1.8
                                    End If
                                End If
                            End If
                        End With
                    Next
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Tries scales from 100 percent downward in steps of 1 and returns the first whose scaled
    ''' widths, plus wInc per column, sum to no more than pWidth; ColumnsWidth is left holding the
    ''' widths for the returned scale. Example: natural widths 200, 150 and 100 with pWidth 300 need
    ''' 450·S/100 + 15 ≤ 300, so 64 gives 303 and fails, and 63 gives 298.5 and is returned. If even
    ''' 1 percent is too wide, the loop ends with 1-percent widths and returns 1.
    ''' </summary>
    Private Function GetFitWidthOfColumn(ByVal pWidth As Single) As Integer
        Dim aCount As Integer = orgColumnsWidth.Length
        'Best width Fit 
        Dim j As Integer
        For Scale As Integer = 100 To 1 Step -1
            Dim s As Single = 0
            For j = 0 To aCount - 1
                ColumnsWidth(j) = orgColumnsWidth(j) * Scale / 100
                s += (orgColumnsWidth(j) * Scale / 100) + wInc
            Next
            If s <= pWidth Then
                Return Scale
            End If
        Next
        Return 1
    End Function

    ''' <summary>
    ''' Multiplies the measured text height by the whole part of Rowzoom divided by the scale, plus
    ''' one, then adds hInc. With a height of 14 and Rowzoom 100, a scale of 100 or 63 gives a
    ''' factor of 2 and a row height of 33, and a scale of 40 gives a factor of 3 and 47.
    ''' </summary>
    Private Sub GetFitHeightOfRow(ByVal pScale As Integer)

        RowHeigth = RowHeigth * Fix((RowHeigthzoom / pScale) + 1) + hInc
    End Sub

    ''' <summary>
    ''' Shared, so the page number survives between PrintPage calls and is common to every
    ''' previewgrid instance.
    ''' </summary>
    Private Shared pNo As Integer = 1
    ''' <summary>
    ''' Index of the next grid row to print, shared between page calls and across instances in the
    ''' same way.
    ''' </summary>
    Private Shared hi As Integer = 0
    ''' <summary>
    ''' Renders one page of the single-grid layout. The title is drawn after the rows because its
    ''' font size and centring depend on the final table width left in StartPos.
    ''' </summary>
    Private Sub pd_PrintMain(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim sstr As String = Title
        ' With a 9-point PrintFont the title is 14 points.
        Dim sl As Integer = Me.PrintFont.Size + 5
        Dim Myg As Graphics = e.Graphics

        GetLargestWidthOfColumn(Myg)
        ' Widths must be fitted first, since the returned scale feeds the row-height calculation.
        GetFitHeightOfRow(GetFitWidthOfColumn(e.MarginBounds.Width))
        Dim g As Graphics = e.Graphics
        Dim TitleFont As New Font("宋体", sl, FontStyle.Bold)
        Dim mysizecol As SizeF = e.Graphics.MeasureString(sstr, TitleFont)
        ' With a top margin of 100 and a title 20 high, MainStartHeigth is 120, the header row
        ' starts at 50 + 20 = 70, and the title is later drawn at y 50.
        MainStartHeigth = mysizecol.Height + e.MarginBounds.Top
        StartHeigth = (MainStartHeigth - mysizecol.Height) / 2 + mysizecol.Height
        StartPos = e.MarginBounds.Left

        '打印列头
        Dim k As Integer
        ' Each visible column gets its header text and only its top and left edges; the table's
        ' right edge is drawn once after the rows.
        For k = 0 To DGV.Columns.Count - 1
            With DGV.Columns(k)
                If Not DGV.Columns(k).Visible Then Continue For
                Dim mysize As SizeF
                mysize = e.Graphics.MeasureString(.HeaderText, PrintFont, ColumnsWidth(k))
                g.DrawString(.HeaderText, PrintFont, Brushes.Black, New RectangleF(StartPos + wInc, StartHeigth + hInc, ColumnsWidth(k) - wInc, RowHeigth - hInc), New StringFormat(StringFormatFlags.NoClip))
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + ColumnsWidth(k), StartHeigth)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
                StartPos += ColumnsWidth(k)
            End With
        Next
        StartHeigth += RowHeigth
        Dim pageRows As Integer = 0
        ' Rows continue while any remain and y is still under the margin height, but the first row
        ' on a page is always drawn. This ensures every page advances hi, even when one row is
        ' taller than the space left.
        Do While (hi < DGV.Rows.Count And (StartHeigth < e.MarginBounds.Height Or pageRows = 0))

            StartPos = e.MarginBounds.Left
            Dim sRow As Object = New Object
            Dim i As Integer = 0
            For i = 0 To DGV.Columns.Count - 1
                If Not DGV.Columns(i).Visible Then Continue For
                Dim nWidth As Single = ColumnsWidth(i)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + nWidth, StartHeigth)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
                StartPos += nWidth

                ' A failing cell draw shows a message box and printing moves on to the next
                ' column; DBNull cells are left blank.
                Try
                    If Not IsDBNull(DGV.Rows(hi).Cells(i).Value) Then

                        g.DrawString(DGV.Rows(hi).Cells(i).Value, PrintFont, Brushes.Black, New RectangleF(StartPos - nWidth + 2, StartHeigth + 3, nWidth + 2, Me.RowHeigth), New StringFormat(StringFormatFlags.NoClip))
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try



            Next
            StartHeigth += RowHeigth
            hi += 1
            pageRows += 1
        Loop

        ' When the table is narrower than the title, sizes from sl down to 1 are tried, and the
        ' first one that fits is centred over the table; if none fits, no title is drawn.
        If (StartPos - e.MarginBounds.Left) < mysizecol.Width Then
            For j As Integer = sl To 1 Step -1
                Using StepFont As New Font("宋体", j, FontStyle.Bold)
                    mysizecol = e.Graphics.MeasureString(Title, StepFont)
                    If mysizecol.Width < (StartPos - e.MarginBounds.Left) Then
                        g.DrawString(sstr, StepFont, Brushes.Black, (StartPos - e.MarginBounds.Left - mysizecol.Width) / 2 + e.MarginBounds.Left, (MainStartHeigth - mysizecol.Height) / 2)
                        Exit For
                    End If
                End Using
            Next j
        Else
            g.DrawString(sstr, TitleFont, Brushes.Black, (StartPos - e.MarginBounds.Left - mysizecol.Width) / 2 + e.MarginBounds.Left, (MainStartHeigth - mysizecol.Height) / 2)
        End If
        TitleFont.Dispose()

        ' Closes the table with the bottom edge of the last row and a single right edge running
        ' down from the title area.
        g.DrawLine(Pens.Black, e.MarginBounds.Left, StartHeigth, StartPos, StartHeigth)
        g.DrawLine(Pens.Black, StartPos, (MainStartHeigth - mysizecol.Height) / 2 + mysizecol.Height, StartPos, StartHeigth)

        ' The page number goes 2 units below the table, and another PrintPage call is requested
        ' while rows remain.
        If StartHeigth + RowHeigth > e.MarginBounds.Height And hi < DGV.Rows.Count Then
            StartPos = e.MarginBounds.Left + 5
            StartHeigth += 2
            g.DrawString("-" & Trim(Str(pNo)) & "-", PrintFont, Brushes.Black, StartPos, StartHeigth)
            e.HasMorePages = True
            pNo += 1
            StartPos = e.MarginBounds.Left
            StartHeigth = e.MarginBounds.Top

        Else
            StartPos = e.MarginBounds.Left + 5
            StartHeigth += 2
            g.DrawString("-" & Trim(Str(pNo)) & "-", PrintFont, Brushes.Black, StartPos, StartHeigth)
            e.HasMorePages = False

        End If

        ' After the last row, the row index and page counter go back to their start, so the next
        ' print or preview begins at row 0 and page 1.
        If hi >= DGV.Rows.Count Then
            hi = 0
            pNo = 1
        End If
    End Sub
    ''' <summary>
    ''' The dialog edits the document's own settings, and these are then copied back as the defaults
    ''' for later pages.
    ''' </summary>
    Public Sub PageSetup()
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
        PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
    End Sub

    Public Sub PrintPreview()
        ' Mono's preview leaves its own controller on the document (.NET puts the old one back),
        ' after which Print only redraws the preview.
        Dim controller As PrintController = PrintDocument1.PrintController
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = controller
    End Sub
    ''' <summary>
    ''' Copies whatever printer settings the dialog holds after it closes into the document.
    ''' </summary>
    Public Sub PrintName()
        printnameobj.ShowDialog()
        PrintDocument1.PrinterSettings = printnameobj.PrinterSettings
    End Sub
    ''' <summary>
    ''' Only an OK result replaces PrintFont; the new font changes the measured widths, the row
    ''' height and the title size on the next render.
    ''' </summary>
    Public Sub PrintPreviewFont()
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            PrintFont = FontDialog1.Font
        End If
    End Sub
    ''' <summary>
    ''' Starts printing, and the framework raises PrintPage once for each page until HasMorePages is
    ''' False.
    ''' </summary>
    Public Sub Print()
        PrintDocument1.Print()
    End Sub
    ''' <summary>
    ''' No Handles clause uses the WithEvents fields, so this AddHandler is what links the
    ''' document's PrintPage event to pd_PrintMain.
    ''' </summary>
    Public Sub New()
        AddHandler PrintDocument1.PrintPage, AddressOf pd_PrintMain

    End Sub

End Class

''' <summary>
''' Uses the same measuring, fitting and paging steps as previewgrid, but prints every record as its
''' own block; its shared hi and pNo are separate from previewgrid's.
''' </summary>
Public Class previewgrid2

    Private WithEvents PrintDocument1 As New Printing.PrintDocument
    Private WithEvents PageSetupDialog1 As New PageSetupDialog
    Private WithEvents FontDialog1 As New FontDialog
    Private WithEvents PrintPreviewDialog1 As New PrintPreviewDialog
    Private WithEvents printnameobj As New System.Windows.Forms.PrintDialog

    Private DGV As DataGridView
    Private strTitle As String
    Private tsiDisplayStyle As System.Windows.Forms.ToolStripItemDisplayStyle = ToolStripItemDisplayStyle.Image
    Private tirTextImageRelation As System.Windows.Forms.TextImageRelation = TextImageRelation.ImageAboveText
    Private wInc As Single = 5
    Private hInc As Single = 5
    Private MainStartHeigth As Single
    Private StartHeigth As Single
    Private StartPos As Single
    ''' <summary>
    ''' Cell and title text use this font, but the title is measured with the bold font created in
    ''' pd_PrintMain.
    ''' </summary>
    Private PrintFont As Font = New System.Drawing.Font("arial", 9)
    Private ColumnsWidth() As Single
    Private orgColumnsWidth() As Single
    Private RowHeigth As Single
    Private RowHeigthzoom As Integer = 100
    Public Property MyDataGridView() As DataGridView
        Get
            Return DGV
        End Get
        Set(ByVal Value As DataGridView)
            DGV = Value


        End Set
    End Property
    Public Property Rowzoom() As Integer
        Get
            Return RowHeigthzoom
        End Get
        Set(ByVal Value As Integer)
            RowHeigthzoom = Value


        End Set
    End Property
    Public Property Title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal Value As String)
            strTitle = Value


        End Set
    End Property
    Private Sub GetLargestWidthOfColumn(ByVal g As Graphics)
        ReDim ColumnsWidth(DGV.Columns.Count - 1)
        ReDim orgColumnsWidth(DGV.Columns.Count - 1)
        Dim j, i As Integer
        For i = 0 To DGV.Columns.Count - 1
            If DGV.Columns(i).Visible Then
                ColumnsWidth(i) = DGV.Columns(i).Width
            End If
        Next
        For j = 0 To DGV.Columns.Count - 1
            If DGV.Columns(j).Visible Then
                With DGV.Columns(j)
                    Dim nWidth As SizeF = g.MeasureString(.HeaderText, PrintFont)
                    orgColumnsWidth(j) = .HeaderCell.Size.Width
                    RowHeigth = nWidth.Height
                    Dim r As Integer
                    For r = 0 To DGV.Rows.Count - 1
                        With DGV.Rows(r)
                            If Not .Cells(j).Value Is Nothing Then
                                If Not IsDBNull(.Cells(j).Value) Then
                                    nWidth = g.MeasureString(.Cells(j).Value.ToString, PrintFont)
                                    If orgColumnsWidth(j) < nWidth.Width * 1.8 Then
                                        orgColumnsWidth(j) = nWidth.Width * 1.8
                                    End If
                                End If
                            End If
                        End With
                    Next
                End With
            End If
        Next
    End Sub
    Private Function GetFitWidthOfColumn(ByVal pWidth As Single) As Integer
        Dim aCount As Integer = orgColumnsWidth.Length
        'Best width Fit 
        Dim j As Integer
        For Scale As Integer = 100 To 1 Step -1
            Dim s As Single = 0
            For j = 0 To aCount - 1
                ColumnsWidth(j) = orgColumnsWidth(j) * Scale / 100
                s += (orgColumnsWidth(j) * Scale / 100) + wInc
            Next
            If s <= pWidth Then
                Return Scale
            End If
        Next
        Return 1
    End Function

    Private Sub GetFitHeightOfRow(ByVal pScale As Integer)

        RowHeigth = RowHeigth * Fix((RowHeigthzoom / pScale) + 1) + hInc
    End Sub

    ''' <summary>
    ''' Page number, shared across page calls and across previewgrid2 instances.
    ''' </summary>
    Private Shared pNo As Integer = 1
    ''' <summary>
    ''' Next record to print, advanced once per block.
    ''' </summary>
    Private Shared hi As Integer = 0
    ''' <summary>
    ''' Renders one page of blocks, each made of the title, a header row, one data row, right and
    ''' bottom edges, and a dashed separator.
    ''' </summary>
    Private Sub pd_PrintMain(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim sstr As String = Title
        Dim sl As Integer = Me.PrintFont.Size + 5
        Dim Myg As Graphics = e.Graphics

        GetLargestWidthOfColumn(Myg)
        GetFitHeightOfRow(GetFitWidthOfColumn(e.MarginBounds.Width))
        Dim g As Graphics = e.Graphics
        Dim mysizecol As SizeF
        ' This bold font is used only for measuring: its height sets the title step and its width
        ' sets the centring offset, while the title itself is drawn with PrintFont.
        Using TitleFont As New Font("宋体", sl, FontStyle.Bold)
            mysizecol = e.Graphics.MeasureString(sstr, TitleFont)
        End Using
        MainStartHeigth = e.MarginBounds.Top
        StartHeigth = MainStartHeigth
        ' The first block on a page is always drawn. Later blocks start only while y plus the
        ' title height and two row heights stays under the margin height, a check that leaves out
        ' the separator's spacing.
        Do While (hi < DGV.Rows.Count And (StartHeigth = MainStartHeigth Or StartHeigth + mysizecol.Height + RowHeigth * 2 < e.MarginBounds.Height))
            StartPos = e.MarginBounds.Left

            ' The x offset is a quarter of the page width minus the measured title width, added to
            ' the left margin.
            g.DrawString(sstr, PrintFont, Brushes.Black, StartPos + (e.PageBounds.Width - mysizecol.Width) / 4, StartHeigth)
            StartHeigth += mysizecol.Height
            '打印列头
            Dim k As Integer
            For k = 0 To DGV.Columns.Count - 1
                With DGV.Columns(k)
                    If Not DGV.Columns(k).Visible Then Continue For
                    Dim mysize As SizeF
                    mysize = e.Graphics.MeasureString(.HeaderText, PrintFont, ColumnsWidth(k))
                    g.DrawString(.HeaderText, PrintFont, Brushes.Black, New RectangleF(StartPos + wInc, StartHeigth + hInc, ColumnsWidth(k) - wInc, RowHeigth - hInc), New StringFormat(StringFormatFlags.NoClip))
                    g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + ColumnsWidth(k), StartHeigth)
                    g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
                    StartPos += ColumnsWidth(k)
                End With
            Next
            ' Right edge of the header row, because the column loop draws only top and left edges.
            g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
            StartHeigth += RowHeigth
            StartPos = e.MarginBounds.Left
            Dim sRow As Object = New Object
            Dim i As Integer = 0
            For i = 0 To DGV.Columns.Count - 1
                If Not DGV.Columns(i).Visible Then Continue For
                Dim nWidth As Single = ColumnsWidth(i)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + nWidth, StartHeigth)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
                StartPos += nWidth

                Try
                    If Not IsDBNull(DGV.Rows(hi).Cells(i).Value) Then

                        g.DrawString(DGV.Rows(hi).Cells(i).Value, PrintFont, Brushes.Black, New RectangleF(StartPos - nWidth + 2, StartHeigth + 3, nWidth + 2, Me.RowHeigth), New StringFormat(StringFormatFlags.NoClip))
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


            Next
            ' Right edge of the data row, followed by its bottom edge once y has moved past the
            ' row.
            g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
            StartHeigth += RowHeigth
            g.DrawLine(Pens.Black, e.MarginBounds.Left, StartHeigth, StartPos, StartHeigth)
            StartPos = e.MarginBounds.Left
            ' Leaves 0.7 of a row height above the dashed separator and another 0.7 below it
            ' before the next block.
            StartHeigth += RowHeigth * 0.7

            Dim strLine As String = "----  -----  ----  ----  ---  --- ---  ----  -----  ----  ----  ---- ----"
            Dim sizeLine As SizeF
            sizeLine = e.Graphics.MeasureString(strLine, PrintFont)

            g.DrawString(strLine, PrintFont, Brushes.Black, StartPos, StartHeigth)
            StartHeigth += sizeLine.Height
            StartHeigth += RowHeigth * 0.7
            hi += 1
        Loop
        ' Another page is requested whenever records remain after the loop, and the page number is
        ' printed 2 units under the last block.
        If hi < DGV.Rows.Count Then
            StartPos = e.MarginBounds.Left + 5
            StartHeigth += 2
            g.DrawString("-" & Trim(Str(pNo)) & "-", PrintFont, Brushes.Black, StartPos, StartHeigth)
            e.HasMorePages = True
            pNo += 1
            StartPos = e.MarginBounds.Left
            StartHeigth = e.MarginBounds.Top

        Else
            StartPos = e.MarginBounds.Left + 5
            StartHeigth += 2
            g.DrawString("-" & Trim(Str(pNo)) & "-", PrintFont, Brushes.Black, StartPos, StartHeigth)
            e.HasMorePages = False

        End If

        ' Resets the record index and page number after the last record, so the next print or
        ' preview starts from the beginning.
        If hi >= DGV.Rows.Count Then
            hi = 0
            pNo = 1
        End If
    End Sub
    ''' <summary>
    ''' The dialog edits the document's settings, which are then stored back as its defaults.
    ''' </summary>
    Public Sub PageSetup()
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
        PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
    End Sub

    Public Sub PrintPreview()
        ' Mono's preview leaves its own controller on the document (.NET puts the old one back),
        ' after which Print only redraws the preview.
        Dim controller As PrintController = PrintDocument1.PrintController
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = controller
    End Sub
    ''' <summary>
    ''' Copies the dialog's printer settings into the document after it closes.
    ''' </summary>
    Public Sub PrintName()
        printnameobj.ShowDialog()
        PrintDocument1.PrinterSettings = printnameobj.PrinterSettings
    End Sub
    ''' <summary>
    ''' A new font takes effect on the next render, changing widths, row height and the separator's
    ''' measured height.
    ''' </summary>
    Public Sub PrintPreviewFont()
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            PrintFont = FontDialog1.Font
        End If
    End Sub
    Public Sub Print()
        PrintDocument1.Print()
    End Sub
    ''' <summary>
    ''' Attaches the page handler; without it Print and PrintPreview would produce blank pages.
    ''' </summary>
    Public Sub New()
        AddHandler PrintDocument1.PrintPage, AddressOf pd_PrintMain

    End Sub

End Class
