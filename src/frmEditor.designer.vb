<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditor))
        Me.btnImageLink = New DevComponents.DotNetBar.ButtonX()
        Me.btnBreak = New DevComponents.DotNetBar.ButtonX()
        Me.btnTable = New DevComponents.DotNetBar.ButtonX()
        Me.btnHTML = New DevComponents.DotNetBar.ButtonX()
        Me.btnSpell = New DevComponents.DotNetBar.ButtonX()
        Me.WordDictionary1 = New NetSpell.SpellChecker.Dictionary.WordDictionary(Me.components)
        Me.Speller = New NetSpell.SpellChecker.Spelling(Me.components)
        Me.Editor = New LiveSwitch.TextControl.Editor()
        Me.SuspendLayout()
        '
        'btnImageLink
        '
        Me.btnImageLink.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnImageLink.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnImageLink.Image = CType(resources.GetObject("btnImageLink.Image"), System.Drawing.Image)
        Me.btnImageLink.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnImageLink.Location = New System.Drawing.Point(610, 4)
        Me.btnImageLink.Name = "btnImageLink"
        Me.btnImageLink.Size = New System.Drawing.Size(23, 22)
        Me.btnImageLink.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnImageLink.TabIndex = 52
        Me.btnImageLink.TabStop = False
        Me.btnImageLink.Text = " "
        Me.btnImageLink.Tooltip = "Insert image link"
        '
        'btnBreak
        '
        Me.btnBreak.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBreak.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBreak.Image = CType(resources.GetObject("btnBreak.Image"), System.Drawing.Image)
        Me.btnBreak.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnBreak.Location = New System.Drawing.Point(639, 4)
        Me.btnBreak.Name = "btnBreak"
        Me.btnBreak.Size = New System.Drawing.Size(23, 22)
        Me.btnBreak.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBreak.TabIndex = 53
        Me.btnBreak.TabStop = False
        Me.btnBreak.Text = " "
        Me.btnBreak.Tooltip = "Insert break"
        '
        'btnTable
        '
        Me.btnTable.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTable.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTable.Image = CType(resources.GetObject("btnTable.Image"), System.Drawing.Image)
        Me.btnTable.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnTable.Location = New System.Drawing.Point(668, 4)
        Me.btnTable.Name = "btnTable"
        Me.btnTable.Size = New System.Drawing.Size(23, 22)
        Me.btnTable.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnTable.TabIndex = 54
        Me.btnTable.TabStop = False
        Me.btnTable.Text = " "
        Me.btnTable.Tooltip = "Insert table"
        '
        'btnHTML
        '
        Me.btnHTML.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnHTML.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnHTML.Image = CType(resources.GetObject("btnHTML.Image"), System.Drawing.Image)
        Me.btnHTML.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnHTML.Location = New System.Drawing.Point(697, 4)
        Me.btnHTML.Name = "btnHTML"
        Me.btnHTML.Size = New System.Drawing.Size(23, 22)
        Me.btnHTML.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnHTML.TabIndex = 55
        Me.btnHTML.TabStop = False
        Me.btnHTML.Text = " "
        Me.btnHTML.Tooltip = "Edit HTML"
        '
        'btnSpell
        '
        Me.btnSpell.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSpell.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSpell.Image = CType(resources.GetObject("btnSpell.Image"), System.Drawing.Image)
        Me.btnSpell.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnSpell.Location = New System.Drawing.Point(584, 4)
        Me.btnSpell.Name = "btnSpell"
        Me.btnSpell.Size = New System.Drawing.Size(23, 22)
        Me.btnSpell.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSpell.TabIndex = 56
        Me.btnSpell.TabStop = False
        Me.btnSpell.Text = " "
        Me.btnSpell.Tooltip = "Check message spelling"
        '
        'WordDictionary1
        '
        Me.WordDictionary1.DictionaryFile = "ezMailer.dic"
        '
        'Speller
        '
        Me.Speller.Dictionary = Me.WordDictionary1
        '
        'Editor
        '
        Me.Editor.BackColor = System.Drawing.Color.White
        Me.Editor.BodyBackgroundColor = System.Drawing.Color.White
        Me.Editor.BodyHtml = Nothing
        Me.Editor.BodyText = Nothing
        Me.Editor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Editor.DocumentText = resources.GetString("Editor.DocumentText")
        Me.Editor.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Editor.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Editor.FontSize = LiveSwitch.TextControl.FontSize.Small
        Me.Editor.ForeColor = System.Drawing.Color.Black
        Me.Editor.Html = Nothing
        Me.Editor.Location = New System.Drawing.Point(0, 0)
        Me.Editor.Name = "Editor"
        Me.Editor.Size = New System.Drawing.Size(784, 436)
        Me.Editor.TabIndex = 1
        '
        'frmEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 436)
        Me.Controls.Add(Me.btnSpell)
        Me.Controls.Add(Me.btnHTML)
        Me.Controls.Add(Me.btnTable)
        Me.Controls.Add(Me.btnBreak)
        Me.Controls.Add(Me.btnImageLink)
        Me.Controls.Add(Me.Editor)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 474)
        Me.Name = "frmEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Message Editor"
        Me.TitleText = "<b><font size=""+6""><i>ez</i><font color=""#B02B2C"">Mailer</font></font></b>"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Editor As LiveSwitch.TextControl.Editor
    Friend WithEvents btnImageLink As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnBreak As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTable As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnHTML As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSpell As DevComponents.DotNetBar.ButtonX
    Friend WithEvents WordDictionary1 As NetSpell.SpellChecker.Dictionary.WordDictionary
    Friend WithEvents Speller As NetSpell.SpellChecker.Spelling
End Class
