Imports System.Web

Namespace Passwordstate

	Public Class Common

		''' <summary>
		''' Stops any page that calls this first from running with a new, empty session. The path is
		''' HTML-encoded before it is written into the notice.
		''' </summary>
		Public Shared Sub QuerySessionStatus(path As String)

			Dim context As HttpContext = HttpContext.Current
			If context.Session.IsNewSession Then
				context.Response.Write("<p>Your session has expired. Please open " & HttpUtility.HtmlEncode(path) & " again from its calling page.</p>")
				' Ending the response here means no form or later page output follows the notice.
				context.Response.End()
			End If

		End Sub

		''' <summary>
		''' Returns an inline style block that the caller places in the page head.
		''' </summary>
		Public Shared Function ReturnCSSStyling() As String

			Return "<style type=""text/css"">body { font-family: Arial, sans-serif; font-size: 13px; } textarea { width: 95%; height: 80px; } a { margin-right: 12px; }</style>"

		End Function

	End Class

End Namespace
