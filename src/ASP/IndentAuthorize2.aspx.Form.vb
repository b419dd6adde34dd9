Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class pharmacystore_indentauthorize2_aspx
    Inherits Global.PharmacyStore_IndentAuthorization2

    ''' <summary>
    ''' Holds the page's shared string resource, whose position and length the resource-based
    ''' literals in the UpdatePanel template read from. FrameworkInitialize attaches it at offset 0
    ''' with SetStringResourcePointer before any control tree is built.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the file dependencies passed to AddWrappedFileDependencies in FrameworkInitialize, so
    ''' a change to any of those files invalidates the cached page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Fills the footer container of RptAddItems with a single table row (id lstrow). The row has a
    ''' first cell holding hidden115, fourteen cells built by their own methods, a cell with
    ''' hidden152, imageButton153, hidden154 and hidden155, and a last cell with imageButton156.
    ''' Children render in the order AddParsedSubObject receives them, so the order of the calls
    ''' below is the column order in the browser. Moving a call moves the column, and any client
    ''' script that finds inputs by position would then read the wrong cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control114(ByVal __ctrl As System.Web.UI.Control)
        Dim hidden115 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim cell140, cell142, cell144, cell146, cell148, cell150 As System.Web.UI.HtmlControls.HtmlTableCell
        Dim hidden152 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim imageButton153 As System.Web.UI.WebControls.ImageButton
        Dim hidden154, hidden155 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim cell116 As System.Web.UI.HtmlControls.HtmlTableCell
        Dim imageButton156 As System.Web.UI.WebControls.ImageButton
        Dim cell119, cell126, cell128, cell131, cell133, cell136, cell138 As System.Web.UI.HtmlControls.HtmlTableCell
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The first cell is opened as literal markup rather than as a server cell, so hidden115
        ' sits inside a plain td that has no server-side object of its own.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                <tr bgcolor=""#f0efef"" id=""lstrow"">" & vbCrLf & "                                    <td style=""width: 3%;"">" & vbCrLf & "                                        "))
        hidden115 = __BuildControl__control115()
        parser.AddParsedSubObject(hidden115)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    "))
        ' Each cell from here through cell150 is already a complete td control. Only whitespace
        ' literals separate them, so no extra cell markup is written between them.
        cell116 = __BuildControl__control116()
        parser.AddParsedSubObject(cell116)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell119 = __BuildControl__control119()
        parser.AddParsedSubObject(cell119)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell126 = __BuildControl__control126()
        parser.AddParsedSubObject(cell126)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell128 = __BuildControl__control128()
        parser.AddParsedSubObject(cell128)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell131 = __BuildControl__control131()
        parser.AddParsedSubObject(cell131)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell133 = __BuildControl__control133()
        parser.AddParsedSubObject(cell133)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell136 = __BuildControl__control136()
        parser.AddParsedSubObject(cell136)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell138 = __BuildControl__control138()
        parser.AddParsedSubObject(cell138)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell140 = __BuildControl__control140()
        parser.AddParsedSubObject(cell140)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell142 = __BuildControl__control142()
        parser.AddParsedSubObject(cell142)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell144 = __BuildControl__control144()
        parser.AddParsedSubObject(cell144)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell146 = __BuildControl__control146()
        parser.AddParsedSubObject(cell146)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell148 = __BuildControl__control148()
        parser.AddParsedSubObject(cell148)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        cell150 = __BuildControl__control150()
        parser.AddParsedSubObject(cell150)
        ' The last two columns are plain literal tds with fixed 2% widths that wrap the server
        ' controls added after them. The opening tag here must pair with the closing tag in the
        ' literal before imageButton156.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    <td class='' style=""width: 2%; text-align: center;"">" & vbCrLf & "                                        "))
        hidden152 = __BuildControl__control152()
        parser.AddParsedSubObject(hidden152)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        imageButton153 = __BuildControl__control153()
        parser.AddParsedSubObject(imageButton153)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        hidden154 = __BuildControl__control154()
        parser.AddParsedSubObject(hidden154)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        hidden155 = __BuildControl__control155()
        parser.AddParsedSubObject(hidden155)
        ' One literal closes the hidden-field and image-button cell and opens the final cell.
        ' Splitting it would leave imageButton156 outside any td.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""width: 2%; text-align: center;"">" & vbCrLf & "                                        "))
        imageButton156 = __BuildControl__control156()
        parser.AddParsedSubObject(imageButton156)
        ' This literal closes both the row and a table. Markup rendered before the footer must
        ' therefore open that table, or the page ends up with an unmatched closing tag.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
    End Sub

    ''' <summary>
    ''' Creates the RptAddItems repeater and wires its three templates. The header is built once,
    ''' the item template once per data item on binding, and the footer once, after all items.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRptAddItems() As System.Web.UI.WebControls.Repeater
        Dim repeater As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        ' The page field is assigned before the templates are set, so code in the class can reach
        ' the repeater as soon as it exists, even before any data binding.
        RptAddItems = repeater
        repeater.TemplateControl = Me
        ' Each CompiledTemplateBuilder wraps a build method as an ITemplate. The repeater calls
        ' that method with a fresh container each time it instantiates the template.
        repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control55))
        repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control70))
        ' The footer method builds the row that closes the table, so it must remain the
        ' FooterTemplate. Used as the ItemTemplate, it would close the table after the first data
        ' item.
        repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control114))
        repeater.ID = "RptAddItems"
        Return repeater
    End Function

    ''' <summary>
    ''' Builds the contents of UpdatePanel1, mixing text from the shared string resource with server
    ''' controls. The controls are added in this order: the date label, the from/to inputs around
    ''' Label1, consmtntxt, ddlmedtype, the hidden fields, rptIndentAuthorize, the buttons, and
    ''' RptAddItems. Every field for these controls is set only when the panel instantiates this
    ''' template, not when the panel itself is built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
        Dim lbldateControl As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim hdnmarkControl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hdnModeControl As System.Web.UI.WebControls.HiddenField
        Dim hdnslnoControl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim rptIndentAuthorizeControl As System.Web.UI.WebControls.Repeater
        Dim button1Control, button2Control As System.Web.UI.WebControls.Button
        Dim btndispControl As System.Web.UI.HtmlControls.HtmlInputButton
        Dim rptAddItemsControl As System.Web.UI.WebControls.Repeater
        Dim txtFromControl As System.Web.UI.HtmlControls.HtmlInputText
        Dim label1Control As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim txtToControl, consmtntxtControl As System.Web.UI.HtmlControls.HtmlInputText
        Dim ddlmedtypeControl As System.Web.UI.WebControls.DropDownList
        Dim hidTotalDecimalControl, hidrateDecimalControl, hdnindnoControl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' A resource-based literal copies the given length of text, starting at the given offset,
        ' out of the string resource attached in FrameworkInitialize. That attachment must happen
        ' before this template runs.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29192, 822, True))
        lbldateControl = __BuildControllbldate()
        parser.AddParsedSubObject(lbldateControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        txtFromControl = __BuildControltxtFrom()
        parser.AddParsedSubObject(txtFromControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        label1Control = __BuildControlLabel1()
        parser.AddParsedSubObject(label1Control)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            &nbsp;&nbsp;&nbsp;&nbsp;" & vbCrLf & "                            "))
        txtToControl = __BuildControltxtTo()
        parser.AddParsedSubObject(txtToControl)
        ' The div holding consmtntxt is rendered with display none, so the input stays in the form
        ' but is hidden until client-side code shows it.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </span>" & vbCrLf & "                        <div id=""divcondays"" style=""width: 22%; margin-left: 33%; margin-top: -1.7%; display: none;"">" & vbCrLf & "                            Consumption Days" & vbCrLf & "                            "))
        consmtntxtControl = __BuildControlconsmtntxt()
        parser.AddParsedSubObject(consmtntxtControl)
        ' The closing div tag follows the consmtntxt input with no whitespace, which keeps the
        ' input as the last item inside the hidden div.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                        <div style=""position: absolute; width: 40%; left: 36%; top: 4em;"">" & vbCrLf & "                            Medicine Type" & vbCrLf & "                            "))
        ddlmedtypeControl = __BuildControlddlmedtype()
        parser.AddParsedSubObject(ddlmedtypeControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30014, 417, True))
        hidTotalDecimalControl = __BuildControlhidTotalDecimal()
        parser.AddParsedSubObject(hidTotalDecimalControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        hidrateDecimalControl = __BuildControlhidrateDecimal()
        parser.AddParsedSubObject(hidrateDecimalControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        hdnindnoControl = __BuildControlhdnindno()
        parser.AddParsedSubObject(hdnindnoControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        hdnmarkControl = __BuildControlhdnmark()
        parser.AddParsedSubObject(hdnmarkControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        ' hdnMode is a WebControls.HiddenField, while the other hidden fields here are
        ' HtmlInputHidden. Its value is therefore read through the Value property of a different
        ' control type.
        hdnModeControl = __BuildControlhdnMode()
        parser.AddParsedSubObject(hdnModeControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        hdnslnoControl = __BuildControlhdnslno()
        parser.AddParsedSubObject(hdnslnoControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        ' rptIndentAuthorize and RptAddItems are separate repeaters in the same panel, split by
        ' resource literals and the three buttons. Each one binds and renders on its own.
        rptIndentAuthorizeControl = __BuildControlrptIndentAuthorize()
        parser.AddParsedSubObject(rptIndentAuthorizeControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30431, 1779, True))
        button1Control = __BuildControlButton1()
        parser.AddParsedSubObject(button1Control)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        button2Control = __BuildControlButton2()
        parser.AddParsedSubObject(button2Control)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        btndispControl = __BuildControlbtndisp()
        parser.AddParsedSubObject(btndispControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32210, 377, True))
        ' RptAddItems is placed last among the server controls, and only the closing resource
        ' literal after it ends the template's markup.
        rptAddItemsControl = __BuildControlRptAddItems()
        parser.AddParsedSubObject(rptAddItemsControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32587, 308, True))
    End Sub

    ''' <summary>
    ''' Wraps the control8 content in an UpdatePanel, so postbacks from controls inside can refresh
    ''' just this region through the ScriptManager added earlier in form1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
        Dim panel As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        ' The panel field is set before the ContentTemplate is assigned, so UpdatePanel1 refers to
        ' the panel whether or not its content has been instantiated yet.
        UpdatePanel1 = panel
        panel.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control8))
        panel.ID = "UpdatePanel1"
        Return panel
    End Function

    ''' <summary>
    ''' Builds the server form, which holds the ScriptManager, the divLoadMessage UpdateProgress and
    ''' UpdatePanel1, in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim form As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
        form1 = form
        form.ID = "form1"
        ' Written through IAttributeAccessor so that autocomplete="off" is rendered on the form
        ' tag, telling browsers not to suggest saved values for its inputs.
        CType(form, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        Dim scriptManager As System.Web.UI.ScriptManager
        Dim progress As System.Web.UI.UpdateProgress
        Dim panel As System.Web.UI.UpdatePanel
        Dim parser As System.Web.UI.IParserAccessor = form
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        "))
        ' The ScriptManager is added before the progress control and the UpdatePanel because
        ' ASP.NET AJAX requires it to come before any control that depends on it. Moving it after
        ' them causes an error at run time.
        scriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        progress = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        panel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        Return form
    End Function

    ''' <summary>
    ''' Builds the whole page as literal doctype and html markup around the head and the form,
    ''' appended to the page in document order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_indentauthorize2_aspx)
        ' InitializeCulture runs before any control is built, so culture-dependent values set
        ' while building already use the page's culture.
        InitializeCulture()
        Dim head As System.Web.UI.HtmlControls.HtmlHead
        Dim form As System.Web.UI.HtmlControls.HtmlForm
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControlHead1()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        form = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets up the page before the request is processed. The base class runs first, then the string
    ''' resource is attached, then the control tree is built, then file dependencies are registered,
    ''' and finally request validation is switched on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree, because the resource-based literals read their text
        ' through the pointer set here.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        ' ValidateInput marks the form, query string and cookies for checking. Reading a value
        ' that looks like markup or script then raises HttpRequestValidationException instead of
        ' returning it.
        Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value, so every instance of this page class reports the same type hash,
    ''' which ASP.NET uses when checking view state against the page type.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1215018184
    End Function

    ''' <summary>
    ''' Passes the request straight to the base page handler, which runs the page life cycle,
    ''' including FrameworkInitialize above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
