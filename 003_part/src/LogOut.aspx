<%@ Page Language="VB" AutoEventWireup="false" Inherits="LogOut" CodeBehind="LogOut.aspx.vb" %>

<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Log Out</title>
    <link href="Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        // The log-out page replaces the whole window (also when reached inside the main page's frame),
        // and the back button does not return to the pages of the ended session.
        function DisableHistory() {
            if (window.top != window.self) window.top.location.replace(window.location.href);
            window.history.forward();
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    You are logged out. <a href="Default.aspx">Log in again</a>
    </form>
</body>
</html>
