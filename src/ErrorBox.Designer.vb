<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorBox
    Inherits DevComponents.DotNetBar.Balloon

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblMsg As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rError As DevComponents.DotNetBar.Controls.ReflectionImage
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorBox))
        Me.rError = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.lblMsg = New DevComponents.DotNetBar.LabelX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'rError
        '
        Me.rError.BackColor = System.Drawing.Color.Transparent
        Me.rError.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rError.Image = CType(resources.GetObject("rError.Image"), System.Drawing.Image)
        Me.rError.Location = New System.Drawing.Point(12, 2)
        Me.rError.Name = "rError"
        Me.rError.Size = New System.Drawing.Size(64, 100)
        Me.rError.TabIndex = 19
        Me.rError.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Black
        Me.lblMsg.Location = New System.Drawing.Point(82, 2)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(327, 78)
        Me.lblMsg.TabIndex = 21
        Me.lblMsg.WordWrap = True
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.HoverImage = CType(resources.GetObject("btnExit.HoverImage"), System.Drawing.Image)
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnExit.Location = New System.Drawing.Point(415, 2)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 24)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnExit.TabIndex = 23
        '
        'ErrorBox
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BackColor2 = System.Drawing.Color.GhostWhite
        Me.BorderColor = System.Drawing.Color.Black
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(451, 101)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.rError)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "ErrorBox"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowCloseButton = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TipOffset = 30
        Me.TipPosition = DevComponents.DotNetBar.eTipPosition.Bottom
        Me.ResumeLayout(False)

    End Sub
End Class
