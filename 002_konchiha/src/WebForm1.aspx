<%@ Page Language="C#" AutoEventWireup="false" Inherits="konchiha.WebForm1" %>
<html>
<head><title>WebForm1</title></head>
<body>
<form id="Form1" method="post" runat="server">
<asp:Label id="Label1" runat="server">お名前：</asp:Label>
<asp:TextBox id="TextBox1" runat="server"></asp:TextBox>
<asp:Button id="Button1" runat="server" Text="あいさつ"></asp:Button><br>
<asp:Label id="Label2" runat="server"></asp:Label>
</form>
</body>
</html>
