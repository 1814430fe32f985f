<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Question
    Inherits DevComponents.DotNetBar.Balloon

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblMsg As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdNo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdYes As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rInfo As DevComponents.DotNetBar.Controls.ReflectionImage
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Question))
        Me.lblMsg = New DevComponents.DotNetBar.LabelX()
        Me.rInfo = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.cmdNo = New DevComponents.DotNetBar.ButtonX()
        Me.cmdYes = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Black
        Me.lblMsg.Location = New System.Drawing.Point(76, 12)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(344, 77)
        Me.lblMsg.TabIndex = 19
        Me.lblMsg.WordWrap = True
        '
        'rInfo
        '
        Me.rInfo.BackColor = System.Drawing.Color.Transparent
        Me.rInfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rInfo.Image = CType(resources.GetObject("rInfo.Image"), System.Drawing.Image)
        Me.rInfo.Location = New System.Drawing.Point(12, 3)
        Me.rInfo.Name = "rInfo"
        Me.rInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rInfo.Size = New System.Drawing.Size(58, 100)
        Me.rInfo.TabIndex = 15
        '
        'cmdNo
        '
        Me.cmdNo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdNo.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNo.Location = New System.Drawing.Point(438, 36)
        Me.cmdNo.Name = "cmdNo"
        Me.cmdNo.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(6)
        Me.cmdNo.Size = New System.Drawing.Size(45, 23)
        Me.cmdNo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cmdNo.TabIndex = 21
        Me.cmdNo.Text = "No"
        Me.cmdNo.Tooltip = " "
        '
        'cmdYes
        '
        Me.cmdYes.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdYes.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdYes.Location = New System.Drawing.Point(438, 65)
        Me.cmdYes.Name = "cmdYes"
        Me.cmdYes.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(6)
        Me.cmdYes.Size = New System.Drawing.Size(45, 24)
        Me.cmdYes.TabIndex = 0
        Me.cmdYes.Text = "Yes"
        Me.cmdYes.Tooltip = " "
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(438, 6)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(6)
        Me.ButtonX1.Size = New System.Drawing.Size(45, 24)
        Me.ButtonX1.TabIndex = 22
        Me.ButtonX1.Text = "Cancel"
        Me.ButtonX1.Tooltip = " "
        '
        'Question
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(495, 115)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.cmdYes)
        Me.Controls.Add(Me.cmdNo)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.rInfo)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "Question"
        Me.ShowCloseButton = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TipPosition = DevComponents.DotNetBar.eTipPosition.Bottom
        Me.ResumeLayout(False)

    End Sub
End Class
