''' <summary>
''' On every load, including postbacks, the page reads the Windows identity of the current thread
''' with WindowsIdentity.GetCurrent. It shows the identity's name in Label3 and its authentication
''' type in Label5. With impersonation this identity is the requesting user; without it, it is the
''' process account. The identity is then wrapped in a WindowsPrincipal to test membership in the
''' server's built-in Administrators and Users groups. Label7 and Label9 get the Japanese text for
''' "belongs" or "does not belong". The two checks are independent, so both labels can show
''' "belongs".
''' </summary>
Public Class WebForm1
    Inherits System.Web.UI.Page

#Region " Web フォーム デザイナで生成されたコード "

    'この呼び出しは、Web フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As System.Web.UI.WebControls.Label
    Protected WithEvents Label8 As System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As System.Web.UI.WebControls.Label

    'メモ: 以下のプロシージャは、Web フォーム デザイナで必要です。
    'Web フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: この方法の呼び出しは Web フォーム デザイナで必要です
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 現在の Windows ユーザIDを取得する
        Dim wi As System.Security.Principal.WindowsIdentity = _
             System.Security.Principal.WindowsIdentity.GetCurrent()

        ' 現在の Windows ユーザの特権情報を取得する
        Dim wp As New System.Security.Principal.WindowsPrincipal(wi)

        ' ユーザIDから、ユーザ名を取り出す
        Dim cUserName As String = wi.Name
        Dim cAuthType As String = wi.AuthenticationType

        Label3.Text = cUserName
        Label5.Text = cAuthType


        ' サーバーの Administrator に属しているかどうか
        If wp.IsInRole("builtin\Administrators") Then
            Label7.Text = "所属しています"
        Else
            Label7.Text = "所属していません"
        End If

        ' サーバーの Users に属しているかどうか
        If wp.IsInRole("builtin\Users") Then
            Label9.Text = "所属しています"
        Else
            Label9.Text = "所属していません"
        End If

    End Sub

End Class
