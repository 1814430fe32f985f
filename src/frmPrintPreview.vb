' Shows a document in a print preview control, lets the user page through it at one, two or four
' pages per screen, zoom, and send it to a chosen printer. The caller sets the public flags and
' iPages before the form loads. Print events from the document recount mTotalPages on every
' render, and the paging buttons clamp their start page against that count. Printing checks
' legal-paper support before the print dialog opens.
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar

Public Class frmPrintPreview
    ''' <summary>
    ''' When set, printing is refused unless the document's current printer lists a paper size whose
    ''' name contains "LEGAL".
    ''' </summary>
    Public bUseLegal As Boolean = False

    ''' <summary>
    ''' This is the page step for the paging buttons. It must equal Rows times Columns of the
    ''' selected view.
    ''' </summary>
    Private mVisiblePages As Integer = 1
    ''' <summary>
    ''' Starts as iPages at load. It is then reset and recounted by the document's print events.
    ''' </summary>
    Public mTotalPages As Integer = 0
    Dim iZoom As Integer = 100
    Public bUseDefaultPrinter As Boolean = False
    Public iPages As Integer
    Public bIsForm As Boolean = False
    ''' <summary>
    ''' Applied to the print dialog's default page settings before it is shown.
    ''' </summary>
    Public bLandscape As Boolean = True

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ppv.AutoZoom = True

        ppv.BackColor = BackColor
        cboView.SelectedIndex = 0
        mTotalPages = iPages

        AddHandler cboView.SelectedIndexChanged, AddressOf cboView_SelectedIndexChanged
        ' Each run of the document, for the preview or the printer, counts its pages again.
        AddHandler ppv.Document.BeginPrint, AddressOf Document_BeginPrint
        ' PrintAPage takes no parameters, so it is bound through VB's relaxed delegate conversion.
        ' It runs once per rendered page.
        AddHandler ppv.Document.PrintPage, AddressOf PrintAPage
        AddHandler ppv.Document.EndPrint, AddressOf EndPrint
    End Sub

    Private Sub Document_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        mTotalPages = 0
    End Sub

    Private Sub PrintAPage()
        mTotalPages = mTotalPages + 1
    End Sub

    Private Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)

        ' Navigation is only ever disabled here, never re-enabled.
        If mTotalPages = 1 Then
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
        End If

    End Sub

    Private Sub NextClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        Dim p As Integer = ppv.StartPage
        Try
            p = p + mVisiblePages

            If p < 0 Then
                p = 0
            End If

            ' This clamps past the end so the last full screen shows. With 5 pages, 2 visible and
            ' start 4, p becomes 6, which is more than 4, so p is set to 3.
            If p > mTotalPages - 1 Then
                p = mTotalPages - mVisiblePages
            End If

            ppv.StartPage = p
        Catch
        End Try

    End Sub

    Private Sub PreviousClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        Dim p As Integer = ppv.StartPage
        Try
            p = p - mVisiblePages

            ' With start 1 and 4 visible, p becomes -3, so p is set to 0.
            If p < 0 Then
                p = 0
            End If

            If p > mTotalPages - 1 Then
                p = mTotalPages - mVisiblePages
            End If

            ppv.StartPage = p
        Catch
        End Try

    End Sub

    Private Sub PrintClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim dlg As New PrintDialog()
        Dim ps As PaperSize = Nothing
        Dim bLegal As Boolean = False

        cmdPrint.Refresh()
        Wait(200, False)
        ' The search stops at the first matching name, ignoring case. ps keeps that size for the
        ' dialog and is only used when a match was found.
        For iCounter As Integer = 0 To ppv.Document.PrinterSettings.PaperSizes.Count - 1
            ps = ppv.Document.PrinterSettings.PaperSizes.Item(iCounter)
            If ps.PaperName.ToUpper.IndexOf("LEGAL") <> -1 Then
                bLegal = True
                Exit For
            End If
        Next

        ' The check runs against the document's printer before the dialog, not against the printer
        ' the user picks later.
        If Not bLegal And bUseLegal Then
            frmMain.ErrorMsg("Selected printer does not support Legal paper size!")
            Exit Sub
        End If

        With dlg
            .ShowNetwork = True
            .UseEXDialog = False
            .PrinterSettings.DefaultPageSettings.Landscape = bLandscape
        End With

        If bUseLegal And bLegal Then
            dlg.PrinterSettings.DefaultPageSettings.PaperSize = ps
        End If

        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The dialog's settings, including any legal paper size, replace the document's
                ' settings before printing.
                ppv.Document.PrinterSettings = dlg.PrinterSettings
                ' Mono's preview leaves its own controller on the document, which prints no job.
                ppv.Document.PrintController = New StandardPrintController()
                ppv.Document.Print()
            Catch Ex As Exception
                frmMain.ErrorMsg("Error printing!" & vbCrLf & Ex.Message)
            End Try
        End If

    End Sub

    Private Sub cmdZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomIn.Click
        Try
            ' PrintPreviewControl rejects a zoom of zero or less, so the empty Catch leaves the
            ' zoom unchanged at that limit. Setting Zoom also turns AutoZoom off.
            ppv.Zoom += 0.25
        Catch
        End Try
    End Sub

    Private Sub cmdZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomOut.Click
        Try
            ppv.Zoom -= 0.25
        Catch
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub

    Private Sub frmPrintPreview_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' This keeps the preview's background matching the form on every repaint.
        ppv.BackColor = BackColor
        ppv.Refresh()
    End Sub

    Private Sub cmdLastPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLastPage.Click
        ppv.StartPage = mTotalPages
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        ppv.StartPage = 0
    End Sub

    Private Sub cboView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboView.SelectedIndexChanged
        ' The indices map to the views 1x1, 1x2 and 2x2. Any other index leaves the layout and the
        ' step unchanged.
        Select Case cboView.SelectedIndex
            Case 0
                ppv.Rows = 1
                ppv.Columns = 1
                mVisiblePages = 1
            Case 1
                ppv.Rows = 1
                ppv.Columns = 2
                mVisiblePages = 2
            Case 2
                ppv.Rows = 2
                ppv.Columns = 2
                mVisiblePages = 4
        End Select
    End Sub

End Class
