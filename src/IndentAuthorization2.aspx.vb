Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

''' <summary>
''' Page for authorising a store counter's indents within a date range. rptIndentAuthorize lists the
''' indents and is filled by rptbind. RptAddItems shows the item lines of one indent, is filled by
''' rptbinditems, and its footer is used to add or edit lines. Button2 gathers the ticked indents
''' and their matching item lines and saves them all in one business-layer call. Session supplies
''' the store counter, user code and hospital code the page reads.
''' </summary>
Public Class PharmacyStore_IndentAuthorization2
    Inherits System.Web.UI.Page

    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents lbldate As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtFrom As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Label1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtTo As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' Consumption days typed by the user. rptbind passes it to the indent load, and each master
    ''' row's ItemDataBound divides by it to suggest a 30-day quantity; blank or 0 counts as 1.
    ''' </summary>
    Protected WithEvents consmtntxt As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents ddlmedtype As Global.System.Web.UI.WebControls.DropDownList
    ''' <summary>
    ''' Total and rate decimal counts set from inventory settings, defaulting to 2. Server code here
    ''' only writes these fields, so they reach the page as rendered values.
    ''' </summary>
    Protected WithEvents hidTotalDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidrateDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Indent number and mark of the indent whose lines RptAddItems shows. Nothing in this class
    ''' assigns them, so their values come from the posted form; rptbinditems and disabletext read
    ''' them.
    ''' </summary>
    Protected WithEvents hdnindno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnmark As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' "E" while a detail line is being edited through the footer, "0" otherwise. AddRow uses it to
    ''' skip the duplicate check and to overwrite the edited row instead of appending.
    ''' </summary>
    Protected WithEvents hdnMode As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents rptIndentAuthorize As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents Button1 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Button2 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btndisp As Global.System.Web.UI.HtmlControls.HtmlInputButton
    ''' <summary>
    ''' Detail grid. Its footer row holds the inputs for adding or editing a line, and its items
    ''' carry each line's values in text and hidden inputs that RptAddItems_ItemCommand and Button2
    ''' read back.
    ''' </summary>
    Protected WithEvents RptAddItems As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Used only for Page_Load's session check; the other methods create their own GenFunction
    ''' instances, some under this same name.
    ''' </summary>
    Dim objGenFun As New GenFunction

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs on every request, postbacks included, outside the Try, so a failure here is not
        ' caught by the logging below.
        objGenFun.CheckSession()


        Try

            ' Defaults and initial binding happen on the first request only; on postbacks the
            ' button and command handlers do their own rebinding.
            If Not IsPostBack Then
                If txtFrom.Value.Trim = "" Then
                    ' Default window is yesterday to today, written as dd/MM/yyyy with the
                    ' invariant culture, the same pattern rptbind parses. A request on the 15th
                    ' shows From as the 14th and To as the 15th.
                    txtFrom.Value = DateTime.Now.AddDays(-1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                    txtTo.Value = Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)

                End If
                ' The dropdown is filled before rptbind because rptbind reads its selected index.
                LoadMedicineType()
                GetDecimalInformationToHiddenFields()
                rptbind()
                rptbinditems()
            End If

        Catch ex As Exception
            Dim objGen As New GenFunction
            ' Failures are only logged with the method name and request URL; the page still
            ' renders whatever was bound before the error.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False on any failure, including an empty settings table, because reading the first
    ''' row then throws. Page_Load ignores the result, so on failure both hidden fields keep their
    ''' markup values.
    ''' </summary>
    Private Function GetDecimalInformationToHiddenFields() As Boolean
        Try
            Dim BLLObj As New PharmacyStoreBLL()
            Dim dt As DataTable = BLLObj.GetInventorySettingsForHospital()
            ' A blank setting falls back to 2 decimals; a non-blank value is copied as is, with no
            ' numeric check.
            If dt.Rows(0).Item("HON_DECIMAL").ToString().Trim().Length > 0 Then
                hidTotalDecimal.Value = dt.Rows(0).Item("HON_DECIMAL")
            Else
                hidTotalDecimal.Value = 2
            End If
            If dt.Rows(0).Item("HON_INVENTORYDECIMAL").ToString().Trim().Length > 0 Then
                hidrateDecimal.Value = dt.Rows(0).Item("HON_INVENTORYDECIMAL")
            Else
                hidrateDecimal.Value = 2
            End If
            Return True
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    Protected Sub rptIndentAuthorize_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptIndentAuthorize.ItemDataBound

        Try
            ' Header and footer items lack these controls, so only data items are styled and
            ' computed.
            If (e.Item.ItemType = System.Web.UI.WebControls.ListItemType.Item Or e.Item.ItemType = System.Web.UI.WebControls.ListItemType.AlternatingItem) Then

                Dim constxt As New HtmlInputText

                Dim conshidden As New HtmlInputHidden

                conshidden = e.Item.FindControl("conshidden")
                constxt = e.Item.FindControl("constxt")

                ' Row colour follows the row's own mark: "Y" gets one tint and anything else
                ' another. A non-empty hdnpono then overrides both, because adding the same style
                ' key again replaces the earlier value.
                If DirectCast(e.Item.FindControl("hdnmark"), HtmlInputHidden).Value = "Y" Then
                    DirectCast(e.Item.FindControl("trmast"), HtmlTableRow).Style.Add("background-color", "rgba(174, 218, 228, 0.65)")
                Else
                    DirectCast(e.Item.FindControl("trmast"), HtmlTableRow).Style.Add("background-color", "rgba(255, 255, 0, 0.27)")
                End If
                If DirectCast(e.Item.FindControl("hdnpono"), HtmlInputHidden).Value <> "" Then
                    DirectCast(e.Item.FindControl("trmast"), HtmlTableRow).Style.Add("background-color", "rgba(208, 151, 159, 0.65)")
                End If
                Dim consdt As New DataTable

                Dim BLLObj As New IndentAuthorizeBLL()

                ' The consumption table is fetched again for every bound row, with the same store
                ' counter and days, and then searched for this row's item.
                consdt = BLLObj.consumptiondays(Session("StoreCounter"), consmtntxt.Value)

                ' Rows match on IT_CODE against the row's conshidden value. If several rows match,
                ' the box keeps the last one's figure.
                For k As Int32 = 0 To consdt.Rows.Count - 1
                    If consdt.Rows(k).Item("IT_CODE") = conshidden.Value Then
                        Dim cons As String
                        ' Val returns 0 for blank or non-numeric text, so such input falls back to
                        ' 1 day and never divides by zero.
                        If Val(consmtntxt.Value) = 0 Then
                            cons = 1
                        Else
                            cons = consmtntxt.Value
                        End If
                        ' Suggested quantity scales the consumed quantity from the given days to
                        ' 30 days and rounds up. SIN_QTY 45 over 7 days gives 45 / 7 * 30 =
                        ' 192.86, shown as 193; with days blank, 10 becomes 300. A fractional days
                        ' value makes Convert.ToInt32 throw, and the catch logs it for that row.
                        constxt.Value = Math.Ceiling(Convert.ToInt32(consdt.Rows(k).Item("SIN_QTY")) / Convert.ToInt32(cons) * 30)
                    End If
                Next
            End If
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


    ''' <summary>
    ''' Reloads the master grid for the date range, consumption days, optional medicine type and
    ''' session store counter. It then queues browser script that opens the first indent and sets up
    ''' paging.
    ''' </summary>
    Sub rptbind()

        Dim objGen As New GenFunction
        Dim fdate As Date
        Dim tdate As Date
        Dim Storecounter As String
        Dim Itemcode As String = String.Empty
        ' Both dates are read with the dd/MM/yyyy pattern Page_Load writes them in.
        objGen.ConvertToDate(txtFrom.Value, fdate, "dd/MM/yyyy")
        objGen.ConvertToDate(txtTo.Value, tdate, "dd/MM/yyyy")

        Storecounter = Session("StoreCounter")
        Dim objIndAuthBLL As New IndentAuthorizeBLL()
        Dim dt As New DataTable
        ' Index 0 is the "--Select--" placeholder LoadMedicineType inserts, so choosing it leaves
        ' Itemcode empty.
        If ddlmedtype.SelectedIndex > 0 Then
            Itemcode = ddlmedtype.SelectedValue.Trim()
        End If

        dt = objIndAuthBLL.AuthorizeloadNew(Storecounter, fdate, tdate, consmtntxt.Value, Itemcode)

        rptIndentAuthorize.DataSource = dt
        rptIndentAuthorize.DataBind()
        Dim hdnmarks As String = String.Empty
        ' When rows exist, a click on the first row is simulated in the browser. It clicks the
        ' indent-number cell if that row is marked "Y", otherwise its check box; the ids are the
        ' repeater's generated client ids for item 0.
        If rptIndentAuthorize.Items.Count > 0 Then

            If DirectCast(rptIndentAuthorize.Items(0).FindControl("hdnmark"), HtmlInputHidden).Value = "Y" Then
                objGen.RunScript(Me, "$('#rptIndentAuthorize_tdindnumb_0').click();", True)
            Else
                objGen.RunScript(Me, "$('#rptIndentAuthorize_closechk_0').click();", True)
            End If

        End If

        ' Script blocks are keyed by type and key. Only the first "getscript" registration in a
        ' request is emitted, and later ones with that key are ignored.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
        If rptIndentAuthorize.Items.Count > 0 Then
            ' Focus goes to the first row's authority box so the user can type the authority
            ' directly.
            DirectCast(rptIndentAuthorize.Items(0).FindControl("authoritytxt"), HtmlInputText).Focus()
        End If


    End Sub

    ''' <summary>
    ''' Re-runs the master search with the current filters; the detail grid is left as it is.
    ''' </summary>
    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        rptbind()
    End Sub
    ''' <summary>
    ''' Builds one IndentAuthorizeDto per ticked master row, with item lines taken from the detail
    ''' grid, and saves them all in one call. Any failed check ends the handler before anything is
    ''' saved.
    ''' </summary>
    Protected Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Try
            Dim i As Integer = 0
            Dim objGenFun As New GenFunction
            Dim objIndAuthBLL As New IndentAuthorizeBLL()
            Dim Flag As Boolean
            Dim detailDTOList As New List(Of IndentAuthorizeDto)

            With rptIndentAuthorize

                For i = 0 To rptIndentAuthorize.Items.Count - 1
                    Dim detailDTO As New IndentAuthorizeDto()

                    If DirectCast(rptIndentAuthorize.Items(i).FindControl("closechk"), HtmlInputCheckBox).Checked Then
                        ' Both the authority code in the hidden field and the visible text must be
                        ' filled. One blank ticked row stops the whole save, not just that row.
                        If ((DirectCast(rptIndentAuthorize.Items(i).FindControl("authorityhidden"), HtmlInputHidden).Value.Trim.Length <= 0) Or (DirectCast(.Items(i).FindControl("authoritytxt"), HtmlInputText).Value.Trim.Length <= 0)) Then
                            objGenFun.RunScript(Me, "ShowError('Warning','Authority cannot be blank ');", True)

                            ' The save button is re-enabled in the browser so the user can retry
                            ' after filling the authority.
                            objGenFun.RunScript(Me, "$('#saveBTN').removeAttr('disabled');setPageNation();", True)
                            DirectCast(rptIndentAuthorize.Items(i).FindControl("authoritytxt"), HtmlInputText).Focus()
                            Exit Sub
                        End If

                        detailDTO.apddocdate = DirectCast(rptIndentAuthorize.Items(i).FindControl("apddocdatehidden"), HtmlInputHidden).Value
                        detailDTO.dacode = CType(rptIndentAuthorize.Items(i).FindControl("authorityhidden"), HtmlInputHidden).Value
                        detailDTO.inno = CType(rptIndentAuthorize.Items(i).FindControl("innohidden"), HtmlInputHidden).Value
                        detailDTO.crtuscode = CType(rptIndentAuthorize.Items(i).FindControl("uscode"), HtmlInputHidden).Value

                        ' Session supplies the acting user, hospital and store, while the row's
                        ' own uscode is kept separately as crtuscode.
                        detailDTO.uscode = Session("UserCode")
                        detailDTO.mhcode = Session("HoCode")
                        detailDTO.apcmachine = objGenFun.GetClientIPAddress()
                        ' Environment.UserName is the account the server process runs under, not
                        ' the person using the browser.
                        detailDTO.apcosuser = System.Environment.UserName
                        detailDTO.stcode = Session("StoreCounter")
                        detailDTO.incslno = CType(rptIndentAuthorize.Items(i).FindControl("incslno"), HtmlInputHidden).Value

                        ' This tests the total number of detail items, not the number matching
                        ' this indent. A ticked indent with no matching line is still added, with
                        ' no lines collected here.
                        If RptAddItems.Items.Count > 0 Then
                            Dim BLLCountL As Int32

                            For BLLCountL = 0 To RptAddItems.Items.Count - 1
                                ' A detail line belongs to this indent when its txtindnobind
                                ' equals the master row's incslno; lines of other indents are
                                ' skipped.
                                If CType(rptIndentAuthorize.Items(i).FindControl("incslno"), HtmlInputHidden).Value = CType(RptAddItems.Items(BLLCountL).FindControl("txtindnobind"), HtmlInputText).Value Then
                                    Dim detailDTOL1 As New IndentAuthorizeDetailDTO
                                    detailDTOL1.INN_QTY = CType(RptAddItems.Items(BLLCountL).FindControl("TxtQtybind"), HtmlInputText).Value
                                    detailDTOL1.INN_FREE = CType(RptAddItems.Items(BLLCountL).FindControl("TxtFQtybind"), HtmlInputText).Value
                                    detailDTOL1.INN_SALEQTY = CType(RptAddItems.Items(BLLCountL).FindControl("txtSalesbind"), HtmlInputText).Value
                                    detailDTOL1.INN_RATE = CType(RptAddItems.Items(BLLCountL).FindControl("txtRatebind"), HtmlInputText).Value
                                    detailDTOL1.itcode = CType(RptAddItems.Items(BLLCountL).FindControl("TxtItembindhidden"), HtmlInputHidden).Value
                                    detailDTOL1.itnslno = CType(RptAddItems.Items(BLLCountL).FindControl("hidItnSlno"), HtmlInputHidden).Value
                                    detailDTOL1.sucode = CType(RptAddItems.Items(BLLCountL).FindControl("txtSupplierbindhidden"), HtmlInputHidden).Value
                                    ' Lines hidden as removed are still in the repeater's items,
                                    ' so they are sent too; Removed is set only when the flag is
                                    ' exactly "1".
                                    If CType(RptAddItems.Items(BLLCountL).FindControl("hidRemoved"), HtmlInputHidden).Value = "1" Then
                                        detailDTOL1.Removed = True
                                    End If
                                    ' CBool accepts "True"/"False" or numeric text such as "0" and
                                    ' "1". Any other text throws, the catch logs it, and nothing
                                    ' is saved.
                                    detailDTOL1.Saved = CBool(CType(RptAddItems.Items(BLLCountL).FindControl("HidSaved"), HtmlInputHidden).Value)
                                    detailDTO.LisDetial.Add(detailDTOL1)
                                End If
                            Next
                            detailDTOList.Add(detailDTO)
                        Else
                            ' An empty detail grid stops the save for every ticked row.
                            objGenFun.RunScript(Me, "ShowError('Warning','Item cannot be blank ');setPageNation();", True)
                            Return
                        End If
                    End If
                Next
            End With

            ' Reached when no row was ticked, or every ticked row was skipped.
            If detailDTOList.Count <= 0 Then
                objGenFun.RunScript(Me, "ShowError('Warning','Select any row ...');setPageNation();$('#rptIndentAuthorize_closechk_0').focus();", False)
                objGenFun.RunScript(Me, "$('#saveBTN').removeAttr('disabled');", True)
                Return
            End If

            ' All collected indents go in one call, and its Boolean result decides which message
            ' is shown.
            Flag = objIndAuthBLL.saveindentauthorizeNew(detailDTOList)

            If Flag = True Then

                objGenFun.RunScript(Me, "ShowError('Success','Selected Indent(s) Authorised...');", False)
                ' After a success the list is reloaded with the same filters, and rptbind queues
                ' its own first-row click and focus.
                rptbind()
                objGenFun.RunScript(Me, "$('#saveBTN').removeAttr('disabled');setPageNation();", True)
            Else
                objGenFun.RunScript(Me, "ShowError('Error','Selected Indent(s) Cannot be Authorised...');setPageNation();", False)
                objGenFun.RunScript(Me, "$('#saveBTN').removeAttr('disabled');", True)
            End If
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the lines of the indent named by hdnindno and hdnmark into the detail grid and returns
    ''' the footer to add mode.
    ''' </summary>
    Sub rptbinditems()
        Dim Dt As New DataTable
        Dim BLLObj As New IndentAuthorizeBLL

        Try

            Dt = BLLObj.GetIndentPreparationDetailsForAuth(hdnindno.Value, hdnmark.Value, "")
            RptAddItems.DataSource = Dt
            RptAddItems.DataBind()
            ' Any pending edit is dropped, since the rebound footer starts empty.
            hdnMode.Value = "0"
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            ' disabletext has to run after DataBind, which creates the footer it looks up.
            disabletext()


        Catch ex As Exception
            Dim objGen As New GenFunction
            ' The paging call is still registered on failure, so the browser runs it even when
            ' loading fails.
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Postback trigger that shows the lines of the indent currently named in the hidden fields.
    ''' </summary>
    Protected Sub btndisp_ServerClick(sender As Object, e As EventArgs) Handles btndisp.ServerClick
        rptbinditems()
        disabletext()
    End Sub

    ''' <summary>
    ''' Handles the detail grid's commands. AddRow and DeleteRow copy every current item into a
    ''' fresh DataTable and bind that, so unsaved adds, edits and removals carry across postbacks
    ''' until Button2 sends them. EditRow and ClearTxt only change footer values and do not rebind.
    ''' </summary>
    Protected Sub RptAddItems_ItemCommand(source As Object, e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptAddItems.ItemCommand
        Try
            Dim Dt As New DataTable
            Dim i As Integer
            Dim SlCount As Integer = 0
            Dim objGenFun As New GenFunction
            Dim slnos As Integer = 0
            Dim add As Integer = 0
            Dim rs As DataRow

            Dim VSL1 As Int32
            Dim VSL2 As Int32

            '------ Sl No --------
            ' - Without Removed = Vsl
            ' - With Removed = Sl
            Dim Removecount As Int32 = 0

            'create a dataTable -------------------------------------

            With Dt

                ' Columns added by name alone are String columns, so every value below is stored
                ' as text.
                .Columns.Add("VSl")
                .Columns.Add("Sl")

                .Columns.Add("Item")
                .Columns.Add("Itemcode")
                .Columns.Add("store_stk")

                .Columns.Add("Loc_stock")
                .Columns.Add("supcode")

                .Columns.Add("Quantity")
                .Columns.Add("Date")
                .Columns.Add("Unit")
                .Columns.Add("Supplier")
                .Columns.Add("Saved")
                .Columns.Add("Removed")
                .Columns.Add("ITN_SLNO")
                .Columns.Add("CMC_DESC")
                .Columns.Add("MFC_DESC")
                .Columns.Add("DOC_NAME")
                .Columns.Add("Value")
                .Columns.Add("saleqty")
                .Columns.Add("Free_qty")
                .Columns.Add("ITN_STRIP")
                .Columns.Add("Itn_Prate")
                .Columns.Add("DO_CODE")
                .Columns.Add("INC_SLNO")
                .Columns.Add("countnos")
                .Columns.Add("INC_MARK")
                .Columns.Add("IN_NO")

            End With

            Select Case e.CommandName

                Case "AddRow"

                    ' The footer is the repeater's last child control, and its first child is used
                    ' to look up the footer inputs.
                    Dim footer As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
                    If DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Value.Trim = "" Then
                        objGenFun.RunScript(Me, "ShowError('Warning','Item Name cannot be blank');", False)
                        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                        DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    ' Val gives 0 for blank or non-numeric text, so only text starting with a
                    ' positive number passes.
                    If Not Val(DirectCast(footer.FindControl("TxtQty"), HtmlInputText).Value) > 0 Then
                        objGenFun.RunScript(Me, "ShowError('Warning','Quantity cannot be blank');", False)
                        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                        DirectCast(footer.FindControl("TxtQty"), HtmlInputText).Focus()
                        Exit Sub
                    End If




                    ' get repeater values & add to datatable
                    Dt.Clear()

                    For i = 0 To RptAddItems.Items.Count - 1

                        rs = Dt.NewRow


                        ' Sl numbers every row, removed ones included, while VSl counts only rows
                        ' that are not removed. Removed flags 0, 1, 0 give Sl 1, 2, 3 and VSl 1,
                        ' 1, 2.
                        slnos = slnos + 1
                        rs("Sl") = slnos

                        If DirectCast(RptAddItems.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value <> "1" Then
                            SlCount += 1
                        End If

                        rs("VSl") = SlCount ' Vsl No Without Removed record
                        rs("Item") = DirectCast(RptAddItems.Items(i).FindControl("TxtItembind"), HtmlInputText).Value
                        rs("Itemcode") = DirectCast(RptAddItems.Items(i).FindControl("TxtItembindhidden"), HtmlInputHidden).Value
                        rs("supcode") = DirectCast(RptAddItems.Items(i).FindControl("txtSupplierbindhidden"), HtmlInputHidden).Value

                        rs("Quantity") = DirectCast(RptAddItems.Items(i).FindControl("TxtQtybind"), HtmlInputText).Value
                        rs("store_stk") = CType(RptAddItems.Items(i).FindControl("txtstrstockbind"), HtmlInputText).Value
                        rs("Loc_stock") = CType(RptAddItems.Items(i).FindControl("txtlocstockbind"), HtmlInputText).Value
                        rs("Unit") = CType(RptAddItems.Items(i).FindControl("txtUnitbind"), HtmlInputText).Value
                        rs("Supplier") = CType(RptAddItems.Items(i).FindControl("txtSupplierbind"), HtmlInputText).Value
                        rs("Saved") = CType(RptAddItems.Items(i).FindControl("HidSaved"), HtmlInputHidden).Value
                        rs("Removed") = CType(RptAddItems.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value
                        rs("ITN_SLNO") = CType(RptAddItems.Items(i).FindControl("hidItnSlno"), HtmlInputHidden).Value
                        rs("ITN_STRIP") = CType(RptAddItems.Items(i).FindControl("hiditnstrip"), HtmlInputHidden).Value
                        rs("countnos") = CType(RptAddItems.Items(i).FindControl("hdncountbind"), HtmlInputHidden).Value
                        rs("INC_MARK") = CType(RptAddItems.Items(i).FindControl("hdnincmarksbind"), HtmlInputHidden).Value


                        rs("CMC_DESC") = CType(RptAddItems.Items(i).FindControl("txtCombbind"), HtmlInputText).Value
                        rs("MFC_DESC") = CType(RptAddItems.Items(i).FindControl("txtManufbind"), HtmlInputText).Value
                        rs("DOC_NAME") = CType(RptAddItems.Items(i).FindControl("txtdocnamebind"), HtmlInputText).Value

                        rs("Value") = CType(RptAddItems.Items(i).FindControl("TxtValuebind"), HtmlInputText).Value
                        rs("Free_qty") = CType(RptAddItems.Items(i).FindControl("TxtFQtybind"), HtmlInputText).Value
                        rs("Itn_Prate") = CType(RptAddItems.Items(i).FindControl("TxtRatebind"), HtmlInputText).Value
                        rs("saleqty") = CType(RptAddItems.Items(i).FindControl("TxtSalesbind"), HtmlInputText).Value
                        rs("DO_CODE") = CType(RptAddItems.Items(i).FindControl("hiddocode"), HtmlInputHidden).Value
                        rs("INC_SLNO") = CType(RptAddItems.Items(i).FindControl("txtindnobind"), HtmlInputText).Value
                        rs("IN_NO") = CType(RptAddItems.Items(i).FindControl("hdnindnosbind"), HtmlInputText).Value


                        Dt.Rows.Add(rs)

                    Next

                    'add

                    Dim itemCode As String = DirectCast(footer.FindControl("TxtItemhidden"), HtmlInputHidden).Value.Trim
                    ' Duplicates are checked only outside edit mode, and removed lines are not
                    ' counted, so an item removed earlier can be added again.
                    If Not hdnMode.Value.Trim = "E" And Dt.Select("Itemcode='" & itemCode & "' and Removed <> 1").Count > 0 Then
                        objGenFun.RunScript(Me, "ShowError('Warning','Item duplicate ');", False)
                        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                        DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    rs = Dt.NewRow

                    rs("Sl") = slnos + 1
                    ' In edit mode, when footerslno names an existing Sl, that row is taken from
                    ' the table and overwritten in place instead of appending a new one; edit mode
                    ' ends here.
                    If Not Dt.Select("Sl='" & DirectCast(footer.FindControl("footerslno"), HtmlInputHidden).Value & "'").Count = 0 And hdnMode.Value = "E" Then
                        hdnMode.Value = "0"
                        add = 1

                        rs = Dt.Select("Sl='" & DirectCast(footer.FindControl("footerslno"), HtmlInputHidden).Value & "'").FirstOrDefault
                    Else
                        rs("Sl") = slnos + 1
                    End If
                    rs("Item") = DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Value
                    rs("Itemcode") = DirectCast(footer.FindControl("TxtItemhidden"), HtmlInputHidden).Value
                    rs("supcode") = DirectCast(footer.FindControl("txtSupplierhidden"), HtmlInputHidden).Value

                    rs("Quantity") = DirectCast(footer.FindControl("TxtQty"), HtmlInputText).Value
                    rs("store_stk") = DirectCast(footer.FindControl("Txtstrstock"), HtmlInputText).Value
                    rs("Loc_stock") = DirectCast(footer.FindControl("Txtlocstock"), HtmlInputText).Value
                    rs("Unit") = DirectCast(footer.FindControl("txtUnit"), HtmlInputText).Value
                    rs("Supplier") = DirectCast(footer.FindControl("txtSupplier"), HtmlInputText).Value

                    rs("CMC_DESC") = DirectCast(footer.FindControl("txtComb"), HtmlInputText).Value
                    rs("MFC_DESC") = DirectCast(footer.FindControl("txtManuf"), HtmlInputText).Value
                    rs("DOC_NAME") = DirectCast(footer.FindControl("txtdocname"), HtmlInputText).Value
                    ' Value and rate pass through Val, so blank or non-numeric text is stored as
                    ' 0.
                    rs("Value") = Val(DirectCast(footer.FindControl("TxtValue"), HtmlInputText).Value)
                    rs("Free_qty") = DirectCast(footer.FindControl("TxtFQty"), HtmlInputText).Value
                    rs("ITN_STRIP") = DirectCast(footer.FindControl("hiditnstrip"), HtmlInputHidden).Value
                    rs("countnos") = DirectCast(footer.FindControl("hdncount"), HtmlInputHidden).Value
                    rs("INC_MARK") = DirectCast(footer.FindControl("hdnincmarks"), HtmlInputHidden).Value
                    rs("Itn_Prate") = Val(DirectCast(footer.FindControl("TxtRate"), HtmlInputText).Value)
                    rs("saleqty") = DirectCast(footer.FindControl("TxtSales"), HtmlInputText).Value
                    rs("DO_CODE") = DirectCast(footer.FindControl("hiddocode"), HtmlInputHidden).Value
                    rs("INC_SLNO") = DirectCast(footer.FindControl("txtindno"), HtmlInputText).Value
                    rs("IN_NO") = DirectCast(footer.FindControl("hdnindnos"), HtmlInputText).Value
                    'add
                    If add <> 1 Then

                        ' A new row gets saved and removed flags of 0 and an ITN_SLNO set after
                        ' the add, so with three earlier rows the new line gets 5. An edited row
                        ' instead keeps the values EditRow copied into the footer.
                        Dt.Rows.Add(rs)
                        rs("ITN_SLNO") = Dt.Rows.Count + 1
                        rs("Saved") = 0
                        rs("Removed") = 0

                    Else
                        rs("ITN_SLNO") = DirectCast(footer.FindControl("hidItnSlno"), HtmlInputHidden).Value
                        rs("Saved") = DirectCast(footer.FindControl("HidSaved"), HtmlInputHidden).Value
                        rs("Removed") = DirectCast(footer.FindControl("hidRemoved"), HtmlInputHidden).Value

                    End If


                    ' The footer row's VSl continues SlCount, stepping down instead when the
                    ' footer's removed flag is "1".
                    If DirectCast(footer.FindControl("hidRemoved"), HtmlInputHidden).Value <> "1" Then
                        SlCount += 1
                    Else
                        SlCount = SlCount - 1
                    End If

                    rs("VSl") = SlCount
                    disabletext()


                    Dt.AcceptChanges()
                    RptAddItems.DataSource = Dt
                    RptAddItems.DataBind()
                    ' disabletext ran above on the old footer; DataBind creates a new footer, so
                    ' it runs again here.
                    disabletext()

                Case "EditRow"

                    'set the mode that can be used while add
                    hdnMode.Value = "E"

                    ' Edit mode always shows the OK image, whatever the indent's mark.
                    enabletext()

                    Dt.Clear()
                    For i = 0 To RptAddItems.Items.Count - 1
                        ' The clicked row is found by matching the command argument to its
                        ' slnohidden value, and its values are copied into the footer. No rebind
                        ' follows, so the filled footer is what renders.
                        If e.CommandArgument = DirectCast(RptAddItems.Items(i).FindControl("slnohidden"), HtmlInputHidden).Value Then
                            Dim footer As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
                            ' footerslno records which row is being edited; AddRow reads it to
                            ' update that row instead of appending.
                            DirectCast(footer.FindControl("footerslno"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("slnohidden"), HtmlInputHidden).Value
                            DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("TxtItembind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("TxtItemhidden"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("TxtItembindhidden"), HtmlInputHidden).Value

                            DirectCast(footer.FindControl("txtSupplierhidden"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("txtSupplierbindhidden"), HtmlInputHidden).Value

                            DirectCast(footer.FindControl("TxtQty"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("TxtQtybind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("Txtstrstock"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtstrstockbind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("Txtlocstock"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtlocstockbind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("txtUnit"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtUnitbind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("txtSupplier"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtSupplierbind"), HtmlInputText).Value


                            DirectCast(footer.FindControl("hidItnSlno"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("hidItnSlno"), HtmlInputHidden).Value
                            DirectCast(footer.FindControl("hiditnstrip"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("hiditnstrip"), HtmlInputHidden).Value
                            DirectCast(footer.FindControl("hdncount"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("hdncountbind"), HtmlInputHidden).Value
                            DirectCast(footer.FindControl("hdnincmarks"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("hdnincmarksbind"), HtmlInputHidden).Value
                            ' The item name is locked while editing, so only quantities and the
                            ' other values can change.
                            DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Disabled = True
                            DirectCast(footer.FindControl("txtComb"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtCombbind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("txtManuf"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtManufbind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("txtdocname"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtdocnamebind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("TxtValue"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("TxtValuebind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("TxtFQty"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("TxtFQtybind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("TxtRate"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("TxtRatebind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("TxtSales"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("TxtSalesbind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("txtindno"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("txtindnobind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("hiddocode"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("hiddocode"), HtmlInputHidden).Value
                            DirectCast(footer.FindControl("HidSaved"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("HidSaved"), HtmlInputHidden).Value
                            DirectCast(footer.FindControl("hidRemoved"), HtmlInputHidden).Value = DirectCast(RptAddItems.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value
                            DirectCast(footer.FindControl("hdnindnos"), HtmlInputText).Value = DirectCast(RptAddItems.Items(i).FindControl("hdnindnosbind"), HtmlInputText).Value
                            DirectCast(footer.FindControl("TxtQty"), HtmlInputText).Focus()

                        End If
                    Next

                ' Deletion only flags the row as removed and rebinds. ItemDataBound then hides it,
                ' and the flag travels with the line to Button2's save.
                Case "DeleteRow"

                    ' remove the row from repeater and internal table
                    Dt.Clear()
                    Removecount = 0
                    For VSL1 = 0 To RptAddItems.Items.Count - 1

                        If e.CommandArgument = DirectCast(RptAddItems.Items(VSL1).FindControl("slnohidden"), HtmlInputHidden).Value Then
                            ' When the indent has more than one line, this counts how many lines
                            ' with the same indent number are already removed.
                            For VSL2 = 0 To RptAddItems.Items.Count - 1

                                If DirectCast(RptAddItems.Items(VSL1).FindControl("hdncountbind"), HtmlInputHidden).Value <> 1 Then
                                    If DirectCast(RptAddItems.Items(VSL1).FindControl("txtindnobind"), HtmlInputText).Value = DirectCast(RptAddItems.Items(VSL2).FindControl("txtindnobind"), HtmlInputText).Value And DirectCast(RptAddItems.Items(VSL2).FindControl("hidRemoved"), HtmlInputHidden).Value = "1" Then
                                        Removecount = Removecount + 1
                                    End If
                                End If
                            Next
                        End If


                        If e.CommandArgument = DirectCast(RptAddItems.Items(VSL1).FindControl("slnohidden"), HtmlInputHidden).Value Then
                            ' A countnos of 1 means the indent has a single line, so deleting it
                            ' is refused. Exit Sub drops the partly built table, so the grid stays
                            ' as posted.
                            If DirectCast(RptAddItems.Items(VSL1).FindControl("hdncountbind"), HtmlInputHidden).Value = 1 Then
                                objGenFun.RunScript(Me, "ShowError('Warning','Indent cannot delete completely');", True)
                                ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                                Exit Sub
                            End If
                            ' The delete is refused when it would remove the indent's last
                            ' remaining line. For example, countnos 3 with 2 lines already removed
                            ' gives 2 + 1 = 3.
                            If Removecount > 0 And (Removecount + 1) = DirectCast(RptAddItems.Items(VSL1).FindControl("hdncountbind"), HtmlInputHidden).Value Then
                                objGenFun.RunScript(Me, "ShowError('Warning','Indent cannot delete completely');", True)
                                ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                                Exit Sub
                            End If
                        End If
                        ' Every row, the clicked one included, is copied into the new table in
                        ' order, so Sl numbering restarts from 1.
                        rs = Dt.NewRow

                        slnos = slnos + 1
                        rs("Sl") = slnos
                        rs("Item") = DirectCast(RptAddItems.Items(VSL1).FindControl("TxtItembind"), HtmlInputText).Value
                        rs("Itemcode") = DirectCast(RptAddItems.Items(VSL1).FindControl("TxtItembindhidden"), HtmlInputHidden).Value

                        rs("supcode") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtSupplierbindhidden"), HtmlInputHidden).Value



                        rs("Quantity") = DirectCast(RptAddItems.Items(VSL1).FindControl("TxtQtybind"), HtmlInputText).Value
                        rs("store_stk") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtstrstockbind"), HtmlInputText).Value
                        rs("Loc_stock") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtlocstockbind"), HtmlInputText).Value
                        rs("Unit") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtUnitbind"), HtmlInputText).Value
                        rs("Supplier") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtSupplierbind"), HtmlInputText).Value
                        rs("Saved") = DirectCast(RptAddItems.Items(VSL1).FindControl("HidSaved"), HtmlInputHidden).Value
                        rs("ITN_SLNO") = DirectCast(RptAddItems.Items(VSL1).FindControl("hidItnSlno"), HtmlInputHidden).Value
                        rs("ITN_STRIP") = DirectCast(RptAddItems.Items(VSL1).FindControl("hiditnstrip"), HtmlInputHidden).Value
                        rs("countnos") = DirectCast(RptAddItems.Items(VSL1).FindControl("hdncountbind"), HtmlInputHidden).Value
                        rs("INC_MARK") = DirectCast(RptAddItems.Items(VSL1).FindControl("hdnincmarksbind"), HtmlInputHidden).Value
                        rs("CMC_DESC") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtCombbind"), HtmlInputText).Value
                        rs("MFC_DESC") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtManufbind"), HtmlInputText).Value
                        rs("DOC_NAME") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtdocnamebind"), HtmlInputText).Value
                        rs("Value") = DirectCast(RptAddItems.Items(VSL1).FindControl("TxtValuebind"), HtmlInputText).Value
                        rs("Free_qty") = DirectCast(RptAddItems.Items(VSL1).FindControl("TxtFQtybind"), HtmlInputText).Value
                        rs("Itn_Prate") = DirectCast(RptAddItems.Items(VSL1).FindControl("TxtRatebind"), HtmlInputText).Value
                        rs("saleqty") = DirectCast(RptAddItems.Items(VSL1).FindControl("TxtSalesbind"), HtmlInputText).Value
                        rs("DO_CODE") = DirectCast(RptAddItems.Items(VSL1).FindControl("hiddocode"), HtmlInputHidden).Value
                        rs("INC_SLNO") = DirectCast(RptAddItems.Items(VSL1).FindControl("txtindnobind"), HtmlInputText).Value

                        rs("Saved") = DirectCast(RptAddItems.Items(VSL1).FindControl("HidSaved"), HtmlInputHidden).Value
                        rs("IN_NO") = DirectCast(RptAddItems.Items(VSL1).FindControl("hdnindnosbind"), HtmlInputText).Value

                        ' Only the clicked row gets Removed 1; every other row keeps its posted
                        ' flag.
                        If e.CommandArgument = DirectCast(RptAddItems.Items(VSL1).FindControl("slnohidden"), HtmlInputHidden).Value Then
                            rs("Removed") = 1
                        Else
                            rs("Removed") = DirectCast(RptAddItems.Items(VSL1).FindControl("hidRemoved"), HtmlInputHidden).Value
                        End If
                        If DirectCast(RptAddItems.Items(VSL1).FindControl("hidRemoved"), HtmlInputHidden).Value <> "1" Then
                            SlCount += 1
                        Else
                            SlCount = SlCount - 1
                        End If
                        rs("VSl") = SlCount
                        Dt.Rows.Add(rs)
                    Next

                    Dt.AcceptChanges()
                    ' bind the reapeater; its new footer holds no edited line
                    RptAddItems.DataSource = Dt
                    RptAddItems.DataBind()
                    ' The rebind leaves an empty footer, so edit mode is reset to match.
                    hdnMode.Value = "0"
                    disabletext()

                Case "ClearTxt"

                    Dim footer As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
                    ' leave edit mode, so that OK adds the next item as a new line
                    hdnMode.Value = "0"
                    DirectCast(footer.FindControl("footerslno"), HtmlInputHidden).Value = ""
                    ' Undoes the lock EditRow placed on the item box, so a different item can be
                    ' chosen.
                    DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Disabled = False
                    DirectCast(footer.FindControl("TxtItem"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("TxtItemhidden"), HtmlInputHidden).Value = ""

                    DirectCast(footer.FindControl("txtSupplierhidden"), HtmlInputHidden).Value = ""

                    DirectCast(footer.FindControl("TxtQty"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("Txtlocstock"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("Txtstrstock"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("txtUnit"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("txtSupplier"), HtmlInputText).Value = ""


                    DirectCast(footer.FindControl("hidItnSlno"), HtmlInputHidden).Value = ""
                    DirectCast(footer.FindControl("hiditnstrip"), HtmlInputHidden).Value = ""
                    DirectCast(footer.FindControl("hdncount"), HtmlInputHidden).Value = ""
                    DirectCast(footer.FindControl("hdnincmarks"), HtmlInputHidden).Value = ""
                    DirectCast(footer.FindControl("txtComb"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("txtManuf"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("txtdocname"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("TxtValue"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("TxtFQty"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("TxtRate"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("TxtSales"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("txtindno"), HtmlInputText).Value = ""
                    DirectCast(footer.FindControl("txtindno"), HtmlInputText).Value = ""


                    DirectCast(footer.FindControl("hdnindnos"), HtmlInputText).Value = ""
                    disabletext()

            End Select

            ' Registered after every command. Because the key is shared, it is emitted once even
            ' when a branch already registered it.
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
        Catch ex As Exception
            Dim objgenfun1 As New GenFunction
            objgenfun1.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            ' The user sees a general failure message, and the details go only to the log.
            objgenfun1.RunScript(Me, "ShowError('Error','Failed to Add/Edit items ');", True)
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
        End Try
    End Sub


    ''' <summary>
    ''' Page method that suggests a free quantity, and the purchase rate, for an item and supplier
    ''' from the offer returned by GetOfrDetlsForSale.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function LoadAjax(ByVal hocode As String, ByVal ItCode As String, ByVal Supplier As String, ByVal Quantity As String, ByVal ratedecml As Integer) As Dictionary(Of String, String)

        Dim StrData As New Dictionary(Of String, String)
        Try
            Dim dt As DataTable
            Dim Iobj As New IndentPreparationBLL


            Dim FreeQTY As Integer

            dt = Iobj.GetOfrDetlsForSale(hocode, ItCode, Supplier)
            If dt.Rows.Count > 0 Then
                ' FormatNumber with 0 decimals rounds the figure, and the last TriState turns
                ' digit grouping off, so CInt sees "1000" rather than "1,000".
                Dim RFree As Integer = CInt(FormatNumber(dt.Rows(0)("ITN_FREE"), 0, TriState.True, TriState.False, TriState.False))

                Dim RQty As Integer = CInt(FormatNumber(dt.Rows(0)("ITN_QTY"), 0, TriState.True, TriState.False, TriState.False))
                ' A strip size of 0 is treated as 1, so the Mod operations below never divide by
                ' zero.
                Dim RStrip As Object = IIf(dt.Rows(0)("ITN_STRIP") = 0, 1, dt.Rows(0)("ITN_STRIP"))
                ' Convert.ToInt32 throws on a quantity with decimals or letters, and the catch
                ' then replies with only rate "0". When rows exist but the quantity or offer
                ' quantity is not positive, the reply is an empty dictionary.
                If Convert.ToInt32(Quantity) > 0 And RQty > 0 Then

                    ' The quantity is cut down to a whole number of offer batches: 25 with ITN_QTY
                    ' 10 becomes 20.
                    If CDbl(Quantity) Mod CDbl(RQty) <> 0 Then


                        Quantity = CDbl(Quantity) - Math.Ceiling(CDbl(Quantity) Mod CDbl(RQty))
                    End If
                    Dim clcQty As Integer
                    ' Free quantity earned is batches times free units per batch, floored: 20 / 10
                    ' * 3 = 6.
                    clcQty = Math.Floor((CDbl(Quantity) / CDbl(RQty)) * CDbl(RFree))


                    Dim FQty As Integer
                    ' A result whose units digit is above 5 and that is not a whole number of
                    ' strips is rounded up to the next strip: 7 with strip 10 becomes 10, and 6
                    ' with strip 4 becomes 8. Otherwise, when the strip size is a multiple of 10,
                    ' the units digit is dropped: 14 with strip 10 becomes 10.
                    If clcQty Mod 10 > 5 And (clcQty Mod RStrip) > 0 Then
                        FQty = (Math.Round(CDec(clcQty)) + (RStrip - (clcQty Mod RStrip)))
                    ElseIf RStrip Mod 10 = 0 Then
                        FQty = (Math.Round(CDec(clcQty)) - (clcQty Mod 10))
                    Else
                        FQty = (Math.Round(CDec(clcQty)))
                    End If

                    FreeQTY = FQty
                    ' The rate is added only when some free quantity results; a zero or negative
                    ' result sends FQty "0" alone.
                    If FreeQTY > 0 Then
                        StrData.Add("FQty", FreeQTY)
                        If Not IsDBNull(dt.Rows(0)("ITN_ACTPRATE")) Then
                            ' ratedecml sets the rate's number of decimals, formatted without
                            ' grouping like the offer figures.
                            StrData.Add("rate", FormatNumber(dt.Rows(0)("ITN_ACTPRATE"), ratedecml, TriState.True, TriState.False, TriState.False))
                        Else
                            StrData.Add("rate", "0")
                        End If
                    Else
                        StrData.Add("FQty", "0")
                    End If

                End If

            Else
                StrData.Add("FQty", "0")
            End If


            Return StrData

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            StrData.Add("rate", 0)
            Return StrData
        End Try
    End Function

    ''' <summary>
    ''' EnableSession is needed here because the lookup reads the store counter from session; the
    ''' other page methods use no session.
    ''' </summary>
    <System.Web.Services.WebMethod(EnableSession:=True)> _
    Public Shared Function LoadItems(ByVal prefix As String, ByVal incslno As String) As List(Of Dictionary(Of String, String))
        ' Like the other lookups, the result goes through TableRows, so the client receives rows
        ' as name-to-text maps.
        Return TableRows(New IndentPreparationBLL().GetItemsForLookup(prefix, System.Web.HttpContext.Current.Session("StoreCounter"), incslno))
    End Function

    <System.Web.Services.WebMethod()> _
    Public Shared Function LoadSuppliers(ByVal prefix As String) As List(Of Dictionary(Of String, String))
        Return TableRows(New IndentPreparationBLL().GetSuppliers(prefix))
    End Function

    <System.Web.Services.WebMethod()> _
    Public Shared Function LoadAuthorities(ByVal prefix As String) As List(Of Dictionary(Of String, String))
        Return TableRows(New IndentAuthorizeBLL().GetAuthorities(prefix))
    End Function

    ' The lookups answer each row as its column names and texts.
    Private Shared Function TableRows(ByVal dt As DataTable) As List(Of Dictionary(Of String, String))
        ' Convert.ToString turns DBNull into an empty string, so null columns reach the client as
        ' "". An empty table gives an empty list.
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) dt.Columns.Cast(Of DataColumn)().ToDictionary(Function(c) c.ColumnName, Function(c) Convert.ToString(r(c)))).ToList()
    End Function

    Private Sub disabletext()


        ' Looks up the footer the same way the item commands do. It must be called after any
        ' DataBind of RptAddItems, because binding replaces the footer.
        Dim footer As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
        ' OK stays for adding a line while a pending indent's lines are shown.
        DirectCast(footer.FindControl("imgAdd"), Image).Visible = (hdnindno.Value <> "" And hdnmark.Value <> "Y")

    End Sub
    ''' <summary>
    ''' Called from EditRow, so an edited line can be confirmed even for an indent marked "Y".
    ''' </summary>
    Private Sub enabletext()
        Dim footer As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
        DirectCast(footer.FindControl("imgAdd"), Image).Visible = True

    End Sub

    Protected Sub RptAddItems_ItemDataBound(sender As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles RptAddItems.ItemDataBound
        ' Hides lines flagged as removed without taking them out of the repeater's items.
        If e.Item.ItemType = System.Web.UI.WebControls.ListItemType.Item Or e.Item.ItemType = System.Web.UI.WebControls.ListItemType.AlternatingItem Then
            If DirectCast(e.Item.FindControl("hidRemoved"), HtmlInputHidden).Value = 1 Then
                e.Item.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the medicine type filter. When GetMedicineType returns no rows, the list is left
    ''' unbound and gets no placeholder.
    ''' </summary>
    Private Sub LoadMedicineType()


        Dim objBLL As New IndentPreparationBLL
        Dim DtMed As New DataTable

        DtMed = objBLL.GetMedicineType()

        If DtMed.Rows.Count > 0 Then
            ddlmedtype.DataSource = DtMed
            ddlmedtype.DataTextField = "MTC_DESC"
            ddlmedtype.DataValueField = "MT_CODE"
            ddlmedtype.DataBind()
            ' The placeholder sits at index 0 with value "-1", and rptbind treats index 0 as no
            ' type chosen.
            ddlmedtype.Items.Insert(0, New ListItem("--Select--", "-1"))

        End If

    End Sub

End Class
