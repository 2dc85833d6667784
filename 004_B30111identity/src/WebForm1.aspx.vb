' Shows, when the page loads, which Windows account the request runs under. It fills labels with
' that account's name and its logon authentication type. It also checks whether the account
' belongs to the built-in Administrators group and the Users group. Each answer is written as a
' Japanese "member" or "not a member" text.
Imports System.Security.Principal
Public Class WebForm1
    Inherits System.Web.UI.Page

#Region " Web フォーム デザイナで生成されたコード "

    '╔══════════════════════════════════════════════════════════════╗
    '║              Web フォームデザイナーを使ってマーク            ║
    '║                     この部分を変更しないで下さい。           ║
    '╚══════════════════════════════════════════════════════════════╝

    Private Sub InitializeComponent()

    End Sub
    ''' <summary>
    ''' ASP.NET binds these fields to the page controls with matching IDs. Only Label3, Label5,
    ''' Label7 and Label9 are assigned in this code.
    ''' </summary>
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As System.Web.UI.WebControls.Label
    Protected WithEvents Label8 As System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As System.Web.UI.WebControls.Label

    'メモ: 以下のプロシージャは Web フォーム デザイナで必要です。
    'Web フォーム デザイナを使用して変更します。
    'コード エディタを使って変更しないでください。
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: この呼び出しは Web フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '2.5　WindowsIdentityとWindowsPrincipalの使い方
        Dim uName As String
        Dim uAuthentication As String

        ' GetCurrent returns the identity of the executing thread. Without impersonation this is
        ' the worker process account, not the browser user.
        Dim winIdentity As WindowsIdentity = WindowsIdentity.GetCurrent()
        ' Wrapping the identity in a principal enables the group checks through IsInRole below.
        Dim winPrincipal As New WindowsPrincipal(winIdentity)

        'WindowsIdentityのNameプロパティで、現在のユーザー名を取得。
        uName = winIdentity.Name
        'WindowsIdentityのAuthenticationTypeプロパティで、ログオンに使われた認証タイプを取得。
        uAuthentication = winIdentity.AuthenticationType

        Label3.Text = uName
        Label5.Text = uAuthentication

        '現在のユーザーはAdministratorsに所属しているか？
        If winPrincipal.IsInRole("builtin\Administrators") Then
            ' The text means "is a member"; the Else branch writes "is not a member".
            Label7.Text = "所属しています"
        Else
            Label7.Text = "所属していません"
        End If

        '現在のユーザーはUsersに所属しているか？
        If winPrincipal.IsInRole("builtin\Users") Then
            ' The Users check writes into Label9 the same two texts used for Administrators.
            Label9.Text = "所属しています"
        Else
            Label9.Text = "所属していません"
        End If
    End Sub

End Class
