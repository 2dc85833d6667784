<%@ Page Language="C#" AutoEventWireup="false" Inherits="B301_31_Parent1.WebForm1" %>
<html>
<head><title>WebForm1</title></head>
<body>
<form id="Form1" method="post" runat="server">
<asp:Label id="Label1" runat="server">親アプリケーション</asp:Label><br>
<asp:Label id="Label2" runat="server">ユーザー名：</asp:Label><asp:Label id="Label3" runat="server"></asp:Label><br>
<asp:Label id="Label4" runat="server">認証タイプ：</asp:Label><asp:Label id="Label5" runat="server"></asp:Label><br>
<asp:HyperLink id="HyperLink1" runat="server">HyperLink</asp:HyperLink>
</form>
</body>
</html>
