Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>The jobs as a browser does them, on the started site (test.sh starts it) and the seed data.</summary>
Public Class PageTests

    ''' <summary>
    ''' Formatted dd/MM/yyyy with the invariant culture, the text the page's date boxes hold;
    ''' Day(-1) is yesterday.
    ''' </summary>
    Private Shared Function Day(ByVal offset As Integer) As String
        Return Date.Today.AddDays(offset).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ' Signs in and shows the lines of an indent, as a click on its row does.
    Private Shared Function Opened(ByVal incslno As String) As Site
        Dim site As New Site()
        ' A postback with __EVENTTARGET btndisp, carrying the indent's serial number and mark "N"
        ' (pending), stands in for the click on its row.
        site.Post("__EVENTTARGET", "btndisp", "hdnindno", incslno, "hdnmark", "N")
        Return site
    End Function

    <Fact>
    Public Sub Without_a_session_the_page_sends_the_browser_to_sign_in()
        ' Site(False) skips sign-in and does not follow redirects, so the 302 Found and its
        ' Location header can be read.
        Dim response As Net.Http.HttpResponseMessage = New Site(False).Client.GetAsync(Site.PageUrl).Result
        Assert.Equal(Net.HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/SignIn.aspx", response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub Page_opens_on_yesterday_to_today_with_types_settings_and_the_stores_indents()
        Dim site As New Site()
        ' The date boxes open on yesterday to today, and the hidden fields hold the hospital's
        ' value and rate decimals, 2 and 3.
        Assert.Equal({Day(-1), Day(0), "2", "3"}, {site.Values("txtFrom")(0), site.Values("txtTo")(0), site.Values("hidTotalDecimal")(0), site.Values("hidrateDecimal")(0)})
        ' The option texts come out as "--Select--" first, then the medicine types by name.
        Assert.Equal({"--Select--", "Injections", "Syrups", "Tablets"}, Regex.Matches(site.Html, "<option[^>]*>([^<]*)<").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
        ' The same order as AuthorizeloadNew: indents 101 and 103, marked Y, come before 102 and
        ' 104.
        Assert.Equal({"IND/101", "IND/103", "IND/102", "IND/104"}, site.Values("innohidden"))
        Assert.Equal({"Medical Superintendent", "Chief Pharmacist", "", ""}, site.Values("authoritytxt"))
        Assert.Contains("title=""Weekly ward stock"" data-indno=""101""", site.Html)
        ' Only the pending indents have a tick box; each state has its colour.
        Assert.Equal({site.RowOf("IND/102") & "closechk", site.RowOf("IND/104") & "closechk"},
                     Regex.Matches(site.Html, "name=""([^""]+closechk)""").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
        For Each colour As String In {"rgba(174, 218, 228, 0.65)", "rgba(208, 151, 159, 0.65)", "rgba(255, 255, 0, 0.27)"}
            Assert.Contains(colour, site.Html)
        Next
    End Sub

    <Fact>
    Public Sub Search_shows_the_indents_of_the_dates_and_medicine_type()
        Dim site As New Site()
        ' Only txtFrom and the type change and txtTo stays today, so the six-day range with type
        ' MT2 finds 105 and 102.
        site.Post("txtFrom", Day(-6), "ddlmedtype", "MT2", "Button1", "")
        Assert.Equal({"IND/105", "IND/102"}, site.Values("innohidden"))
    End Sub

    <Fact>
    Public Sub Clicking_an_indent_shows_its_lines()
        Dim site As Site = Opened("104")
        Assert.Equal({"IT001", "IT002", "IT005"}, site.Values("TxtItembindhidden"))
        Assert.Equal({"40", "20", "30"}, site.Values("TxtQtybind"))
    End Sub

    <Fact>
    Public Sub Page_methods_answer_free_quantity_and_rate_and_the_lookups()
        Dim site As New Site()
        ' 100 of IT001 from SU1 earns 10 free; ratedecml 3 formats the rate to "1.500". The page
        ' method's answer is wrapped in "d".
        Assert.Equal("{""d"":{""FQty"":""10"",""rate"":""1.500""}}",
                     site.CallMethod("LoadAjax", "{""hocode"":""HO1"",""ItCode"":""IT001"",""Supplier"":""SU1"",""Quantity"":""100"",""ratedecml"":3}"))
        ' "paracetamol" matches IT001 and IT007 but not IT002.
        Dim items As String = site.CallMethod("LoadItems", "{""prefix"":""paracetamol"",""incslno"":""104""}")
        Assert.Contains("""IT_CODE"":""IT001""", items)
        Assert.Contains("""IT_CODE"":""IT007""", items)
        Assert.DoesNotContain("IT002", items)
        Assert.Equal("{""d"":[{""SU_CODE"":""SU2"",""SUC_DESC"":""Bharat Medical Agencies""}]}", site.CallMethod("LoadSuppliers", "{""prefix"":""bha""}"))
        Assert.Equal("{""d"":[{""DA_CODE"":""DA2"",""DAC_DESC"":""Chief Pharmacist""}]}", site.CallMethod("LoadAuthorities", "{""prefix"":""chief""}"))
    End Sub

    <Fact>
    Public Sub Edit_fills_the_footer_and_OK_writes_the_line_back()
        Dim site As Site = Opened("104")
        ' Edit on the first line copies its item and quantity into the footer for changing.
        site.ClickImage("ctl01_ImageButton1")
        Assert.Equal({"Paracetamol 500mg Tab", "40"}, {site.Values("_TxtItem")(0), site.Values("_TxtQty")(0)})
        ' OK while editing writes quantity 25 and free 2 back to that first line and leaves the
        ' other lines unchanged.
        site.ClickImage("imgAdd", "_TxtQty", "25", "_TxtFQty", "2")
        Assert.Equal({"25", "20", "30"}, site.Values("TxtQtybind"))
        Assert.Equal("2", site.Values("TxtFQtybind")(0))
    End Sub

    <Fact>
    Public Sub OK_adds_a_line_to_the_shown_indent_unless_item_quantity_or_duplicate_is_wrong()
        Dim site As Site = Opened("104")
        ' The checks run in order: no item, then a zero quantity, then an item already on the
        ' indent (IT001).
        Assert.Contains("ShowError('Warning','Item Name cannot be blank')", site.ClickImage("imgAdd", "_TxtQty", "5"))
        Assert.Contains("ShowError('Warning','Quantity cannot be blank')", site.ClickImage("imgAdd", "_TxtItem", "Pantoprazole 40mg Tab", "_TxtItemhidden", "IT006", "_TxtQty", "0"))
        Assert.Contains("ShowError('Warning','Item duplicate ')", site.ClickImage("imgAdd", "_TxtItem", "Paracetamol 500mg Tab", "_TxtItemhidden", "IT001", "_TxtQty", "5"))
        ' Rate and Value may be left blank (no offer gives a rate for the quantity).
        Assert.DoesNotContain("Failed to Add/Edit items", site.ClickImage("imgAdd", "_TxtItem", "Pantoprazole 40mg Tab", "_TxtItemhidden", "IT006", "_txtSupplierhidden", "SU2", "_TxtQty", "20", "_txtIndno", "104"))
        ' The new line goes to the end and carries the indent number posted with it.
        Assert.Equal({"IT001", "IT002", "IT005", "IT006"}, site.Values("TxtItembindhidden"))
        Assert.Equal("104", site.Values("txtindnobind").Last())
        ' An Edit that a Delete ends leaves the duplicate rule in force.
        site.ClickImage("ctl01_ImageButton1")
        site.ClickImage("ctl02_imgDelete")
        Assert.Contains("ShowError('Warning','Item duplicate ')", site.ClickImage("imgAdd", "_TxtItem", "Paracetamol 500mg Tab", "_TxtItemhidden", "IT001", "_TxtQty", "5"))
    End Sub

    <Fact>
    Public Sub Delete_hides_a_line_but_not_an_indents_last()
        ' Indent 102 starts with two lines: the first Delete hides one, and the second is refused
        ' so that at least one line remains.
        Dim site As Site = Opened("102")
        site.ClickImage("imgDelete")
        Assert.Single(site.Values("TxtItembindhidden"))
        Assert.Contains("ShowError('Warning','Indent cannot delete completely')", site.ClickImage("imgDelete"))
        Assert.Single(site.Values("TxtItembindhidden"))
    End Sub

    <Fact>
    Public Sub Clear_empties_the_footer()
        Dim site As Site = Opened("104")
        site.ClickImage("ctl01_ImageButton1")
        ' ImageButton4 is Clear; it is pressed while the first line is in edit mode.
        site.ClickImage("ImageButton4")
        Assert.Equal({"", "", ""}, {site.Values("_TxtItem")(0), site.Values("_TxtItemhidden")(0), site.Values("_TxtQty")(0)})
        ' Clear leaves edit mode: the item box opens again and OK adds a new line rather than writing over the edited one.
        Assert.DoesNotMatch("id=""[^""]*_TxtItem""[^>]*disabled=", site.Html)
        site.ClickImage("imgAdd", "_TxtItem", "Pantoprazole 40mg Tab", "_TxtItemhidden", "IT006", "_txtSupplierhidden", "SU2", "_TxtQty", "20", "_TxtRate", "4.25", "_txtIndno", "104")
        Assert.Equal({"IT001", "IT002", "IT005", "IT006"}, site.Values("TxtItembindhidden"))
    End Sub

    <Fact>
    Public Sub Save_authorises_the_ticked_indent_with_its_lines_as_edited()
        Dim site As Site = Opened("104")
        ' The save changes the database, so the seed is reloaded in Finally, even when an
        ' assertion fails, and later tests find the original data.
        Try
            ' Save with no indent ticked only warns.
            Assert.Contains("ShowError('Warning','Select any row ...')", site.Post("Button2", ""))
            Dim row As String = site.RowOf("IND/104")
            ' A ticked indent without an authority code is refused before anything is written.
            Assert.Contains("ShowError('Warning','Authority cannot be blank ')", site.Post(row & "closechk", "on", "Button2", ""))
            ' Before saving: IT001's quantity becomes 25, IT002 is deleted and IT006 is added, all
            ' only on the page.
            site.ClickImage("ctl01_ImageButton1")
            site.ClickImage("imgAdd", "_TxtQty", "25")
            site.ClickImage("ctl02_imgDelete")
            site.ClickImage("imgAdd", "_TxtItem", "Pantoprazole 40mg Tab", "_TxtItemhidden", "IT006", "_txtSupplierhidden", "SU2", "_TxtQty", "20", "_TxtRate", "4.25", "_txtValue", "85.00", "_txtIndno", "104")
            Assert.Contains("ShowError('Success','Selected Indent(s) Authorised...')", site.Post(row & "closechk", "on", row & "authoritytxt", "Chief Pharmacist", row & "authorityhidden", "DA2", "Button2", ""))
            ' The indent is marked Y and records authority DA2.
            Assert.Equal("Y|DA2", Scalar("SELECT INC_MARK || '|' || DA_CODE FROM indent WHERE INC_SLNO = '104'"))
            ' Ordered by ITN_SLNO: IT002 is gone, the edited quantity 25 was stored and IT006
            ' follows as the new line.
            Assert.Equal("IT001 25,IT005 30,IT006 20", Scalar("SELECT string_agg(IT_CODE || ' ' || INN_QTY, ',' ORDER BY ITN_SLNO) FROM indent_line WHERE INC_SLNO = '104'"))
            ' Input ids use "_" where form names use "$"; after the save the row still shows the
            ' chosen authority.
            Assert.Equal({"Chief Pharmacist"}, site.Values(row.Replace("$", "_") & "authoritytxt"))
        Finally
            ReloadSeed()
        End Try
    End Sub

End Class
