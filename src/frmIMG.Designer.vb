<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIMG
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIMG))
        Me.txtURL = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.chkRatio = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.ipWidth = New DevComponents.Editors.IntegerInput
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.ipHeight = New DevComponents.Editors.IntegerInput
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.GroupPanel1.SuspendLayout()
        CType(Me.ipWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ipHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtURL
        '
        Me.txtURL.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtURL.Border.Class = "TextBoxBorder"
        Me.txtURL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtURL.ButtonCustom.Image = CType(resources.GetObject("txtURL.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtURL.ButtonCustom.Visible = True
        Me.txtURL.ButtonCustom2.Image = CType(resources.GetObject("txtURL.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtURL.ButtonCustom2.Visible = True
        Me.txtURL.DisabledBackColor = System.Drawing.Color.White
        Me.txtURL.ForeColor = System.Drawing.Color.Black
        Me.txtURL.Location = New System.Drawing.Point(12, 12)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.PreventEnterBeep = True
        Me.txtURL.Size = New System.Drawing.Size(529, 22)
        Me.txtURL.TabIndex = 0
        Me.txtURL.WatermarkText = "Image URL"
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmdOK.Location = New System.Drawing.Point(466, 99)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmdCancel.Location = New System.Drawing.Point(466, 50)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.chkRatio)
        Me.GroupPanel1.Controls.Add(Me.ButtonX1)
        Me.GroupPanel1.Controls.Add(Me.ipWidth)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.ipHeight)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(12, 40)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(422, 82)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 4
        Me.GroupPanel1.Text = "Image Size (Pixels)"
        '
        'chkRatio
        '
        Me.chkRatio.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkRatio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkRatio.Checked = True
        Me.chkRatio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRatio.CheckValue = "Y"
        Me.chkRatio.Location = New System.Drawing.Point(148, 3)
        Me.chkRatio.Name = "chkRatio"
        Me.chkRatio.Size = New System.Drawing.Size(128, 23)
        Me.chkRatio.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkRatio.TabIndex = 6
        Me.chkRatio.Text = "Maintain aspect ratio"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonX1.Location = New System.Drawing.Point(313, 31)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(75, 23)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 5
        Me.ButtonX1.Text = "Load"
        Me.ButtonX1.Tooltip = "Load image size"
        '
        'ipWidth
        '
        '
        '
        '
        Me.ipWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ipWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ipWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.ipWidth.Enabled = False
        Me.ipWidth.Location = New System.Drawing.Point(213, 32)
        Me.ipWidth.Name = "ipWidth"
        Me.ipWidth.ShowUpDown = True
        Me.ipWidth.Size = New System.Drawing.Size(61, 20)
        Me.ipWidth.TabIndex = 3
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(163, 31)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(44, 23)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Width:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ipHeight
        '
        '
        '
        '
        Me.ipHeight.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ipHeight.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ipHeight.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.ipHeight.Enabled = False
        Me.ipHeight.Location = New System.Drawing.Point(76, 32)
        Me.ipHeight.Name = "ipHeight"
        Me.ipHeight.ShowUpDown = True
        Me.ipHeight.Size = New System.Drawing.Size(61, 20)
        Me.ipHeight.TabIndex = 1
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(16, 31)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(54, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Height:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'frmIMG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 132)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtURL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIMG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert Image Link"
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.ipWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ipHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtURL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ipWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ipHeight As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkRatio As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
