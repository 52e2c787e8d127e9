''' <summary>
''' Table ApplicationDetails.
''' </summary>
Public Class cApplicationDetails
	Inherits cTable

	Public ApplicationID As New cField("ApplicationID", "Application ID")

	Public Tittle_AR As New cField("Tittle_AR", "Title (Arabic)")

	Public Tittle_EN As New cField("Tittle_EN", "Title (English)")

	Public TabName_AR As New cField("TabName_AR", "Tab Name (Arabic)")

	Public TabName_EN As New cField("TabName_EN", "Tab Name (English)")

	''' <summary>
	''' Photo has a cUpload, so RenderRow shows a non-empty value as an image under upload/ linked
	''' to that file.
	''' </summary>
	Public Photo As New cField("Photo", "Photo") With {.Upload = New cUpload}

	Public PhotoCaption_AR As New cField("PhotoCaption_AR", "Photo Caption (Arabic)")

	Public PhotoCaption_EN As New cField("PhotoCaption_EN", "Photo Caption (English)")

	Public Description_AR As New cField("Description_AR", "Description (Arabic)")

	Public Description_EN As New cField("Description_EN", "Description (English)")

	Public Sort As New cField("Sort", "Sort")

	Public Show As New cField("Show", "Show")

	Public UserID_Add As New cField("UserID_Add", "Added by User")

	Public Date_Add As New cField("Date_Add", "Date Added")

	Public UserID_Edit As New cField("UserID_Edit", "Edited by User")

	Public Date_Edit As New cField("Date_Edit", "Date Edited")

	Public Sub New()
		' The SELECT has no WHERE clause; LoadRow on the view page appends one on ApplicationID.
		MyBase.New("ApplicationDetails", "Application Details", "SELECT * FROM ApplicationDetails")
		' LoadRowValues reads each column by FldName in this order, so every name here must be a
		' column of the SELECT.
		Fields.AddRange({ApplicationID, Tittle_AR, Tittle_EN, TabName_AR, TabName_EN, Photo, PhotoCaption_AR, PhotoCaption_EN, Description_AR, Description_EN, Sort, Show, UserID_Add, Date_Add, UserID_Edit, Date_Edit})
	End Sub

End Class
