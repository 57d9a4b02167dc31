' Declares the wallet form's SQL Server Compact data-access fields and login-state flags, and
' starts the program from a shared Main that runs the form's default instance. Disposal frees the
' designer components container before the base form cleans up.
Imports System.Data.SqlServerCe

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class eazyWallet
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents lblHintQues As System.Windows.Forms.Label
    Friend WithEvents lblForPass As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label

#Region "Variables"

    'Connection Variables
    Private cn As SqlCeConnection
    Private cmd As New SqlCeCommand
    Private dr As SqlCeDataReader
    Private dr1 As SqlCeDataReader
    Private da As SqlCeDataAdapter
    Private dt As DataTable
    Private mb As Windows.Forms.MessageBox
    Private cnStr As String = "\eazyWallet.sdf;password=YOUR_DATABASE_PASSWORD"

    'Application Variables

    Private loading As Boolean
    Private loggedin As Boolean
    Private log_pass As Boolean
    Private isupdate As Boolean
    Private hintAns As String
    Private genPassword As String

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Shared Sub Main()
        ' The default form instance is created on first access, and Application.Run shows it and
        ' pumps messages until it closes.
        Application.Run(My.Forms.eazyWallet)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, never from the finalizer path, and
        ' only if the container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
