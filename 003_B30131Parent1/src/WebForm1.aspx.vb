Imports System.Security.Principal

Partial Public Class WebForm1
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gives the account this thread runs under, which is the worker process account unless
        ' impersonation is on, not necessarily the visitor.
        Dim Identity As WindowsIdentity = WindowsIdentity.GetCurrent()
        ' Comes back as DOMAIN\account.
        Dim strUserName As String = Identity.Name
        Dim strAuthenticationType As String = Identity.AuthenticationType
        'Note that the name includes the domain!
        Me.Label3.Text = strUserName
        Me.Label5.Text = strAuthenticationType
    End Sub

End Class
