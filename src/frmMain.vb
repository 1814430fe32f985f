' Declares part of the main window, a Metro-styled form from the DevComponents DotNetBar library
' that is marked as designer-generated. It declares its controls as WithEvents fields, so event
' handlers with Handles clauses in other parts of this partial class can bind to them. It also
' holds private form-level state shared by those parts: numeric indicator gauges, counters, a data
' view and flags.
#Region "Imports"
Imports System.Net.WebClient
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.Instrumentation
Imports DevComponents.Editors
Imports ezMailer.HTML_Editor
Imports System.Threading
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents because VB allows a Handles clause only on WithEvents
    ''' fields; removing the keyword would break any handler that names the control.
    ''' </summary>
    Friend WithEvents btnMerge As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblMergeFile As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelMerge As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPrintLog As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCloseAddGrid As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUtilClose As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents oFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents oSD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnCloseMsg As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkSMTPWait As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents HistoryGrid As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents Bar7 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnClearHistory As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents tabHistory As DevComponents.DotNetBar.TabItem
    Friend WithEvents radNewSettings As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents radEditSettings As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents txtSetName As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents btnDeleteSet As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cboSettings As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ControlContainerItem3 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LogGrid As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents lblBuild As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel9 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chkRead As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkNonDelivery As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkDelivery As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblTrial As DevComponents.DotNetBar.Controls.ReflectionLabel

    #Region "Variables & Functions"
    ''' <summary>
    ''' FileRow is a String array that stays Nothing until it is assigned, so any code that indexes
    ''' it must run after the assignment.
    ''' </summary>
    Private FileRow() As String
    ''' <summary>
    ''' These gauges come from the DevComponents Instrumentation library imported above; oErrors is
    ''' the only Public one, so code outside this form can reach it, while the other three stay
    ''' Private.
    ''' </summary>
    Private oCounter As NumericIndicator
    Private oTotalMsg As NumericIndicator
    Private oWait As NumericIndicator
    Public oErrors As NumericIndicator
    ''' <summary>
    ''' These Integer fields start at 0 by VB's default, unlike iAttach below, which starts at -1 to
    ''' mean no column.
    ''' </summary>
    Private iTotalAdd As Integer
    Private iColNo As Integer
    Private iSplitRow As Integer
    Private iCountDown As Integer

    ''' <summary>
    ''' sdv stays Nothing until a DataView is assigned to it.
    ''' </summary>
    Private sdv As System.Data.DataView
    ''' <summary>
    ''' Both Boolean flags start False by VB's default.
    ''' </summary>
    Private bNew As Boolean

    Private bReadDef As Boolean
    ''' <summary>
    ''' The ATTACH column, or -1 for none until SetKeyColumns finds one (unattended runs never do).
    ''' </summary>
    Private iAttach As Integer = -1

#End Region

End Class
