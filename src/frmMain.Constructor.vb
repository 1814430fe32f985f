Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

#Region " Vars "

    'Generic variables
    Private sFilter As String = "Address List files (*.csv,*.txt)|*.csv;*.txt|All files (*.*)|*.*"
    Private bSettings As Boolean = False 'a change has been made 
    Private bMessage As Boolean = False
    Private bAddresses As Boolean = False
    Private bStop As Boolean = False 'stop sending
    Private bSending As Boolean = False 'a send loop is running
    Public iRow As Integer = 0 'next row to send from
    Dim sLastMsg As String = ""
    Dim sText As String = ""
    Private bPassHide As Boolean = True 'hide/unhide password
    Dim bChanged As Boolean = False 'message has been edited
    Dim ev As New RegexUtilities 'regular expressions for validating emails (and possibly other stuff)
    Private bAttachNotFound As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and
            ' only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is always disposed, even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
