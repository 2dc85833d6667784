Public Class WebForm1
    Inherits System.Web.UI.Page

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        '設計コードは次の呼び出しの支配を受けます。
        InitializeComponent()
    End Sub

#Region " Web フォーム デザイナで生成されたコード "

    'メモ : 次のプレースホルダ宣言は Web フォーム デザイナで必要です。
    Private designerPlaceholderDeclaration As System.Object

    '注意 - 設計者で使うのでコード閲覧
    '強化する場合はローカル閲覧で行ってください
    '
    '次のメソッドは Web フォーム デザイナで必要です。
    'Web フォーム デザイナを使って修正します。
    '
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Label renders Text as raw HTML, so the typed name is encoded first; without it, markup
        ' typed into the box would become part of the page.
        Label2.Text = "こんにちは、" & Server.HtmlEncode(TextBox1.Text) & " さん！"
    End Sub

End Class
