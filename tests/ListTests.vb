''' <summary>
''' Drives the company application services list page through a Browser that keeps its own cookie
''' session, after PutServices refills the table. Start record and page size persist in that session
''' between requests, so each paging test reuses one Browser. Records builds the pager's range text,
''' whose words are separated by &amp;nbsp;.
''' </summary>
Public Class ListTests

	Private Const Page As String = "Cus_View_CompanyApplicationServiceslist.aspx"

	Private Shared Function Records(ByVal FromIndex As Integer, ByVal ToIndex As Integer, ByVal Count As Integer) As String
		Return "Records&nbsp;" & FromIndex & "&nbsp;to&nbsp;" & ToIndex & "&nbsp;of&nbsp;" & Count
	End Function

	<Fact>
	Public Sub ListsTheRowsWithTheirCheckboxes()
		PutServices(3)
		Dim Html As String = New Browser().GetPage(Page)
		Assert.Contains(Records(1, 3, 3), Html)
		Assert.Contains("<div>1002</div>", Html)
		Assert.Contains("<div>2003</div>", Html)
		Assert.Contains("<div>2026/01/04</div>", Html)
		Assert.Contains("<div>2026/12/31</div>", Html)
		' PutServices sets IsActive to i Mod 2, so rows 1 and 3 give the two checked boxes. The
		' four unchecked ones are row 2's IsActive and the three IsPaid values of 0.
		Assert.Equal(2, Html.Split({"value=""1"" checked"}, StringSplitOptions.None).Length - 1)
		Assert.Equal(4, Html.Split({"value=""0"" onclick"}, StringSplitOptions.None).Length - 1)
		Assert.Contains("Cus_View_CompanyApplicationServices_list.ValidateForm = function(fobj)", Html)
		Assert.Equal(Html.Split({"<script"}, StringSplitOptions.None).Length, Html.Split({"</script>"}, StringSplitOptions.None).Length)
		Assert.Equal(Html.Split({"<form"}, StringSplitOptions.None).Length, Html.Split({"</form>"}, StringSplitOptions.None).Length)
	End Sub

	<Fact>
	Public Sub PagesThroughTheRows()
		PutServices(45)
		Dim Browser As New Browser()
		Dim Html As String = Browser.GetPage(Page & "?start=41")
		' 45 rows at 20 a page make three pages, and the last one holds rows 41 to 45, so the next
		' and last buttons are disabled.
		Assert.Contains(Records(41, 45, 45), Html)
		Assert.Contains("<img src=""aspximages/nextdisab.gif""", Html)
		Assert.Contains("<img src=""aspximages/lastdisab.gif""", Html)
		Assert.Contains("<a href=""" & Page & "?start=1""><img src=""aspximages/first.gif""", Html)
		Assert.Contains("<a href=""" & Page & "?start=21""><img src=""aspximages/prev.gif""", Html)
		Assert.Contains("name=""pageno"" id=""pageno"" value=""3""", Html)
		Assert.Contains("<div>41</div>", Html)
		Assert.DoesNotContain("<div>40</div>", Html)
		Assert.Contains(Records(21, 40, 45), Browser.GetPage(Page & "?pageno=2"))
		Assert.Contains(Records(21, 40, 45), Browser.GetPage(Page))
		' start=46 is past TotalRecs, so SetUpStartRec moves it to ((45 - 1) \ 20) * 20 + 1 = 41.
		Assert.Contains(Records(41, 45, 45), Browser.GetPage(Page & "?start=46"))
		Assert.Contains(Records(1, 20, 45), Browser.GetPage(Page & "?start=0"))
	End Sub

	<Fact>
	Public Sub KeepsThePageSizeChosen()
		PutServices(45)
		Dim Browser As New Browser()
		Browser.GetPage(Page & "?start=21")
		Dim Html As String = Browser.GetPage(Page & "?t=Cus_View_CompanyApplicationServices&RecPerPage=50&pageno=2")
		' RecPerPage 50 differs from the kept 20, so PageSizeChanged sends the start to 1 and
		' pageno=2 is ignored.
		Assert.Contains(Records(1, 45, 45), Html)
		Assert.Contains("<option value=""50"" selected=""selected"">", Html)
		Html = Browser.GetPage(Page & "?pageno=1")
		Assert.Contains(Records(1, 45, 45), Html)
		Assert.Contains("<option value=""50"" selected=""selected"">", Html)
		Assert.Contains(Records(1, 20, 45), Browser.GetPage(Page & "?t=Cus_View_CompanyApplicationServices&RecPerPage=20&pageno=2"))
		' Repeating RecPerPage=20 is no change now, so pageno=2 applies: (2 - 1) * 20 + 1 = 21.
		Assert.Contains(Records(21, 40, 45), Browser.GetPage(Page & "?t=Cus_View_CompanyApplicationServices&RecPerPage=20&pageno=2"))
	End Sub

	<Fact>
	Public Sub SaysSoWhenTheViewIsEmpty()
		PutServices(0)
		Dim Html As String = New Browser().GetPage(Page)
		Assert.Contains("<span class=""aspnetmaker"">No records found</span>", Html)
		Assert.DoesNotContain("ewTableSeparate", Html)
		Assert.DoesNotContain("RecPerPage", Html)
	End Sub

End Class
