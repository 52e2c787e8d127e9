''' <summary>
''' Checks the shared helpers on their own: what ew_Empty counts as empty, how cAttributes encodes
''' values, and which files the site serves over HTTP.
''' </summary>
Public Class SharedTests

	<Fact>
	Public Sub EmptyIsNothingDbNullOrAnEmptyString()
		Assert.True(ew_Empty(Nothing))
		Assert.True(ew_Empty(DBNull.Value))
		Assert.True(ew_Empty(""))
		Assert.False(ew_Empty("0"))
		Assert.False(ew_Empty(0))
		' A single space is not empty, because ew_Empty compares the string with "" without
		' trimming it.
		Assert.True(ew_NotEmpty(" "))
	End Sub

	<Fact>
	Public Sub AttributesAreHtmlEncoded()
		Dim Attrs As New cAttributes
		ew_SetAttr(Attrs, New String(,) {{"title", "a ""b"" & <c>"}, {"class", "d"}})
		' HtmlAttributeEncode encodes quotes, & and <, but leaves > unchanged.
		Assert.Equal(" title=""a &quot;b&quot; &amp; &lt;c>"" class=""d""", Attrs.ToString())
	End Sub

	<Fact>
	Public Sub ServesScriptsAndImagesButNotSettingsBuildOrData()
		Dim Client As New HttpClient With {.BaseAddress = New Uri(BaseUrl)}
		For Each Url As String In {"js/ew.js", "aspximages/first.gif"}
			Assert.Equal(Net.HttpStatusCode.OK, Client.GetAsync(Url).Result.StatusCode)
		Next
		For Each Url As String In {"../Web.config", "../bin/App.dll", "../App_Data/schema.sql", "ewshared.vb"}
			Assert.NotEqual(Net.HttpStatusCode.OK, Client.GetAsync(Url).Result.StatusCode)
		Next
	End Sub

End Class
