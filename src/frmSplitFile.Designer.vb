<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplitFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplitFile))
        Me.cboRecords = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.radCSV = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.radTab = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtFolder = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.txtBaseName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'cboRecords
        '
        Me.cboRecords.DisplayMember = "Text"
        Me.cboRecords.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboRecords.ForeColor = System.Drawing.Color.Black
        Me.cboRecords.FormattingEnabled = True
        Me.cboRecords.ItemHeight = 16
        Me.cboRecords.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7})
        Me.cboRecords.Location = New System.Drawing.Point(131, 100)
        Me.cboRecords.Name = "cboRecords"
        Me.cboRecords.Size = New System.Drawing.Size(75, 22)
        Me.cboRecords.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboRecords.TabIndex = 2
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "250"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "500"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "1000"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "2000"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "3000"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "4000"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "5000"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.White
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(23, 100)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(102, 23)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "Addresses Per File:"
        '
        'radCSV
        '
        Me.radCSV.BackColor = System.Drawing.Color.White
        Me.radCSV.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.radCSV.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radCSV.Checked = True
        Me.radCSV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.radCSV.CheckValue = "Y"
        Me.radCSV.ForeColor = System.Drawing.Color.Black
        Me.radCSV.Location = New System.Drawing.Point(406, 100)
        Me.radCSV.Name = "radCSV"
        Me.radCSV.Size = New System.Drawing.Size(57, 23)
        Me.radCSV.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.radCSV.TabIndex = 4
        Me.radCSV.Text = "CSV"
        '
        'radTab
        '
        Me.radTab.BackColor = System.Drawing.Color.White
        Me.radTab.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.radTab.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radTab.ForeColor = System.Drawing.Color.Black
        Me.radTab.Location = New System.Drawing.Point(481, 100)
        Me.radTab.Name = "radTab"
        Me.radTab.Size = New System.Drawing.Size(57, 23)
        Me.radTab.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.radTab.TabIndex = 5
        Me.radTab.Text = "Tab"
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.Color.White
        Me.txtFolder.Border.Class = "TextBoxBorder"
        Me.txtFolder.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolder.ButtonCustom.Image = CType(resources.GetObject("txtFolder.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtFolder.ButtonCustom.Visible = True
        Me.txtFolder.DisabledBackColor = System.Drawing.Color.White
        Me.txtFolder.ForeColor = System.Drawing.Color.Black
        Me.txtFolder.Location = New System.Drawing.Point(26, 71)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.PreventEnterBeep = True
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(487, 22)
        Me.txtFolder.TabIndex = 1
        Me.txtFolder.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.txtFolder.WatermarkText = "Click on the open button to select folder"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.White
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(315, 100)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 23)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Delimiter:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.White
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(26, 0)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(100, 23)
        Me.LabelX3.TabIndex = 5
        Me.LabelX3.Text = "Base File Name:"
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmdCancel.Location = New System.Drawing.Point(302, 132)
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
        Me.cmdOK.Enabled = False
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmdOK.Location = New System.Drawing.Point(438, 132)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "OK"
        '
        'txtBaseName
        '
        Me.txtBaseName.BackColor = System.Drawing.Color.White
        Me.txtBaseName.Border.Class = "TextBoxBorder"
        Me.txtBaseName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBaseName.DisabledBackColor = System.Drawing.Color.White
        Me.txtBaseName.ForeColor = System.Drawing.Color.Black
        Me.txtBaseName.Location = New System.Drawing.Point(26, 24)
        Me.txtBaseName.Name = "txtBaseName"
        Me.txtBaseName.PreventEnterBeep = True
        Me.txtBaseName.Size = New System.Drawing.Size(277, 22)
        Me.txtBaseName.TabIndex = 0
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.White
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(26, 47)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(100, 23)
        Me.LabelX4.TabIndex = 9
        Me.LabelX4.Text = "Folder:"
        '
        'frmSplitFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 165)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.txtBaseName)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.radTab)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.radCSV)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.cboRecords)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplitFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Split File"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboRecords As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents radCSV As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents radTab As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtFolder As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtBaseName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
End Class
