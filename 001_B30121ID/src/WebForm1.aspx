<%@ Page Language="C#" AutoEventWireup="false" Inherits="B301_21_ID.WebForm1" %>
<html>
<head><title>WebForm1</title></head>
<body>
<form id="Form1" method="post" runat="server">
<asp:Label id="Label1" runat="server">現在の Windows ユーザ</asp:Label><br>
<asp:Label id="Label2" runat="server">ユーザ名：</asp:Label><asp:Label id="Label3" runat="server"></asp:Label><br>
<asp:Label id="Label4" runat="server">認証タイプ：</asp:Label><asp:Label id="Label5" runat="server"></asp:Label><br>
<asp:Label id="Label6" runat="server">Administrators：</asp:Label><asp:Label id="Label7" runat="server"></asp:Label><br>
<asp:Label id="Label8" runat="server">Users：</asp:Label><asp:Label id="Label9" runat="server"></asp:Label>
</form>
</body>
</html>
