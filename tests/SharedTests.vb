Public Class SharedTests

	<Fact>
	Public Sub EmptyIsNothingDbNullOrAnEmptyString()
		Assert.True(ew_Empty(Nothing))
		Assert.True(ew_Empty(DBNull.Value))
		Assert.True(ew_Empty(""))
		Assert.False(ew_Empty("0"))
		Assert.False(ew_Empty(0))
		Assert.True(ew_NotEmpty(" "))
	End Sub

	<Fact>
	Public Sub AttributesAreHtmlEncoded()
		Dim Attrs As New cAttributes
		ew_SetAttr(Attrs, New String(,) {{"title", "a ""b"" & <c>"}, {"class", "d"}})
		Assert.Equal(" title=""a &quot;b&quot; &amp; &lt;c>"" class=""d""", Attrs.ToString())
	End Sub

End Class
