Partial Public Class Cus_View_CompanyApplicationServiceslist
	Inherits Page
	Implements SessionState.IRequiresSessionState

	Public Cus_View_CompanyApplicationServices As New cCus_View_CompanyApplicationServices

	Public Cus_View_CompanyApplicationServices_list As cCus_View_CompanyApplicationServices_list

	Public Language As New cLanguage

	Public Security As New cSecurity

	Private Sub Cus_View_CompanyApplicationServiceslist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
		Cus_View_CompanyApplicationServices_list = New cCus_View_CompanyApplicationServices_list(Cus_View_CompanyApplicationServices, Language)
		Cus_View_CompanyApplicationServices_list.Page_Main()
	End Sub

End Class

''' <summary>
''' List of the custom view Cus_View_CompanyApplicationServices, a page of records at a time.
''' Page size, start record and sort are kept in the session.
''' </summary>
Public Class cCus_View_CompanyApplicationServices_list
	Inherits cPage

	Public Recordset As DbDataReader

	Public StartRec As Integer

	Public StopRec As Integer

	Public DisplayRecs As Integer = 20

	Public TotalRecs As Integer

	Public RecCnt As Integer

	Public RowCnt As Integer

	Public RowIndex As Object = 0

	Public KeyCount As Integer

	Public Pager As cPrevNextPager

	Public SearchWhere As String = ""

	Public ListOptions As New cListOptions

	' Set when the request picks another page size
	Private PageSizeChanged As Boolean

	Public Sub New(ByVal ATbl As cCus_View_CompanyApplicationServices, ByVal ALanguage As cLanguage)
		MyBase.New(ATbl, ALanguage, "Cus_View_CompanyApplicationServices_list")
	End Sub

	Private ReadOnly Property Session As HttpSessionState
		Get
			Return HttpContext.Current.Session
		End Get
	End Property

	Private ReadOnly Property Request As HttpRequest
		Get
			Return HttpContext.Current.Request
		End Get
	End Property

	Public Sub Page_Main()
		If Session(Tbl.TableVar & "_RecPerPage") IsNot Nothing Then DisplayRecs = Session(Tbl.TableVar & "_RecPerPage")
		Dim RecPerPage As Integer = ew_ConvertToInt(Request.QueryString("RecPerPage"))
		If RecPerPage > 0 Then
			PageSizeChanged = RecPerPage <> DisplayRecs
			DisplayRecs = RecPerPage
			Session(Tbl.TableVar & "_RecPerPage") = DisplayRecs
		End If
		SetUpSortOrder()
		SetupExportOptions("")
	End Sub

	' A request's order field sorts ascending, then descending when asked again
	Private Sub SetUpSortOrder()
		Dim Order As String = Request.QueryString("order")
		Dim SortFld As cField = Tbl.Fields.Find(Function(Fld) Fld.FldName = Order)
		For Each Fld As cField In Tbl.Fields
			Fld.Sort = Convert.ToString(Session(Tbl.TableVar & "_" & Fld.FldName & "_Sort"))
			If SortFld IsNot Nothing Then
				Fld.Sort = If(Fld Is SortFld, If(Fld.Sort = "ASC", "DESC", "ASC"), "")
				Session(Tbl.TableVar & "_" & Fld.FldName & "_Sort") = Fld.Sort
			End If
		Next
	End Sub

	' Opens the view's rows in the sort order, TotalRecs their count
	Public Function LoadRecordset() As DbDataReader
		Dim Conn As NpgsqlConnection = ew_Connect()
		Using Cmd As New NpgsqlCommand("SELECT COUNT(*) FROM (" & Tbl.SqlSelect & ") t", Conn)
			TotalRecs = Convert.ToInt32(Cmd.ExecuteScalar())
		End Using
		Dim Sql As String = Tbl.SqlSelect
		Dim OrderBy As String = String.Join(", ", From Fld In Tbl.Fields Where Fld.Sort <> "" Select Fld.FldName & " " & Fld.Sort)
		If OrderBy <> "" Then Sql &= " ORDER BY " & OrderBy
		Return New NpgsqlCommand(Sql, Conn).ExecuteReader(CommandBehavior.CloseConnection)
	End Function

	' Start record from start=, else from the page number box, else as kept; back in range
	Public Sub SetUpStartRec()
		If PageSizeChanged Then
			StartRec = 1
		ElseIf ew_NotEmpty(Request.QueryString("start")) Then
			StartRec = ew_ConvertToInt(Request.QueryString("start"))
		ElseIf ew_NotEmpty(Request.QueryString("pageno")) Then
			StartRec = (ew_ConvertToInt(Request.QueryString("pageno")) - 1) * DisplayRecs + 1
		ElseIf Session(Tbl.TableVar & "_Start") IsNot Nothing Then
			StartRec = Session(Tbl.TableVar & "_Start")
		End If
		If StartRec < 1 Then
			StartRec = 1
		ElseIf StartRec > TotalRecs Then
			StartRec = ((TotalRecs - 1) \ DisplayRecs) * DisplayRecs + 1
		End If
		Session(Tbl.TableVar & "_Start") = StartRec
	End Sub

	' The view has no per-row pages, so its list options hold no item
	Public Sub RenderListOptions()
	End Sub

End Class
