<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHTML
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHTML))
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPreview = New DevComponents.DotNetBar.ButtonItem()
        Me.cboFont = New DevComponents.DotNetBar.ComboBoxItem()
        Me.cboSize = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.btnGuide = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonItem()
        Me.RTB = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSave, Me.btnPreview, Me.cboFont, Me.cboSize, Me.btnGuide, Me.LabelItem1, Me.btnCancel})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(684, 28)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar1.TabIndex = 29
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "ButtonItem1"
        Me.btnSave.Tooltip = "Save && Close"
        '
        'btnPreview
        '
        Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        Me.btnPreview.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Text = "ButtonItem1"
        Me.btnPreview.Tooltip = "Preview changes"
        '
        'cboFont
        '
        Me.cboFont.ComboWidth = 240
        Me.cboFont.DropDownHeight = 106
        Me.cboFont.DropDownWidth = 242
        Me.cboFont.FontCombo = True
        Me.cboFont.ItemHeight = 17
        Me.cboFont.Name = "cboFont"
        '
        'cboSize
        '
        Me.cboSize.DropDownHeight = 106
        Me.cboSize.ItemHeight = 17
        Me.cboSize.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6})
        Me.cboSize.Name = "cboSize"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "6"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "8"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "11"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "12"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "14"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "16"
        '
        'btnGuide
        '
        Me.btnGuide.Image = CType(resources.GetObject("btnGuide.Image"), System.Drawing.Image)
        Me.btnGuide.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnGuide.Name = "btnGuide"
        Me.btnGuide.Text = "ButtonItem1"
        Me.btnGuide.Tooltip = "Open HTML Guide"
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Stretch = True
        Me.LabelItem1.Text = " "
        '
        'btnCancel
        '
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "ButtonItem2"
        Me.btnCancel.Tooltip = "Cancel"
        Me.btnCancel.Visible = False
        '
        'RTB
        '
        Me.RTB.BackColor = System.Drawing.Color.White
        Me.RTB.Border.Class = "TextBoxBorder"
        Me.RTB.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RTB.DisabledBackColor = System.Drawing.Color.White
        Me.RTB.ForeColor = System.Drawing.Color.Black
        Me.RTB.Location = New System.Drawing.Point(0, 28)
        Me.RTB.Multiline = True
        Me.RTB.Name = "RTB"
        Me.RTB.PreventEnterBeep = True
        Me.RTB.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.RTB.Size = New System.Drawing.Size(684, 257)
        Me.RTB.TabIndex = 30
        '
        'WB
        '
        Me.WB.Location = New System.Drawing.Point(0, 316)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.ScriptErrorsSuppressed = True
        Me.WB.Size = New System.Drawing.Size(672, 183)
        Me.WB.TabIndex = 31
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Line1.EndLineCap = DevComponents.DotNetBar.Controls.eLineEndType.Arrow
        Me.Line1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Line1.Location = New System.Drawing.Point(0, 280)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(693, 4)
        Me.Line1.TabIndex = 32
        Me.Line1.Text = "Line1"
        Me.Line1.Thickness = 4
        '
        'frmHTML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 562)
        Me.Controls.Add(Me.WB)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.RTB)
        Me.Controls.Add(Me.Bar1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHTML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "<b><font size=""+6""><i>ez</i><font color=""#B02B2C"">Mailer</font></font><font " & _
            "color=""#8C8C8C""> Version 2.10</font></b>"
        Me.TitleText = "<b><font size=""+6""><i>ez</i><font color=""#B02B2C"">Mailer</font></font><font " & _
            "color=""#8C8C8C""> Version 2.10</font></b>"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RTB As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cboFont As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents cboSize As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents WB As System.Windows.Forms.WebBrowser
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnPreview As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnGuide As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
End Class
