' Prints either a string array of text lines or the visible rows of a DataGridView onto landscape
' pages and shows them in a print preview form. Callers set the properties, then call PrintReport,
' which computes the page count, measures column widths in grid mode and hooks PrintRpt to the
' document's PrintPage event. Each page event goes to PrintPage for text or PrintPageL for the
' grid, and both draw Header first. iDataRow and iPage carry across page events, so each page
' resumes where the previous one stopped.
Imports System.Drawing.Printing
Imports System.Drawing

Public Class Reporter

	''' <summary>
	''' PrintPage and PrintPageL reassign iTM, iLM and iRM on every page, because PrintPageL moves
	''' iLM rightward across columns and DrawGridL overwrites iTM.
	''' </summary>
	Private iTM As Integer = 25
	Private iLM As Integer = 50
	Private iRM As Integer = 50
	Private iBM As Integer = 50

	''' <summary>
	''' Header reads iRow as the title's top (20 at first), and PrintPage resets it to 14 as the
	''' text line spacing, so PrintPageL's grid top depends on which mode ran before.
	''' </summary>
	Private iRow As Integer = 20

	Private iPage As Integer = 1
	''' <summary>
	''' PrintReport recomputes iPages before printing starts.
	''' </summary>
	Private iPages As Integer = 1000

	''' <summary>
	''' The 6-point pair draws grid cells, headings and condensed text; the 10-point pair draws
	''' normal text, the title and the footer.
	''' </summary>
	Private f10 As New Drawing.Font("MS SansSerif", 10, FontStyle.Regular)
	Private f10Bold As New Drawing.Font("MS SansSerif", 10, FontStyle.Bold)
	Private f9 As New Drawing.Font("MS SansSerif", 6, FontStyle.Regular)
  Private f9Bold As New Drawing.Font("MS SansSerif", 6, FontStyle.Bold)
  Private Pen2 As Drawing.Pen = New Drawing.Pen(Color.Black, 2)


  Private cvsReportTitle As String = ""

  ''' <summary>
  ''' Index of the next text line or grid row to draw; PrintRpt resets it to 0 after the last page.
  ''' </summary>
  Private iDataRow As Integer = 0

  ' for grid reporting
  Private iStartRow As Integer
  ' end added

	Private sFCenter As New StringFormat

  Private cvbCondensed As Boolean
  ''' <summary>
  ''' When true, PrintReport paginates the visible grid rows and PrintRpt routes every page to
  ''' PrintPageL.
  ''' </summary>
  WriteOnly Property PrintGrid() As Boolean
    Set(ByVal Value As Boolean)
      cvbPrintGrid = Value
    End Set
  End Property

  Private cvdDataGrid As DataGridView
  WriteOnly Property DataGrid() As DataGridView
    Set(ByVal value As DataGridView)
      cvdDataGrid = value
    End Set
  End Property

  Private cvbPrintGrid As Boolean = False

  Private cvbCenterHeadings As Boolean = True
  WriteOnly Property CenterHeadings() As Boolean
    Set(ByVal value As Boolean)
      cvbCenterHeadings = value
    End Set
  End Property


  Private cvbBoldLastLine As Boolean
  WriteOnly Property BoldLastLine() As Boolean
    Set(ByVal Value As Boolean)
      cvbBoldLastLine = Value
    End Set
  End Property

  WriteOnly Property ReportTitle() As String
		Set(ByVal Value As String)
			cvsReportTitle = Value
		End Set
	End Property

	WriteOnly Property Condensed() As Boolean
		Set(ByVal Value As Boolean)
			cvbCondensed = Value
		End Set
	End Property

	Private cvaLines() As String
	''' <summary>
	''' One entry per printed line; it must be set when PrintGrid is false, because PrintReport
	''' reads its Length.
	''' </summary>
	WriteOnly Property aLines() As String()
		Set(ByVal Value() As String)
			cvaLines = Value
		End Set
	End Property

  Public Sub New()
    ' sFCenter centres text both ways and is used for the title and the grid headings.
    sFCenter.Alignment = StringAlignment.Center
    sFCenter.LineAlignment = StringAlignment.Center
  End Sub

  Private iPageWidth As Integer = 1100
	''' <summary>
	''' After a page is drawn, iPage is advanced. When data runs out, the page routines push iPage
	''' past iPages so printing stops. With iPages = 3, the third page makes iPage 4, which ends the
	''' document.
	''' </summary>
	Private Sub PrintRpt(ByVal sender As Object, _
	 ByVal args As System.Drawing.Printing.PrintPageEventArgs)

		' try to print the report
    If cvbPrintGrid Then
      PrintPageL(args)
    Else
      PrintPage(args)
    End If

		iPage = iPage + 1

		If iPage > iPages Then

      ' Resetting both counters lets the preview render the document again from the first row.
      iPage = 1
      iDataRow = 0
      args.HasMorePages = False
    Else
      args.HasMorePages = True
    End If

	End Sub

	''' <summary>
	''' Draws up to 50 lines, 14 units apart from y = 68, which matches the 50 lines per page that
	''' PrintReport divides by.
	''' </summary>
	Private Sub PrintPage(ByVal args As System.Drawing.Printing.PrintPageEventArgs)

		Dim rectF1 As RectangleF

		Dim sF As New StringFormat
		Dim f As Font = IIf(cvbCondensed, f9, f10)

		Dim iCount As Integer

		Dim iLine As String

		iTM = 25
		iLM = 25
    iRM = 1050

    Header(args)

		iRow = 14
    Dim iStartRow As Integer = 68
		rectF1 = New RectangleF(iLM + 2, iStartRow, iRM, 20)
    args.Graphics.DrawString("", f, Brushes.Black, rectF1, sF)

    For iCount = 0 To 49
      Try
        ' for grid reports
        If iDataRow <= cvaLines.Length - 1 Then
          iLine = cvaLines(iDataRow)
          rectF1 = New RectangleF(iLM + 2, iStartRow, iRM, 20)
          args.Graphics.DrawString(iLine, f, Brushes.Black, rectF1, sF)
        End If
        iStartRow += iRow
        iDataRow += 1
        ' Reaching the last line forces iPage past iPages, so PrintRpt ends the document. An empty
        ' array ends it on the first page.
        If iDataRow >= cvaLines.Length Then
          iPage = iPages + 1
          Exit For
        End If
      Catch ex As Exception
      End Try
    Next

	End Sub

	''' <summary>
	''' Paints a 1400 by 1100 white area, which covers legal landscape, then draws the image
	''' resource at the left margin and the centred title. At y = 800 it writes the current time on
	''' the left and the page count on the right.
	''' </summary>
	Private Sub Header(ByVal args As System.Drawing.Printing.PrintPageEventArgs)

    Dim image As Image = My.Resources.Resources.email
		Dim rect As Rectangle
    rect = New Rectangle(0, 0, 1400, 1100)
    args.Graphics.FillRectangle(Brushes.White, rect)

    args.Graphics.DrawImage(image, New Rectangle(iLM, 15, 112, 32))


    rect = New Rectangle(iLM + 2, iRow, iRM, 20)
    args.Graphics.DrawString(cvsReportTitle, f10Bold, Brushes.Black, rect, sFCenter)

    Dim sPage As String = "Page " & iPage & " of " & iPages
    ' The x position estimates 6.5 units per character back from iRM. "Page 2 of 10" has 12
    ' characters, so it starts 78 units left of iRM.
    Dim Point4 As New PointF(CInt(iRM - sPage.Length * 6.5), 800)
    args.Graphics.DrawString(Now, f10, Brushes.Black, iLM, 800)
    args.Graphics.DrawString(sPage, f10, Brushes.Black, Point4)

  End Sub

  Public Sub PrintReport()
    Dim pS As New PrinterSettings
    Dim iLineLen As Integer = 50

    Dim pD As New PrintDocument
    Dim fPV As New frmPrintPreview

    ' Connect the document to the print page event
    AddHandler pD.PrintPage, AddressOf PrintRpt

    ' ***************
    ' Key Code Line *
    ' ***************
    pD.PrintController = New StandardPrintController()
    iPage = 1
    Dim lenDataGrid As Integer
    If cvbPrintGrid Then
      lenDataGrid = VisibleRows()
      ' Ceiling division by the 59 rows that PrintPageL puts on a page: 120 visible rows give 2
      ' whole pages plus a remainder of 2, so 3 pages.
      iPages = CInt(Int(lenDataGrid / 59))
      iPages = IIf((lenDataGrid Mod 59 = 0), iPages, iPages + 1)
      SetColWidths()
    Else
      ' Text mode paginates at 50 lines per page, rounding up: 120 lines give 2 whole pages plus
      ' 20 lines, so 3 pages.
      iPages = CInt(Int(cvaLines.Length / iLineLen))
      iPages = IIf((cvaLines.Length Mod iLineLen = 0), iPages, iPages + 1)
    End If
    With pS
      .Clone()
    End With

    pD.PrinterSettings = pS
    pD.PrinterSettings.DefaultPageSettings.Landscape = True
    pD.DefaultPageSettings.Landscape = True
    If cvbPrintGrid Then
      If TooBig() Then
        ' PaperSize takes hundredths of an inch. iRM widens to 1360 so that Header and the grid
        ' lines span the legal width.
        pD.DefaultPageSettings.PaperSize = New PaperSize("legal", 850, 1400)
        frmMain.Info("This report will require legal size paper", False)
        iRM = 1360
        iPageWidth = 1400
        fPV.bUseLegal = True
      Else
        iPageWidth = 1100
      End If
    End If

    ' The form gets the document and the page count, and Show opens it without blocking the
    ' caller.
    fPV.ppv.Document = pD
    With fPV
      .TitleText = "<b><font size='+6'><i>ez</i><font color='#B02B2C'>Mailer Print Preview - " & cvsReportTitle & "</font></font></b>"
      .iPages = iPages
      .StartPosition = FormStartPosition.CenterScreen
      .TopMost = True
      .bLandscape = True
      .bUseLegal = TooBig()
      .Show()
    End With


  End Sub

  ''' <summary>
  ''' Draws the header, the grid ruling and the column headings, then visible rows 12 units apart.
  ''' With iRow at 20, the grid top is 60, headings sit at 61 and rows start at 74.
  ''' </summary>
  Private Sub PrintPageL(ByVal args As System.Drawing.Printing.PrintPageEventArgs)

    Dim rectF1 As RectangleF
    Dim sF As New StringFormat
		Dim gr As Graphics
		gr = frmMain.CreateGraphics()

    Dim w, iRowT, iCount, iRowNow As Integer

    iTM = 25
    iLM = 25
    ' Keeps the legal width of 1360 if set, otherwise uses 1050.
    iRM = IIf((iRM < 1050), 1050, iRM)
    Header(args)
    iRowNow = iRowNow + iRow + iRow + iRow
    DrawGridL(args, iRowNow)

    'iRowNow is top

    Try
      For iCount = 0 To cvdDataGrid.Columns.Count - 2
        If cvdDataGrid.Columns.Item(iCount).Visible Then
          rectF1 = New RectangleF(iLM, iRowNow + 1, cvaColWidths(iCount) + 8, 16)
          args.Graphics.DrawString(cvdDataGrid.Columns.Item(iCount).HeaderText, f9Bold, Brushes.Black, rectF1, sFCenter)
          iLM = iLM + cvaColWidths(iCount) + 8
        End If
      Next

      ' After the loop, iCount equals Columns.Count - 1, so the last column is drawn here whether
      ' or not it is visible.
      rectF1 = New RectangleF(iLM + 2, iRowNow + 1, cvaColWidths(iCount) + 8, 16)
      args.Graphics.DrawString(cvdDataGrid.Columns.Item(iCount).HeaderText, f9Bold, Brushes.Black, rectF1)
      iLM = iLM + cvaColWidths(iCount) + 8

      iRowNow = iRowNow + 14

      ' iRowT only bounds the loop; iDataRow picks the row and continues from the previous page.
      For iRowT = 0 To cvdDataGrid.RowCount
        iLM = 25
        ' Hidden rows and the new-row placeholder are skipped, but they still advance iDataRow.
        If cvdDataGrid.Rows.Item(iDataRow).Visible And Not cvdDataGrid.Rows.Item(iDataRow).IsNewRow Then
          For iCount = 0 To cvdDataGrid.Columns.Count - 2
            If cvdDataGrid.Columns.Item(iCount).Visible Then
              w = cvaColWidths(iCount) + 8
              rectF1 = New RectangleF(iLM + 2, iRowNow, w, 12)
              args.Graphics.DrawString(Convert.ToString(cvdDataGrid.Rows(iDataRow).Cells(iCount).Value).Trim, f9, Brushes.Black, rectF1)
              iLM += w
            End If
          Next
          w = cvaColWidths(iCount) + 8
          rectF1 = New RectangleF(iLM + 2, iRowNow, w, 12)
          args.Graphics.DrawString(Convert.ToString(cvdDataGrid.Rows(iDataRow).Cells(iCount).Value).Trim, f9, Brushes.Black, rectF1)
          iLM += w
          iRowNow = iRowNow + 12
        End If

        iDataRow += 1
        If iDataRow >= cvdDataGrid.Rows.Count Then
          iPage = iPages + 1
          Exit For
        End If

        ' Rows start at 74 and step by 12, so 59 rows reach 782 and stop the page, which matches
        ' the 59 rows per page used in PrintReport.
        If iRowNow > 60 * 13 Then
          Exit For
        End If
      Next
    Catch ex As Exception


    End Try
    gr.Dispose()
  End Sub

  ''' <summary>
  ''' Counts the rows that PrintPageL actually draws, for page-count purposes.
  ''' </summary>
  Private Function VisibleRows() As Integer
    Dim iVisibleRows As Integer = 0
    For Each xRow As DataGridViewRow In cvdDataGrid.Rows
      If xRow.Visible And Not xRow.IsNewRow Then iVisibleRows += 1
    Next
    Return iVisibleRows
  End Function

  ''' <summary>
  ''' Adds each visible column's width plus 8 to the current iLM and tests against 1100. Ten visible
  ''' columns 100 wide give 1080 + 25 = 1105, so the report needs legal paper. An exception leaves w
  ''' at the sum reached so far.
  ''' </summary>
  Private Function TooBig() As Boolean
    Dim iCount, w As Integer
    Try
      For iCount = 0 To cvdDataGrid.Columns.Count - 1
        If cvdDataGrid.Columns.Item(iCount).Visible Then w += (cvaColWidths(iCount) + 8)
      Next
      w += iLM
    Catch
    End Try
    Return (w > 1100)
  End Function
  ''' <summary>
  ''' Per-column width: the larger of the 6-point heading and the widest visible 10-point cell text,
  ''' measured on frmMain's Graphics. Users add 8 units of padding.
  ''' </summary>
  Private cvaColWidths() As Integer
  Private Sub SetColWidths()
    Dim gr As Graphics
    gr = frmMain.CreateGraphics()
		' ReDim's upper bound is inclusive, so the array has ColumnCount + 1 slots.
		ReDim cvaColWidths(cvdDataGrid.ColumnCount)
		Dim column As Integer
		Dim row As Integer
		For column = 0 To cvdDataGrid.ColumnCount - 1
      Dim sizeF As New SizeF
      sizeF = gr.MeasureString(cvdDataGrid.Columns.Item(column).HeaderText, f9)
      cvaColWidths(column) = Int(sizeF.Width)
    Next
    For row = 0 To cvdDataGrid.RowCount - 1
      If cvdDataGrid.Rows.Item(row).Visible Then
        For column = 0 To cvdDataGrid.Columns.Count - 1
          If cvdDataGrid.Columns.Item(column).Visible Then
            Dim sizeF As New SizeF
            sizeF = gr.MeasureString(cvdDataGrid.Rows(row).Cells(column).Value, f10)
            If cvaColWidths(column) < sizeF.Width Then
              cvaColWidths(column) = Int(sizeF.Width)
            End If
          End If
        Next
      End If
    Next
    gr.Dispose()
  End Sub

  ''' <summary>
  ''' Fills the heading band gray, draws two thick rules and then thin rules every 12 units, then a
  ''' vertical line at each visible column's left edge, then a thick border.
  ''' </summary>
  Private Sub DrawGridL(ByVal args As System.Drawing.Printing.PrintPageEventArgs, ByVal itop As Integer)
    Dim iRow, x, iRowT As Integer
    Dim bP As Pen = Pens.Black
    Dim r As Rectangle

    Try
      iTM = itop
      iRowT = iTM

      r = New Rectangle(iLM, itop, iRM - iLM - 2, 12)
      args.Graphics.FillRectangle(Brushes.LightGray, r)

      For iRow = 0 To 1
        args.Graphics.DrawLine(Pen2, iLM, iRowT, iRM, iRowT)
        iRowT = iRowT + 12
      Next
      ' The first loop leaves iRow at 2, so this loop draws 59 lines, and the last one falls at
      ' itop + 720.
      For iRow = iRow To 60
        args.Graphics.DrawLine(bP, iLM, iRowT, iRM, iRowT)
        iRowT = iRowT + 12
      Next

      ' Stepping back 12 lands on that last line. From itop = 60, the bottom is 780, which is
      ' PrintPageL's row limit.
      iRowT = iRowT - 12

      x = iLM
      For iRow = 0 To cvdDataGrid.ColumnCount - 1
        If cvdDataGrid.Columns.Item(iRow).Visible Then
          args.Graphics.DrawLine(bP, x, iTM, x, iRowT)
          x = x + (cvaColWidths(iRow) + 8)
        End If
      Next

      ' The border sits one unit outside the ruled area on every side.
      r = New Rectangle(iLM - 1, itop - 1, iRM - iLM, iRowT - itop + 2)
      args.Graphics.DrawRectangle(Pen2, r)

    Catch ex As Exception

    End Try

  End Sub


End Class
