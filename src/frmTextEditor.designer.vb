<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextEditor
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTextEditor))
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnSave = New DevComponents.DotNetBar.ButtonItem()
        Me.cboF = New DevComponents.DotNetBar.ComboBoxItem()
        Me.cboSize = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.btnUnDo = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCut = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCopy = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPaste = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSpell = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.btnExit = New DevComponents.DotNetBar.ButtonItem()
        Me.RulerControl1 = New Lyquidity.UtilityLibrary.Controls.RulerControl()
        Me.txtEditor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmFields = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.WordDictionary1 = New NetSpell.SpellChecker.Dictionary.WordDictionary(Me.components)
        Me.Speller = New NetSpell.SpellChecker.Spelling(Me.components)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSave, Me.cboF, Me.cboSize, Me.btnUnDo, Me.btnCut, Me.btnCopy, Me.btnPaste, Me.btnSpell, Me.LabelItem1, Me.btnExit})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(653, 29)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "buttonItem1"
        Me.btnSave.Tooltip = "Save message"
        '
        'cboF
        '
        Me.cboF.ComboWidth = 240
        Me.cboF.DropDownHeight = 106
        Me.cboF.DropDownWidth = 242
        Me.cboF.FontCombo = True
        Me.cboF.ItemHeight = 17
        Me.cboF.Name = "cboF"
        '
        'cboSize
        '
        Me.cboSize.DropDownHeight = 106
        Me.cboSize.ItemHeight = 17
        Me.cboSize.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7, Me.ComboItem8, Me.ComboItem9, Me.ComboItem10, Me.ComboItem11, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14, Me.ComboItem15})
        Me.cboSize.Name = "cboSize"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "8"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "9"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "10"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "11"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "12"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "14"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "16"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "18"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "20"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "22"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "24"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "28"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "36"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "48"
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "72"
        '
        'btnUnDo
        '
        Me.btnUnDo.DisabledImage = CType(resources.GetObject("btnUnDo.DisabledImage"), System.Drawing.Image)
        Me.btnUnDo.GlobalName = "bUndo"
        Me.btnUnDo.Image = CType(resources.GetObject("btnUnDo.Image"), System.Drawing.Image)
        Me.btnUnDo.ImageIndex = 19
        Me.btnUnDo.Name = "btnUnDo"
        Me.btnUnDo.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.btnUnDo.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.btnUnDo.Text = "Undo"
        Me.btnUnDo.Tooltip = "Undo last action"
        '
        'btnCut
        '
        Me.btnCut.BeginGroup = True
        Me.btnCut.DisabledImage = CType(resources.GetObject("btnCut.DisabledImage"), System.Drawing.Image)
        Me.btnCut.GlobalName = "bCut"
        Me.btnCut.Image = CType(resources.GetObject("btnCut.Image"), System.Drawing.Image)
        Me.btnCut.ImageIndex = 5
        Me.btnCut.Name = "btnCut"
        Me.btnCut.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.btnCut.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.btnCut.Text = "Cut"
        Me.btnCut.Tooltip = "Cut selected text"
        '
        'btnCopy
        '
        Me.btnCopy.DisabledImage = CType(resources.GetObject("btnCopy.DisabledImage"), System.Drawing.Image)
        Me.btnCopy.GlobalName = "bCopy"
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.ImageIndex = 4
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.btnCopy.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.Tooltip = "Copy selected text"
        '
        'btnPaste
        '
        Me.btnPaste.DisabledImage = CType(resources.GetObject("btnPaste.DisabledImage"), System.Drawing.Image)
        Me.btnPaste.GlobalName = "bPaste"
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.ImageIndex = 12
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.btnPaste.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.btnPaste.Text = "Paste"
        Me.btnPaste.Tooltip = "Paste text from clipboard"
        '
        'btnSpell
        '
        Me.btnSpell.Image = CType(resources.GetObject("btnSpell.Image"), System.Drawing.Image)
        Me.btnSpell.Name = "btnSpell"
        Me.btnSpell.Text = "ButtonItem1"
        Me.btnSpell.Tooltip = "Check spelling"
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Stretch = True
        '
        'btnExit
        '
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "ButtonItem1"
        Me.btnExit.Tooltip = "Close editor window"
        Me.btnExit.Visible = False
        '
        'RulerControl1
        '
        Me.RulerControl1.ActualSize = True
        Me.RulerControl1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.RulerControl1.DivisionMarkFactor = 5
        Me.RulerControl1.Divisions = 10
        Me.RulerControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerControl1.ForeColor = System.Drawing.Color.Black
        Me.RulerControl1.Location = New System.Drawing.Point(0, 29)
        Me.RulerControl1.MajorInterval = 1
        Me.RulerControl1.MiddleMarkFactor = 3
        Me.RulerControl1.MouseTrackingOn = False
        Me.RulerControl1.Name = "RulerControl1"
        Me.RulerControl1.Orientation = Lyquidity.UtilityLibrary.Controls.enumOrientation.Horizontal
        Me.RulerControl1.RulerAlignment = Lyquidity.UtilityLibrary.Controls.enumRulerAlignment.Bottom
        Me.RulerControl1.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.Inches
        Me.RulerControl1.Size = New System.Drawing.Size(653, 18)
        Me.RulerControl1.StartValue = 0.0R
        Me.RulerControl1.TabIndex = 10146
        Me.RulerControl1.Text = "RulerControl1"
        Me.RulerControl1.VerticalNumbers = False
        Me.RulerControl1.ZoomFactor = 0.75R
        '
        'txtEditor
        '
        Me.txtEditor.AcceptsTab = True
        Me.txtEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEditor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtEditor.Border.Class = "TextBoxBorder"
        Me.txtEditor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEditor.ContextMenuStrip = Me.cmFields
        Me.txtEditor.DisabledBackColor = System.Drawing.Color.White
        Me.txtEditor.ForeColor = System.Drawing.Color.Black
        Me.txtEditor.Location = New System.Drawing.Point(0, 47)
        Me.txtEditor.Multiline = True
        Me.txtEditor.Name = "txtEditor"
        Me.txtEditor.PreventEnterBeep = True
        Me.txtEditor.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtEditor.Size = New System.Drawing.Size(653, 389)
        Me.txtEditor.TabIndex = 10147
        '
        'cmFields
        '
        Me.cmFields.Name = "cmFields"
        Me.cmFields.Size = New System.Drawing.Size(61, 4)
        '
        'WordDictionary1
        '
        Me.WordDictionary1.DictionaryFile = "ezMailer.dic"
        '
        'Speller
        '
        Me.Speller.Dictionary = Nothing
        '
        'frmTextEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 436)
        Me.Controls.Add(Me.txtEditor)
        Me.Controls.Add(Me.RulerControl1)
        Me.Controls.Add(Me.Bar1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTextEditor"
        Me.Text = "MetroForm"
        Me.TitleText = "<b><font size=""+6""><i>ez</i><font color=""#B02B2C"">Mailer</font></font></b>"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Private WithEvents btnSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cboF As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents cboSize As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents btnUnDo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCut As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCopy As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPaste As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RulerControl1 As Lyquidity.UtilityLibrary.Controls.RulerControl
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Friend WithEvents txtEditor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnSpell As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents WordDictionary1 As NetSpell.SpellChecker.Dictionary.WordDictionary
    Friend WithEvents Speller As NetSpell.SpellChecker.Spelling
    Friend WithEvents cmFields As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonItem

End Class
