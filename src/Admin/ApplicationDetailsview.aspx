<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Admin/masterpage.master" CodeFile="ApplicationDetailsview.aspx.vb" Inherits="ApplicationDetailsview" %>
<asp:Content ID="Content" ContentPlaceHolderID="Content" Runat="Server">
<% If ew_Empty(ApplicationDetails.Export) Then %>
<script type="text/javascript" src="phpjs/ewvalidator.min.js"></script>
<script type="text/javascript">
var ApplicationDetails_view = new ew_Page("ApplicationDetails_view");
// extend page with ValidateForm function
ApplicationDetails_view.ValidateForm = function(fobj) {
	return true;
}
ApplicationDetails_view.ValidateRequired = true; // uses JavaScript validation
</script>
<script type="text/javascript">

// Write your table-specific client script here, no need to add script tags.
</script>
<% End If%>
<p class="aspnetmaker ewTitle"><%= Language.Phrase("View")%>&nbsp;<%= Language.Phrase("TblTypeTABLE")%><%= ApplicationDetails.TableCaption%>
&nbsp;&nbsp;<% ApplicationDetails_view.ExportOptions.Render("body") %>
</p>
<% If ew_Empty(ApplicationDetails.Export) Then %>
<p class="aspnetmaker">
<a href="<%= ApplicationDetails_view.ListUrl %>"><%= Language.Phrase("BackToList")%></a>&nbsp;
<% If Security.CanAdd Then %>
<a href="<%= ApplicationDetails_view.AddUrl %>"><%= Language.Phrase("ViewPageAddLink")%></a>&nbsp;
<% End If %>
<% If Security.CanEdit Then %>
<a href="<%= ApplicationDetails_view.EditUrl %>"><%= Language.Phrase("ViewPageEditLink")%></a>&nbsp;
<% End If %>
<% If Security.CanDelete Then %>
<a href="<%= ApplicationDetails_view.DeleteUrl %>"><%= Language.Phrase("ViewPageDeleteLink")%></a>&nbsp;
<% End If %>
<% End If %>
</p>
<% ApplicationDetails_view.ShowPageHeader()%>
<% ApplicationDetails_view.ShowMessage()%>
<p />
<table cellspacing="0" class="ewGrid"><tr><td class="ewGridContent">
<div class="ewGridMiddlePanel">
<table cellspacing="0" class="ewTable">
<% If ApplicationDetails.ApplicationID.Visible Then ' ApplicationID %>
	<tr id="r_ApplicationID"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.ApplicationID.FldCaption %></td>
		<td<%=ApplicationDetails.ApplicationID.CellAttributes%>>
<div<%= ApplicationDetails.ApplicationID.ViewAttributes %>><%= ApplicationDetails.ApplicationID.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Tittle_AR.Visible Then ' Tittle_AR %>
	<tr id="r_Tittle_AR"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Tittle_AR.FldCaption %></td>
		<td<%=ApplicationDetails.Tittle_AR.CellAttributes%>>
<div<%= ApplicationDetails.Tittle_AR.ViewAttributes %>><%= ApplicationDetails.Tittle_AR.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Tittle_EN.Visible Then ' Tittle_EN %>
	<tr id="r_Tittle_EN"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Tittle_EN.FldCaption %></td>
		<td<%=ApplicationDetails.Tittle_EN.CellAttributes%>>
<div<%= ApplicationDetails.Tittle_EN.ViewAttributes %>><%= ApplicationDetails.Tittle_EN.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.TabName_AR.Visible Then ' TabName_AR %>
	<tr id="r_TabName_AR"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.TabName_AR.FldCaption %></td>
		<td<%=ApplicationDetails.TabName_AR.CellAttributes%>>
<div<%= ApplicationDetails.TabName_AR.ViewAttributes %>><%= ApplicationDetails.TabName_AR.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.TabName_EN.Visible Then ' TabName_EN %>
	<tr id="r_TabName_EN"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.TabName_EN.FldCaption %></td>
		<td<%=ApplicationDetails.TabName_EN.CellAttributes%>>
<div<%= ApplicationDetails.TabName_EN.ViewAttributes %>><%= ApplicationDetails.TabName_EN.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Photo.Visible Then ' Photo %>
	<tr id="r_Photo"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Photo.FldCaption %></td>
		<td<%=ApplicationDetails.Photo.CellAttributes%>>
