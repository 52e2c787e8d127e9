Partial Public Class ApplicationDetailsview
	Inherits Page

	Public ApplicationDetails As New cApplicationDetails

	Public ApplicationDetails_view As cApplicationDetails_view

	Public Language As New cLanguage

	Public Security As New cSecurity

	Private Sub ApplicationDetailsview_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
		' The cPage constructor reads export= from the request, so the Excel or Word download
		' headers are set before any output.
		ApplicationDetails_view = New cApplicationDetails_view(ApplicationDetails, Language)
		ApplicationDetails_view.Page_Main()
	End Sub

End Class

''' <summary>
''' View of one record of ApplicationDetails, by the key ApplicationID in the request.
''' </summary>
Public Class cApplicationDetails_view
	Inherits cPage

	Public Key As String

	Public Sub New(ByVal ATbl As cApplicationDetails, ByVal ALanguage As cLanguage)
		MyBase.New(ATbl, ALanguage, "ApplicationDetails_view")
	End Sub

	Public Sub Page_Main()
		' A missing ApplicationID becomes an empty string, which LoadRow then cannot parse, so the
		' page shows NoRecord.
		Key = Convert.ToString(HttpContext.Current.Request.QueryString("ApplicationID"))
		SetupExportOptions("&ApplicationID=" & HttpUtility.UrlEncode(Key))
		' Returning here skips setting RowType and calling RenderRow, so the fields keep no view
		' values and only the message is added.
		If Not LoadRow() Then
			Message = Language.Phrase("NoRecord")
			Return
		End If
		Tbl.RowType = EW_ROWTYPE_VIEW
		RenderRow()
	End Sub

	' Loads the record of Key, False where there is none
	Private Function LoadRow() As Boolean
		Dim Id As Integer
		' Non-numeric keys such as abc are rejected before any connection opens.
		If Not Integer.TryParse(Key, Id) Then Return False
		Using Conn As NpgsqlConnection = ew_Connect(), Cmd As New NpgsqlCommand(Tbl.SqlSelect & " WHERE ApplicationID = @ApplicationID", Conn)
			' The key is passed as a parameter, not as text inside the SQL.
			Cmd.Parameters.AddWithValue("ApplicationID", Id)
			Using Row As NpgsqlDataReader = Cmd.ExecuteReader()
				If Not Row.Read() Then Return False
				LoadRowValues(Row)
			End Using
		End Using
		Return True
	End Function

	Public ReadOnly Property ListUrl As String
		Get
			Return "ApplicationDetailslist.aspx"
		End Get
	End Property

	Public ReadOnly Property AddUrl As String
		Get
			Return "ApplicationDetailsadd.aspx"
		End Get
	End Property

	Public ReadOnly Property EditUrl As String
		Get
			Return "ApplicationDetailsedit.aspx?ApplicationID=" & HttpUtility.UrlEncode(Key)
		End Get
	End Property

	Public ReadOnly Property DeleteUrl As String
		Get
			Return "ApplicationDetailsdelete.aspx?ApplicationID=" & HttpUtility.UrlEncode(Key)
		End Get
	End Property

End Class
