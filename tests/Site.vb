<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The started site and its database, as the page tests use them.
''' </summary>
Public Module Site

	Public ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://localhost:8080/Admin/")

	' Runs Sql with Values as @p0, @p1, ...; gives the first value of its result
	Public Function Exec(ByVal Sql As String, ParamArray Values() As Object) As Object
		Dim Config As XDocument = XDocument.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Web.config"))
		Using Conn As New NpgsqlConnection(Config.<configuration>.<connectionStrings>.<add>.@connectionString)
			Conn.Open()
			Using Cmd As New NpgsqlCommand(Sql, Conn)
				For i As Integer = 0 To Values.Length - 1
					Cmd.Parameters.AddWithValue("p" & i, Values(i))
				Next
				Return Cmd.ExecuteScalar()
			End Using
		End Using
	End Function

	' Puts Count rows into CompanyApplicationServices, in place of those there; row i has CompanyID i
	' and FromDate 2026-01-01 plus i days, inserted in the order Order gives
	Public Sub PutServices(ByVal Count As Integer, Optional ByVal Order As Func(Of Integer, Integer) = Nothing)
		Exec("DELETE FROM CompanyApplicationServices")
		For n As Integer = 1 To Count
			Dim i As Integer = If(Order Is Nothing, n, Order(n))
			Exec("INSERT INTO CompanyApplicationServices VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", i, 1000 + i, 2000 + i, New Date(2026, 1, 1).AddDays(i), New Date(2026, 12, 31), i Mod 2, 0)
		Next
	End Sub

End Module

''' <summary>
''' A browser with its own session.
''' </summary>
Public Class Browser

	Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New Net.CookieContainer}) With {.BaseAddress = New Uri(BaseUrl)}

	Public Response As HttpResponseMessage

	Public Function GetPage(ByVal Url As String) As String
		Response = Client.GetAsync(Url).Result
		Assert.Equal(Net.HttpStatusCode.OK, Response.StatusCode)
		Return Response.Content.ReadAsStringAsync().Result
	End Function

End Class
