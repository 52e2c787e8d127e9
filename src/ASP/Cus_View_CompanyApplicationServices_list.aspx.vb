' Renders a paged, sortable HTML list of recordset rows with the columns CompanyID, ApplicationID,
' ApplicationServiceID, FromDate, ToDate, IsActive and IsPaid, plus an export mode that leaves out
' the interactive parts. A request enters through ProcessRequest, which reaches
' FrameworkInitialize and then __BuildControlTree; that attaches a "Content" template whose
' builder sets __RenderContent as the render method, so all list markup is written straight to the
' HtmlTextWriter at render time. __RenderContent loads the recordset and settles StartRec,
' DisplayRecs and StopRec. It then reads and discards rows before StartRec, writes a header row
' and one table row per record up to StopRec, and surrounds the grid with pager panels. The shared
' fields hold the string resource and file dependency list; the first constructor fills them and
' every later instance reuses them.
Imports System.Web
Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Page class that derives from the same-named class in the global namespace and adds request
    ''' setup and markup writing. The list object, the table object, Language, Security and the ew_
    ''' helpers it reads are used here without being declared in this class.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class Cus_View_CompanyApplicationServiceslist
        Inherits Global.Cus_View_CompanyApplicationServiceslist

        ''' <summary>
        ''' Set once, after the two fields below are filled, so that later constructors skip reading
        ''' the resource and rebuilding the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource read by the first constructor. FrameworkInitialize points the
        ''' page at it, and the WriteUTF8ResourceString calls in __RenderContent write slices of it
        ''' by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the six dependency paths, built once and added to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the page's virtual path, fills the shared fields on first use and raises the script
        ''' timeout for every request that builds this page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            ' The reported virtual path is also the first entry of the dependency list below, so
            ' the two must be changed together.
            Me.AppRelativeVirtualPath = "~/Admin/Cus_View_CompanyApplicationServiceslist.aspx"
            ' Only the first construction reads the resource and builds the list; every later
            ' instance finds __initialized True and keeps the shared values as they are.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(5) gives indexes 0 to 5, so the array holds exactly the six
                ' paths assigned below; adding a path means raising this bound as well.
                Dim dependencies(5) As String
                dependencies(0) = "~/Admin/Cus_View_CompanyApplicationServiceslist.aspx"
                dependencies(1) = "~/Admin/ewmenu.ascx"
                dependencies(2) = "~/Admin/ewmenu.ascx.vb"
                dependencies(3) = "~/Admin/masterpage.master"
                dependencies(4) = "~/Admin/masterpage.master.vb"
                dependencies(5) = "~/Admin/Cus_View_CompanyApplicationServiceslist.aspx.vb"
                ' The wrapped list is only stored here. It is attached to each page instance in
                ' FrameworkInitialize through AddWrappedFileDependencies.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is set after both shared fields are assigned, so a constructor that
                ' sees True also finds both fields filled.
                __initialized = True
            End If
            ' ScriptTimeout is counted in seconds, so 30000000 allows a request roughly 347 days
            ' (30000000 / 86400) before the server stops it.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Template builder for the "Content" placeholder. It adds no child controls and only sets
        ''' __RenderContent as the render delegate, so the placeholder's output is whatever that
        ''' method writes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent))
        End Sub

        ''' <summary>
        ''' Writes the whole list body. It runs in a fixed order: load the recordset, settle
        ''' StartRec and DisplayRecs, write the title and messages, write the upper pager, write the
        ''' header and data rows, close the recordset, write the lower pager, then the footer and
        ''' the startup script. Export mode (a non-empty Export) drops the scripts and pagers, and
        ''' ExportAll also widens the row range to every record.
        ''' </summary>
        Private Sub __RenderContent(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf)
            ' The validation script and its resource slices are only written for the normal HTML
            ' view; when Export holds a value they are skipped entirely.
            If ew_Empty(Cus_View_CompanyApplicationServices.Export) Then
                ' The offsets run back to back: 24945 + 712 = 25657, where the next slice starts,
                ' and 25657 + 580 = 26237, where the slice before the grid starts, so the three
                ' slices cover one contiguous run of the resource.
                Me.WriteUTF8ResourceString(__w, 24945, 712, True)
                ' This line is written between the two resource slices, so it lands inside
                ' whatever markup those slices open and close around it.
                __w.Write(vbCrLf & "Cus_View_CompanyApplicationServices_list.ValidateRequired = true; // uses JavaScript validation" & vbCrLf)
                Me.WriteUTF8ResourceString(__w, 25657, 580, True)
            End If
            ' The recordset is only moved forward with Read and is checked with HasRows. Rows
            ' before StartRec therefore have to be read and discarded further down rather than
            ' jumped over.
            Cus_View_CompanyApplicationServices_list.Recordset = Cus_View_CompanyApplicationServices_list.LoadRecordset()
            ' StartRec begins at 1. It stays there in export-all mode, because SetUpStartRec is
            ' skipped under exactly that condition on the next lines.
            Cus_View_CompanyApplicationServices_list.StartRec = 1
            ' A DisplayRecs of zero or less is replaced with the current TotalRecs, making one
            ' page hold every record; for example, 0 with TotalRecs 73 becomes 73.
            If Cus_View_CompanyApplicationServices_list.DisplayRecs <= 0 Then Cus_View_CompanyApplicationServices_list.DisplayRecs = Cus_View_CompanyApplicationServices_list.TotalRecs
            ' SetUpStartRec is skipped only when ExportAll is True and Export is non-empty. That
            ' is the same condition that later sets StopRec to TotalRecs, so an export-all run
            ' covers records 1 to TotalRecs.
            If Not Cus_View_CompanyApplicationServices.ExportAll OrElse Not ew_NotEmpty(Cus_View_CompanyApplicationServices.Export) Then Cus_View_CompanyApplicationServices_list.SetUpStartRec()
            ' The title paragraph combines the localized table-type phrase with TableCaption,
            ' followed by the export options rendered in "body" mode.
            __w.Write(vbCrLf & "<p class=""aspnetmaker ewTitle"" style=""white-space: nowrap;"">")
            __w.Write(Language.Phrase("TblTypeCUSTOMVIEW"))
            __w.Write(Cus_View_CompanyApplicationServices.TableCaption)
            __w.Write(vbCrLf & "&nbsp;&nbsp;")
            Cus_View_CompanyApplicationServices_list.ExportOptions.Render("body")
            __w.Write(vbCrLf & "</p>" & vbCrLf)
            ' The page header and any pending message come before the grid, so they appear above
            ' both the pager and the table.
            Cus_View_CompanyApplicationServices_list.ShowPageHeader()
            Cus_View_CompanyApplicationServices_list.ShowMessage()
            ' This outer grid table is closed only near the end of the method, after the lower
            ' pager panel. Every path between here and there must leave its own markup balanced.
            __w.Write(vbCrLf & "<br />" & vbCrLf & "<table cellspacing=""0"" class=""ewGrid""><tr><td class=""ewGridContent"">" & vbCrLf)
            ' The upper panel exists only in the normal HTML view. Unlike the lower panel, it is
            ' written even when TotalRecs is 0, which is where the no-record and no-permission
            ' messages appear.
            If ew_Empty(Cus_View_CompanyApplicationServices.Export) Then
                __w.Write(vbCrLf & "<div class=""ewGridUpperPanel"">" & vbCrLf)
                ' During "gridadd" or "gridedit" the pager form is left out, leaving the upper
                ' panel as just its empty div.
                If Cus_View_CompanyApplicationServices.CurrentAction <> "gridadd" AndAlso Cus_View_CompanyApplicationServices.CurrentAction <> "gridedit" Then
                    ' The pager form has no action or method attribute, so browsers submit it as a
                    ' GET to the current URL, carrying pageno, t and RecPerPage.
                    __w.Write(vbCrLf & "<form name=""ewpagerform"" id=""ewpagerform"" class=""ewForm"">" & vbCrLf & "<table border=""0"" cellspacing=""0"" cellpadding=""0"" class=""ewPager"">" & vbCrLf & vbTab & "<tr>" & vbCrLf & vbTab & vbTab & "<td>" & vbCrLf)
                    ' The pager is created at most once per render from StartRec, DisplayRecs and
                    ' TotalRecs as they stand after SetUpStartRec; the lower panel reuses this
                    ' same object.
                    If Cus_View_CompanyApplicationServices_list.Pager Is Nothing Then Cus_View_CompanyApplicationServices_list.Pager = New cPrevNextPager(Cus_View_CompanyApplicationServices_list.StartRec, Cus_View_CompanyApplicationServices_list.DisplayRecs, Cus_View_CompanyApplicationServices_list.TotalRecs)
                    ' Navigation is drawn only when the pager reports records; otherwise one
                    ' message span replaces the whole navigation block.
                    If Cus_View_CompanyApplicationServices_list.Pager.RecordCount > 0 Then
                        __w.Write(vbCrLf & vbTab & "<table border=""0"" cellspacing=""0"" cellpadding=""0""><tr><td><span class=""aspnetmaker"">")
                        __w.Write(Language.Phrase("Page"))
                        __w.Write("&nbsp;</span></td>" & vbCrLf & "<!--first page button-->" & vbCrLf & vbTab)
                        ' Each of the four buttons follows the same pattern: when Enabled, a link
                        ' with an active image; when disabled, a plain image ending in "disab"
                        ' with no link.
                        If Cus_View_CompanyApplicationServices_list.Pager.FirstButton.Enabled Then
                            __w.Write(vbCrLf & vbTab & "<td><a href=""")
                            ' PageUrl is written immediately before "start=", so a link is only
                            ' well-formed if PageUrl already ends with a query separator such as ?
                            ' or &.
                            __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                            __w.Write("start=")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.FirstButton.Start)
                            __w.Write("""><img src=""aspximages/first.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerFirst"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbCrLf & vbTab)
                        Else
                            __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/firstdisab.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerFirst"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                        End If
                        __w.Write(vbCrLf & "<!--previous page button-->" & vbCrLf & vbTab)
                        ' The previous-page link carries PrevButton.Start as the start value; its
                        ' enabled state comes entirely from the pager.
                        If Cus_View_CompanyApplicationServices_list.Pager.PrevButton.Enabled Then
                            __w.Write(vbCrLf & vbTab & "<td><a href=""")
                            __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                            __w.Write("start=")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.PrevButton.Start)
                            __w.Write("""><img src=""aspximages/prev.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerPrevious"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbCrLf & vbTab)
                        Else
                            __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/prevdisab.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerPrevious"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                        End If
                        ' The page number box is named and identified as "pageno" and starts at
                        ' Pager.CurrentPage; its value is sent when the pager form is submitted.
                        __w.Write(vbCrLf & "<!--current page number-->" & vbCrLf & vbTab & "<td><input type=""text"" name=""")
                        __w.Write("pageno")
                        __w.Write(""" id=""")
                        __w.Write("pageno")
                        __w.Write(""" value=""")
                        __w.Write(Cus_View_CompanyApplicationServices_list.Pager.CurrentPage)
                        __w.Write(""" size=""4"" /></td>" & vbCrLf & "<!--next page button-->" & vbCrLf & vbTab)
                        ' The next-page link uses NextButton.Start in the same way as the
                        ' previous-page link.
                        If Cus_View_CompanyApplicationServices_list.Pager.NextButton.Enabled Then
                            __w.Write(vbCrLf & vbTab & "<td><a href=""")
                            __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                            __w.Write("start=")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.NextButton.Start)
                            __w.Write("""><img src=""aspximages/next.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerNext"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbCrLf & vbTab)
                        Else
                            __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/nextdisab.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerNext"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                        End If
                        __w.Write(vbCrLf & "<!--last page button-->" & vbCrLf & vbTab)
                        ' The last-page link uses LastButton.Start; this button's enabled markup
                        ' ends with a tab before the line break, unlike the other three.
                        If Cus_View_CompanyApplicationServices_list.Pager.LastButton.Enabled Then
                            __w.Write(vbCrLf & vbTab & "<td><a href=""")
                            __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                            __w.Write("start=")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.LastButton.Start)
                            __w.Write("""><img src=""aspximages/last.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerLast"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbTab & vbCrLf & vbTab)
                        Else
                            __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/lastdisab.gif"" alt=""")
                            __w.Write(Language.Phrase("PagerLast"))
                            __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                        End If
                        ' The total page count follows the buttons, giving text of the form "Page
                        ' [box] of N".
                        __w.Write(vbCrLf & vbTab & "<td><span class=""aspnetmaker"">&nbsp;")
                        __w.Write(Language.Phrase("Of"))
                        __w.Write("&nbsp;")
                        __w.Write(Cus_View_CompanyApplicationServices_list.Pager.PageCount)
                        __w.Write("</span></td>" & vbCrLf & vbTab & "</tr></table>" & vbCrLf & vbTab & "</td>" & vbTab & vbCrLf & vbTab & "<td>&nbsp;&nbsp;&nbsp;&nbsp;</td>" & vbCrLf & vbTab & "<td>" & vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                        ' The record range comes from the pager's FromIndex, ToIndex and
                        ' RecordCount, not from this method's StartRec and StopRec.
                        __w.Write(Language.Phrase("Record"))
                        __w.Write("&nbsp;")
                        __w.Write(Cus_View_CompanyApplicationServices_list.Pager.FromIndex)
                        __w.Write("&nbsp;")
                        __w.Write(Language.Phrase("To"))
                        __w.Write("&nbsp;")
                        __w.Write(Cus_View_CompanyApplicationServices_list.Pager.ToIndex)
                        __w.Write("&nbsp;")
                        __w.Write(Language.Phrase("Of"))
                        __w.Write("&nbsp;")
                        __w.Write(Cus_View_CompanyApplicationServices_list.Pager.RecordCount)
                        __w.Write("</span>" & vbCrLf)
                    Else
                        ' When the pager has no records, the message depends on permission first:
                        ' users without Security.CanList always get NoPermission, whatever
                        ' SearchWhere holds.
                        If Security.CanList Then
                            ' Only the exact string "0=101" in SearchWhere selects
                            ' EnterSearchCriteria; any other value, including an empty one,
                            ' selects NoRecord.
                            If Cus_View_CompanyApplicationServices_list.SearchWhere = "0=101" Then
                                __w.Write(vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                                __w.Write(Language.Phrase("EnterSearchCriteria"))
                                __w.Write("</span>" & vbCrLf & vbTab)
                            Else
                                __w.Write(vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                                __w.Write(Language.Phrase("NoRecord"))
                                __w.Write("</span>" & vbCrLf & vbTab)
                            End If
                        Else
                            __w.Write(vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                            __w.Write(Language.Phrase("NoPermission"))
                            __w.Write("</span>" & vbCrLf & vbTab)
                        End If
                    End If
                    __w.Write(vbCrLf & vbTab & vbTab & "</td>" & vbCrLf)
                    ' The records-per-page selector is only offered when TotalRecs is above zero.
                    If Cus_View_CompanyApplicationServices_list.TotalRecs > 0 Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>&nbsp;&nbsp;&nbsp;&nbsp;</td>" & vbCrLf & vbTab & vbTab & "<td><table border=""0"" cellspacing=""0"" cellpadding=""0""><tr><td>")
                        __w.Write(Language.Phrase("RecordsPerPage"))
                        ' The hidden field t sends the table name along with RecPerPage when the
                        ' form submits.
                        __w.Write("&nbsp;</td><td>" & vbCrLf & "<input type=""hidden"" id=""t"" name=""t"" value=""Cus_View_CompanyApplicationServices"" />" & vbCrLf & "<select name=""")
                        __w.Write("RecPerPage")
                        __w.Write(""" id=""")
                        __w.Write("RecPerPage")
                        ' Changing the selection submits the pager form at once, with no separate
                        ' button.
                        __w.Write(""" onchange=""this.form.submit();"" class=""aspnetmaker"">" & vbCrLf & "<option value=""20""")
                        ' Only 20, 50 and 100 can be marked selected. A DisplayRecs of any other
                        ' value, such as 73 from the show-all rule above, matches none of them,
                        ' and the browser then shows the first option, 20.
                        If Cus_View_CompanyApplicationServices_list.DisplayRecs = 20 Then __w.Write(" selected=""selected""")
                        __w.Write(">20</option>" & vbCrLf & "<option value=""50""")
                        If Cus_View_CompanyApplicationServices_list.DisplayRecs = 50 Then __w.Write(" selected=""selected""")
                        __w.Write(">50</option>" & vbCrLf & "<option value=""100""")
                        If Cus_View_CompanyApplicationServices_list.DisplayRecs = 100 Then __w.Write(" selected=""selected""")
                        __w.Write(">100</option>" & vbCrLf & "</select></td></tr></table>" & vbCrLf & vbTab & vbTab & "</td>" & vbCrLf)
                    End If
                    __w.Write(vbCrLf & vbTab & "</tr>" & vbCrLf & "</table>" & vbCrLf & "</form>" & vbCrLf)
                End If
                ' This empty div closes the upper panel in every HTML view, including gridadd and
                ' gridedit where no pager form was written.
                __w.Write(vbCrLf & "<div class=""aspnetmaker"">" & vbCrLf & "</div>" & vbCrLf & "</div>" & vbCrLf)
            End If
            ' This resource slice is written in both HTML and export views, just before the data
            ' table.
            Me.WriteUTF8ResourceString(__w, 26237, 296, True)
            ' The data table, including its header, is written only when TotalRecs is above zero.
            ' With no records the method goes straight on to the closing markup and recordset
            ' cleanup.
            If Cus_View_CompanyApplicationServices_list.TotalRecs > 0 Then
                __w.Write(vbCrLf & "<table cellspacing=""0"" data-rowhighlightclass=""ewTableHighlightRow"" data-rowselectclass=""ewTableSelectRow"" data-roweditclass=""ewTableEditRow"" class=""ewTable ewTableSeparate"">" & vbCrLf)
                ' TableCustomInnerHtml is written raw inside the table tag, before thead.
                __w.Write(Cus_View_CompanyApplicationServices.TableCustomInnerHtml)
                __w.Write(vbCrLf & "<thead><!-- Table header -->" & vbCrLf & vbTab & "<tr class=""ewTableHeader"">" & vbCrLf)
                ' RenderListOptions runs before the header so that the left and right option cells
                ' exist for ListOptions.Render. Each body row calls it again before its own cells.
                Cus_View_CompanyApplicationServices_list.RenderListOptions()
                ' Header option cells are split into left and right groups around the field
                ' columns. The body rows use the same split, which keeps header and data columns
                ' aligned.
                Cus_View_CompanyApplicationServices_list.ListOptions.Render("header", "left")
                ' A hidden field gets no header cell here and no body cell below, so the Visible
                ' checks in the header and the body must stay paired.
                If Cus_View_CompanyApplicationServices.CompanyID.Visible Then
                    ' An empty SortUrl makes the caption plain text. Any other value makes the
                    ' caption a clickable sort control.
                    If Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.CompanyID) = "" Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>")
                        __w.Write(Cus_View_CompanyApplicationServices.CompanyID.FldCaption)
                        __w.Write("</td>" & vbCrLf & vbTab)
                    Else
                        ' SortUrl is placed inside single quotes in a JavaScript string, so it
                        ' must not contain an unescaped single quote or the handler breaks.
                        __w.Write(vbCrLf & vbTab & vbTab & "<td><div class=""ewPointer"" onmousedown=""ew_Sort(event,'")
                        __w.Write(Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.CompanyID))
                        __w.Write("',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>")
                        __w.Write(Cus_View_CompanyApplicationServices.CompanyID.FldCaption)
                        __w.Write("</td><td style=""width: 10px;"">")
                        ' Only the exact values "ASC" and "DESC" draw an arrow. Any other Sort
                        ' value, such as an empty string, leaves the 10px cell empty.
                        If Cus_View_CompanyApplicationServices.CompanyID.Sort = "ASC" Then
                            __w.Write("<img src=""aspximages/sortup.gif"" width=""10"" height=""9"" border=""0"">")
                        ElseIf Cus_View_CompanyApplicationServices.CompanyID.Sort = "DESC" Then
                            __w.Write("<img src=""aspximages/sortdown.gif"" width=""10"" height=""9"" border=""0"">")
                        End If
                        __w.Write("</td></tr></thead></table>" & vbCrLf & vbTab & vbTab & "</div></td>" & vbCrLf & vbTab)
                    End If
                End If
                ' Header cells are written in the same field order as the body cells below;
                ' changing the order in one place requires the same change in the other.
                If Cus_View_CompanyApplicationServices.ApplicationID.Visible Then
                    If Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.ApplicationID) = "" Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>")
                        __w.Write(Cus_View_CompanyApplicationServices.ApplicationID.FldCaption)
                        __w.Write("</td>" & vbCrLf & vbTab)
                    Else
                        __w.Write(vbCrLf & vbTab & vbTab & "<td><div class=""ewPointer"" onmousedown=""ew_Sort(event,'")
                        __w.Write(Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.ApplicationID))
                        __w.Write("',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>")
                        __w.Write(Cus_View_CompanyApplicationServices.ApplicationID.FldCaption)
                        __w.Write("</td><td style=""width: 10px;"">")
                        If Cus_View_CompanyApplicationServices.ApplicationID.Sort = "ASC" Then
                            __w.Write("<img src=""aspximages/sortup.gif"" width=""10"" height=""9"" border=""0"">")
                        ElseIf Cus_View_CompanyApplicationServices.ApplicationID.Sort = "DESC" Then
                            __w.Write("<img src=""aspximages/sortdown.gif"" width=""10"" height=""9"" border=""0"">")
                        End If
                        __w.Write("</td></tr></thead></table>" & vbCrLf & vbTab & vbTab & "</div></td>" & vbCrLf & vbTab)
                    End If
                End If
                If Cus_View_CompanyApplicationServices.ApplicationServiceID.Visible Then
                    If Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.ApplicationServiceID) = "" Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>")
                        __w.Write(Cus_View_CompanyApplicationServices.ApplicationServiceID.FldCaption)
                        __w.Write("</td>" & vbCrLf & vbTab)
                    Else
                        __w.Write(vbCrLf & vbTab & vbTab & "<td><div class=""ewPointer"" onmousedown=""ew_Sort(event,'")
                        __w.Write(Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.ApplicationServiceID))
                        __w.Write("',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>")
                        __w.Write(Cus_View_CompanyApplicationServices.ApplicationServiceID.FldCaption)
                        __w.Write("</td><td style=""width: 10px;"">")
                        If Cus_View_CompanyApplicationServices.ApplicationServiceID.Sort = "ASC" Then
                            __w.Write("<img src=""aspximages/sortup.gif"" width=""10"" height=""9"" border=""0"">")
                        ElseIf Cus_View_CompanyApplicationServices.ApplicationServiceID.Sort = "DESC" Then
                            __w.Write("<img src=""aspximages/sortdown.gif"" width=""10"" height=""9"" border=""0"">")
                        End If
                        __w.Write("</td></tr></thead></table>" & vbCrLf & vbTab & vbTab & "</div></td>" & vbCrLf & vbTab)
                    End If
                End If
                If Cus_View_CompanyApplicationServices.FromDate.Visible Then
                    If Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.FromDate) = "" Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>")
                        __w.Write(Cus_View_CompanyApplicationServices.FromDate.FldCaption)
                        __w.Write("</td>" & vbCrLf & vbTab)
                    Else
                        __w.Write(vbCrLf & vbTab & vbTab & "<td><div class=""ewPointer"" onmousedown=""ew_Sort(event,'")
                        __w.Write(Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.FromDate))
                        __w.Write("',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>")
                        __w.Write(Cus_View_CompanyApplicationServices.FromDate.FldCaption)
                        __w.Write("</td><td style=""width: 10px;"">")
                        If Cus_View_CompanyApplicationServices.FromDate.Sort = "ASC" Then
                            __w.Write("<img src=""aspximages/sortup.gif"" width=""10"" height=""9"" border=""0"">")
                        ElseIf Cus_View_CompanyApplicationServices.FromDate.Sort = "DESC" Then
                            __w.Write("<img src=""aspximages/sortdown.gif"" width=""10"" height=""9"" border=""0"">")
                        End If
                        __w.Write("</td></tr></thead></table>" & vbCrLf & vbTab & vbTab & "</div></td>" & vbCrLf & vbTab)
                    End If
                End If
                If Cus_View_CompanyApplicationServices.ToDate.Visible Then
                    If Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.ToDate) = "" Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>")
                        __w.Write(Cus_View_CompanyApplicationServices.ToDate.FldCaption)
                        __w.Write("</td>" & vbCrLf & vbTab)
                    Else
                        __w.Write(vbCrLf & vbTab & vbTab & "<td><div class=""ewPointer"" onmousedown=""ew_Sort(event,'")
                        __w.Write(Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.ToDate))
                        __w.Write("',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>")
                        __w.Write(Cus_View_CompanyApplicationServices.ToDate.FldCaption)
                        __w.Write("</td><td style=""width: 10px;"">")
                        If Cus_View_CompanyApplicationServices.ToDate.Sort = "ASC" Then
                            __w.Write("<img src=""aspximages/sortup.gif"" width=""10"" height=""9"" border=""0"">")
                        ElseIf Cus_View_CompanyApplicationServices.ToDate.Sort = "DESC" Then
                            __w.Write("<img src=""aspximages/sortdown.gif"" width=""10"" height=""9"" border=""0"">")
                        End If
                        __w.Write("</td></tr></thead></table>" & vbCrLf & vbTab & vbTab & "</div></td>" & vbCrLf & vbTab)
                    End If
                End If
                If Cus_View_CompanyApplicationServices.IsActive.Visible Then
                    If Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.IsActive) = "" Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>")
                        __w.Write(Cus_View_CompanyApplicationServices.IsActive.FldCaption)
                        __w.Write("</td>" & vbCrLf & vbTab)
                    Else
                        __w.Write(vbCrLf & vbTab & vbTab & "<td><div class=""ewPointer"" onmousedown=""ew_Sort(event,'")
                        __w.Write(Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.IsActive))
                        __w.Write("',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>")
                        __w.Write(Cus_View_CompanyApplicationServices.IsActive.FldCaption)
                        __w.Write("</td><td style=""width: 10px;"">")
                        If Cus_View_CompanyApplicationServices.IsActive.Sort = "ASC" Then
                            __w.Write("<img src=""aspximages/sortup.gif"" width=""10"" height=""9"" border=""0"">")
                        ElseIf Cus_View_CompanyApplicationServices.IsActive.Sort = "DESC" Then
                            __w.Write("<img src=""aspximages/sortdown.gif"" width=""10"" height=""9"" border=""0"">")
                        End If
                        __w.Write("</td></tr></thead></table>" & vbCrLf & vbTab & vbTab & "</div></td>" & vbCrLf & vbTab)
                    End If
                End If
                ' IsPaid is the last field column; a column added after it must also come after
                ' IsPaid in the body row, before the right-hand options.
                If Cus_View_CompanyApplicationServices.IsPaid.Visible Then
                    If Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.IsPaid) = "" Then
                        __w.Write(vbCrLf & vbTab & vbTab & "<td>")
                        __w.Write(Cus_View_CompanyApplicationServices.IsPaid.FldCaption)
                        __w.Write("</td>" & vbCrLf & vbTab)
                    Else
                        __w.Write(vbCrLf & vbTab & vbTab & "<td><div class=""ewPointer"" onmousedown=""ew_Sort(event,'")
                        __w.Write(Cus_View_CompanyApplicationServices.SortUrl(Cus_View_CompanyApplicationServices.IsPaid))
                        __w.Write("',1);"">" & vbCrLf & vbTab & vbTab & vbTab & "<table cellspacing=""0"" class=""ewTableHeaderBtn""><thead><tr><td>")
                        __w.Write(Cus_View_CompanyApplicationServices.IsPaid.FldCaption)
                        __w.Write("</td><td style=""width: 10px;"">")
                        If Cus_View_CompanyApplicationServices.IsPaid.Sort = "ASC" Then
                            __w.Write("<img src=""aspximages/sortup.gif"" width=""10"" height=""9"" border=""0"">")
                        ElseIf Cus_View_CompanyApplicationServices.IsPaid.Sort = "DESC" Then
                            __w.Write("<img src=""aspximages/sortdown.gif"" width=""10"" height=""9"" border=""0"">")
                        End If
                        __w.Write("</td></tr></thead></table>" & vbCrLf & vbTab & vbTab & "</div></td>" & vbCrLf & vbTab)
                    End If
                End If
                ' The right-hand header options close the header row, matching the right-hand body
                ' options written at the end of each row.
                Cus_View_CompanyApplicationServices_list.ListOptions.Render("header", "right")
                __w.Write(vbCrLf & vbTab & "</tr>" & vbCrLf & "</thead>" & vbCrLf & "<tbody><!-- Table body -->" & vbCrLf)
                ' In export-all mode StopRec covers every record, so with StartRec left at 1 the
                ' rows written are 1 to TotalRecs.
                If Cus_View_CompanyApplicationServices.ExportAll AndAlso ew_NotEmpty(Cus_View_CompanyApplicationServices.Export) Then
                    Cus_View_CompanyApplicationServices_list.StopRec = Cus_View_CompanyApplicationServices_list.TotalRecs
                Else
                    ' Otherwise StopRec is the last record of the page, capped at TotalRecs. With
                    ' StartRec 21 and DisplayRecs 20, TotalRecs 55 gives 55 > 40 and StopRec 40,
                    ' while TotalRecs 35 gives StopRec 35.
                    If Cus_View_CompanyApplicationServices_list.TotalRecs > Cus_View_CompanyApplicationServices_list.StartRec + Cus_View_CompanyApplicationServices_list.DisplayRecs - 1 Then
                        Cus_View_CompanyApplicationServices_list.StopRec = Cus_View_CompanyApplicationServices_list.StartRec + Cus_View_CompanyApplicationServices_list.DisplayRecs - 1
                    Else
                        Cus_View_CompanyApplicationServices_list.StopRec = Cus_View_CompanyApplicationServices_list.TotalRecs
                    End If
                End If
                ' eof records that Read has returned False. Once it is True, no further Read calls
                ' are made.
                Dim eof As Boolean
                ' With rows available, up to StartRec - 1 rows are read and thrown away, and
                ' RecCnt rises by one for each successful read. With StartRec 21, twenty rows are
                ' read before the loop below begins.
                If Cus_View_CompanyApplicationServices_list.Recordset IsNot Nothing AndAlso Cus_View_CompanyApplicationServices_list.Recordset.HasRows Then
                    For i As Integer = 1 To Cus_View_CompanyApplicationServices_list.StartRec - 1
                        If Cus_View_CompanyApplicationServices_list.Recordset.Read() Then
                            Cus_View_CompanyApplicationServices_list.RecCnt += 1
                        End If
                    Next
                ElseIf Not Cus_View_CompanyApplicationServices.AllowAddDeleteRow AndAlso Cus_View_CompanyApplicationServices_list.StopRec = 0 Then
                    ' This applies only when there are no rows, AllowAddDeleteRow is False and
                    ' StopRec is 0; the number of blank rows then comes from GridAddRowCount.
                    Cus_View_CompanyApplicationServices_list.StopRec = Cus_View_CompanyApplicationServices.GridAddRowCount
                End If
                ' One RenderRow call is made before any data row, with RowType set to 6 and
                ' attributes reset.
                Cus_View_CompanyApplicationServices.RowType = 6
                Cus_View_CompanyApplicationServices.ResetAttrs()
                Cus_View_CompanyApplicationServices_list.RenderRow()
                ' RowCnt counts only rendered rows, starting from 1 on the first one, and feeds
                ' the per-row anchor names.
                Cus_View_CompanyApplicationServices_list.RowCnt = 0
                eof = False
                ' The loop runs until RecCnt reaches StopRec. It counts up even after eof is set,
                ' so the number of iterations depends on StopRec, not on how many rows Read
                ' actually returned.
                While Cus_View_CompanyApplicationServices_list.RecCnt < Cus_View_CompanyApplicationServices_list.StopRec
                    ' In "gridadd" mode the recordset is never read, and eof stays False for the
                    ' whole loop.
                    If Cus_View_CompanyApplicationServices.CurrentAction <> "gridadd" AndAlso Not eof Then eof = Not Cus_View_CompanyApplicationServices_list.Recordset.Read()
                    Cus_View_CompanyApplicationServices_list.RecCnt += 1
                    ' Rows counted below StartRec are not rendered. For example, if the skip loop
                    ' ran out after 15 rows with StartRec 21, RecCnt goes 16 to 20 without output
                    ' and rendering starts at 21.
                    If Cus_View_CompanyApplicationServices_list.RecCnt >= Cus_View_CompanyApplicationServices_list.StartRec Then
                        Cus_View_CompanyApplicationServices_list.RowCnt += 1
                        Cus_View_CompanyApplicationServices_list.KeyCount = ew_ConvertToInt(Cus_View_CompanyApplicationServices_list.RowIndex)
                        Cus_View_CompanyApplicationServices.ResetAttrs()
                        ' The same table object serves every row, so its attributes and CssClass
                        ' are cleared before each row; otherwise values left from the previous row
                        ' would carry into this one.
                        Cus_View_CompanyApplicationServices.CssClass = ""
                        ' In "gridadd" mode no row values are loaded from the recordset, matching
                        ' the skipped Read above.
                        If Cus_View_CompanyApplicationServices.CurrentAction <> "gridadd" Then
                            Cus_View_CompanyApplicationServices_list.LoadRowValues(Cus_View_CompanyApplicationServices_list.Recordset)
                        End If
                        ' RowType must be set back to EW_ROWTYPE_VIEW before RenderRow on every row;
                        ' otherwise the 6 from the setup call would still be in place for the first row.
                        Cus_View_CompanyApplicationServices.RowType = EW_ROWTYPE_VIEW
                        ' The three mouse handlers are added to RowAttrs after this row's reset.
                        ' They reach the markup through RowAttributes in the tr tag below.
                        ew_SetAttr(Cus_View_CompanyApplicationServices.RowAttrs, New String(,) {{"onmouseover", "ew_MouseOver(event, this);"}, {"onmouseout", "ew_MouseOut(event, this);"}, {"onclick", "ew_Click(event, this);"}})
                        ' RenderRow runs before RenderListOptions and before any cell is written,
                        ' so the options and the cells below work from the values as they stand
                        ' after this row has been rendered.
                        Cus_View_CompanyApplicationServices_list.RenderRow()
                        Cus_View_CompanyApplicationServices_list.RenderListOptions()
                        ' Each data row takes its attributes, including the handlers set above,
                        ' from RowAttributes.
                        __w.Write(vbCrLf & vbTab & "<tr")
                        __w.Write(Cus_View_CompanyApplicationServices.RowAttributes)
                        __w.Write(">" & vbCrLf)
                        ' Left-hand body options come first, in the same position as the left-hand
                        ' header options.
                        Cus_View_CompanyApplicationServices_list.ListOptions.Render("body", "left")
                        ' Each field cell writes CellAttributes on the td and ViewAttributes on an
                        ' inner div around ListViewValue.
                        If Cus_View_CompanyApplicationServices.CompanyID.Visible Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td")
                            __w.Write(Cus_View_CompanyApplicationServices.CompanyID.CellAttributes)
                            __w.Write(">" & vbCrLf & "<div")
                            __w.Write(Cus_View_CompanyApplicationServices.CompanyID.ViewAttributes)
                            __w.Write(">")
                            __w.Write(Cus_View_CompanyApplicationServices.CompanyID.ListViewValue)
                            __w.Write("</div>" & vbCrLf & "<a name=""")
                            ' The anchor is written only inside the CompanyID cell; if that column
                            ' is hidden, rows have no anchor. For RowCnt 3 the name is PageObjName
                            ' followed by "_row_3".
                            __w.Write(Cus_View_CompanyApplicationServices_list.PageObjName & "_row_" & Cus_View_CompanyApplicationServices_list.RowCnt)
                            __w.Write(""" id=""")
                            __w.Write(Cus_View_CompanyApplicationServices_list.PageObjName & "_row_" & Cus_View_CompanyApplicationServices_list.RowCnt)
                            __w.Write("""></a></td>" & vbCrLf & vbTab)
                        End If
                        ' The ApplicationID, ApplicationServiceID, FromDate and ToDate cells
                        ' follow the CompanyID pattern but have no anchor.
                        If Cus_View_CompanyApplicationServices.ApplicationID.Visible Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td")
                            __w.Write(Cus_View_CompanyApplicationServices.ApplicationID.CellAttributes)
                            __w.Write(">" & vbCrLf & "<div")
                            __w.Write(Cus_View_CompanyApplicationServices.ApplicationID.ViewAttributes)
                            __w.Write(">")
                            __w.Write(Cus_View_CompanyApplicationServices.ApplicationID.ListViewValue)
                            __w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab)
                        End If
                        If Cus_View_CompanyApplicationServices.ApplicationServiceID.Visible Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td")
                            __w.Write(Cus_View_CompanyApplicationServices.ApplicationServiceID.CellAttributes)
                            __w.Write(">" & vbCrLf & "<div")
                            __w.Write(Cus_View_CompanyApplicationServices.ApplicationServiceID.ViewAttributes)
                            __w.Write(">")
                            __w.Write(Cus_View_CompanyApplicationServices.ApplicationServiceID.ListViewValue)
                            __w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab)
                        End If
                        If Cus_View_CompanyApplicationServices.FromDate.Visible Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td")
                            __w.Write(Cus_View_CompanyApplicationServices.FromDate.CellAttributes)
                            __w.Write(">" & vbCrLf & "<div")
                            __w.Write(Cus_View_CompanyApplicationServices.FromDate.ViewAttributes)
                            __w.Write(">")
                            __w.Write(Cus_View_CompanyApplicationServices.FromDate.ListViewValue)
                            __w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab)
                        End If
                        If Cus_View_CompanyApplicationServices.ToDate.Visible Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td")
                            __w.Write(Cus_View_CompanyApplicationServices.ToDate.CellAttributes)
                            __w.Write(">" & vbCrLf & "<div")
                            __w.Write(Cus_View_CompanyApplicationServices.ToDate.ViewAttributes)
                            __w.Write(">")
                            __w.Write(Cus_View_CompanyApplicationServices.ToDate.ListViewValue)
                            __w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab)
                        End If
                        ' IsActive and IsPaid are shown as disabled checkboxes, not as text inside
                        ' a div, and carry no ViewAttributes.
                        If Cus_View_CompanyApplicationServices.IsActive.Visible Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td")
                            __w.Write(Cus_View_CompanyApplicationServices.IsActive.CellAttributes)
                            __w.Write(">" & vbCrLf)
                            ' The check compares the string form of CurrentValue with "1". An
                            ' integer 1 becomes "1" and is checked, while a Boolean True becomes
                            ' "True" and is left unchecked.
                            If Convert.ToString(Cus_View_CompanyApplicationServices.IsActive.CurrentValue) = "1" Then
                                __w.Write(vbCrLf & "<input type=""checkbox"" value=""")
                                __w.Write(Cus_View_CompanyApplicationServices.IsActive.ListViewValue)
                                ' The box is disabled, and its onclick calls this.form.reset() on
                                ' whatever form encloses it.
                                __w.Write(""" checked onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
                            Else
                                __w.Write(vbCrLf & "<input type=""checkbox"" value=""")
                                __w.Write(Cus_View_CompanyApplicationServices.IsActive.ListViewValue)
                                __w.Write(""" onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
                            End If
                            __w.Write(vbCrLf & "</td>" & vbCrLf & vbTab)
                        End If
                        ' IsPaid uses the same checkbox rule as IsActive, comparing its own
                        ' CurrentValue with "1".
                        If Cus_View_CompanyApplicationServices.IsPaid.Visible Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td")
                            __w.Write(Cus_View_CompanyApplicationServices.IsPaid.CellAttributes)
                            __w.Write(">" & vbCrLf)
                            If Convert.ToString(Cus_View_CompanyApplicationServices.IsPaid.CurrentValue) = "1" Then
                                __w.Write(vbCrLf & "<input type=""checkbox"" value=""")
                                __w.Write(Cus_View_CompanyApplicationServices.IsPaid.ListViewValue)
                                __w.Write(""" checked onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
                            Else
                                __w.Write(vbCrLf & "<input type=""checkbox"" value=""")
                                __w.Write(Cus_View_CompanyApplicationServices.IsPaid.ListViewValue)
                                __w.Write(""" onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
                            End If
                            __w.Write(vbCrLf & "</td>" & vbCrLf & vbTab)
                        End If
                        ' Right-hand body options close each row, matching the header.
                        Cus_View_CompanyApplicationServices_list.ListOptions.Render("body", "right")
                        __w.Write(vbCrLf & vbTab & "</tr>" & vbCrLf)
                    End If
                End While
                ' The tbody and the table are closed only inside the TotalRecs > 0 branch that
                ' opened them.
                __w.Write(vbCrLf & "</tbody>" & vbCrLf & "</table>" & vbCrLf)
            End If
            ' This closing div and form are written on every path, in both HTML and export views,
            ' whether or not the data table was drawn.
            __w.Write(vbCrLf & "</div>" & vbCrLf & "</form>" & vbCrLf)
            ' The recordset is closed and disposed after the last row is written and before the
            ' lower pager, which reads only the pager object. This happens even when no table was
            ' drawn.
            If Cus_View_CompanyApplicationServices_list.Recordset IsNot Nothing Then
                Cus_View_CompanyApplicationServices_list.Recordset.Close()
                Cus_View_CompanyApplicationServices_list.Recordset.Dispose()
            End If
            ' The lower panel needs both records and the normal HTML view; with no records, only
            ' the upper panel shows a message.
            If Cus_View_CompanyApplicationServices_list.TotalRecs > 0 Then
                If ew_Empty(Cus_View_CompanyApplicationServices.Export) Then
                    __w.Write(vbCrLf & "<div class=""ewGridLowerPanel"">" & vbCrLf)
                    If Cus_View_CompanyApplicationServices.CurrentAction <> "gridadd" AndAlso Cus_View_CompanyApplicationServices.CurrentAction <> "gridedit" Then
                        __w.Write(vbCrLf & "<form name=""ewpagerform"" id=""ewpagerform"" class=""ewForm"">" & vbCrLf & "<table border=""0"" cellspacing=""0"" cellpadding=""0"" class=""ewPager"">" & vbCrLf & vbTab & "<tr>" & vbCrLf & vbTab & vbTab & "<td>" & vbCrLf)
                        ' When the upper panel already ran, Pager is set and is reused as is, so
                        ' both panels show the same page numbers; it is only built here if still
                        ' Nothing.
                        If Cus_View_CompanyApplicationServices_list.Pager Is Nothing Then Cus_View_CompanyApplicationServices_list.Pager = New cPrevNextPager(Cus_View_CompanyApplicationServices_list.StartRec, Cus_View_CompanyApplicationServices_list.DisplayRecs, Cus_View_CompanyApplicationServices_list.TotalRecs)
                        ' This pager markup repeats the upper panel's buttons, page box and record
                        ' range, using the same pager values.
                        If Cus_View_CompanyApplicationServices_list.Pager.RecordCount > 0 Then
                            __w.Write(vbCrLf & vbTab & "<table border=""0"" cellspacing=""0"" cellpadding=""0""><tr><td><span class=""aspnetmaker"">")
                            __w.Write(Language.Phrase("Page"))
                            __w.Write("&nbsp;</span></td>" & vbCrLf & "<!--first page button-->" & vbCrLf & vbTab)
                            If Cus_View_CompanyApplicationServices_list.Pager.FirstButton.Enabled Then
                                __w.Write(vbCrLf & vbTab & "<td><a href=""")
                                __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                                __w.Write("start=")
                                __w.Write(Cus_View_CompanyApplicationServices_list.Pager.FirstButton.Start)
                                __w.Write("""><img src=""aspximages/first.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerFirst"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbCrLf & vbTab)
                            Else
                                __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/firstdisab.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerFirst"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                            End If
                            __w.Write(vbCrLf & "<!--previous page button-->" & vbCrLf & vbTab)
                            If Cus_View_CompanyApplicationServices_list.Pager.PrevButton.Enabled Then
                                __w.Write(vbCrLf & vbTab & "<td><a href=""")
                                __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                                __w.Write("start=")
                                __w.Write(Cus_View_CompanyApplicationServices_list.Pager.PrevButton.Start)
                                __w.Write("""><img src=""aspximages/prev.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerPrevious"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbCrLf & vbTab)
                            Else
                                __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/prevdisab.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerPrevious"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                            End If
                            __w.Write(vbCrLf & "<!--current page number-->" & vbCrLf & vbTab & "<td><input type=""text"" name=""")
                            __w.Write("pageno")
                            __w.Write(""" id=""")
                            __w.Write("pageno")
                            __w.Write(""" value=""")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.CurrentPage)
                            __w.Write(""" size=""4"" /></td>" & vbCrLf & "<!--next page button-->" & vbCrLf & vbTab)
                            If Cus_View_CompanyApplicationServices_list.Pager.NextButton.Enabled Then
                                __w.Write(vbCrLf & vbTab & "<td><a href=""")
                                __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                                __w.Write("start=")
                                __w.Write(Cus_View_CompanyApplicationServices_list.Pager.NextButton.Start)
                                __w.Write("""><img src=""aspximages/next.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerNext"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbCrLf & vbTab)
                            Else
                                __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/nextdisab.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerNext"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                            End If
                            __w.Write(vbCrLf & "<!--last page button-->" & vbCrLf & vbTab)
                            If Cus_View_CompanyApplicationServices_list.Pager.LastButton.Enabled Then
                                __w.Write(vbCrLf & vbTab & "<td><a href=""")
                                __w.Write(Cus_View_CompanyApplicationServices_list.PageUrl)
                                __w.Write("start=")
                                __w.Write(Cus_View_CompanyApplicationServices_list.Pager.LastButton.Start)
                                __w.Write("""><img src=""aspximages/last.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerLast"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></a></td>" & vbTab & vbCrLf & vbTab)
                            Else
                                __w.Write(vbCrLf & vbTab & "<td><img src=""aspximages/lastdisab.gif"" alt=""")
                                __w.Write(Language.Phrase("PagerLast"))
                                __w.Write(""" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & vbTab)
                            End If
                            __w.Write(vbCrLf & vbTab & "<td><span class=""aspnetmaker"">&nbsp;")
                            __w.Write(Language.Phrase("Of"))
                            __w.Write("&nbsp;")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.PageCount)
                            __w.Write("</span></td>" & vbCrLf & vbTab & "</tr></table>" & vbCrLf & vbTab & "</td>" & vbTab & vbCrLf & vbTab & "<td>&nbsp;&nbsp;&nbsp;&nbsp;</td>" & vbCrLf & vbTab & "<td>" & vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                            __w.Write(Language.Phrase("Record"))
                            __w.Write("&nbsp;")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.FromIndex)
                            __w.Write("&nbsp;")
                            __w.Write(Language.Phrase("To"))
                            __w.Write("&nbsp;")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.ToIndex)
                            __w.Write("&nbsp;")
                            __w.Write(Language.Phrase("Of"))
                            __w.Write("&nbsp;")
                            __w.Write(Cus_View_CompanyApplicationServices_list.Pager.RecordCount)
                            __w.Write("</span>" & vbCrLf)
                        Else
                            ' The message branch mirrors the upper panel; it is reached only if
                            ' the pager reports no records although TotalRecs is above zero.
                            If Security.CanList Then
                                If Cus_View_CompanyApplicationServices_list.SearchWhere = "0=101" Then
                                    __w.Write(vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                                    __w.Write(Language.Phrase("EnterSearchCriteria"))
                                    __w.Write("</span>" & vbCrLf & vbTab)
                                Else
                                    __w.Write(vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                                    __w.Write(Language.Phrase("NoRecord"))
                                    __w.Write("</span>" & vbCrLf & vbTab)
                                End If
                            Else
                                __w.Write(vbCrLf & vbTab & "<span class=""aspnetmaker"">")
                                __w.Write(Language.Phrase("NoPermission"))
                                __w.Write("</span>" & vbCrLf & vbTab)
                            End If
                        End If
                        __w.Write(vbCrLf & vbTab & vbTab & "</td>" & vbCrLf)
                        ' This repeats the TotalRecs check made on entering the lower panel, so
                        ' the selector appears whenever the pager form is written here.
                        If Cus_View_CompanyApplicationServices_list.TotalRecs > 0 Then
                            __w.Write(vbCrLf & vbTab & vbTab & "<td>&nbsp;&nbsp;&nbsp;&nbsp;</td>" & vbCrLf & vbTab & vbTab & "<td><table border=""0"" cellspacing=""0"" cellpadding=""0""><tr><td>")
                            __w.Write(Language.Phrase("RecordsPerPage"))
                            __w.Write("&nbsp;</td><td>" & vbCrLf & "<input type=""hidden"" id=""t"" name=""t"" value=""Cus_View_CompanyApplicationServices"" />" & vbCrLf & "<select name=""")
                            __w.Write("RecPerPage")
                            __w.Write(""" id=""")
                            __w.Write("RecPerPage")
                            __w.Write(""" onchange=""this.form.submit();"" class=""aspnetmaker"">" & vbCrLf & "<option value=""20""")
                            ' The selected option follows DisplayRecs exactly as in the upper
                            ' panel, so both selectors show the same choice.
                            If Cus_View_CompanyApplicationServices_list.DisplayRecs = 20 Then __w.Write(" selected=""selected""")
                            __w.Write(">20</option>" & vbCrLf & "<option value=""50""")
                            If Cus_View_CompanyApplicationServices_list.DisplayRecs = 50 Then __w.Write(" selected=""selected""")
                            __w.Write(">50</option>" & vbCrLf & "<option value=""100""")
                            If Cus_View_CompanyApplicationServices_list.DisplayRecs = 100 Then __w.Write(" selected=""selected""")
                            __w.Write(">100</option>" & vbCrLf & "</select></td></tr></table>" & vbCrLf & vbTab & vbTab & "</td>" & vbCrLf)
                        End If
                        __w.Write(vbCrLf & vbTab & "</tr>" & vbCrLf & "</table>" & vbCrLf & "</form>" & vbCrLf)
                    End If
                    __w.Write(vbCrLf & "<div class=""aspnetmaker"">" & vbCrLf & "</div>" & vbCrLf & "</div>" & vbCrLf)
                End If
            End If
            ' This closes the outer grid table opened before the upper panel.
            __w.Write(vbCrLf & "</td></tr></table>" & vbCrLf)
            ' The page footer comes after the grid table and before the startup script.
            Cus_View_CompanyApplicationServices_list.ShowPageFooter()
            ' The startup script block is written only in the normal HTML view and holds only
            ' comment lines, so it runs nothing as written.
            If ew_Empty(Cus_View_CompanyApplicationServices.Export) Then __w.Write(vbCrLf & "<script language=""JavaScript"" type=""text/javascript"">" & vbCrLf & "<!--" & vbCrLf & "// Write your table-specific startup script here" & vbCrLf & "// document.write(""page loaded"");" & vbCrLf & "//-->" & vbCrLf & "</script>" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Sets page-level options, attaches the "Content" template and adds one literal line break
        ''' as the page's direct child.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As Cus_View_CompanyApplicationServiceslist)
            ' Code page 65001 is UTF-8, matching the UTF-8 resource slices written during
            ' rendering.
            __ctrl.CodePage = 65001
            ' The master page is set here, during FrameworkInitialize, so it is in place before
            ' the page's own init events run.
            __ctrl.MasterPageFile = "masterpage.master"
            ' Culture setup runs before the content template is attached and before any phrase is
            ' written during rendering.
            Me.InitializeCulture()
            ' The template's builder is __BuildControlContent, which makes __RenderContent the
            ' only writer of this placeholder's markup.
            Me.AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent)))
            Dim parser As IParserAccessor = __ctrl
            ' The page adds a single line-break literal of its own; all other output comes through
            ' the master page and the content template.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here: the base setup runs first, then the string resource pointer is set,
        ''' then the control tree is built, and the file dependencies are added last.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer must be set before any WriteUTF8ResourceString call. With offset 0, the
            ' offsets used in __RenderContent, such as 24945, count from the start of the shared
            ' resource.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' The control tree is built on this instance, which gets the code page, master page,
            ' culture and content template.
            __BuildControlTree(Me)
            ' The shared dependency list built by the first constructor is attached to every
            ' instance, not only the first.
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        ''' <summary>
        ''' Returns a fixed value, so every instance of this page type reports the same hash.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -785002948
        End Function

        ''' <summary>
        ''' Passes the request straight to the base page, whose processing reaches
        ''' FrameworkInitialize above and later the render delegate that writes the list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
