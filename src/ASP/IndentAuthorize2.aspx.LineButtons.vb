' Builds the server controls for one repeater row of indent lines and fills them from each row's
' data item when the repeater binds, plus a set of standalone inputs and hidden fields.
' __BuildControl__control70 lays the row out as a tr. Literal markup strings alternate with the
' cells, inputs and buttons returned by the other builder functions, so the order of the
' AddParsedSubObject calls is the order of the rendered HTML. Each builder that shows data
' attaches a __DataBinding__ handler. The handler casts BindingContainer to a RepeaterItem and
' reads a named column of its DataItem. The value column also depends on the page's
' hidTotalDecimal field for its decimal places, and the later builders wire no binding at all.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class pharmacystore_indentauthorize2_aspx
        Inherits Global.PharmacyStore_IndentAuthorization2

        ''' <summary>
        ''' Returns a td that runs at the server with ID tdRate and holds the input from
        ''' __BuildControl__control103 between two whitespace literals. tdValue, tdSales and tdunit
        ''' below follow the same shape and differ only in ID, width and inner input.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control102() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            cell.ID = "tdRate"
            Dim rateInput As HtmlInputText
            ' AddParsedSubObject appends each child to the cell's Controls in call order, so the
            ' literals and the input render in exactly the sequence added here.
            Dim parser As IParserAccessor = cell
            ' These literals only reproduce the markup's line breaks and indentation, so they
            ' change nothing but whitespace in the output.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            rateInput = __BuildControl__control103()
            parser.AddParsedSubObject(rateInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Read-only, right-aligned text box that shows the row's formatted value. Its content is
        ''' written only by __DataBinding__control105.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control105() As HtmlInputText
            Dim input As New HtmlInputText()
            ' HtmlInputText has no typed property for class, readonly or onkeypress, so each one
            ' goes through IAttributeAccessor and is rendered as written.
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtValuebind"
            CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
            ' A readonly input is still posted back by the browser, unlike a disabled one, so the
            ' bound value returns with the form even though the user cannot type into it.
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 87%; text-align: right")
            CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
            ' numOnly is a client-side function that the page's script has to define; a false
            ' return from onkeypress cancels the key.
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
            ' The value is filled only when DataBind reaches this control. On a postback without
            ' rebinding, the input keeps whatever the posted form and view state give it.
            AddHandler input.DataBinding, AddressOf __DataBinding__control105
            Return input
        End Function

        ''' <summary>
        ''' Runs once per repeater row during binding. BindingContainer is the RepeaterItem that
        ''' holds this input, and its DataItem is that row's record, read by column name. The cast
        ''' fails if the input is ever placed outside a repeater item.
        ''' </summary>
        Public Sub __DataBinding__control105(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' A Value that Val reads as zero, negative or non-numeric shows "0". Otherwise the
            ' number is formatted with hidTotalDecimal decimals and digit grouping off, so with
            ' "2" there, 1234.5 shows "1234.50" and -7 shows "0". IIf evaluates both branches, so
            ' FormatNumber and the CInt on hidTotalDecimal run for every non-null row even when
            ' "0" is chosen. A blank or non-numeric hidTotalDecimal therefore makes CInt throw.
            target.Value = Convert.ToString(IIf(Val(item.DataItem("Value")) <= 0, 0, If(Not IsDBNull(item.DataItem("Value")), FormatNumber(CDbl(item.DataItem("Value")), CInt(hidTotalDecimal.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False), "")), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Cell tdValue is 5% wide, like tdRate, and holds the formatted value input.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control104() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            cell.ID = "tdValue"
            Dim valueInput As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            valueInput = __BuildControl__control105()
            parser.AddParsedSubObject(valueInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Sales quantity box with the same read-only, right-aligned look and key filter as the
        ''' value box.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control107() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtSalesbind"
            CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 87%; text-align: right")
            CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
            AddHandler input.DataBinding, AddressOf __DataBinding__control107
            Return input
        End Function

        Public Sub __DataBinding__control107(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Shows saleqty as stored and replaces anything Val reads as zero or below with "0": 3
            ' shows "3", while -2 or a text value shows "0". No decimal formatting is applied, so
            ' a fractional quantity appears as the current culture writes it, for example "2,5"
            ' where comma is the decimal separator.
            target.Value = Convert.ToString(IIf(Val(item.DataItem("saleqty")) <= 0, 0, item.DataItem("saleqty")), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control106() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            cell.ID = "tdSales"
            Dim salesInput As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            salesInput = __BuildControl__control107()
            parser.AddParsedSubObject(salesInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Narrow read-only box for the unit. It has no numOnly filter and no right alignment
        ''' because it holds text rather than a number.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control109() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtUnitbind"
            CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 2.5em;")
            CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            AddHandler input.DataBinding, AddressOf __DataBinding__control109
            Return input
        End Function

        Public Sub __DataBinding__control109(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The same unit text goes into title as well as value, so hovering shows the whole
            ' unit even when it overflows the 2.5em box. A DBNull unit converts to an empty string
            ' in both places.
            CType(target, IAttributeAccessor).SetAttribute("title", Convert.ToString(item.DataItem("Unit"), CultureInfo.CurrentCulture))
            target.Value = Convert.ToString(item.DataItem("Unit"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control108() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%;")
            cell.ID = "tdunit"
            Dim unitInput As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            unitInput = __BuildControl__control109()
            parser.AddParsedSubObject(unitInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Edit button for the row. Clicking it posts back, and the Command event bubbles to the
        ''' repeater as an item command named EditRow, carrying the argument set during binding.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control110() As ImageButton
            Dim button As New ImageButton()
            button.TemplateControl = Me
            ' The page's stylesheet-theme skin is applied first, so the ImageUrl, CssClass and
            ' other values set after it override anything the skin supplies.
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ImageButton1"
            button.ImageUrl = "../Img/Edit.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 1px")
            button.CommandName = "EditRow"
            button.CssClass = "NewButton"
            button.ToolTip = "Edit Item"
            AddHandler button.DataBinding, AddressOf __DataBinding__control110
            Return button
        End Function

        Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As EventArgs)
            Dim button As ImageButton = CType(sender, ImageButton)
            Dim item As RepeaterItem = CType(button.BindingContainer, RepeaterItem)
            ' Rows whose INC_MARK is "Y" get no edit button. An invisible control is not rendered
            ' at all, so such a row cannot send EditRow, while any other string value shows the
            ' button.
            button.Visible = If(item.DataItem("INC_MARK") = "Y", False, True)
            ' CommandArgument holds the row's one-based position: ItemIndex 0 gives "1", and the
            ' fifth row gives "5". A handler that turns it back into an index has to subtract one.
            button.CommandArgument = Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden field, ID HidSaved, filled from the Saved column during binding.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control111() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "HidSaved"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control111
            Return hidden
        End Function

        Public Sub __DataBinding__control111(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The Saved column is copied as a string (DBNull becomes ""), and as a hidden input it
            ' is posted back with the form, so the row's flag survives a round trip without the
            ' data source.
            target.Value = Convert.ToString(item.DataItem("Saved"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control112() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidRemoved"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control112
            Return hidden
        End Function

        ''' <summary>
        ''' Per-row hidden field, ID hidRemoved, filled from the Removed column; with HidSaved it
        ''' gives each rendered row two posted-back flags.
        ''' </summary>
        Public Sub __DataBinding__control112(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Removed"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Delete button that mirrors the edit button: same visibility rule, same one-based
        ''' argument, but with the command name DeleteRow.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control113() As ImageButton
            Dim button As New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "imgDelete"
            CType(button, IAttributeAccessor).SetAttribute("title", "Clear")
            ' The style value contains a line break and indentation, which are rendered into the
            ' attribute as-is; CSS ignores that whitespace.
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 1px;" & vbCrLf & "                                            cursor: pointer;")
            button.CssClass = "NewButton"
            button.ImageUrl = "../Img/Clear.png"
            button.ToolTip = "Delete Row"
            button.CommandName = "DeleteRow"
            AddHandler button.DataBinding, AddressOf __DataBinding__control113
            Return button
        End Function

        Public Sub __DataBinding__control113(ByVal sender As Object, ByVal e As EventArgs)
            Dim button As ImageButton = CType(sender, ImageButton)
            Dim item As RepeaterItem = CType(button.BindingContainer, RepeaterItem)
            ' With the same INC_MARK test as the edit button, a row marked "Y" shows neither
            ' button and can send neither command.
            button.Visible = If(item.DataItem("INC_MARK") = "Y", False, True)
            button.CommandArgument = Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Fills the container it is given with one table row. The DataBinding handlers cast
        ''' BindingContainer to RepeaterItem, so this container has to be a repeater item, which
        ''' also makes the fixed child IDs unique per row.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control70(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The row's tr and its first td are plain markup, so server code cannot find them by
            ' ID. The td opened here is closed by a later literal after the first column's two
            ' controls, so markup must stay balanced across the literals whenever controls are
            ' moved.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr bgcolor=""#f0efef"" id=""lstrow"">" & vbCrLf & "                                    <td style=""width: 3%;"">" & vbCrLf & "                                        "))
            Dim firstHidden As HtmlInputHidden = __BuildControl__control71()
            parser.AddParsedSubObject(firstHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim firstText As HtmlInputText = __BuildControl__control72()
            parser.AddParsedSubObject(firstText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    "))
            ' Server cells follow in column order; reordering these calls reorders the rendered
            ' columns.
            Dim cell1 As HtmlTableCell = __BuildControl__control73()
            parser.AddParsedSubObject(cell1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell2 As HtmlTableCell = __BuildControl__control76()
            parser.AddParsedSubObject(cell2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell3 As HtmlTableCell = __BuildControl__control84()
            parser.AddParsedSubObject(cell3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell4 As HtmlTableCell = __BuildControl__control86()
            parser.AddParsedSubObject(cell4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell5 As HtmlTableCell = __BuildControl__control89()
            parser.AddParsedSubObject(cell5)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell6 As HtmlTableCell = __BuildControl__control91()
            parser.AddParsedSubObject(cell6)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell7 As HtmlTableCell = __BuildControl__control94()
            parser.AddParsedSubObject(cell7)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell8 As HtmlTableCell = __BuildControl__control96()
            parser.AddParsedSubObject(cell8)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell9 As HtmlTableCell = __BuildControl__control98()
            parser.AddParsedSubObject(cell9)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell10 As HtmlTableCell = __BuildControl__control100()
            parser.AddParsedSubObject(cell10)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim rateCell As HtmlTableCell = __BuildControl__control102()
            parser.AddParsedSubObject(rateCell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim valueCell As HtmlTableCell = __BuildControl__control104()
            parser.AddParsedSubObject(valueCell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim salesCell As HtmlTableCell = __BuildControl__control106()
            parser.AddParsedSubObject(salesCell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim unitCell As HtmlTableCell = __BuildControl__control108()
            parser.AddParsedSubObject(unitCell)
            ' The edit button's td is written as literal markup rather than a server cell, so it
            ' has no ID and cannot be reached from code. The same holds for the last td, which
            ' holds the two hidden flags and the delete button.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <td class='' style=""width: 2%; text-align: center;"">" & vbCrLf & "                                        "))
            Dim editButton As ImageButton = __BuildControl__control110()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""width: 2%; text-align: center;"">" & vbCrLf & "                                        "))
            Dim savedHidden As HtmlInputHidden = __BuildControl__control111()
            parser.AddParsedSubObject(savedHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim removedHidden As HtmlInputHidden = __BuildControl__control112()
            parser.AddParsedSubObject(removedHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim deleteButton As ImageButton = __BuildControl__control113()
            parser.AddParsedSubObject(deleteButton)
            ' Closes the last td and the row; the trailing whitespace only separates one repeated
            ' row from the next.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        ''' <summary>
        ''' Hidden field footerslno has no binding handler and no initial value, so its content
        ''' comes only from the posted form or from code that assigns Value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control115() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "footerslno"
            Return hidden
        End Function

        ''' <summary>
        ''' Text box txtIndno is hidden with display: none but remains a normal input, so the
        ''' browser still posts its value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control117() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtIndno"
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 50%; text-align: right; display: none;")
            ' The initial value is one space, so a box left untouched posts " " rather than an
            ' empty string. Code reading it should Trim before testing for empty; the same applies
            ' to hdnindnos and TxtItem.
            input.Value = " "
            CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
            ' Enabled, so that the indent the script puts here (the one whose lines are shown) is
            ' posted back and a line added in the footer belongs to it.
            Return input
        End Function

        ''' <summary>
        ''' Text box hdnindnos is built like txtIndno but stays visible at 70% width and
        ''' left-aligned.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control118() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "hdnindnos"
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 70%; text-align: left;")
            input.Value = " "
            CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
            ' Posted back like txtIndno: the shown indent's number goes with an added line.
            Return input
        End Function

        ''' <summary>
        ''' Cell tddindno holds txtIndno followed by hdnindnos, so both values reach the server
        ''' together on postback.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control116() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            cell.ID = "tddindno"
            Dim indentInput As HtmlInputText
            Dim indentNumbersInput As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            indentInput = __BuildControl__control117()
            parser.AddParsedSubObject(indentInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            indentNumbersInput = __BuildControl__control118()
            parser.AddParsedSubObject(indentNumbersInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Mandatory item text box, 90% wide, starting with the single-space value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control120() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "TxtItem"
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            input.Value = " "
            CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
            ' Selecting the content on focus means the first keystroke replaces the existing text,
            ' including the placeholder space, instead of appending to it.
            CType(input, IAttributeAccessor).SetAttribute("onfocus", "this.select()")
            Return input
        End Function

        ''' <summary>
        ''' TxtItemhidden, hidItnSlno, hiditnstrip, hdncount and hdnincmarks are plain hidden inputs
        ''' with no TemplateControl and no binding handler. Binding leaves them untouched, and their
        ''' values come only from the posted form or from code that assigns Value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control121() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "TxtItemhidden"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control122() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItnSlno"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control123() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hiditnstrip"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control124() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdncount"
            Return hidden
        End Function

        ''' <summary>
        ''' hdnincmarks starts with no value, so reading it before the form or code has set it gives
        ''' an empty string.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control125() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnincmarks"
            Return hidden
        End Function
    End Class
End Namespace
