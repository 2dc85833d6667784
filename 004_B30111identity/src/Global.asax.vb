' Defines the web application class for the site. Its constructor calls an InitializeComponent
' that does nothing. Every application, session and request lifecycle handler below has an empty
' body, so the class adds no behaviour to the HttpApplication base.
Imports System.Web
Imports System.Web.SessionState

Public Class [Global]
    Inherits System.Web.HttpApplication

#Region " Web フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Web フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    'メモ: 以下のプロシージャは Web フォーム デザイナで必要です。
    'Web フォーム デザイナを使用して変更します。      
    'コード エディタを使って変更しないでください。
    Private Sub InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' ASP.NET wires these handlers to application and session events by their exact names, so
    ''' renaming one stops it from being called.
    ''' </summary>
    Public Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' アプリケーションが起動されるときに実行されるコードです。

    End Sub

    Public Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' セッションが開始されるときに実行されるコードです。

    End Sub

    Public Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' 各要求の始めに実行されるコードです。

    End Sub

    Public Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Security コードで使用する場合、各要求に対してセキュリティを実行するコードです。

    End Sub

    Public Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' エラーが発生する時に実行されるコードです。

    End Sub

    ''' <summary>
    ''' This event is raised only when session state is kept in process.
    ''' </summary>
    Public Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ' セッションが終了するときに実行されるコードです。

    End Sub

    Public Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' アプリケーションが終了するときに実行されるコードです。

    End Sub

End Class
