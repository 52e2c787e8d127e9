''' <summary>
''' Settings and functions shared by the Admin pages.
''' </summary>
Public Module ewshared

	Public Const EW_DATE_FORMAT As String = "yyyy/MM/dd"

	Public Const EW_UPLOAD_DEST_PATH As String = "upload/"

	Public Const EW_ROWTYPE_VIEW As Integer = 1

	' Export types with the phrase of their link
	Public ReadOnly EW_EXPORT_TYPES As String(,) = {{"print", "PrinterFriendly"}, {"html", "ExportToHtml"}, {"excel", "ExportToExcel"}, {"word", "ExportToWord"}}

	Public Function ew_Empty(ByVal Value As Object) As Boolean
		Return Value Is Nothing OrElse IsDBNull(Value) OrElse Convert.ToString(Value) = ""
	End Function

	Public Function ew_NotEmpty(ByVal Value As Object) As Boolean
		Return Not ew_Empty(Value)
	End Function

	' Integer value of Value, 0 where it is no number
	Public Function ew_ConvertToInt(ByVal Value As Object) As Integer
		Dim Result As Integer
		Integer.TryParse(Convert.ToString(Value), Result)
		Return Result
	End Function

	' Sets each name/value pair of Values on Attrs
	Public Sub ew_SetAttr(ByVal Attrs As cAttributes, ByVal Values As String(,))
		For i As Integer = 0 To Values.GetUpperBound(0)
			Attrs(Values(i, 0)) = Values(i, 1)
		Next
	End Sub

	' Writes to the response, where the page is rendering
	Public Sub ew_Write(ByVal Value As String)
		HttpContext.Current.Response.Write(Value)
	End Sub

	' File name of the requested page
	Public Function ew_CurrentPage() As String
		Return IO.Path.GetFileName(HttpContext.Current.Request.Path)
	End Function

	' Open connection to the database named by the connection string "ConnectionString"
	Public Function ew_Connect() As NpgsqlConnection
		Dim Conn As New NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("ConnectionString").ConnectionString)
		Conn.Open()
		Return Conn
	End Function

End Module

''' <summary>
''' HTML attributes of a row, cell or value, rendered as name="value" pairs.
''' </summary>
Public Class cAttributes
	Inherits Dictionary(Of String, String)

	Public Overrides Function ToString() As String
		Dim Result As String = ""
		For Each Attr As KeyValuePair(Of String, String) In Me
			Result &= " " & Attr.Key & "=""" & HttpUtility.HtmlAttributeEncode(Attr.Value) & """"
		Next
		Return Result
	End Function

End Class

''' <summary>
''' Stored value of an upload field.
''' </summary>
Public Class cUpload

	Public DbValue As Object = DBNull.Value

End Class

''' <summary>
''' One field of a table: its caption, current value and view value.
''' </summary>
Public Class cField

	Public FldName As String

	Public FldCaption As String

	Public Visible As Boolean = True

	Public CurrentValue As Object

	Public ViewValue As Object

	Public Sort As String = ""

	Public Upload As cUpload

	Public CellAttrs As New cAttributes

	Public ViewAttrs As New cAttributes

	Public LinkAttrs As New cAttributes

	Public Sub New(ByVal Name As String, ByVal Caption As String)
		FldName = Name
		FldCaption = Caption
	End Sub

	Public ReadOnly Property CellAttributes As String
		Get
			Return CellAttrs.ToString()
		End Get
	End Property

	Public ReadOnly Property ViewAttributes As String
		Get
			Return ViewAttrs.ToString()
		End Get
	End Property

	Public ReadOnly Property LinkAttributes As String
		Get
			Return LinkAttrs.ToString()
		End Get
	End Property

	' View value in a list cell, which is never left empty
	Public ReadOnly Property ListViewValue As Object
		Get
			Return If(ew_Empty(ViewValue), "&nbsp;", ViewValue)
		End Get
	End Property

End Class

''' <summary>
''' A table or view: its fields, SQL and row state.
''' </summary>
Public Class cTable

	Public TableVar As String

	Public TableCaption As String

	Public SqlSelect As String

	Public Fields As New List(Of cField)

	Public Export As String = ""

	Public ExportAll As Boolean = True

	Public CurrentAction As String = ""

	Public RowType As Integer

	Public CssClass As String = ""

	Public RowAttrs As New cAttributes

	Public TableCustomInnerHtml As String = ""

	Public AllowAddDeleteRow As Boolean = False

	Public GridAddRowCount As Integer = 0

	Public Sub New(ByVal Var As String, ByVal Caption As String, ByVal Sql As String)
		TableVar = Var
		TableCaption = Caption
		SqlSelect = Sql
	End Sub

	Public ReadOnly Property RowAttributes As String
		Get
			If ew_NotEmpty(CssClass) Then RowAttrs("class") = CssClass
			Return RowAttrs.ToString()
		End Get
	End Property

	Public Sub ResetAttrs()
		RowAttrs.Clear()
		For Each Fld As cField In Fields
			Fld.CellAttrs.Clear()
			Fld.ViewAttrs.Clear()
			Fld.LinkAttrs.Clear()
		Next
	End Sub

	' URL that sorts by Fld, none in an export
	Public Function SortUrl(ByVal Fld As cField) As String
		If ew_NotEmpty(Export) Then Return ""
		Return ew_CurrentPage() & "?order=" & HttpUtility.UrlEncode(Fld.FldName)
	End Function

End Class

''' <summary>
''' Links written in a row, such as the export options of a page.
''' </summary>
Public Class cListOptions

	Public Items As New List(Of String)

	Public Sub Render(ByVal Part As String, Optional ByVal Pos As String = "")
		For Each Item As String In Items
			ew_Write(Item & "&nbsp;&nbsp;")
		Next
	End Sub

End Class

''' <summary>
''' A pager button and the record it leads to.
''' </summary>
Public Class cPagerItem

	Public Start As Integer

	Public Enabled As Boolean

	Public Sub New(ByVal AStart As Integer, ByVal AEnabled As Boolean)
		Start = AStart
		Enabled = AEnabled
	End Sub

End Class

''' <summary>
''' First, previous, next and last buttons over RecordCount records, PageSize a page, from StartRec.
''' </summary>
Public Class cPrevNextPager

	Public RecordCount As Integer

	Public CurrentPage As Integer

	Public PageCount As Integer

	Public FromIndex As Integer

	Public ToIndex As Integer

	Public FirstButton As cPagerItem

	Public PrevButton As cPagerItem

	Public NextButton As cPagerItem

	Public LastButton As cPagerItem

	Public Sub New(ByVal StartRec As Integer, ByVal PageSize As Integer, ByVal ARecordCount As Integer)
		RecordCount = ARecordCount
		FromIndex = StartRec
		ToIndex = Math.Min(StartRec + PageSize - 1, RecordCount)
		CurrentPage = (StartRec - 1) \ PageSize + 1
		PageCount = (RecordCount - 1) \ PageSize + 1
		Dim LastStart As Integer = (PageCount - 1) * PageSize + 1
		FirstButton = New cPagerItem(1, StartRec > 1)
		PrevButton = New cPagerItem(Math.Max(StartRec - PageSize, 1), StartRec > 1)
		NextButton = New cPagerItem(StartRec + PageSize, StartRec + PageSize <= RecordCount)
		LastButton = New cPagerItem(LastStart, StartRec < LastStart)
	End Sub

End Class

''' <summary>
''' English phrases of the pages.
''' </summary>
Public Class cLanguage

	Private Shared ReadOnly Phrases As New Dictionary(Of String, String) From {
		{"View", "View"},
		{"TblTypeTABLE", "Table: "},
		{"TblTypeCUSTOMVIEW", "Custom View: "},
		{"BackToList", "Back to List"},
		{"ViewPageAddLink", "Add"},
		{"ViewPageEditLink", "Edit"},
		{"ViewPageDeleteLink", "Delete"},
		{"PrinterFriendly", "Printer Friendly"},
		{"ExportToHtml", "Export to HTML"},
		{"ExportToExcel", "Export to Excel"},
		{"ExportToWord", "Export to Word"},
		{"Page", "Page"},
		{"PagerFirst", "First"},
		{"PagerPrevious", "Previous"},
		{"PagerNext", "Next"},
		{"PagerLast", "Last"},
		{"Of", "of"},
		{"Record", "Records"},
		{"To", "to"},
		{"RecordsPerPage", "Records per page"},
		{"NoRecord", "No records found"},
		{"EnterSearchCriteria", "Please enter search criteria"},
		{"NoPermission", "You do not have permission to access this page"}
	}

	Public Function Phrase(ByVal Id As String) As String
		Return Phrases(Id)
	End Function

End Class

''' <summary>
''' What the page objects share: the table, the export options and the message.
''' </summary>
Public Class cPage

	Public Tbl As cTable

	Public Language As cLanguage

	Public PageObjName As String

	Public Message As String = ""

	Public ExportOptions As New cListOptions

	' Takes the export type from the request; Excel and Word are sent as a download
	Public Sub New(ByVal ATbl As cTable, ByVal ALanguage As cLanguage, ByVal APageObjName As String)
		Tbl = ATbl
		Language = ALanguage
		PageObjName = APageObjName
		Dim Export As String = Convert.ToString(HttpContext.Current.Request.QueryString("export"))
		Dim Response As HttpResponse = HttpContext.Current.Response
		For i As Integer = 0 To EW_EXPORT_TYPES.GetUpperBound(0)
			If EW_EXPORT_TYPES(i, 0) = Export Then Tbl.Export = Export
		Next
		If Tbl.Export = "excel" Then
			Response.ContentType = "application/vnd.ms-excel"
			Response.AddHeader("Content-Disposition", "attachment; filename=" & Tbl.TableVar & ".xls")
		ElseIf Tbl.Export = "word" Then
			Response.ContentType = "application/vnd.ms-word"
			Response.AddHeader("Content-Disposition", "attachment; filename=" & Tbl.TableVar & ".doc")
		End If
	End Sub

	' Page URL ready for a parameter
	Public ReadOnly Property PageUrl As String
		Get
			Return ew_CurrentPage() & "?"
		End Get
	End Property

	' Export links, Params added to each; none in an export
	Public Sub SetupExportOptions(ByVal Params As String)
		If ew_NotEmpty(Tbl.Export) Then Return
		For i As Integer = 0 To EW_EXPORT_TYPES.GetUpperBound(0)
			ExportOptions.Items.Add("<a href=""" & HttpUtility.HtmlAttributeEncode(PageUrl & "export=" & EW_EXPORT_TYPES(i, 0) & Params) & """>" & Language.Phrase(EW_EXPORT_TYPES(i, 1)) & "</a>")
		Next
	End Sub

	Public Sub LoadRowValues(ByVal Row As IDataRecord)
		For Each Fld As cField In Tbl.Fields
			Fld.CurrentValue = Row(Fld.FldName)
			If Fld.Upload IsNot Nothing Then Fld.Upload.DbValue = Fld.CurrentValue
		Next
	End Sub

	' View values of the current row: dates as dates, an upload as its image linked to its file, text HTML-encoded
	Public Sub RenderRow()
		If Tbl.RowType <> EW_ROWTYPE_VIEW Then Return
		For Each Fld As cField In Tbl.Fields
			If TypeOf Fld.CurrentValue Is Date Then
				Fld.ViewValue = CDate(Fld.CurrentValue).ToString(EW_DATE_FORMAT)
			ElseIf Fld.Upload IsNot Nothing AndAlso ew_NotEmpty(Fld.CurrentValue) Then
				Dim Url As String = EW_UPLOAD_DEST_PATH & HttpUtility.UrlPathEncode(Fld.CurrentValue)
				Fld.ViewValue = "<img src=""" & HttpUtility.HtmlAttributeEncode(Url) & """ alt="""" border=""0"" />"
				Fld.LinkAttrs("href") = Url
			Else
				Fld.ViewValue = HttpUtility.HtmlEncode(Convert.ToString(Fld.CurrentValue))
			End If
		Next
	End Sub

	' The pages have no header or footer text
	Public Sub ShowPageHeader()
	End Sub

	Public Sub ShowPageFooter()
	End Sub

	Public Sub ShowMessage()
		If ew_NotEmpty(Message) Then ew_Write("<p class=""ewMessage"">" & HttpUtility.HtmlEncode(Message) & "</p>")
	End Sub

End Class
