''' <summary>
''' Checks the single-record view against rows that PutApplication inserts directly, using the
''' ApplicationID that RETURNING gives back. Most requests use a fresh Browser, so no session
''' carries over between records.
''' </summary>
Public Class ViewTests

	Private Const Page As String = "ApplicationDetailsview.aspx"

	Private Shared Function PutApplication(ByVal Title As String, ByVal Show As Integer, ByVal Photo As Object) As Integer
		' Date_Add includes a time of day, which EW_DATE_FORMAT drops, so the page shows
		' 2026/03/04.
		Return Exec("INSERT INTO ApplicationDetails (Tittle_EN, Description_AR, Sort, Show, Photo, UserID_Add, Date_Add) VALUES (@p0, 'وصف', 7, @p1, @p2, 42, '2026-03-04 15:30') RETURNING ApplicationID", Title, Show, Photo)
	End Function

	<Fact>
	Public Sub ShowsEachRecordWithItsValues()
		Dim First As Integer = PutApplication("First application", 1, "logo one.png")
		' A null Photo counts as empty, so RenderRow writes no image for it. The title checks HTML
		' encoding.
		Dim Second As Integer = PutApplication("Second <application> & co", 0, DBNull.Value)
		Dim Html As String = New Browser().GetPage(Page & "?ApplicationID=" & First)
		Assert.Contains("<td class=""ewTableHeader"">Title (English)</td>", Html)
		Assert.Contains("<div>" & First & "</div>", Html)
		Assert.Contains("<div>First application</div>", Html)
		Assert.Contains("<div>وصف</div>", Html)
		Assert.Contains("<div>2026/03/04</div>", Html)
		Assert.Contains("<input type=""checkbox"" value=""1"" checked", Html)
		' The space in the file name becomes %20, both in the link href and in the image src.
		Assert.Contains("<a href=""upload/logo%20one.png""><img src=""upload/logo%20one.png""", Html)
		Assert.Contains("<a href=""ApplicationDetailsedit.aspx?ApplicationID=" & First & """>Edit</a>", Html)
		Assert.DoesNotContain("ewMessage", Html)
		Html = New Browser().GetPage(Page & "?ApplicationID=" & Second)
		Assert.Contains("<div>Second &lt;application&gt; &amp; co</div>", Html)
		Assert.Contains("<input type=""checkbox"" value=""0"" onclick", Html)
		Assert.DoesNotContain("<img", Html)
	End Sub

	<Fact>
	Public Sub ReportsAMissingUnknownOrNonNumericKey()
		For Each Query As String In {"", "?ApplicationID=999999", "?ApplicationID=abc"}
			Dim Html As String = New Browser().GetPage(Page & Query)
			Assert.Contains("<p class=""ewMessage"">No records found</p>", Html)
			' When no row loads, Page_Main returns before RenderRow runs, so every value cell
			' stays empty.
			Assert.Contains("<td class=""ewTableHeader"">Application ID</td>" & vbCrLf & vbTab & vbTab & "<td>" & vbCrLf & "<div></div>", Html)
		Next
	End Sub

	<Fact>
	Public Sub ExportsTheRecordToExcel()
		Dim Id As Integer = PutApplication("Exported application", 1, DBNull.Value)
		Dim Browser As New Browser()
		Dim Html As String = Browser.GetPage(Page & "?export=excel&ApplicationID=" & Id)
		Assert.Equal("application/vnd.ms-excel", Browser.Response.Content.Headers.ContentType.MediaType)
		Assert.Equal("ApplicationDetails.xls", Browser.Response.Content.Headers.ContentDisposition.FileName)
		Assert.Contains("<div>Exported application</div>", Html)
		Assert.DoesNotContain("ewvalidator", Html)
		Assert.DoesNotContain("Back to List", Html)
		' During an export, SetupExportOptions adds no links, so no export= URL appears.
		Assert.DoesNotContain("export=", Html)
	End Sub

End Class
