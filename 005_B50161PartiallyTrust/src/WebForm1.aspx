<%@ Page Language="C#" AutoEventWireup="false" Inherits="B501_61_PartiallyTrust.WebForm1" %>
<html>
<head><title>WebForm1</title></head>
<body>
<form id="Form1" method="post" runat="server">
<asp:Label id="Label1" runat="server">コンピュータ名</asp:Label>
<asp:Button id="Button1" runat="server" Text="表示"></asp:Button>
<asp:Label id="Label2" runat="server"></asp:Label><br>
<asp:Label id="Label3" runat="server">c:\boot.ini</asp:Label>
<asp:Button id="Button2" runat="server" Text="表示"></asp:Button>
<asp:Label id="Label4" runat="server"></asp:Label><br>
<asp:Label id="Label5" runat="server">現在のユーザー</asp:Label>
<asp:Button id="Button3" runat="server" Text="表示"></asp:Button>
<asp:Label id="Label6" runat="server"></asp:Label>
</form>
</body>
</html>