<% If ew_NotEmpty(ApplicationDetails.Photo.LinkAttributes) Then %>
<% If Not IsDbNull(ApplicationDetails.Photo.Upload.DbValue) Then %>
<a<%= ApplicationDetails.Photo.LinkAttributes %>><%= ApplicationDetails.Photo.ViewValue%></a>
<% End If %>
<% Else %>
<% If Not IsDbNull(ApplicationDetails.Photo.Upload.DbValue) Then %>
<%= ApplicationDetails.Photo.ViewValue%>
<% End If %>
<% End If %>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.PhotoCaption_AR.Visible Then ' PhotoCaption_AR %>
	<tr id="r_PhotoCaption_AR"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.PhotoCaption_AR.FldCaption %></td>
		<td<%=ApplicationDetails.PhotoCaption_AR.CellAttributes%>>
<div<%= ApplicationDetails.PhotoCaption_AR.ViewAttributes %>><%= ApplicationDetails.PhotoCaption_AR.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.PhotoCaption_EN.Visible Then ' PhotoCaption_EN %>
	<tr id="r_PhotoCaption_EN"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.PhotoCaption_EN.FldCaption %></td>
		<td<%=ApplicationDetails.PhotoCaption_EN.CellAttributes%>>
<div<%= ApplicationDetails.PhotoCaption_EN.ViewAttributes %>><%= ApplicationDetails.PhotoCaption_EN.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Description_AR.Visible Then ' Description_AR %>
	<tr id="r_Description_AR"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Description_AR.FldCaption %></td>
		<td<%=ApplicationDetails.Description_AR.CellAttributes%>>
<div<%= ApplicationDetails.Description_AR.ViewAttributes %>><%= ApplicationDetails.Description_AR.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Description_EN.Visible Then ' Description_EN %>
	<tr id="r_Description_EN"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Description_EN.FldCaption %></td>
		<td<%=ApplicationDetails.Description_EN.CellAttributes%>>
<div<%= ApplicationDetails.Description_EN.ViewAttributes %>><%= ApplicationDetails.Description_EN.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Sort.Visible Then ' Sort %>
	<tr id="r_Sort"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Sort.FldCaption %></td>
		<td<%=ApplicationDetails.Sort.CellAttributes%>>
<div<%= ApplicationDetails.Sort.ViewAttributes %>><%= ApplicationDetails.Sort.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Show.Visible Then ' Show %>
	<tr id="r_Show"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Show.FldCaption %></td>
		<td<%=ApplicationDetails.Show.CellAttributes%>>
<% If Convert.ToString(ApplicationDetails.Show.CurrentValue) = "1" Then %>
<input type="checkbox" value="<%= ApplicationDetails.Show.ViewValue %>" checked onclick="this.form.reset();" disabled="disabled" />
<% Else %>
<input type="checkbox" value="<%= ApplicationDetails.Show.ViewValue %>" onclick="this.form.reset();" disabled="disabled" />
<% End If %>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.UserID_Add.Visible Then ' UserID_Add %>
	<tr id="r_UserID_Add"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.UserID_Add.FldCaption %></td>
		<td<%=ApplicationDetails.UserID_Add.CellAttributes%>>
<div<%= ApplicationDetails.UserID_Add.ViewAttributes %>><%= ApplicationDetails.UserID_Add.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Date_Add.Visible Then ' Date_Add %>
	<tr id="r_Date_Add"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Date_Add.FldCaption %></td>
		<td<%=ApplicationDetails.Date_Add.CellAttributes%>>
<div<%= ApplicationDetails.Date_Add.ViewAttributes %>><%= ApplicationDetails.Date_Add.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.UserID_Edit.Visible Then ' UserID_Edit %>
	<tr id="r_UserID_Edit"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.UserID_Edit.FldCaption %></td>
		<td<%=ApplicationDetails.UserID_Edit.CellAttributes%>>
<div<%= ApplicationDetails.UserID_Edit.ViewAttributes %>><%= ApplicationDetails.UserID_Edit.ViewValue%></div>
</td>
	</tr>
<% End If %>
<% If ApplicationDetails.Date_Edit.Visible Then ' Date_Edit %>
	<tr id="r_Date_Edit"<%= ApplicationDetails.RowAttributes %>>
		<td class="ewTableHeader"><%= ApplicationDetails.Date_Edit.FldCaption %></td>
		<td<%=ApplicationDetails.Date_Edit.CellAttributes%>>
<div<%= ApplicationDetails.Date_Edit.ViewAttributes %>><%= ApplicationDetails.Date_Edit.ViewValue%></div>
</td>
	</tr>
<% End If %>
</table>
</div>
</td></tr></table>
<p />
<% ApplicationDetails_view.ShowPageFooter()%>
<% If ew_Empty(ApplicationDetails.Export) Then %>
<script language="JavaScript" type="text/javascript">
<!--
// Write your table-specific startup script here
// document.write("page loaded");
//-->
</script>
<% End If %>
</asp:Content>
