<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FlashMsg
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
    Friend WithEvents rInfo As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents lblMsg As DevComponents.DotNetBar.LabelX
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FlashMsg))
        Me.lblMsg = New DevComponents.DotNetBar.LabelX()
        Me.rInfo = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(74, 12)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(409, 59)
        Me.lblMsg.TabIndex = 18
        Me.lblMsg.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblMsg.WordWrap = True
        '
        'rInfo
        '
        Me.rInfo.BackColor = System.Drawing.Color.Transparent
        Me.rInfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rInfo.Image = CType(resources.GetObject("rInfo.Image"), System.Drawing.Image)
        Me.rInfo.Location = New System.Drawing.Point(12, 12)
        Me.rInfo.Name = "rInfo"
        Me.rInfo.Size = New System.Drawing.Size(66, 73)
        Me.rInfo.TabIndex = 15
        '
        'FlashMsg
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(495, 104)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.rInfo)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "FlashMsg"
        Me.ShowCloseButton = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TipPosition = DevComponents.DotNetBar.eTipPosition.Bottom
        Me.ResumeLayout(False)

    End Sub
End Class
