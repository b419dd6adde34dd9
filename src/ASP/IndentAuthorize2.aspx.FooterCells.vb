Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_indentauthorize2_aspx
    Inherits Global.PharmacyStore_IndentAuthorization2

    ''' <summary>
    ''' Builds the tdditem cell, which holds one text input and five hidden inputs. Each child comes
    ''' from its own builder and is added in order between whitespace literals. None of the cell
    ''' builders here stores its result in a page field, so server code reaches these cells only
    ''' through the returned control or a lookup by ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control119() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ' Setting TemplateControl ties the cell to this page. Children added below that set no
        ' TemplateControl of their own take it from this cell through the parent chain.
        ctrl.TemplateControl = Me
        ' The width is a percentage of the enclosing table's width. The cells built in this file
        ' add up to 79 percent: five at 8, seven at 5 and one at 4.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        ctrl.ID = "tdditem"
        Dim input1 As HtmlInputText
        Dim hidden1, hidden2, hidden3, hidden4, hidden5 As HtmlInputHidden
        ' Children are added through IParserAccessor.AddParsedSubObject, the same route the page
        ' parser uses, so they land in Controls in call order.
        Dim parser As IParserAccessor = ctrl
        ' The whitespace literals reproduce the markup's line breaks and indentation, but they
        ' also take Controls slots. Here the text input lands at index 1, the hidden inputs at 3,
        ' 5, 7, 9 and 11, and the closing literal at 12, thirteen children in all. Code that
        ' reaches children by index rather than by ID depends on this order.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input1 = __BuildControl__control120()
        parser.AddParsedSubObject(input1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden1 = __BuildControl__control121()
        parser.AddParsedSubObject(hidden1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden2 = __BuildControl__control122()
        parser.AddParsedSubObject(hidden2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden3 = __BuildControl__control123()
        parser.AddParsedSubObject(hidden3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden4 = __BuildControl__control124()
        parser.AddParsedSubObject(hidden4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden5 = __BuildControl__control125()
        parser.AddParsedSubObject(hidden5)
        ' This last literal is indented less, matching where the cell's closing tag sits in the
        ' markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtComb, a right-aligned text box that is disabled and so serves only for display.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control127() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtComb"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ' The box renders empty on the first request. Any value it shows later has to come from
        ' server code before render or from script in the browser.
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ' Browsers leave disabled inputs out of the form submission, so what this box holds in the
        ' browser is not posted back.
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddcomb cell. With a single child between two whitespace literals, txtComb sits
    ''' at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control126() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        ctrl.ID = "tddcomb"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control127()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtSupplier, the only editable text box among the first five cells. Its class is
    ''' supplr rather than Mandatory, so CSS and script selectors on Mandatory do not match it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control129() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSupplier"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "supplr")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ' Selecting all the text on focus lets a new entry replace the old one instead of being
        ' appended to it.
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select()")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtSupplierhidden. A hidden input is part of the form submission, so a value placed
    ''' in it in the browser arrives on postback alongside the visible supplier text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control130() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "txtSupplierhidden"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddsup cell, which pairs the supplier text box at Controls(1) with its hidden
    ''' companion at Controls(3).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        ctrl.ID = "tddsup"
        Dim input As HtmlInputText
        Dim hidden As HtmlInputHidden
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control129()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden = __BuildControl__control130()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtManuf, another disabled, right-aligned display box. It takes 80 percent of its
    ''' cell where its neighbours take 90.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control132() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtManuf"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; text-align: right;")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ' Because the box is disabled, as with txtComb, its contents are not posted back.
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddmanuf cell, which has the same layout as tddcomb with txtManuf at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        ctrl.ID = "tddmanuf"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control132()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtdocname, a disabled display box that shares its cell with the hidden hiddocode
    ''' input.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control134() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtdocname"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hiddocode. txtdocname is disabled, but this hidden input is posted, so in the tdddoc
    ''' cell it is the field that can carry a value back to the server.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control135() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hiddocode"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tdddoc cell, with the text box at Controls(1) and hiddocode at Controls(3).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control133() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        ctrl.ID = "tdddoc"
        Dim input As HtmlInputText
        Dim hidden As HtmlInputHidden
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control134()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden = __BuildControl__control135()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds Txtstrstock, a disabled, right-aligned display box whose value is never posted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control137() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "Txtstrstock"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddstorestk cell. From here on the cells are 5 percent of the table wide instead
    ''' of 8.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control136() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        ctrl.ID = "tddstorestk"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control137()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds Txtlocstock, which has the same disabled, display-only setup as Txtstrstock.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control139() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "Txtlocstock"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddlocstock cell, which holds Txtlocstock at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control138() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        ctrl.ID = "tddlocstock"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control139()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds TxtQty, an editable box. Unlike most inputs here it sets no autocomplete attribute,
    ''' and it filters keystrokes instead.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "TxtQty"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ' The style value keeps a line break copied from the markup. CSS treats the newline and
        ' indentation as ordinary whitespace, so both width and alignment still apply.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;" & vbCrLf & "                                            text-align: right")
        ctrl.Value = ""
        ' Returning false from an onkeypress handler cancels the key, so which characters reach
        ' the box depends on what numOnly returns for each event.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select()")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddqty cell, which holds TxtQty at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control140() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        ctrl.ID = "tddqty"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control141()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds TxtFQty, which takes no typing. Its value can only be set by script in the browser or
    ''' by server code.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "TxtFQty"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;" & vbCrLf & "                                            text-align: right")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ' Read-only rather than disabled, so that what the script fills in is posted with OK.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddFree cell, which holds TxtFQty at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        ctrl.ID = "tddFree"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control143()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds TxtRate, an editable box. It is the only input in this row with neither the Mandatory
    ''' class nor a disabled or readonly flag.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "TxtRate"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select()")
        ' TxtRate uses the same keystroke filter as TxtQty, so both depend on numOnly in the same
        ' way.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddRate cell, which holds TxtRate at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        ctrl.ID = "tddRate"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control145()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtValue, a right-aligned box that, like TxtFQty, accepts no typing but is still
    ''' posted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtValue"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;" & vbCrLf & "                                            text-align: right")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ' Read-only rather than disabled, so that what the script fills in is posted with OK.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddValue cell, which holds txtValue at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        ctrl.ID = "tddValue"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control147()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtSales. It is disabled where txtValue is readonly, so its contents, unlike
    ''' txtValue's, are not posted back.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSales"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;" & vbCrLf & "                                            text-align: right")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddSales cell, which holds txtSales at Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        ctrl.ID = "tddSales"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control149()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtUnit, a narrow box that takes no typing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control151() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtUnit"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ' The box is readonly rather than disabled, so its value is still posted. A readonly box
        ' can still take focus, so the onfocus handler below still runs.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' An em width scales with the box's font size, so the box keeps its size however wide the
        ' 4 percent cell turns out.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 2.5em;")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("autofill", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select()")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the tddunit cell, the narrowest in this file at 4 percent of the table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 4%;")
        ctrl.ID = "tddunit"
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControl__control151()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidFootItemSlno. Unlike the hidden inputs nested in cells, it sets its own
    ''' TemplateControl, and no builder in this file adds it to a cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootItemSlno"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds imgAdd. Clicking an ImageButton posts the form and raises its Command event with
    ''' CommandName AddRow, and Command events bubble up to parent controls. A handler that branches
    ''' on the command name must therefore use this exact string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        ctrl.TemplateControl = Me
        ' The skin is applied first, so the image, CSS class and tool tip set afterwards take
        ' precedence over anything the skin sets.
        ctrl.ApplyStyleSheetSkin(Me)
        ' The image path is relative, going up one folder from the page's folder into Img.
        ctrl.ImageUrl = "../Img/OK.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.CommandName = "AddRow"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "imgAdd"
        ctrl.ToolTip = "Add Item"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds HidSaved, a hidden input whose value posts with the form. It is returned without
    ''' being placed in any cell here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "HidSaved"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidRemoved, which is set up the same way as HidSaved: hidden, posted and returned on
    ''' its own.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemoved"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds ImageButton4, which mirrors imgAdd apart from its image and tool tip. A bubbled
    ''' command handler can tell the two apart only by CommandName, AddRow versus ClearTxt.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/Clear.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.CommandName = "ClearTxt"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "ImageButton4"
        ctrl.ToolTip = "Clear"
        Return ctrl
    End Function
End Class
End Namespace
