''' <summary>
''' Copies the url, description and hostid query values into session, then redirects to
''' provideaccessreason.aspx, so the dialog receives them without query parameters.
''' </summary>
Public Class example
	Inherits System.Web.UI.Page

	Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

		Session("RSL_URL") = Request.QueryString("url")
		Session("RSL_AuditDescription") = Request.QueryString("description")
		Session("RSL_HostID") = Request.QueryString("hostid")
		Response.Redirect("provideaccessreason.aspx")

	End Sub

End Class
