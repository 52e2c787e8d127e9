Namespace ASP

	<System.Runtime.CompilerServices.CompilerGlobalScope()>
	Public Class ApplicationDetailsview
		Inherits Global.ApplicationDetailsview

		Private Shared __initialized As Boolean

		Private Shared __fileDependencies As Object

		<System.Diagnostics.DebuggerNonUserCode()>
		Public Sub New()
			MyBase.New()
			Me.AppRelativeVirtualPath = "~/Admin/ApplicationDetailsview.aspx"
			If Not __initialized Then
				Dim dependencies(5) As String
				dependencies(0) = "~/Admin/ApplicationDetailsview.aspx"
				dependencies(1) = "~/Admin/ewmenu.ascx"
				dependencies(2) = "~/Admin/ewmenu.ascx.vb"
				dependencies(3) = "~/Admin/masterpage.master"
				dependencies(4) = "~/Admin/masterpage.master.vb"
				dependencies(5) = "~/Admin/ApplicationDetailsview.aspx.vb"
				__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
				__initialized = True
			End If
			Me.Server.ScriptTimeout = 30000000
		End Sub

		<System.Diagnostics.DebuggerNonUserCode()>
		Private Sub __BuildControlContent(ByVal __ctrl As System.Web.UI.Control)
			__ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent))
		End Sub

		Private Sub __RenderContent(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
			__w.Write(vbCrLf)
			If ew_Empty(ApplicationDetails.Export) Then
				__w.Write(vbCrLf & "<script type=""text/javascript"" src=""phpjs/ewvalidator.min.js""></script>" & vbCrLf & _
					"<script type=""text/javascript"">" & vbCrLf & _
					"var ApplicationDetails_view = new ew_Page(""ApplicationDetails_view"");" & vbCrLf & _
					"// extend page with ValidateForm function" & vbCrLf & _
					"ApplicationDetails_view.ValidateForm = function(fobj) {" & vbCrLf & _
					vbTab & "return true;" & vbCrLf & _
					"}")
				__w.Write(vbCrLf & "ApplicationDetails_view.ValidateRequired = true; // uses JavaScript validation" & vbCrLf)
				__w.Write("</script>" & vbCrLf & _
					"<script type=""text/javascript"">" & vbCrLf & _
					vbCrLf & _
					"// Write your table-specific client script here, no need to add script tags." & vbCrLf & _
					"</script>" & vbCrLf)
			End If
			__w.Write(vbCrLf & "<p class=""aspnetmaker ewTitle"">")
			__w.Write(Language.Phrase("View"))
			__w.Write("&nbsp;")
			__w.Write(Language.Phrase("TblTypeTABLE"))
			__w.Write(ApplicationDetails.TableCaption)
			__w.Write(vbCrLf & "&nbsp;&nbsp;")
			ApplicationDetails_view.ExportOptions.Render("body")
			__w.Write(vbCrLf & "</p>" & vbCrLf)
			If ew_Empty(ApplicationDetails.Export) Then
				__w.Write(vbCrLf & "<p class=""aspnetmaker"">" & vbCrLf & "<a href=""")
				__w.Write(ApplicationDetails_view.ListUrl)
				__w.Write(""">")
				__w.Write(Language.Phrase("BackToList"))
				__w.Write("</a>&nbsp;" & vbCrLf)
				If Security.CanAdd Then
					__w.Write(vbCrLf & "<a href=""")
					__w.Write(ApplicationDetails_view.AddUrl)
					__w.Write(""">")
					__w.Write(Language.Phrase("ViewPageAddLink"))
					__w.Write("</a>&nbsp;" & vbCrLf)
				End If
				If Security.CanEdit Then
					__w.Write(vbCrLf & "<a href=""")
					__w.Write(ApplicationDetails_view.EditUrl)
					__w.Write(""">")
					__w.Write(Language.Phrase("ViewPageEditLink"))
					__w.Write("</a>&nbsp;" & vbCrLf)
				End If
				If Security.CanDelete Then
					__w.Write(vbCrLf & "<a href=""")
					__w.Write(ApplicationDetails_view.DeleteUrl)
					__w.Write(""">")
					__w.Write(Language.Phrase("ViewPageDeleteLink"))
					__w.Write("</a>&nbsp;" & vbCrLf)
				End If
			End If
			__w.Write(vbCrLf & "</p>" & vbCrLf)
			ApplicationDetails_view.ShowPageHeader()
			ApplicationDetails_view.ShowMessage()
			__w.Write(vbCrLf & "<p />" & vbCrLf & "<table cellspacing=""0"" class=""ewGrid""><tr><td class=""ewGridContent"">" & vbCrLf & "<div class=""ewGridMiddlePanel"">" & vbCrLf & "<table cellspacing=""0"" class=""ewTable"">" & vbCrLf)
			If ApplicationDetails.ApplicationID.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_ApplicationID""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.ApplicationID.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.ApplicationID.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.ApplicationID.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.ApplicationID.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Tittle_AR.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Tittle_AR""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Tittle_AR.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Tittle_AR.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.Tittle_AR.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.Tittle_AR.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Tittle_EN.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Tittle_EN""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Tittle_EN.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Tittle_EN.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.Tittle_EN.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.Tittle_EN.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.TabName_AR.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_TabName_AR""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.TabName_AR.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.TabName_AR.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.TabName_AR.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.TabName_AR.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.TabName_EN.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_TabName_EN""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.TabName_EN.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.TabName_EN.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.TabName_EN.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.TabName_EN.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Photo.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Photo""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Photo.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Photo.CellAttributes)
				__w.Write(">" & vbCrLf)
				If ew_NotEmpty(ApplicationDetails.Photo.LinkAttributes) Then
					If Not IsDBNull(ApplicationDetails.Photo.Upload.DbValue) Then
						__w.Write(vbCrLf & "<a")
						__w.Write(ApplicationDetails.Photo.LinkAttributes)
						__w.Write(">")
						__w.Write(ApplicationDetails.Photo.ViewValue)
						__w.Write("</a>" & vbCrLf)
					End If
				Else
					If Not IsDBNull(ApplicationDetails.Photo.Upload.DbValue) Then
						__w.Write(ApplicationDetails.Photo.ViewValue)
						__w.Write(vbCrLf)
					End If
				End If
				__w.Write(vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.PhotoCaption_AR.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_PhotoCaption_AR""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.PhotoCaption_AR.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.PhotoCaption_AR.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.PhotoCaption_AR.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.PhotoCaption_AR.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.PhotoCaption_EN.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_PhotoCaption_EN""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.PhotoCaption_EN.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.PhotoCaption_EN.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.PhotoCaption_EN.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.PhotoCaption_EN.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Description_AR.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Description_AR""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Description_AR.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Description_AR.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.Description_AR.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.Description_AR.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Description_EN.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Description_EN""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Description_EN.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Description_EN.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.Description_EN.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.Description_EN.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Sort.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Sort""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Sort.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Sort.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.Sort.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.Sort.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Show.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Show""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Show.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Show.CellAttributes)
				__w.Write(">" & vbCrLf)
				If Convert.ToString(ApplicationDetails.Show.CurrentValue) = "1" Then
					__w.Write(vbCrLf & "<input type=""checkbox"" value=""")
					__w.Write(ApplicationDetails.Show.ViewValue)
					__w.Write(""" checked onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
				Else
					__w.Write(vbCrLf & "<input type=""checkbox"" value=""")
					__w.Write(ApplicationDetails.Show.ViewValue)
					__w.Write(""" onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
				End If
				__w.Write("</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.UserID_Add.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_UserID_Add""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.UserID_Add.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.UserID_Add.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.UserID_Add.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.UserID_Add.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Date_Add.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Date_Add""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Date_Add.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Date_Add.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.Date_Add.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.Date_Add.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.UserID_Edit.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_UserID_Edit""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.UserID_Edit.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.UserID_Edit.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.UserID_Edit.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.UserID_Edit.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			If ApplicationDetails.Date_Edit.Visible Then
				__w.Write(vbCrLf & vbTab & "<tr id=""r_Date_Edit""")
				__w.Write(ApplicationDetails.RowAttributes)
				__w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
				__w.Write(ApplicationDetails.Date_Edit.FldCaption)
				__w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
				__w.Write(ApplicationDetails.Date_Edit.CellAttributes)
				__w.Write(">" & vbCrLf & "<div")
				__w.Write(ApplicationDetails.Date_Edit.ViewAttributes)
				__w.Write(">")
				__w.Write(ApplicationDetails.Date_Edit.ViewValue)
				__w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
			End If
			__w.Write(vbCrLf & "</table>" & vbCrLf & "</div>" & vbCrLf & "</td></tr></table>" & vbCrLf & "<p />" & vbCrLf)
			ApplicationDetails_view.ShowPageFooter()
			If ew_Empty(ApplicationDetails.Export) Then
				__w.Write(vbCrLf & "<script language=""JavaScript"" type=""text/javascript"">" & vbCrLf & "<!--" & vbCrLf & "// Write your table-specific startup script here" & vbCrLf & "// document.write(""page loaded"");" & vbCrLf & "//-->" & vbCrLf & "</script>" & vbCrLf)
			End If
		End Sub

		<System.Diagnostics.DebuggerNonUserCode()>
		Private Sub __BuildControlTree(ByVal __ctrl As ApplicationDetailsview)
			__ctrl.CodePage = 65001
			__ctrl.MasterPageFile = "masterpage.master"
			Me.InitializeCulture()
			Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent)))
			Dim parser As System.Web.UI.IParserAccessor = __ctrl
			parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
		End Sub

		<System.Diagnostics.DebuggerNonUserCode()>
		Protected Overrides Sub FrameworkInitialize()
			MyBase.FrameworkInitialize()
			Me.__BuildControlTree(Me)
			Me.AddWrappedFileDependencies(__fileDependencies)
		End Sub

		<System.Diagnostics.DebuggerNonUserCode()>
		Public Overrides Function GetTypeHashCode() As Integer
			Return -320245332
		End Function

		<System.Diagnostics.DebuggerNonUserCode()>
		Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
			MyBase.ProcessRequest(context)
		End Sub

	End Class

End Namespace
