<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintPreview
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintPreview))
        Me.ppv = New System.Windows.Forms.PrintPreviewControl()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.cmdPrint = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdFirst = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdPrevious = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdNext = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdLastPage = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdZoomIn = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdZoomOut = New DevComponents.DotNetBar.ButtonItem()
        Me.cboView = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonItem()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ppv
        '
        Me.ppv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ppv.Location = New System.Drawing.Point(0, 34)
        Me.ppv.Name = "ppv"
        Me.ppv.Size = New System.Drawing.Size(944, 513)
        Me.ppv.TabIndex = 5
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cmdPrint, Me.cmdFirst, Me.cmdPrevious, Me.cmdNext, Me.cmdLastPage, Me.cmdZoomIn, Me.cmdZoomOut, Me.cboView, Me.LabelItem1, Me.cmdExit})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(944, 28)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar1.TabIndex = 6
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Text = "ButtonItem1"
        '
        'cmdFirst
        '
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Text = "ButtonItem4"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Image = CType(resources.GetObject("cmdPrevious.Image"), System.Drawing.Image)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Text = "ButtonItem3"
        '
        'cmdNext
        '
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Text = "ButtonItem2"
        '
        'cmdLastPage
        '
        Me.cmdLastPage.Image = CType(resources.GetObject("cmdLastPage.Image"), System.Drawing.Image)
        Me.cmdLastPage.Name = "cmdLastPage"
        Me.cmdLastPage.Text = "ButtonItem5"
        '
        'cmdZoomIn
        '
        Me.cmdZoomIn.Image = CType(resources.GetObject("cmdZoomIn.Image"), System.Drawing.Image)
        Me.cmdZoomIn.Name = "cmdZoomIn"
        '
        'cmdZoomOut
        '
        Me.cmdZoomOut.Image = CType(resources.GetObject("cmdZoomOut.Image"), System.Drawing.Image)
        Me.cmdZoomOut.Name = "cmdZoomOut"
        Me.cmdZoomOut.Text = "ButtonItem11"
        '
        'cboView
        '
        Me.cboView.ComboWidth = 120
        Me.cboView.DropDownHeight = 106
        Me.cboView.ItemHeight = 17
        Me.cboView.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3})
        Me.cboView.Name = "cboView"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "1 Page View"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "2 Page View"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "4 Page View"
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Stretch = True
        Me.LabelItem1.Text = " "
        '
        'cmdExit
        '
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Text = "ButtonItem6"
        '
        'frmPrintPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 545)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.ppv)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintPreview"
        Me.Text = "MetroForm"
        Me.TitleText = "<b><font size=""+6""><i>ez</i><font color=""#B02B2C"">Mailer</font></font></b>"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ppv As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents cmdPrint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdFirst As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdPrevious As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdNext As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdLastPage As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdZoomIn As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdZoomOut As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cboView As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
End Class
