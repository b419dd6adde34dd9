Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_indentauthorize2_aspx
    Inherits Global.PharmacyStore_IndentAuthorization2

    ''' <summary>
    ''' Builds the header row and part of the per-row markup for a table of indent lines. The header
    ''' cells for the numeric and unit columns are built here, along with the routine that adds all
    ''' header cells to a container in a fixed order, and the td cells whose inputs show one indent
    ''' line. Each builder creates a new control, sets its static attributes and ID, and, for
    ''' controls that show data, attaches a __DataBinding__ handler to its DataBinding event. Cell
    ''' builders add their child inputs through IParserAccessor between whitespace literals, so the
    ''' order of AddParsedSubObject calls is the order the markup renders in. The binding handlers
    ''' only work after the inputs are placed inside a RepeaterItem and that item is data-bound,
    ''' because each handler casts BindingContainer to RepeaterItem and reads a named column from
    ''' its DataItem.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control63() As HtmlTableCell
        ' The cell is built as th rather than td, so it renders as a header cell. Each header
        ' builder down to the Unit column has this same shape and differs only in caption, ID and
        ' style.
        Dim cell As HtmlTableCell = New HtmlTableCell("th")
        cell.TemplateControl = Me
        ' The numeric headers from Location Stock through Sales share 5% width and right
        ' alignment. Only the Unit header further down drops the alignment and uses 4% width.
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: right;")
        cell.ID = "thlocstock"
        Dim parser As IParserAccessor = cell
        ' The caption sits between a CRLF and indentation in a single literal child. HTML
        ' collapses that whitespace, so only the caption text shows in the cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Location Stock" & vbCrLf & "                                            "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control64() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("th")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: right;")
        cell.ID = "thqty"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Quantity" & vbCrLf & "                                            "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control65() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("th")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: right;")
        cell.ID = "thFree"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Free" & vbCrLf & "                                            "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control66() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("th")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: right;")
        cell.ID = "thRate"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Rate" & vbCrLf & "                                            "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control67() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("th")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: right;")
        ' The visible caption is Amount, but the ID is thValue, so any lookup of this header must
        ' use thValue.
        cell.ID = "thValue"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Amount" & vbCrLf & "                                            "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control68() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("th")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: right;")
        cell.ID = "thSales"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Sales" & vbCrLf & "                                            "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control69() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("th")
        cell.TemplateControl = Me
        ' Unlike the other headers built here, this one sets no text-align. Its caption keeps the
        ' default alignment.
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%;")
        cell.ID = "thunit"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Unit" & vbCrLf & "                                            "))
        Return cell
    End Function

    ''' <summary>
    ''' Fills __ctrl with the whole header row. An opening resource literal comes first, then
    ''' fourteen cells (cell56 to cell69) with a whitespace literal between each pair, then a
    ''' closing resource literal. __ctrl must accept parsed children through IParserAccessor,
    ''' because the cast on the next line is unchecked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control55(ByVal __ctrl As Control)
        Dim cell56, cell57, cell58, cell59, cell60, cell61, cell62, cell63, cell64, cell65, cell66, cell67, cell68, cell69 As HtmlTableCell
        Dim parser As IParserAccessor = __ctrl
        ' The opening markup is read from the page's embedded string resource through
        ' CreateResourceBasedLiteralControl instead of an inline string. It must be added before
        ' the first cell so that it renders ahead of every header.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28384, 445, True))
        cell56 = __BuildControl__control56()
        parser.AddParsedSubObject(cell56)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell57 = __BuildControl__control57()
        parser.AddParsedSubObject(cell57)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell58 = __BuildControl__control58()
        parser.AddParsedSubObject(cell58)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell59 = __BuildControl__control59()
        parser.AddParsedSubObject(cell59)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell60 = __BuildControl__control60()
        parser.AddParsedSubObject(cell60)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell61 = __BuildControl__control61()
        parser.AddParsedSubObject(cell61)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell62 = __BuildControl__control62()
        parser.AddParsedSubObject(cell62)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ' Cells 63 to 69 come from the header builders in this file. Each cell renders where it is
        ' added, so swapping these build-and-add pairs swaps the header columns.
        cell63 = __BuildControl__control63()
        parser.AddParsedSubObject(cell63)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell64 = __BuildControl__control64()
        parser.AddParsedSubObject(cell64)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell65 = __BuildControl__control65()
        parser.AddParsedSubObject(cell65)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell66 = __BuildControl__control66()
        parser.AddParsedSubObject(cell66)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell67 = __BuildControl__control67()
        parser.AddParsedSubObject(cell67)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell68 = __BuildControl__control68()
        parser.AddParsedSubObject(cell68)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        cell69 = __BuildControl__control69()
        parser.AddParsedSubObject(cell69)
        ' The closing resource literal is added after the last header cell, which puts all
        ' fourteen cells between the two resource literals.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28829, 363, True))
    End Sub

    ''' <summary>
    ''' Builds the hidden per-row serial number. Its value is set during data binding, not here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control71() As HtmlInputHidden
        Dim input As HtmlInputHidden = New HtmlInputHidden()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
        input.ID = "slnohidden"
        ' Without this handler the hidden field would post back with no value, because nothing
        ' else in this builder sets Value.
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control71
        Return input
    End Function

    ''' <summary>
    ''' Derives the serial number from the row's position rather than from any data column, so the
    ''' number follows the order of rows in the bound source.
    ''' </summary>
    Public Sub __DataBinding__control71(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        ' BindingContainer must be a RepeaterItem. If this input is placed anywhere else, the
        ' CType throws InvalidCastException when DataBind runs.
        container = CType(target.BindingContainer, RepeaterItem)
        ' ItemIndex is zero-based, so the first row gets "1" and a row with ItemIndex 3 gets "4".
        ' Conversion uses the current culture.
        target.Value = Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control72() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        ' An empty value still makes the input read-only, because readonly is an HTML boolean
        ' attribute that takes effect whenever it is present. This builder attaches no DataBinding
        ' handler, so data binding does not set this field.
        CType(input, IAttributeAccessor).SetAttribute("readonly", "")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' Rows repeat the same ID. The RepeaterItem acts as a naming container, so each row
        ' renders a distinct client ID, and FindControl on an item finds that row's copy.
        input.ID = "txtSlno"
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control74() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtindnobind"
        CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' display:none hides the input on screen, but the browser still submits it with the form,
        ' so its INC_SLNO value posts back. The CRLF and spaces inside the style string are only
        ' whitespace to CSS.
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 55%;" & vbCrLf & "                                            display: none;")
        CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control74
        Return input
    End Function

    ''' <summary>
    ''' Copies INC_SLNO from the row's data item into the hidden-by-style input.
    ''' </summary>
    Public Sub __DataBinding__control74(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' DataItem("INC_SLNO") is a late-bound call on the data item's default indexer. The item's
        ' runtime type must accept a string key, and the column must exist, or the call fails at
        ' run time. A DBNull or Nothing value becomes an empty string through Convert.ToString.
        target.Value = Convert.ToString(container.DataItem("INC_SLNO"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control75() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "hdnindnosbind"
        CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control75
        Return input
    End Function

    Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Shows IN_NO in the visible, read-only input of the same cell. The INC_SLNO input next to
        ' it stays hidden.
        target.Value = Convert.ToString(container.DataItem("IN_NO"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the indent-number cell, holding the hidden INC_SLNO input followed by the visible
    ''' IN_NO input, in that render order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control73() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        cell.ID = "tdindno"
        Dim indentNoInput, indentNosInput As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' Each child is built and then added right away, so the render order is the order of these
        ' calls.
        indentNoInput = __BuildControl__control74()
        parser.AddParsedSubObject(indentNoInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        indentNosInput = __BuildControl__control75()
        parser.AddParsedSubObject(indentNosInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control77() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "TxtItembind"
        CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
        CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control77
        Return input
    End Function

    Public Sub __DataBinding__control77(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' The Item column fills the visible text box. The same column also goes to the hidden
        ' hiditname field and to the tditem cell's title attribute.
        target.Value = Convert.ToString(container.DataItem("Item"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control78() As HtmlInputHidden
        Dim input As HtmlInputHidden = New HtmlInputHidden()
        CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
        ' The following hidden fields carry per-row values that the visible inputs do not show.
        ' They post back with the form under each row's own naming container.
        input.ID = "TxtItembindhidden"
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control78
        Return input
    End Function

    Public Sub __DataBinding__control78(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Carries the item code, which is not displayed anywhere in this cell.
        target.Value = Convert.ToString(container.DataItem("Itemcode"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As HtmlInputHidden
        Dim input As HtmlInputHidden = New HtmlInputHidden()
        CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
        input.ID = "hiditname"
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control79
        Return input
    End Function

    Public Sub __DataBinding__control79(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Binds the same Item column as TxtItembind, so the row posts back two copies of the item
        ' text.
        target.Value = Convert.ToString(container.DataItem("Item"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control80() As HtmlInputHidden
        Dim input As HtmlInputHidden = New HtmlInputHidden()
        CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
        input.ID = "hidItnSlno"
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control80
        Return input
    End Function

    Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Carries ITN_SLNO. As with every binding here, DBNull becomes an empty string.
        target.Value = Convert.ToString(container.DataItem("ITN_SLNO"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control81() As HtmlInputHidden
        Dim input As HtmlInputHidden = New HtmlInputHidden()
        CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
        input.ID = "hiditnstrip"
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control81
        Return input
    End Function

    Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Carries ITN_STRIP as a culture-formatted string. Numeric values are converted with
        ' CurrentCulture, so their text form depends on the server's culture.
        target.Value = Convert.ToString(container.DataItem("ITN_STRIP"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control82() As HtmlInputHidden
        Dim input As HtmlInputHidden = New HtmlInputHidden()
        CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
        input.ID = "hdncountbind"
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control82
        Return input
    End Function

    Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Carries the countnos column for the row.
        target.Value = Convert.ToString(container.DataItem("countnos"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control83() As HtmlInputHidden
        Dim input As HtmlInputHidden = New HtmlInputHidden()
        CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
        input.ID = "hdnincmarksbind"
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control83
        Return input
    End Function

    Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Carries INC_MARK for the row.
        target.Value = Convert.ToString(container.DataItem("INC_MARK"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the item cell. It holds one visible read-only text box followed by six hidden inputs,
    ''' each bound to its own column except the name copy, which reuses Item.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control76() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        cell.ID = "tditem"
        Dim itemInput As HtmlInputText
        Dim itemCodeHidden, itemNameHidden, itemSlnoHidden, itemStripHidden, countHidden, incMarkHidden As HtmlInputHidden
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        itemInput = __BuildControl__control77()
        parser.AddParsedSubObject(itemInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        itemCodeHidden = __BuildControl__control78()
        parser.AddParsedSubObject(itemCodeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        itemNameHidden = __BuildControl__control79()
        parser.AddParsedSubObject(itemNameHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        itemSlnoHidden = __BuildControl__control80()
        parser.AddParsedSubObject(itemSlnoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        itemStripHidden = __BuildControl__control81()
        parser.AddParsedSubObject(itemStripHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        countHidden = __BuildControl__control82()
        parser.AddParsedSubObject(countHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        incMarkHidden = __BuildControl__control83()
        parser.AddParsedSubObject(incMarkHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ' The cell's own handler is attached after its children are added. During DataBind, the
        ' cell's DataBinding event fires before its children are bound, so its title is set first.
        AddHandler cell.DataBinding, AddressOf Me.__DataBinding__control76
        Return cell
    End Function

    ''' <summary>
    ''' Sets the item cell's title from the Item column, so hovering anywhere in the cell shows the
    ''' item text as a tooltip.
    ''' </summary>
    Public Sub __DataBinding__control76(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlTableCell = CType(sender, HtmlTableCell)
        container = CType(target.BindingContainer, RepeaterItem)
        ' The title is written as a plain attribute through IAttributeAccessor. A missing value
        ' still produces the attribute, set to an empty string.
        CType(target, IAttributeAccessor).SetAttribute("title", Convert.ToString(container.DataItem("Item"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtCombbind"
        CType(input, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
        CType(input, IAttributeAccessor).SetAttribute("autofill", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control85
        Return input
    End Function

    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Shows CMC_DESC in a read-only input at 95% of the cell width.
        target.Value = Convert.ToString(container.DataItem("CMC_DESC"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the tdcomb cell, which holds a single read-only input bound to CMC_DESC.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        cell.ID = "tdcomb"
        Dim combInput As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        combInput = __BuildControl__control85()
        parser.AddParsedSubObject(combInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ' The cell's own DataBinding event is routed to __DataBinding__control84, which runs
        ' before the inner input's CMC_DESC binding.
        AddHandler cell.DataBinding, AddressOf Me.__DataBinding__control84
        Return cell
    End Function
End Class
End Namespace
