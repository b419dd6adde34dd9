' Builds the head section, the date filters, the hidden fields and the repeater cells of the
' indent authorization page. Each builder creates one server control, stores it in its page field
' where there is one, and sets its ID and attributes. The head builder nests a title and four
' stylesheet links and attaches a render delegate that interleaves them with slices of the page's
' string resource and with server values such as button client IDs and a session value. Repeater
' cell builders register DataBinding handlers that read columns from the current RepeaterItem's
' data item, so those values only appear once the repeater is data bound. The constructor loads
' the shared string resource and file dependencies once, guarded by a shared flag.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class pharmacystore_indentauthorize2_aspx
    Inherits Global.PharmacyStore_IndentAuthorization2
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared across all instances and set only after the string resource and dependencies are
    ''' loaded, so only the first constructed page does that work.
    ''' </summary>
    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Ties every instance to this virtual path, whether or not the one-time setup below runs.
        Me.AppRelativeVirtualPath = "~/PharmacyStore/IndentAuthorize2.aspx"
        If Not __initialized Then
            ' __stringResource is the text that WriteUTF8ResourceString and
            ' CreateResourceBasedLiteralControl later slice by offset and length, so it must be
            ' loaded before any rendering.
            __stringResource = Me.ReadStringResource()
            ' An upper bound of 1 gives two elements: the markup file and its code-behind file.
            Dim dependencies(1) As String
            dependencies(0) = "~/PharmacyStore/IndentAuthorize2.aspx"
            dependencies(1) = "~/PharmacyStore/IndentAuthorize2.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds and is set outside the flag check, so every request gets it,
        ' not just the first.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False means handlers such as Page_Load are not wired up by name, so page events
    ''' must be hooked explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlTitle
        ' The title text is a literal child, so it renders as the content of the title element.
        Dim ctrl As HtmlTitle = New HtmlTitle()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Indent Authorization"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlLink
        ' HtmlLink exposes only Href, so rel and type are written as raw attributes through
        ' IAttributeAccessor; the other three link builders follow the same pattern.
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../CSS/EMRStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../CSS/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../CSS/jquery-DT-pagination.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        ' Head1 is assigned before children are added, so the page field and the returned control
        ' are the same object.
        Dim ctrl As HtmlHead = New HtmlHead("head")
        Head1 = ctrl
        ctrl.ID = "Head1"
        Dim title As HtmlTitle = __BuildControl__control2()
        Dim link1, link2, link3, link4 As HtmlLink
        Dim parser As IParserAccessor = ctrl
        ' The add order fixes the child indices __RenderHead1 depends on: 0 is the title and 1
        ' through 4 are the links in this order. Reordering or inserting children here requires
        ' matching changes in the renderer.
        parser.AddParsedSubObject(title)
        link1 = __BuildControl__control3()
        parser.AddParsedSubObject(link1)
        link2 = __BuildControl__control4()
        parser.AddParsedSubObject(link2)
        link3 = __BuildControl__control5()
        parser.AddParsedSubObject(link3)
        link4 = __BuildControl__control6()
        parser.AddParsedSubObject(link4)
        ' The delegate replaces default child rendering, so text between the head children comes
        ' only from __RenderHead1.
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the head children interleaved with consecutive resource slices whose offsets chain
    ''' end to end: 0+349=349, 349+283=632, 632+15579=16211, 16211+1334=17545, 17545+7908=25453. The
    ''' next slice, used by the repeater header template, starts at 25453.
    ''' </summary>
    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        ' The final True argument marks the text as coming from the page's string resource rather
        ' than a literal.
        Me.WriteUTF8ResourceString(__w, 0, 349, True)
        parameterContainer.Controls(3).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 349, 283, True)
        parameterContainer.Controls(4).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 632, 15579, True)
        ' The client ID is written into the middle of a script, so the selector matches whatever
        ' ID the button renders with. The preceding resource slice must leave a selector string
        ' open for it, because the next line's text begins with the closing quote and parenthesis.
        __w.Write(Button1.ClientID)
        ' Closes Button1's selector with a click trigger, then opens saveclk, which disables
        ' saveBTN and leaves a new selector open for Button2's client ID.
        __w.Write("').trigger(""click"");" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function saveclk() {" & vbCrLf & "            $('#saveBTN').attr('disabled', 'disabled');" & vbCrLf & "            $('#")
        __w.Write(Button2.ClientID)
        ' This slice must close the selector opened for Button2 on the line before.
        Me.WriteUTF8ResourceString(__w, 16211, 1334, True)
        ' Read from session state, which the page requests through IRequiresSessionState.
        ' TextWriter.Write of a Nothing object writes nothing, so a missing key leaves an empty
        ' spot in the script.
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 17545, 7908, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        ' Provides the script manager that the UpdateProgress control built below relies on.
        Dim ctrl As ScriptManager = New ScriptManager()
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divNormalMessage"" style=""margin-top: 7%; position: absolute; width: 88.2%;" & vbCrLf & "                    margin-left: 6%;"">" & vbCrLf & "                    Processing.. Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        divLoadMessage = ctrl
        ' The template is built lazily through CompiledTemplateBuilder, so the message controls
        ' are only created when the UpdateProgress instantiates its template.
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbldate() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lbldate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lbldate"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 21px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                From Date" & vbCrLf & "                            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFrom() As HtmlInputText
        ' The box is read-only, so a date is entered only through the NewCal script in onclick.
        ' That script receives the literal string txtFrom, so the ID must stay in step with it.
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtFrom = ctrl
        ctrl.TemplateControl = Me
        ctrl.Name = "txtFrom"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFrom"
        ' Ten characters fit the dd/mm/yyyy placeholder exactly: 2+1+2+1+4=10. The same limit
        ' applies to txtTo below.
        ctrl.MaxLength = 10
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 3px; width: 68px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('txtFrom', 'ddmmyyyy')")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        Label1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Label1"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 20px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                To Date" & vbCrLf & "                            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTo() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtTo = ctrl
        ctrl.TemplateControl = Me
        ctrl.Name = "txtTo"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTo"
        ctrl.MaxLength = 10
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 3px; width: 68px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('txtTo', 'ddmmyyyy')")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlconsmtntxt() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        consmtntxt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' Starts at 1 on each fresh render.
        ctrl.Value = "1"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40px")
        ctrl.ID = "consmtntxt"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        ' Only Text is set, and ListItem.Value falls back to Text, so this placeholder also posts
        ' back the value "--Select--".
        item.Text = "--Select--"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control10()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlmedtype() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ddlmedtype = ctrl
        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before the properties below, so the explicit class and
        ' width settings win over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlmedtype"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chooseCombo")
        Dim list As DropDownList = ctrl
        ' Sets the width to 34 percent of the containing element.
        Dim width As Unit = New Unit(34.0R, UnitType.Percentage)
        list.Width = width
        __BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidTotalDecimal() As HtmlInputHidden
        ' The hidden inputs built here start without a value, so the client script or server code
        ' must fill them before their values mean anything.
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidTotalDecimal = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTotalDecimal"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidrateDecimal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidrateDecimal = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidrateDecimal"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnindno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnindno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnindno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnmark() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnmark = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnmark"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnMode() As HiddenField
        ' HiddenField is a web control rather than an HTML input wrapper, so it needs no explicit
        ' type attribute.
        Dim ctrl As HiddenField = New HiddenField()
        hdnMode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnMode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnslno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnslno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnslno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlImage
        ' Unlike the page-level controls, this image and the checkbox below are not stored in page
        ' fields, so code must find them by ID within their container.
        Dim ctrl As HtmlImage = New HtmlImage()
        ctrl.TemplateControl = Me
        ctrl.Src = "../img/AddToList.png"
        ctrl.ID = "ArrAdd"
        ctrl.Alt = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Paste below")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkAll"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkAllHead")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "z-index: 1;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim image As HtmlImage
        Dim checkAll As HtmlInputCheckBox
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25453, 2633, True))
        image = __BuildControl__control12()
        parser.AddParsedSubObject(image)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28086, 298, True))
        checkAll = __BuildControl__control13()
        parser.AddParsedSubObject(checkAll)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </thead>" & vbCrLf & "                            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As DataBoundLiteralControl
        ' Two static strings and one bound slot render as static 0, bound 0, static 1, so the row
        ' number sits between two whitespace runs.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                            ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control18
        Return ctrl
    End Function

    Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' ItemIndex is zero based, so adding 1 makes the first row display 1 and the fifth display
        ' 5.
        target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.ID = "incslno"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
        Return ctrl
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' The data item is indexed by column name late bound, so it must support a string indexer
        ' such as DataRowView. A DBNull column converts to an empty string.
        target.Value = System.Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ' No binding handler is attached, so this hidden field stays empty after data binding.
        ctrl.ID = "itnslno"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.ID = "uscode"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Binds US_CODE through __DataBinding__control21 in the same way that incslno binds
        ' INC_SLNO.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
        Return ctrl
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("US_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.ID = "hdnpono"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Binds PO_NO through __DataBinding__control22, so each row carries its own value.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
        Return ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("PO_NO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlTableCell
        ' The cell holds the row number and four hidden fields. At binding time it also receives
        ' data- attributes that row click handling can read without parsing cell content.
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 1%; cursor: pointer; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "tditem highlightTR")
        Dim rowNumber As DataBoundLiteralControl = __BuildControl__control18()
        Dim incSlno, itnSlno, usCode, poNo As HtmlInputHidden
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(rowNumber)
        incSlno = __BuildControl__control19()
        parser.AddParsedSubObject(incSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        itnSlno = __BuildControl__control20()
        parser.AddParsedSubObject(itnSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        usCode = __BuildControl__control21()
        parser.AddParsedSubObject(usCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        poNo = __BuildControl__control22()
        parser.AddParsedSubObject(poNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' The cell's own handler sets its attributes, while each child's handler sets that child's
        ' value or text.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control17
        Return ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlTableCell = CType(sender, HtmlTableCell)
        Container = CType(target.BindingContainer, RepeaterItem)
        CType(target, IAttributeAccessor).SetAttribute("data-indno", System.Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture))
        CType(target, IAttributeAccessor).SetAttribute("data-mark", System.Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture))
        ' data-slno uses the same ItemIndex + 1 as the visible row number, so the attribute and
        ' the displayed number always match.
        CType(target, IAttributeAccessor).SetAttribute("data-slno", System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As DataBoundLiteralControl
        ' Same layout as the row number literal: the bound slot sits between two whitespace
        ' strings.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                            ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control24
        Return ctrl
    End Function

    Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' The displayed IN_NO is text only. The innohidden field built next carries the same
        ' column so it is posted back with the form.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("IN_NO"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.ID = "innohidden"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
        Return ctrl
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Holds the same IN_NO value as the visible cell text.
        target.Value = System.Convert.ToString(Container.DataItem("IN_NO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
