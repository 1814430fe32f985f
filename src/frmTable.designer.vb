<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTable))
        Me.ipRows = New DevComponents.Editors.IntegerInput()
        Me.ipBorder = New DevComponents.Editors.IntegerInput()
        Me.ipColumns = New DevComponents.Editors.IntegerInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.ipColWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.chkSingleLine = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.btnColorDark = New DevComponents.DotNetBar.ColorPickerButton()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.btnColorLight = New DevComponents.DotNetBar.ColorPickerButton()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        CType(Me.ipRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ipBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ipColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.ipColWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ipRows
        '
        '
        '
        '
        Me.ipRows.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ipRows.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ipRows.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.ipRows.Location = New System.Drawing.Point(98, 15)
        Me.ipRows.Name = "ipRows"
        Me.ipRows.ShowUpDown = True
        Me.ipRows.Size = New System.Drawing.Size(80, 22)
        Me.ipRows.TabIndex = 0
        Me.ipRows.Value = 1
        '
        'ipBorder
        '
        '
        '
        '
        Me.ipBorder.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ipBorder.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ipBorder.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.ipBorder.Location = New System.Drawing.Point(73, 15)
        Me.ipBorder.MinValue = 0
        Me.ipBorder.Name = "ipBorder"
        Me.ipBorder.ShowUpDown = True
        Me.ipBorder.Size = New System.Drawing.Size(80, 22)
        Me.ipBorder.TabIndex = 1
        Me.ipBorder.Value = 1
        '
        'ipColumns
        '
        '
        '
        '
        Me.ipColumns.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ipColumns.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ipColumns.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.ipColumns.Location = New System.Drawing.Point(98, 44)
        Me.ipColumns.Name = "ipColumns"
        Me.ipColumns.ShowUpDown = True
        Me.ipColumns.Size = New System.Drawing.Size(80, 22)
        Me.ipColumns.TabIndex = 2
        Me.ipColumns.Value = 1
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(50, 14)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(42, 23)
        Me.LabelX1.TabIndex = 3
        Me.LabelX1.Text = "Rows:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.ipColWidth)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.ipRows)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.ipColumns)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(29, 12)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(200, 142)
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
        Me.GroupPanel1.Text = "Table Size"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(39, 98)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(117, 23)
        Me.LabelX7.TabIndex = 7
        Me.LabelX7.Text = "(Col width in pixels)"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(4, 72)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(88, 23)
        Me.LabelX6.TabIndex = 6
        Me.LabelX6.Text = "Column Width:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ipColWidth
        '
        '
        '
        '
        Me.ipColWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ipColWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ipColWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.ipColWidth.Location = New System.Drawing.Point(98, 72)
        Me.ipColWidth.Name = "ipColWidth"
        Me.ipColWidth.ShowUpDown = True
        Me.ipColWidth.Size = New System.Drawing.Size(80, 22)
        Me.ipColWidth.TabIndex = 5
        Me.ipColWidth.Value = 120
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(39, 43)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(53, 23)
        Me.LabelX2.TabIndex = 4
        Me.LabelX2.Text = "Columns:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.chkSingleLine)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.btnColorDark)
        Me.GroupPanel2.Controls.Add(Me.LabelX4)
        Me.GroupPanel2.Controls.Add(Me.btnColorLight)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.ipBorder)
        Me.GroupPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel2.Location = New System.Drawing.Point(249, 12)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(200, 142)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.TabIndex = 5
        Me.GroupPanel2.Text = "Border"
        '
        'chkSingleLine
        '
        Me.chkSingleLine.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkSingleLine.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSingleLine.Location = New System.Drawing.Point(72, 98)
        Me.chkSingleLine.Name = "chkSingleLine"
        Me.chkSingleLine.Size = New System.Drawing.Size(100, 23)
        Me.chkSingleLine.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkSingleLine.TabIndex = 10
        Me.chkSingleLine.Text = "Single Line"
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(3, 72)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(64, 23)
        Me.LabelX5.TabIndex = 9
        Me.LabelX5.Text = "Color Dark:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnColorDark
        '
        Me.btnColorDark.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnColorDark.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnColorDark.Image = CType(resources.GetObject("btnColorDark.Image"), System.Drawing.Image)
        Me.btnColorDark.Location = New System.Drawing.Point(73, 72)
        Me.btnColorDark.Name = "btnColorDark"
        Me.btnColorDark.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.btnColorDark.Size = New System.Drawing.Size(80, 23)
        Me.btnColorDark.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnColorDark.SymbolColor = System.Drawing.Color.Black
        Me.btnColorDark.TabIndex = 8
        Me.btnColorDark.TextColor = System.Drawing.Color.Black
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(3, 43)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(64, 23)
        Me.LabelX4.TabIndex = 7
        Me.LabelX4.Text = "Color Light:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnColorLight
        '
        Me.btnColorLight.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnColorLight.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnColorLight.Image = CType(resources.GetObject("btnColorLight.Image"), System.Drawing.Image)
        Me.btnColorLight.Location = New System.Drawing.Point(73, 43)
        Me.btnColorLight.Name = "btnColorLight"
        Me.btnColorLight.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.btnColorLight.Size = New System.Drawing.Size(80, 23)
        Me.btnColorLight.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnColorLight.SymbolColor = System.Drawing.Color.Black
        Me.btnColorLight.TabIndex = 6
        Me.btnColorLight.TextColor = System.Drawing.Color.Black
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(14, 14)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(53, 23)
        Me.LabelX3.TabIndex = 5
        Me.LabelX3.Text = "Width:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmdCancel.Location = New System.Drawing.Point(293, 160)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmdOK.Location = New System.Drawing.Point(374, 160)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "OK"
        '
        'frmTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(477, 192)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert Table"
        CType(Me.ipRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ipBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ipColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.ipColWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ipRows As DevComponents.Editors.IntegerInput
    Friend WithEvents ipBorder As DevComponents.Editors.IntegerInput
    Friend WithEvents ipColumns As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnColorLight As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnColorDark As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents chkSingleLine As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ipColWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
End Class
