<%@ Page Language="C#" AutoEventWireup="true" %>
<%-- Named by the system settings page (104) after saving, as the site's main frame: it shows the
     main page. --%>
<script runat="server">
    protected void Page_Load(object sender, EventArgs e)
    {
        Response.Redirect(ResolveClientUrl("~/Panels/Computer/Main/Main.aspx"));
    }
</script>
