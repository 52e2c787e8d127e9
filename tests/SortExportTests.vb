''' <summary>
''' Checks sorting and export on the list page. Rows are inserted in a scrambled order, so the shown
''' order has to come from ORDER BY. Dates reads the From dates back in page order, and its pattern
''' keeps only months 01 to 03, which leaves out each row's ToDate of 2026/12/31.
''' </summary>
Public Class SortExportTests

	Private Const Page As String = "Cus_View_CompanyApplicationServiceslist.aspx"

	' From dates of the data rows, in the order shown
	Private Shared Function Dates(ByVal Html As String) As String()
		Return (From Match As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(Html, "<div>(2026/0[1-3]/\d\d)</div>") Select Match.Groups(1).Value).ToArray()
	End Function

	<Fact>
	Public Sub SortsByAFieldUpThenDownAndKeepsItWhilePaging()
		' (n * 17) Mod 45 + 1 visits each of 1 to 45 exactly once, since 17 and 45 share no
		' factor.
		PutServices(45, Function(n) (n * 17) Mod 45 + 1)
		Dim Browser As New Browser()
		Dim Html As String = Browser.GetPage(Page & "?order=FromDate")
		Assert.Equal("2026/01/02", Dates(Html)(0))
		Assert.Equal("2026/01/21", Dates(Html)(19))
		Assert.Contains("order=FromDate',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>From Date</td><td style=""width: 10px;""><img src=""aspximages/sortup.gif""", Html)
		Html = Browser.GetPage(Page & "?order=FromDate")
		' Asking for the same field again flips the kept ASC to DESC. The latest date, 2026-01-01
		' plus 45 days, is 2026/02/15.
		Assert.Equal("2026/02/15", Dates(Html)(0))
		Assert.Contains("<img src=""aspximages/sortdown.gif""", Html)
		Assert.DoesNotContain("sortup", Html)
		Html = Browser.GetPage(Page & "?start=21")
		Assert.Equal("2026/01/26", Dates(Html)(0))
		Assert.Contains("<img src=""aspximages/sortdown.gif""", Html)
		Html = Browser.GetPage(Page & "?order=CompanyID")
		' Sorting by CompanyID clears FromDate's kept sort, while the kept start stays 21. Row i
		' has FromDate i days after 2026-01-01, so the first row shown is 2026/01/22.
		Assert.Equal("2026/01/22", Dates(Html)(0))
		Assert.Single(Html.Split({"aspximages/sort"}, StringSplitOptions.None).Skip(1))
	End Sub

	<Fact>
	Public Sub AnUnknownFieldSortsNothing()
		PutServices(3, Function(n) 4 - n)
		Dim Html As String = New Browser().GetPage(Page & "?order=" & Uri.EscapeDataString("FromDate;DROP TABLE CompanyApplicationServices"))
		' No field has that name, so SetUpSortOrder stores no sort, and the rows are expected in
		' their inserted order.
		Assert.Equal({"2026/01/04", "2026/01/03", "2026/01/02"}, Dates(Html))
		Assert.DoesNotContain("aspximages/sort", Html)
		Assert.Equal(3L, Exec("SELECT COUNT(*) FROM CompanyApplicationServices"))
	End Sub

	<Fact>
	Public Sub ExportsEveryRowToWord()
		PutServices(45)
		Dim Browser As New Browser()
		Browser.GetPage(Page & "?start=21")
		Dim Html As String = Browser.GetPage(Page & "?export=word")
		Assert.Equal("application/vnd.ms-word", Browser.Response.Content.Headers.ContentType.MediaType)
		Assert.Equal("Cus_View_CompanyApplicationServices.doc", Browser.Response.Content.Headers.ContentDisposition.FileName)
		Assert.Equal(45, Dates(Html).Length)
		Assert.DoesNotContain("pageno", Html)
		Assert.DoesNotContain("ew_Sort", Html)
		Assert.DoesNotContain("ValidateRequired", Html)
	End Sub

End Class
