''' <summary>
''' Custom view Cus_View_CompanyApplicationServices over table CompanyApplicationServices.
''' </summary>
Public Class cCus_View_CompanyApplicationServices
	Inherits cTable

	Public CompanyID As New cField("CompanyID", "Company ID")

	Public ApplicationID As New cField("ApplicationID", "Application ID")

	Public ApplicationServiceID As New cField("ApplicationServiceID", "Application Service ID")

	Public FromDate As New cField("FromDate", "From Date")

	Public ToDate As New cField("ToDate", "To Date")

	Public IsActive As New cField("IsActive", "Active")

	Public IsPaid As New cField("IsPaid", "Paid")

	Public Sub New()
		' The list page wraps this SELECT in a COUNT(*) subquery and appends ORDER BY on the
		' FldNames below, so each name must be a selected column.
		MyBase.New("Cus_View_CompanyApplicationServices", "Company Application Services", "SELECT CompanyID, ApplicationID, ApplicationServiceID, FromDate, ToDate, IsActive, IsPaid FROM CompanyApplicationServices")
		' SetUpSortOrder and the ORDER BY visit the fields in this order.
		Fields.AddRange({CompanyID, ApplicationID, ApplicationServiceID, FromDate, ToDate, IsActive, IsPaid})
	End Sub

End Class
