' Stand-in for the commercial Telerik.Web.UI library, which no registry serves: only the controls
' that the dialog names, each a plain ASP.NET control that renders its children.
Imports System.Web
Imports System.Web.UI

Namespace Telerik.Web.UI

	Public Class RadCodeBlock
		Inherits Control
	End Class

	Public Class RadScriptManager
		Inherits ScriptManager
	End Class

	Public Class RadAjaxManager
		Inherits Control

		Public Sub Alert(message As String)

			ScriptManager.RegisterStartupScript(Page, GetType(RadAjaxManager), "Alert", "alert(" & HttpUtility.JavaScriptStringEncode(message, True) & ");", True)

		End Sub

	End Class

	Public Class RadTabStrip
		Inherits Control
	End Class

	Public Class RadMultiPage
		Inherits Control
	End Class

	Public Class RadPageView
		Inherits Control
	End Class

	Public Class RadAjaxPanel
		Inherits Control
	End Class

End Namespace
