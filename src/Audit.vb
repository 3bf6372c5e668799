Imports System.IO
Imports System.Web

Namespace Passwordstate

	''' <summary>
	''' Writes audit records as text lines rather than storing them anywhere else.
	''' </summary>
	Public Class Audit

		''' <summary>
		''' Appends one tab-separated line to App_Data/Audit.log under the application root. Its
		''' fields are timestamp, activity, host ID, password ID, list ID and description, so host
		''' comes before password unlike the parameter order.
		''' </summary>
		Public Shared Sub AddHostAuditing(activity As String, description As String, passwordID As Object, passwordListID As Object, hostID As Object)

			Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
			' The folder may be missing on a fresh deployment; this call does nothing when it
			' already exists.
			Directory.CreateDirectory(folder)
			' The "s" format writes local time without a zone, and a Nothing argument becomes an
			' empty field.
			Dim line As String = DateTime.Now.ToString("s") & vbTab & activity & vbTab & hostID & vbTab & passwordID & vbTab & passwordListID & vbTab & description
			File.AppendAllText(Path.Combine(folder, "Audit.log"), line & Environment.NewLine)

		End Sub

	End Class

End Namespace
