' ASP.NET application class whose lifecycle handlers (application start and end, session start and
' end, begin request, authenticate request and error) all have empty bodies, so it adds no
' behavior to the HttpApplication defaults. The constructor calls the base constructor and then
' InitializeComponent, which is also empty.
Partial Public Class [Global]
    Inherits System.Web.HttpApplication

#Region " コンポーネント デザイナで生成されたコード "

    'メモ: 以下のプロシージャは、コンポーネント デザイナで必要です。
    'コンポーネント デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

        '初期化を InitializeComponent() 呼び出しの後で追加します。

    End Sub

    Private Sub InitializeComponent()

    End Sub

#End Region

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' アプリケーションが開始したときに発生

    End Sub

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' 新しいセッションを始動したときに発生

    End Sub

    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' 各要求の開始時に発生

    End Sub

    Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' 使用が許可されようとしているセキュリティ モジュールの保証情報が
        ' 要求されたら発生

    End Sub

    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' エラーが発生したときに発生

    End Sub

    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ' セッションを終了したときに発生

    End Sub

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' アプリケーションを終了したときに発生

    End Sub

End Class
