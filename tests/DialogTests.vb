Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Shared fixture that finds the folder holding the serve script, starts it with bash, and waits
''' until the site answers.
''' </summary>
Public Class Site
	Implements IDisposable

	Public ReadOnly Root As String = AppContext.BaseDirectory
	Private ReadOnly server As Process

	Public Sub New()

		' TrimEnd drops any trailing slash, so GetDirectoryName climbs one level on each pass.
		Do Until File.Exists(Path.Combine(Root, "serve"))
			Root = Path.GetDirectoryName(Root.TrimEnd("/"c))
		Loop
		Dim start As New ProcessStartInfo("bash", "serve") With {.WorkingDirectory = Root, .RedirectStandardOutput = True, .RedirectStandardError = True}
		server = Process.Start(start)
		' Reading both streams asynchronously keeps full pipe buffers from blocking the server.
		server.BeginOutputReadLine()
		server.BeginErrorReadLine()
		Dim client As New HttpClient()
		' Polls once a second for up to 120 attempts; if every attempt fails, the tests still run.
		For attempt As Integer = 1 To 120
			Try
				client.GetAsync("http://127.0.0.1:8080/example.aspx").Result.EnsureSuccessStatusCode()
				Exit For
			Catch ex As Exception
				Threading.Thread.Sleep(1000)
			End Try
		Next

	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose

		' Kill(True) also ends the child processes started by the bash script.
		server.Kill(True)

	End Sub

End Class

Public Class DialogTests
	Implements IClassFixture(Of Site)

	Private ReadOnly logFile As String
	''' <summary>
	''' The cookie container keeps the session cookie, so Open and later posts share one session.
	''' </summary>
	Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}
	Private page As String

	Public Sub New(site As Site)

		' This is where Audit writes when the site's application root is src.
		logFile = Path.Combine(site.Root, "src", "App_Data", "Audit.log")

	End Sub

	Private Sub Open()

		' The redirect lands on the dialog, whose HTML becomes page.
		page = client.GetStringAsync("example.aspx?url=https://gateway.test/rdp&description=Connected%20to%20web01&hostid=7").Result

	End Sub

	Private Sub Click(button As String, Optional reason As String = "")

		' Builds an ASP.NET postback: __EVENTTARGET names the clicked control, and view state and
		' event validation come from the last page.
		Dim fields As New Dictionary(Of String, String) From {{"__EVENTTARGET", button}, {"__EVENTARGUMENT", ""}, {"Reason", reason}}
		For Each field As Match In Regex.Matches(page, "name=""(__VIEWSTATE|__EVENTVALIDATION)"" id=""\w+"" value=""([^""]*)""")
			fields(field.Groups(1).Value) = field.Groups(2).Value
		Next
		page = client.PostAsync("provideaccessreason.aspx", New FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result

	End Sub

	Private Function LogLines() As String()

		' A missing log counts as zero lines, so the first logged launch still compares with
		' before.
		Return If(File.Exists(logFile), File.ReadAllLines(logFile), {})

	End Function

	<Fact>
	Public Sub OpenShowsTheDialogOnlyToAFilledSession()

		Open()
		Assert.Matches("<head[^>]*>[\s\S]*<style[\s\S]*</head>", page)
		Assert.Contains("<textarea", page)
		' A client without cookies starts a new session, so the response should be the expiry
		' notice with no form.
		Dim fresh As String = New HttpClient().GetStringAsync("http://127.0.0.1:8080/provideaccessreason.aspx").Result
		Assert.Contains("session has expired", fresh)
		Assert.DoesNotContain("<form", fresh)

	End Sub

	<Fact>
	Public Sub LaunchAuditsTheReasonAndOpensTheUrl()

		Open()
		Dim before As Integer = LogLines().Length
		Click("LaunchButton")
		Assert.Contains("alert(""You must first specify a reason", page)
		' An empty reason is expected to log nothing.
		Assert.Equal(before, LogLines().Length)
		Click("LaunchButton", "Fix disk")
		Dim lines As String() = LogLines()
		Dim entry As String = lines.Last()
		Assert.Equal(before + 1, lines.Length)
		Assert.Contains("Connected to web01 Reason = Fix disk", entry)
		' The host field comes from hostid=7.
		Assert.Contains(vbTab & "7" & vbTab, entry)
		Assert.Contains("openConnection('https://gateway.test/rdp');", page)
		Click("LaunchButton", "Again")
		' The URL is expected to be used once, so a second launch opens an empty address.
		Assert.Contains("openConnection('');", page)

	End Sub

	<Fact>
	Public Sub CancelDropsThePendingUrl()

		Open()
		Click("CancelButton")
		Assert.Contains("CancelButton();", page)
		' Cancel should have cleared the pending URL.
		Click("LaunchButton", "After cancel")
		Assert.Contains("openConnection('');", page)

	End Sub

End Class
