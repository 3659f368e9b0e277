<%@ Page Language="C#" AutoEventWireup="false" Inherits="_Default" %>
<html>
<head runat="server"><title></title></head>
<body>
<form id="form1" runat="server"><asp:TreeView ID="TV" runat="server" /></form>
</body>
</html>
