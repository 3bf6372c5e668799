' Gates a remote session launch behind a stated reason, using audit text, a launch URL and a host
' ID that earlier code left in session under RSL_ keys. Launching appends the reason to the audit
' text, records a host audit entry, clears those keys and has the browser call openConnection with
' the URL. Cancelling clears the same keys and calls the client CancelButton function.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports Passwordstate

Public Class remotesessionlauncher_provideaccessreason
	Inherits System.Web.UI.Page
	Implements System.Web.SessionState.IRequiresSessionState

	Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile

		Get
			Return Context.Profile
		End Get

	End Property

	Protected ReadOnly Property ApplicationInstance() As ASP.global_asax

		Get
			Return Context.ApplicationInstance
		End Get

	End Property

	Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

		' The status check and styling injection run only on the first request, not on postbacks.
		If Not Page.IsPostBack Then

			Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
			litHead.Text = System.Environment.NewLine & Common.ReturnCSSStyling()

		End If

	End Sub

	Protected Sub LaunchButton_Click(sender As Object, e As System.EventArgs) Handles LaunchButton.Click

		' An empty reason stops here with an alert, leaving the session keys intact so the user
		' can retry.
		If Reason.Text = "" Then
			RadAjaxManager1.Alert("You must first specify a reason why you are using the Password record for a Remote Session.")
			Return
		Else

			Dim auditDescription As String = Session("RSL_AuditDescription") & " Reason = " & Reason.Text
			Audit.AddHostAuditing("Remote Session Connection", auditDescription, Nothing, Nothing, Session("RSL_HostID"))

			' The URL is read before the keys are cleared, or it would be Nothing.
			Dim url As String = Session("RSL_URL")
			Session("RSL_AuditDescription") = Nothing
			Session("RSL_URL") = Nothing
			Session("RSL_HostID") = Nothing

			Dim javaScript As String = "openConnection('" & url & "');"
			ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", javaScript, True)

		End If

	End Sub

	Protected Sub CancelButton_Click(sender As Object, e As System.EventArgs) Handles CancelButton.Click

		' Clearing leaves no pending launch data for a later click to reuse.
		Session("RSL_AuditDescription") = Nothing
		Session("RSL_URL") = Nothing
		Session("RSL_HostID") = Nothing

		Dim javaScript As String = "CancelButton();"
		ScriptManager.RegisterStartupScript(Me, Me.GetType(), "MyJavaScript", javaScript, True)

	End Sub

End Class
