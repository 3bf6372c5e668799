<%@ Page AutoEventWireup="false" Inherits="remotesessionlauncher_provideaccessreason" %>
<%@ Register TagPrefix="telerik" Namespace="Telerik.Web.UI" Assembly="Telerik.Web.UI" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
	<title>Remote Session Reason</title>
	<telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
		<asp:Literal ID="litHead" runat="server" />
		<script type="text/javascript">
			function openConnection(url) {
				window.open(url, '_blank');
				window.close();
			}
			function CancelButton() {
				window.close();
			}
		</script>
	</telerik:RadCodeBlock>
</head>
<body>
	<form id="form1" runat="server">
		<telerik:RadScriptManager ID="RadScriptManager1" runat="server" />
		<telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" />
		<telerik:RadAjaxPanel ID="MainPanel" runat="server">
			<telerik:RadAjaxPanel ID="RadAjaxPanel1" runat="server">
				<asp:Image ID="Image2" runat="server" />
				<telerik:RadTabStrip ID="RadTabStrip1" runat="server" />
				<telerik:RadMultiPage ID="RadMultiPage1" runat="server">
					<telerik:RadPageView ID="PasswordDetailsPage" runat="server">
						<asp:Label ID="Label1" runat="server" AssociatedControlID="Reason" Text="Reason for using this Password record for a Remote Session:" /><br />
						<asp:TextBox ID="Reason" runat="server" TextMode="MultiLine" />
					</telerik:RadPageView>
				</telerik:RadMultiPage>
			</telerik:RadAjaxPanel>
			<asp:LinkButton ID="LaunchButton" runat="server" Text="Launch" />
			<asp:LinkButton ID="CancelButton" runat="server" Text="Cancel" />
		</telerik:RadAjaxPanel>
	</form>
</body>
</html>
